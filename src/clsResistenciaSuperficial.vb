''' <summary>
''' Surface resistance R (m2·°C/W) and its transfer matrix [[1, -R], [0, 1]].
''' </summary>
Public Class clsResistenciaSuperficial

    Private dblR As Double

    Public Sub New(ByVal R As Double)
        dblR = R
    End Sub

    Public Function Matriz() As clsMatriz
        Return New clsMatriz(1, -dblR, 0, 1)
    End Function

End Class
