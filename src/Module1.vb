' Copies each attachment into the temp folder, then sends a separate message to each recipient
' through an SmtpClient built from the given SMTPSettings, attaching those temp copies. A message
' box reports success or failure. The current thread is then aborted either way, so this must run
' on a thread that is meant to end.
Imports System.Threading

Module Module1

    Public Sub SendEmailMessage(ByVal strFrom As String, ByVal strTo As String(), ByVal strSubject As String, ByVal strMessage As String, ByVal fileList As String(), ByVal SMTPSetting As SMTPSettings)
        Dim tempFileName As String
        Try

            ' Empty entries are skipped here and in the attach loop below. An existing temp file
            ' with the same name is deleted first, because CopyFile does not overwrite by default.
            For Each f In fileList
                If f <> "" Then
                    tempFileName = System.IO.Path.GetTempPath() & FileIO.FileSystem.GetName(f)
                    ' A document kept in the temp folder itself is its own copy.
                    If tempFileName = f Then Continue For
                    If FileIO.FileSystem.FileExists(tempFileName) Then
                        FileIO.FileSystem.DeleteFile(tempFileName)
                    End If
                    FileIO.FileSystem.CopyFile(f, tempFileName)
                End If
            Next

            ' Each recipient gets its own message and client. If a send fails, the loop ends at
            ' once, so later recipients receive nothing.
            For Each s As String In strTo

                ' Disposing the attachments lets go of the temp copies, sent or not.
                Using objMessage As New Net.Mail.MailMessage(New Net.Mail.MailAddress(strFrom.Trim), _
                                                  New Net.Mail.MailAddress(s)), attachments = objMessage.Attachments

                ' The body is sent as HTML in the system default encoding, trimmed and then ended
                ' with vbCrLf.
                objMessage.BodyEncoding = System.Text.Encoding.Default

                objMessage.Subject = strSubject.Trim
                objMessage.Body = strMessage.Trim & vbCrLf


                objMessage.Priority = Net.Mail.MailPriority.Normal
                objMessage.IsBodyHtml = True

                For Each AttachFile In fileList
                    If AttachFile <> "" Then
                        tempFileName = System.IO.Path.GetTempPath() & FileIO.FileSystem.GetName(AttachFile)
                        objMessage.Attachments.Add(New System.Net.Mail.Attachment(tempFileName))
                    End If
                Next

                Using oSmtpClient As New Net.Mail.SmtpClient

                oSmtpClient.Host = SMTPSetting.host
                oSmtpClient.Port = SMTPSetting.port

                oSmtpClient.EnableSsl = SMTPSetting.ssl

                ' The login uses User, which the form fills with the full address from TextBox3,
                ' not the email field.
                oSmtpClient.Credentials = New System.Net.NetworkCredential(SMTPSetting.User, SMTPSetting.Pass)

                oSmtpClient.Send(objMessage)
                End Using
                End Using

            Next

            MsgBox("The document was succesfully shared!", MsgBoxStyle.Exclamation)
        Catch ex As System.Net.Mail.SmtpException
            MsgBox(ex.Message & " Make sure credentials are correct, ISP is not blocking the port and smtp is enabled in your webmail!", MsgBoxStyle.Critical)
        Catch ex As Exception
            MsgBox(ex.Message & " Make sure credentials are correct, ISP is not blocking the port and smtp is enabled in your webmail!", MsgBoxStyle.Critical)
        End Try
        ' Reached after either message box, and nothing after this call runs on the thread.
        Threading.Thread.CurrentThread.Abort()
    End Sub

End Module
