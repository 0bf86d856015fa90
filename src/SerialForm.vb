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

    Private Sub SerialForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Without a right serial the form only hides and returns None, so Ribbon1_Load asks again.
        If Me.DialogResult <> Windows.Forms.DialogResult.OK Then
            e.Cancel = True
            Me.DialogResult = Windows.Forms.DialogResult.None
            Me.Hide()
        End If
    End Sub
End Class
