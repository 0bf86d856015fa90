' Ribbon for a Word add-in that, on load, runs a 14-day first-use check against a stored serial,
' may show a social-media dialog, restores a to-do list from the user's settings store, and then
' starts a background thread that mirrors the document selection into the keyword box. The search
' buttons open the default browser on a web search for that keyword, encoded by URLEncode. The
' to-do buttons change DropDown1 and then persist the whole list through SaveTodoData, which
' ReconstructTodoData reads back on the next load. The polling thread is started at the end of
' Load and aborted on Close.
Imports Microsoft.Office.Tools.Ribbon
Imports System.Windows.Forms
Imports System.Threading


Public Class Ribbon1
    ''' <summary>
    ''' Created with the ribbon but started only at the end of Load; the same instance is aborted on
    ''' Close.
    ''' </summary>
    Dim SyncT As New Thread(AddressOf SyncKey)
    ''' <summary>
    ''' Captures the thread Load runs on, so SyncKey can do its Word and ribbon work there rather
    ''' than on SyncT.
    ''' </summary>
    Dim SyncUI As SynchronizationContext
    ''' <summary>
    ''' Last selection text copied into EditBox1, compared on each poll so the box is overwritten
    ''' only when the selection changes.
    ''' </summary>
    Dim SyncedSelection As String

    Private Sub Ribbon1_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Close
        SyncT.Abort()
    End Sub

    Private Sub Ribbon1_Load(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonUIEventArgs) Handles MyBase.Load
        ' The first-run timestamp, which is empty on the very first load.
        Dim Regi As String = GetSetting("RenteLor Software", "config", "time_wordpowerpack", "")

        Dim RegiDatum As DateTime

        ' If parsing fails, RegiDatum stays DateTime.MinValue, so the day difference exceeds 14
        ' and the serial check runs.
        DateTime.TryParse(Regi, RegiDatum)

        If Regi.Length = 0 Then
            ' Records now as the start of the 14-day period, and no serial check runs on this
            ' first load.
            Call SaveSetting("RenteLor Software", "config", "time_wordpowerpack", Date.Now)
        ElseIf (DateDiff(DateInterval.Day, RegiDatum, Date.Now) > 14) Then
            Dim SerialNummer As String = GetSetting("SoltaVex", "config", "serial", "")
            ' The stored serial is compared case-insensitively with the one hardwareid produces;
            ' for example, on day 15 with no serial stored, the dialog opens.
            If Not SerialNummer.ToLower.Equals(New hardwareid().getSerial().ToLower) Then
                Dim loginf = New SerialForm()
                loginf.StartPosition = FormStartPosition.CenterScreen
                loginf.ShowInTaskbar = True
                Dim Result As DialogResult
                ' Reopens the dialog as long as it closes with DialogResult.None.
                Do

                    Result = loginf.ShowDialog()

                Loop While Result = DialogResult.None
            End If
        End If

        Dim f2 = New Social_Media
        Dim toonshare As String = GetSetting("RenteLor Software", "config", "social_wordpowerpack", Boolean.FalseString)
        Dim showScherm As Boolean

        ' Missing or unparseable text leaves showScherm False, so the dialog is shown; with the
        ' default of False it keeps appearing until the setting holds True.
        Boolean.TryParse(toonshare, showScherm)

        If Not showScherm Then
            f2.StartPosition = FormStartPosition.CenterScreen
            f2.ShowInTaskbar = True
            f2.ShowDialog()
        End If


        ReconstructTodoData()
        ' Started after the list is restored. From then on it checks the selection every 100 ms
        ' on this thread, the ribbon's.
        SyncUI = New WindowsFormsSynchronizationContext()
        SyncT.Start()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles Button1.Click
        ' Path is empty for a document never saved to disk, and Saved is false while there are
        ' unsaved edits; both checks must pass before the dialog opens.
        If Globals.ThisAddIn.Application.ActiveDocument.Path.Length > 0 AndAlso Globals.ThisAddIn.Application.ActiveDocument.Saved Then
            Dim loginf2 = New LoginForm1()
            loginf2.ShowInTaskbar = True
            loginf2.ShowDialog()
        Else
            MsgBox("Please save the document first, before sending!")
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)

    End Sub


    ''' <summary>
    ''' Copies the selection into the keyword box when it changes, checked every 100 ms on the
    ''' ribbon's thread, so a typed keyword stays until the selection changes. Exceptions are
    ''' swallowed so the loop keeps running, for example while no document is open.
    ''' </summary>
    Private Sub SyncKey()
        While True
            ' Post queues the closure on SyncUI's thread without waiting, so one check runs there
            ' about every 100 ms while this loop only sleeps.
            SyncUI.Post(Sub()
                            Try
                                If Not (Globals.ThisAddIn.Application.ActiveDocument Is Nothing) AndAlso Globals.ThisAddIn.Application.Selection.Text <> SyncedSelection Then
                                    SyncedSelection = Globals.ThisAddIn.Application.Selection.Text
                                    Globals.Ribbons.Ribbon1.EditBox1.Text = SyncedSelection
                                End If
                            Catch ex As Exception

                            End Try
                        End Sub, Nothing)
            Thread.Sleep(100)
        End While
    End Sub

    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles Button2.Click
        ' Spaces become '+' in the query; URLEncode decides which other characters are kept.
        System.Diagnostics.Process.Start("http://www.google.nl/search?hl=en&source=hp&q=" & URLEncode(EditBox1.Text, True))
    End Sub

    ''' <summary>
    ''' Builds the result one character at a time: ASCII digits, letters and '.' are copied, a space
    ''' becomes '+' or '%20', and any other character is left out. For example, 'a.b c!' in plus
    ''' mode gives 'a.b+c'. An empty input returns an empty string because the loop condition holds
    ''' at once.
    ''' </summary>
    Function URLEncode(ByVal StringToEncode As String, Optional ByVal UsePlusRatherThanHexForSpace As Boolean = False) As String

        Dim TempAns As String = ""
        Dim CurChr As Integer
        CurChr = 1
        ' CurChr is 1-based to match Mid, and the loop stops once it has passed the last
        ' character.
        Do Until CurChr - 1 = Len(StringToEncode)
            Select Case Asc(Mid(StringToEncode, CurChr, 1))
                Case 48 To 57, 65 To 90, 97 To 122
                    TempAns = TempAns & Mid(StringToEncode, CurChr, 1)
                Case 32
                    If UsePlusRatherThanHexForSpace = True Then
                        TempAns = TempAns & "+"
                    Else
                        TempAns = TempAns & "%" & Hex(32)
                    End If
                Case 46
                    TempAns = TempAns & Mid(StringToEncode, CurChr, 1)
            End Select

            CurChr = CurChr + 1
        Loop

        URLEncode = TempAns
    End Function


    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles Button3.Click
        System.Diagnostics.Process.Start("http://www.youtube.com/results?search_query=" & URLEncode(EditBox1.Text, True))
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles Button4.Click
        System.Diagnostics.Process.Start("http://www.google.com/search?hl=en&biw=1920&bih=912&tbs=nws%3A1&q=" & URLEncode(EditBox1.Text, True))
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles Button5.Click
        System.Diagnostics.Process.Start("http://www.google.nl/images?hl=nl&source=imghp&q=" & URLEncode(EditBox1.Text, True))
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles Button6.Click
        System.Diagnostics.Process.Start("http://ezinearticles.com/search/?q=" & URLEncode(EditBox1.Text, True))
    End Sub


    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles Button7.Click
        System.Diagnostics.Process.Start("http://en.wikipedia.org/wiki/Special:Search?go=Go&search=" & URLEncode(EditBox1.Text, True))
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles Button8.Click
        System.Diagnostics.Process.Start("http://quotes.dictionary.com/search/" & URLEncode(EditBox1.Text, True))
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)

        Dim socialMedia = New Social_Media()
        socialMedia.ShowInTaskbar = True
        socialMedia.ShowDialog()
    End Sub
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        Dim keeper As TableSerializing = New TableSerializing(Globals.ThisAddIn.Application.ActiveDocument.Tables.Item(1))
    End Sub


    Private Sub Button10_Click_1(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles Button10.Click
        Dim todoItem As RibbonDropDownItem = Globals.Factory.GetRibbonFactory().CreateRibbonDropDownItem()
        todoItem.Label = EditBox2.Text
        ' Empty or duplicate labels are added as they are, and the list is saved straight after.
        DropDown1.Items.Add(todoItem)

        SaveTodoData()

    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles Button11.Click
        DropDown1.Items.Clear()
        SaveTodoData()

    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles Button12.Click
        ' SelectedItemIndex is negative when nothing is selected, in which case nothing is removed
        ' or saved.
        If (DropDown1.SelectedItemIndex >= 0) Then
            DropDown1.Items.RemoveAt(DropDown1.SelectedItemIndex)
            SaveTodoData()
        End If
    End Sub
    ''' <summary>
    ''' Joins the labels with line breaks and no trailing one, so 'a' and 'b' give 'a', a newline,
    ''' then 'b'. It then stores the Base64 of that text's UTF-8 bytes, which ReconstructTodoData
    ''' reverses.
    ''' </summary>
    Sub SaveTodoData()
        Dim todostring As String = ""
        For Each item As RibbonDropDownItem In DropDown1.Items
            todostring &= item.Label
            ' IndexOf finds this item object, so only the last item gets no line break after it.
            If (DropDown1.Items.IndexOf(item) < DropDown1.Items.Count - 1) Then
                todostring &= vbNewLine
            End If
        Next
        Dim oorspr = System.Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(todostring))
        Call SaveSetting("RenteLor Software", "config", "todo_wordpowerpack", oorspr)
    End Sub
    Sub ReconstructTodoData()
        ' With no stored value, the empty string decodes to no bytes and an empty text, so no
        ' items are added.
        Dim backToOriginal As String = System.Text.Encoding.UTF8.GetString(System.Convert.FromBase64String(GetSetting("RenteLor Software", "config", "todo_wordpowerpack", "")))

        For Each item As String In backToOriginal.Split(New String() {vbNewLine}, StringSplitOptions.None)
            ' Empty lines are skipped, so an item saved with an empty label does not come back on
            ' the next load.
            If (item.Length > 0) Then
                Dim rec_label = Globals.Factory.GetRibbonFactory().CreateRibbonDropDownItem()
                rec_label.Label = item
                DropDown1.Items.Add(rec_label)
            End If
        Next
    End Sub

    Private Sub Button9_Click_1(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles Button9.Click
        ' Opens the social-media dialog on demand, whatever the stored setting says.
        Dim socialMedia = New Social_Media()
        socialMedia.ShowInTaskbar = True
        socialMedia.ShowDialog()
    End Sub

End Class
