Public Class SerialForm

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        ' The comparison ignores case, as the one in Ribbon1_Load that reads the saved serial.
        If SerialTextBox.Text.ToLower.Equals(New hardwareid().getSerial().ToLower) Then
            SaveSetting("SoltaVex", "config", "serial", SerialTextBox.Text)
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            MsgBox("This serial is not valid, please enter the right serial.", MsgBoxStyle.Critical)
        End If
    End Sub

    ''' <summary>
    ''' Returns OK only after a right serial. Closed without one it returns None, which Mono's
    ''' ShowDialog would turn into Cancel, so Ribbon1_Load asks again.
    ''' </summary>
    Public Shadows Function ShowDialog() As Windows.Forms.DialogResult
        If MyBase.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Return Windows.Forms.DialogResult.OK
        End If
        Return Windows.Forms.DialogResult.None
    End Function
End Class
