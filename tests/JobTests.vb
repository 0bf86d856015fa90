Imports System.Net
Imports Microsoft.Office.Interop.Word
Imports Microsoft.Win32
Imports Word_Power_Package

''' <summary>
''' Each job of the add-in, through ThisAddIn and Ribbon1 as Word joins them. Every test starts
''' as a new user: no settings (the run has a HOME of its own, see tests.runsettings).
''' </summary>
Public Class JobTests
    Implements IDisposable
    ''' <summary>
    ''' xUnit makes a new instance for each test, so each test gets its own answering timer. Until a
    ''' test sets Answer, every form that is not a message box is simply closed.
    ''' </summary>
    ReadOnly dialogs As New Dialogs()
    ''' <summary>
    ''' Dispose closes every ribbon that Start loaded. The keyword test shows that closing is what
    ''' stops a ribbon from following the selection.
    ''' </summary>
    ReadOnly loaded As New List(Of Ribbon1)

    ''' <summary>
    ''' Both publishers' VB settings are deleted, so no trial start, serial, recommendation, to-do
    ''' list or share fields carry over between tests. With False passed, a key that is missing
    ''' raises no error.
    ''' </summary>
    Sub New()
        For Each publisher In {"RenteLor Software", "SoltaVex"}
            Registry.CurrentUser.DeleteSubKeyTree("Software\VB and VBA Program Settings\" & publisher, False)
        Next
    End Sub

    ''' <summary>Does Word's part: opens the document, creates the add-in and loads its ribbon.</summary>
    Function Start(Optional ByVal document As String = "") As Ribbon1
        ' Single() fails the test unless exactly one ribbon comes back. An empty document name
        ' gives a never-saved document.
        Dim ribbon As Ribbon1 = New ThisAddIn(New Application(New Document(document))).CreateRibbonObjects().Single()
        ' Load is raised here as Word would raise it, so the trial, serial and recommendation
        ' dialogs come up inside Start, where dialogs answers them.
        ribbon.PerformLoad()
        loaded.Add(ribbon)
        Return ribbon
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        loaded.ForEach(Sub(ribbon) ribbon.PerformClose())
        dialogs.Dispose()
    End Sub

    <Fact>
    Sub StartShowsThePowerPackTabAndRecordsTheTrialStart()
        Dim tab = Start().Tabs.Single()

        Assert.Equal("PowerPack", tab.Label)
        Assert.Equal({"Share Active Document", "Easy Research / Search", "To-Do List Manager"}, tab.Groups.Select(Function(group) group.Label))
        ' The trial start is kept as a date string. The test expects it to have been written
        ' within the last minute.
        Assert.InRange(Date.Parse(GetSetting("RenteLor Software", "config", "time_wordpowerpack")), Date.Now.AddMinutes(-1), Date.Now)
    End Sub

    <Fact>
    Sub TrialStartIsKeptAndNoSerialIsAskedOnDayFourteen()
        ' A start 14 days back must still count as inside the trial: no serial is asked, and the
        ' saved start is not rewritten. The next test moves it to 15 days back and expects the
        ' serial prompt.
        Dim trialStart As String = Date.Now.AddDays(-14).ToString()
        SaveSetting("RenteLor Software", "config", "time_wordpowerpack", trialStart)

        Start()

        Assert.Empty(dialogs.Shown.OfType(Of SerialForm)())
        Assert.Equal(trialStart, GetSetting("RenteLor Software", "config", "time_wordpowerpack"))
    End Sub

    <Fact>
    Sub ExpiredTrialWithAWrongSerialIsNotLetThrough()
        SaveSetting("RenteLor Software", "config", "time_wordpowerpack", Date.Now.AddDays(-15))
        SaveSetting("SoltaVex", "config", "serial", "wrong")
        Dim asked = 0
        ' The first showing gets a wrong serial. OK only shows the error box and leaves
        ' DialogResult unset, so Close makes ShowDialog return None and loading asks again. The
        ' second showing disposes the form, which the test expects to surface from Start as
        ' ObjectDisposedException; that is the only way out of the loop.
        dialogs.Answer = Sub(form)
                             Dim serial = TryCast(form, SerialForm)
                             If serial Is Nothing Then
                                 form.Close()
                                 Return
                             End If
                             asked += 1
                             If asked = 1 Then
                                 serial.SerialTextBox.Text = "not the serial"
                                 serial.OK.PerformClick()
                                 serial.Close()
                             Else
                                 ' Asked again after closing: gone now, so loading stops here.
                                 serial.Dispose()
                             End If
                         End Sub

        ' Because Start throws, this ribbon never reaches loaded, so Dispose does not close it.
        Assert.Throws(Of ObjectDisposedException)(Function() Start())

        Assert.Equal(2, asked)
        Assert.Equal({"This serial is not valid, please enter the right serial."}, dialogs.Messages)
        ' OK saves only a matching serial, so the wrong one stays saved. Loading stopped before
        ' the recommendation dialog could show.
        Assert.Equal("wrong", GetSetting("SoltaVex", "config", "serial"))
        Assert.Empty(dialogs.Shown.OfType(Of Social_Media)())
    End Sub

    <Fact>
    Sub RecommendSoftwareShowsUntilRecommendedAndOnItsButton()
        ' Clicking the share button saves the recommendation even when opening the address fails.
        dialogs.Answer = Sub(form)
                             Try
                                 DirectCast(form, Social_Media).Facebook.PerformClick()
                             Catch ex As ComponentModel.Win32Exception
                                 ' Mono here opens no URL.
                             End Try
                             form.Close()
                         End Sub
        Start()
        Assert.Equal("True", GetSetting("RenteLor Software", "config", "social_wordpowerpack"))

        ' The second Start must not show the dialog again, so the count stays at one. Button9 then
        ' shows it on request, making two.
        Dim ribbon = Start()
        Assert.Single(dialogs.Shown.OfType(Of Social_Media)())
        ribbon.Button9.PerformClick()
        Assert.Equal(2, dialogs.Shown.OfType(Of Social_Media)().Count())
    End Sub

    <Fact>
    Sub KeywordFollowsTheSelectionUntilTheRibbonCloses()
        Dim ribbon = Start()
        ' Start set Globals.ThisAddIn through the ThisAddIn constructor, so this is the
        ' Application of the ribbon just loaded.
        Dim selection = Globals.ThisAddIn.Application.Selection
        ' The ribbon's thread handles its messages meanwhile, as Word's would.
        Dim shows = Function(keyword As String, milliseconds As Integer) Threading.SpinWait.SpinUntil(Function()
                                                                                                          ' Messages are pumped on this thread so the ribbon's
                                                                                                          ' own timers and handlers can run while the test
                                                                                                          ' waits.
                                                                                                          Windows.Forms.Application.DoEvents()
                                                                                                          Return ribbon.EditBox1.Text = keyword
                                                                                                      End Function, milliseconds)

        selection.Text = "power words"
        Assert.True(shows("power words", 2000))
        ribbon.EditBox1.Text = "typed words"
        ' Once text has been typed, the test expects the unchanged selection not to overwrite it
        ' within 300 ms.
        Assert.False(shows("power words", 300))

        ribbon.PerformClose()
        ' The result is ignored: this only pumps messages for 300 ms, so anything still pending
        ' from before the close has run.
        shows("", 300)
        selection.Text = "other words"
        Assert.False(shows("other words", 300))
        Assert.Equal("typed words", ribbon.EditBox1.Text)
    End Sub

    <Fact>
    Sub URLEncodeKeepsDigitsLettersAndDots()
        ' Built directly, without an add-in or Load, since URLEncode needs neither.
        Dim ribbon As New Ribbon1()

        ' Worked case: with True, the space becomes "+", the "-" is dropped, and "." and "9" are
        ' kept. Without the flag, a space becomes "%20". Nothing gives "".
        Assert.Equal("a+bc.d9", ribbon.URLEncode("a b-c.d9", True))
        Assert.Equal("a%20b", ribbon.URLEncode("a b"))
        Assert.Equal("", ribbon.URLEncode(Nothing))
    End Sub

    <Fact>
    Sub ToDoListAddsDeletesClearsAndComesBack()
        Dim labels = Function(toDo As Ribbon1) toDo.DropDown1.Items.Select(Function(item) item.Label)
        Dim ribbon = Start()
        ' "café" checks that a non-ASCII task survives being saved and read back.
        For Each task In {"one", "two", "café"}
            ribbon.EditBox2.Text = task
            ribbon.Button10.PerformClick()
        Next

        ' SelectedItemIndex is still -1 here, so delete removes nothing. Choosing index 1 then
        ' removes "two".
        ribbon.Button12.PerformClick()
        Assert.Equal({"one", "two", "café"}, labels(ribbon))
        ribbon.DropDown1.SelectedItemIndex = 1
        ribbon.Button12.PerformClick()
        Assert.Equal({"one", "café"}, labels(ribbon))

        ' A new Start reads the list back from the settings. After Button11 clears it, a third
        ' Start finds it empty.
        Dim again = Start()
        Assert.Equal({"one", "café"}, labels(again))
        again.Button11.PerformClick()
        Assert.Empty(labels(Start()))
    End Sub

    ''' <summary>Fills in and sends LoginForm1 and the progress dialog, keeping what they showed.</summary>
    Function Sharing(ByVal port As Integer, ByVal shown As List(Of String)) As Action(Of Form)
        Return Sub(form)
                   If TypeOf form Is LoginForm1 Then
                       Dim login As LoginForm1 = form
                       ' What the forms show before being filled is recorded, so a second share
                       ' can check which fields were remembered. The Boolean is added as the
                       ' string "False".
                       shown.AddRange({login.UsernameTextBox.Text, login.ComboBox1.Text, login.PasswordTextBox.Text, login.TextBox1.Text, login.TextBox2.Text, login.CheckBox1.Checked})
                       login.UsernameTextBox.Text = "alice"
                       login.ComboBox1.Text = "example.com"
                       login.PasswordTextBox.Text = "secret"
                       login.TextBox1.Text = "127.0.0.1"
                       ' The Integer port is converted to the text box's string.
                       login.TextBox2.Text = port
                       login.CheckBox1.Checked = False
                       login.OK.PerformClick()
                   ElseIf TypeOf form Is progress Then
                       Dim message As progress = form
                       shown.AddRange({message.TextBox1.Text, message.TextBox2.Text})
                       message.TextBox1.Text = "a@example.com ; b@example.com"
                       message.TextBox2.Text = "Minutes"
                       message.OK_Button.PerformClick()
                   Else
                       form.Close()
                   End If
               End Sub
    End Function

    ''' <summary>
    ''' Binding to port 0 lets the system pick a free port. The listener is stopped so that the SMTP
    ''' server, or nothing at all, can use that port.
    ''' </summary>
    Shared Function FreePort() As Integer
        Dim listener As New Sockets.TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        FreePort = DirectCast(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
    End Function

    ''' <summary>A saved document, in a folder of its own.</summary>
    Shared Function SavedDocument() As String
        ' A GUID folder keeps each saved document apart, while the file name stays report.txt.
        Dim folder = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString())).FullName
        SavedDocument = IO.Path.Combine(folder, "report.txt")
        IO.File.WriteAllText(SavedDocument, "the report")
    End Function

    <Fact>
    Sub ShareSendsTheDocumentToEachRecipientAndRemembersTheFields()
        Dim port = FreePort()
        Dim shown As New List(Of String)
        dialogs.Answer = Sharing(port, shown)
        ' aiosmtpd runs in the foreground (-n) on the chosen port. With -u its output is
        ' unbuffered, so the messages it prints can all be read after it is killed.
        Using server = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("/usr/bin/python3", "-u -m aiosmtpd -n -l 127.0.0.1:" & port) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            ' Waits up to 10 s for the server to listen before sharing.
            Threading.SpinWait.SpinUntil(Function() NetworkInformation.IPGlobalProperties.GetIPGlobalProperties().GetActiveTcpListeners().Any(Function(endPoint) endPoint.Port = port), 10000)
            Dim ribbon = Start(SavedDocument())

            ribbon.Button1.PerformClick()
            ' Only the second share's prefilled values are kept, that is, what the first share
            ' left remembered.
            shown.Clear()
            ribbon.Button1.PerformClick()

            server.Kill()
            Dim mail = server.StandardOutput.ReadToEnd()
            Dim times = Function(text As String) mail.Split({text}, StringSplitOptions.None).Length - 1
            ' Two shares to two recipients give 4 messages, each with one To address. So each
            ' address appears twice, and the subject and the attachment appear in all 4 messages.
            Assert.Equal({4, 2, 2, 4, 4}, {times("END MESSAGE"), times("To: a@example.com"), times("To: b@example.com"), times("Subject: Minutes"), times("filename=report.txt")})
        End Using
        Assert.Equal(Enumerable.Repeat("The document was succesfully shared!", 2), dialogs.Messages)
        ' The test expects the password to be remembered and shown again, but not saved in the
        ' settings exactly as typed.
        Assert.Equal({"alice", "example.com", "secret", "127.0.0.1", port.ToString(), "False", "a@example.com ; b@example.com", "Minutes"}, shown)
        Assert.NotEqual("secret", GetSetting("RenteLor Software", "auth", "3"))
        Assert.False(Windows.Forms.Application.OpenForms.Cast(Of Form)().Any(Function(form) form.Visible))
        ' The sent copy is let go: nothing holds it open.
        IO.File.Open(IO.Path.Combine(IO.Path.GetTempPath(), "report.txt"), IO.FileMode.Open, IO.FileAccess.ReadWrite, IO.FileShare.None).Dispose()
    End Sub

    <Fact>
    Sub ShareAsksToSaveFirstAndShowsTheSmtpError()
        ' With no document name, the document was never saved (Path is empty). Sharing must stop
        ' at the save prompt, before any login form.
        Start().Button1.PerformClick()
        Assert.Equal({"Please save the document first, before sending!"}, dialogs.Messages)
        Assert.Empty(dialogs.Shown.OfType(Of LoginForm1)())

        ' A document saved in the temp folder itself, where the copies to send are made.
        Dim document = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".txt")
        ' Sending copies the document into the temp folder under its own name, so here the copy's
        ' path is this very file.
        IO.File.WriteAllText(document, "the report")
        ' Nothing listens on this free port, so sending must fail with the SMTP error.
        dialogs.Answer = Sharing(FreePort(), New List(Of String))
        Start(document).Button1.PerformClick()
        ' The first message is the save prompt from above; the second is the send error.
        Assert.Equal(2, dialogs.Messages.Count)
        Assert.EndsWith("Make sure credentials are correct, ISP is not blocking the port and smtp is enabled in your webmail!", dialogs.Messages(1))
        ' The test expects the document's text to be unchanged after the failed send, even though
        ' its copy's path was the same file.
        Assert.Equal("the report", IO.File.ReadAllText(document))
    End Sub
End Class
