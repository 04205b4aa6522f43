Namespace My

    Partial Friend Class MyApplication

        ' Runs before My.Settings is saved on exit, so the data object's values are the ones kept.
        Private Sub MyApplication_Shutdown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shutdown
            GLO.vGuardar()
        End Sub

    End Class

End Namespace
