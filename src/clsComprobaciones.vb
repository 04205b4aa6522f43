''' <summary>
''' Licence check that Form1 runs at start and before each calculation. Copies built from these
''' sources are not registered, so the check fails and Form1 shows the About window.
''' </summary>
Public Class clsComprobaciones

    Public Shared Function bComprueba() As Boolean
        Return False
    End Function

End Class
