''' <summary>
''' About window; Form1 sets its title and shows it as a dialog.
''' </summary>
Public Class Form3

    Private Sub Form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblPrograma.Text = My.Application.Info.Title & " " & My.Application.Info.Version.ToString()
    End Sub

End Class
