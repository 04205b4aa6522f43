''' <summary>
''' Stands in for the person at the screen: a timer on the test's thread notes each modal dialog
''' the program opens (About, language, messages, file and closure dialogs), lets the test answer
''' it through Respuesta, and closes whatever is still open.
''' </summary>
Friend Class Usuario
    Implements IDisposable

    Private WithEvents reloj As New Timer With {.Interval = 100}
    Public ReadOnly Vistos As New List(Of String)
    Public Respuesta As Action(Of Form)

    Public Sub New(Optional ByVal respuesta As Action(Of Form) = Nothing)
        Me.Respuesta = respuesta
        reloj.Start()
    End Sub

    Private Sub Responder(ByVal sender As Object, ByVal e As EventArgs) Handles reloj.Tick
        For Each dialogo As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal AndAlso f.Visible).ToList()
            Vistos.Add(dialogo.GetType().Name & ":" & dialogo.Text)
            If Respuesta IsNot Nothing Then Respuesta(dialogo)
            If dialogo.Visible Then dialogo.Close()
        Next
    End Sub

    ''' <summary>Raises a protected event method (OnClick, OnValidated, ...) as the control would.</summary>
    Public Shared Sub Lanzar(ByVal control As Control, ByVal metodo As String, Optional ByVal e As EventArgs = Nothing)
        control.GetType().GetMethod(metodo, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, Nothing, New Type() {If(e, EventArgs.Empty).GetType()}, Nothing).Invoke(control, New Object() {If(e, EventArgs.Empty)})
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        reloj.Dispose()
    End Sub

End Class
