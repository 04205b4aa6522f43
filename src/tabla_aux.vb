''' <summary>
''' Table window: holds the data of the opened CTE file and shows the layer rows that the closure
''' dialog has put on the clipboard.
''' </summary>
Public Class tabla_aux

    Public datos As clsDatosCte

    Public Sub Cargar_Tabla()
        grdCapas.Rows.Clear()
        For Each sFila As String In My.Computer.Clipboard.GetText().Split(New String() {vbNewLine}, StringSplitOptions.RemoveEmptyEntries)
            grdCapas.Rows.Add(sFila.Substring(1).Split(ControlChars.Tab))
        Next
        Me.Show()
    End Sub

End Class
