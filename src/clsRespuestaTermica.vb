Imports System.Numerics

''' <summary>
''' Thermal response of the wall from its transfer matrix Z (outer face first), the period in
''' seconds and U (W/m2·K): inside admittance, decrement factor and time lag in hours.
''' </summary>
Public Class clsRespuestaTermica

    Public Admitancia As Complex
    Public Decremento As Double
    Public Desfase As Double

    Public Sub New(ByVal kMatriz As clsMatriz, ByVal dblPeriodo As Double, ByVal dblU As Double)
        Dim cTransmitancia As Complex = -1 / kMatriz.Z12
        Admitancia = -kMatriz.Z11 / kMatriz.Z12
        Decremento = cTransmitancia.Magnitude / dblU
        Desfase = dblPeriodo / (2 * Math.PI) * cTransmitancia.Phase / 3600
    End Sub

End Class
