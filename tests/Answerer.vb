' Answers, in turn, the modal dialogs that the launcher opens, so that no test hangs: "OK", "Yes" or "No"
' presses that button of a message box, a folder path is chosen in a folder dialog and OK pressed, and an
' Action(Of Form) is run on any other dialog. A dialog with no answer left is closed. Message box texts are kept.
Friend Class Answerer
    Implements IDisposable

    Private ReadOnly answers As Queue(Of Object)
    Friend ReadOnly Messages As New List(Of String)
    Private WithEvents clock As New Timer With {.Interval = 50}

    Friend Sub New(ParamArray answers As Object())
        Me.answers = New Queue(Of Object)(answers)
        clock.Start()
    End Sub

    Private Sub Answer(sender As Object, e As EventArgs) Handles clock.Tick
        Dim dialog As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
        If dialog Is Nothing Then Exit Sub
        ' Answered after this tick, so that the timer can go on to answer a dialog that the answer opens.
        clock.Stop()
        dialog.BeginInvoke(New Action(Sub() Reply(dialog)))
    End Sub

    Private Sub Reply(dialog As Form)
        clock.Start()
        Dim reply As Object = If(answers.Count > 0, answers.Dequeue(), Nothing)
        Dim owner As Object = FieldOf(dialog, "owner")
        Dim text As Object = FieldOf(dialog, "msgbox_text")
        If text IsNot Nothing Then Messages.Add(text)
        If reply Is Nothing Then
            dialog.Close()
        ElseIf TypeOf reply Is Action(Of Form) Then
            CType(reply, Action(Of Form))(dialog)
        ElseIf TypeOf owner Is FolderBrowserDialog Then
            CType(owner, FolderBrowserDialog).SelectedPath = reply
            dialog.AcceptButton.PerformClick()
        Else
            dialog.Controls.OfType(Of Button)().First(Function(b) b.Text = reply).PerformClick()
        End If
    End Sub

    Private Shared Function FieldOf(dialog As Form, name As String) As Object
        Dim field As FieldInfo = dialog.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance)
        Return If(field Is Nothing, Nothing, field.GetValue(dialog))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        clock.Dispose()
    End Sub
End Class
