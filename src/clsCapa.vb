Imports System.Globalization
Imports System.Numerics

''' <summary>
''' One layer of the wall, read from one piece of the clipboard text: the first four numbers are
''' its thickness d (m), conductivity lambda (W/m·K), density rho (kg/m3) and specific heat c (J/kg·K).
''' Words that are not numbers, such as the marker, are passed over.
''' </summary>
Public Class clsCapa

    ' Daily period in seconds, the one Form1 hands to clsRespuestaTermica.
    Private Const PERIODO As Double = 86400

    Private dblEspesor, dblLambda, dblDensidad, dblCalorEspecifico As Double

    Public Sub New(ByVal sTexto As String)
        Dim lValores As New List(Of Double)
        Dim dblValor As Double
        For Each sParte As String In sTexto.Split(New Char() {" "c, ControlChars.Tab, ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
            If Double.TryParse(sParte, NumberStyles.Float, CultureInfo.InvariantCulture, dblValor) Then lValores.Add(dblValor)
        Next
        dblEspesor = lValores(0)
        dblLambda = lValores(1)
        dblDensidad = lValores(2)
        dblCalorEspecifico = lValores(3)
    End Sub

    Public Function Resistencia() As Double
        Return dblEspesor / dblLambda
    End Function

    Public Function MatrizTransferencia() As clsMatriz
        Dim dblDelta As Double = Math.Sqrt(dblLambda * PERIODO / (Math.PI * dblDensidad * dblCalorEspecifico))
        Dim cXi As Complex = New Complex(1, 1) * (dblEspesor / dblDelta)
        Dim cCosh As Complex = Complex.Cosh(cXi)
        Dim cSinh As Complex = Complex.Sinh(cXi)
        Return New clsMatriz(cCosh, -(dblDelta / (2 * dblLambda)) * New Complex(1, -1) * cSinh, _
                             -(dblLambda / dblDelta) * New Complex(1, 1) * cSinh, cCosh)
    End Function

End Class
