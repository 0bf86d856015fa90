''' <summary>
''' Answers the forms that the code under test shows modally. A timer ticks inside their modal
''' loops; each showing of a form (a window of its own) is answered once that tick is over, on the
''' form's own thread: a message box is closed and its text kept (Mono keeps it in msgbox_text), any
''' other form goes to Answer, or is closed.
''' </summary>
Friend NotInheritable Class Dialogs
    Implements IDisposable
    ReadOnly timer As New Timer With {.Interval = 50}
    ReadOnly showing As New HashSet(Of IntPtr)
    Friend ReadOnly Shown As New List(Of Form)
    Friend ReadOnly Messages As New List(Of String)
    Friend Answer As Action(Of Form)

    Sub New()
        AddHandler timer.Tick, Sub()
                                   For Each form As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                       If form.Visible AndAlso showing.Add(form.Handle) Then
                                           Shown.Add(form)
                                           form.BeginInvoke(New Action(Of Form)(AddressOf Reply), form)
                                       End If
                                   Next
                               End Sub
        timer.Start()
    End Sub

    Private Sub Reply(ByVal form As Form)
        Dim text = form.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        If text IsNot Nothing Then
            Messages.Add(text.GetValue(form))
            form.Close()
        ElseIf Answer IsNot Nothing Then
            Answer(form)
        Else
            form.Close()
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
    End Sub
End Class
