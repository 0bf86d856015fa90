' Collects SMTP account settings, saves them as per-user application settings and hands them to
' the `progress` dialog. On load, each field is filled from its saved value or a default, and the
' password is decrypted for the current Windows user. On OK, every field is saved again, with the
' password encrypted first. An SMTPSettings value is then built and passed to dlg, which is shown
' modally. Picking a domain keeps the sender address in TextBox3 in step and presets the host,
' port and SSL for two providers.
Imports System.Security.Cryptography
Imports System.Text

Public Class LoginForm1
    Dim dlg As New progress

    ''' <summary>
    ''' Encrypts with DPAPI bound to the current Windows user, so only that user can read it back.
    ''' Base64 turns the bytes into a string that a setting can hold. Empty input stays empty.
    ''' </summary>
    Private Shared Function ProtectPassword(ByVal plain As String) As String
        If String.IsNullOrEmpty(plain) Then Return ""
        Dim data As Byte() = ProtectedData.Protect(Encoding.UTF8.GetBytes(plain), Nothing, DataProtectionScope.CurrentUser)
        Return Convert.ToBase64String(data)
    End Function

    ''' <summary>
    ''' Reverses ProtectPassword. If the text is not Base64 or DPAPI rejects it, the raw stored text
    ''' comes back unchanged, so Load shows it instead of throwing.
    ''' </summary>
    Private Shared Function UnprotectPassword(ByVal stored As String) As String
        If String.IsNullOrEmpty(stored) Then Return ""
        Try
            Return Encoding.UTF8.GetString(ProtectedData.Unprotect(Convert.FromBase64String(stored), Nothing, DataProtectionScope.CurrentUser))
        Catch ex As FormatException
            Return stored
        Catch ex As CryptographicException
            Return stored
        End Try
    End Function
    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        SaveSetting("RenteLor Software", "auth", "1", UsernameTextBox.Text)
        SaveSetting("RenteLor Software", "auth", "2", ComboBox1.Text)
        ' Only the password is encrypted. Key 3 must match the UnprotectPassword call in Load.
        SaveSetting("RenteLor Software", "auth", "3", ProtectPassword(PasswordTextBox.Text))
        SaveSetting("RenteLor Software", "auth", "4", TextBox1.Text)
        SaveSetting("RenteLor Software", "auth", "5", TextBox2.Text)
        SaveSetting("RenteLor Software", "auth", "6", TextBox3.Text)
        SaveSetting("RenteLor Software", "auth", "7", CheckBox1.Checked)
        Dim SMTPset As SMTPSettings
        ' The settings passed on carry the plain password, not the encrypted one.
        SMTPset.Pass = PasswordTextBox.Text
        SMTPset.host = TextBox1.Text
        SMTPset.port = TextBox2.Text
        SMTPset.email = UsernameTextBox.Text
        SMTPset.domain = ComboBox1.Text
        SMTPset.User = TextBox3.Text
        SMTPset.ssl = CheckBox1.Checked

        dlg.SMTPset = SMTPset

        ' ShowDialog blocks until the dialog closes, and only then is this form hidden and closed.
        dlg.ShowDialog()
        Me.Visible = False
        Me.Close()
    End Sub

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        Me.Close()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        TextBox3.Text = UsernameTextBox.Text & "@" & ComboBox1.Text
        Select Case ComboBox1.Text.ToLower
            Case "hotmail.com"
                TextBox1.Text = "smtp.live.com"
                TextBox2.Text = "587"
                CheckBox1.Checked = True
            Case "gmail.com"
                TextBox1.Text = "smtp.gmail.com"
                TextBox2.Text = "587"
                CheckBox1.Checked = True
        End Select
    End Sub

    Private Sub UsernameTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsernameTextBox.TextChanged
        TextBox3.Text = UsernameTextBox.Text & "@" & ComboBox1.Text
    End Sub

    Private Sub LoginForm1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        UsernameTextBox.Text = GetSetting("RenteLor Software", "auth", "1", "username")
        ComboBox1.Text = GetSetting("RenteLor Software", "auth", "2", "hotmail.com")
        PasswordTextBox.Text = UnprotectPassword(GetSetting("RenteLor Software", "auth", "3", ""))
        TextBox1.Text = GetSetting("RenteLor Software", "auth", "4", "smtp.live.com")
        ' GetSetting turns the defaults 587 and True into strings, and the key 7 result is
        ' converted back to Boolean when assigned.
        TextBox2.Text = GetSetting("RenteLor Software", "auth", "5", 587)
        TextBox3.Text = GetSetting("RenteLor Software", "auth", "6", UsernameTextBox.Text & "@" & ComboBox1.Text)
        CheckBox1.Checked = GetSetting("RenteLor Software", "auth", "7", True)
    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged

    End Sub
End Class
