' Stand-in for Word, the program that loads the add-in: it opens the document named on its command
' line, creates the add-in through ThisAddIn with its Application, and shows the ribbon's tab,
' groups and controls as plain WinForms controls.
Imports Microsoft.Office.Interop.Word
Imports Microsoft.Office.Tools.Ribbon

Module Host
    ''' <summary>Each runs every 100 ms on the window's thread, to show what the add-in wrote.</summary>
    ReadOnly refreshes As New List(Of Action)

    <STAThread>
    Sub Main(ByVal args As String())
        Dim path As String = If(args.Length > 0, args(0), "")
        Dim app As New Microsoft.Office.Interop.Word.Application(New Document(path))
        Dim window As New Form With {.Text = app.ActiveDocument.FullName & " - Word", .Width = 1000, .Height = 600}
        Dim text As New TextBox With {.Multiline = True, .Dock = DockStyle.Fill, .ScrollBars = ScrollBars.Vertical, .HideSelection = False}
        ' The file is read as plain text whatever its format, unlike Word, which parses the
        ' document's own format.
        If path.Length > 0 Then text.Text = IO.File.ReadAllText(path)
        AddHandler text.TextChanged, Sub() app.ActiveDocument.Saved = False
        ' The selection is copied from the text box only on the next 100 ms tick, so
        ' Selection.Text can lag behind. In Word, Selection.Text gives the current selection
        ' whenever it is read.
        refreshes.Add(Sub() app.Selection.Text = text.SelectedText)
        window.Controls.Add(text)

        Dim ribbons As RibbonBase() = New Word_Power_Package.ThisAddIn(app).CreateRibbonObjects()
        Dim tabs As New TabControl With {.Dock = DockStyle.Top, .Height = 190}
        For Each ribbon As RibbonBase In ribbons
            For Each tab As RibbonTab In ribbon.Tabs
                Dim page As New TabPage(tab.Label)
                Dim groups As New FlowLayoutPanel With {.Dock = DockStyle.Fill}
                For Each group As RibbonGroup In tab.Groups
                    groups.Controls.Add(Show(group))
                Next
                page.Controls.Add(groups)
                tabs.TabPages.Add(page)
            Next
        Next
        window.Controls.Add(tabs)

        Dim refresh As New Timer With {.Interval = 100}
        AddHandler refresh.Tick, Sub() refreshes.ForEach(Sub(r) r())
        refresh.Start()
        AddHandler window.Shown, Sub() Array.ForEach(ribbons, Sub(r) r.PerformLoad())
        AddHandler window.FormClosed, Sub() Array.ForEach(ribbons, Sub(r) r.PerformClose())
        AddHandler Windows.Forms.Application.ThreadException, Sub(sender, e) Console.Error.WriteLine(e.Exception)
        Windows.Forms.Application.Run(window)
    End Sub

    ''' <summary>The WinForms control for a ribbon control; a group, box or button group shows its items.</summary>
    Function Show(ByVal component As RibbonComponent) As Control
        If TypeOf component Is RibbonGroup Then
            Dim group As RibbonGroup = component
            Dim panel As New FlowLayoutPanel With {.AutoSize = True, .WrapContents = False}
            If group.GetType() Is GetType(RibbonGroup) Then
                panel.FlowDirection = FlowDirection.TopDown
                panel.BorderStyle = BorderStyle.FixedSingle
                panel.Controls.Add(New Label With {.Text = group.Label, .AutoSize = True})
            End If
            For Each item As RibbonComponent In group.Items
                panel.Controls.Add(Show(item))
            Next
            Return panel
        ElseIf TypeOf component Is RibbonButton Then
            Dim button As RibbonButton = component
            Dim control As New Button With {.Text = button.Label, .AutoSize = True, .TextImageRelation = TextImageRelation.ImageBeforeText}
            If button.ShowImage Then control.Image = button.Image
            AddHandler control.Click, Sub() button.PerformClick()
            Return control
        End If
        Dim labelled As New FlowLayoutPanel With {.AutoSize = True, .WrapContents = False}
        labelled.Controls.Add(New Label With {.Text = component.Label, .AutoSize = True})
        If TypeOf component Is RibbonEditBox Then
            Dim edit As RibbonEditBox = component
            Dim box As New TextBox With {.Width = 160}
            AddHandler box.TextChanged, Sub() edit.Text = box.Text
            refreshes.Add(Sub() If box.Text <> edit.Text Then box.Text = edit.Text)
            labelled.Controls.Add(box)
        Else
            Dim dropDown As RibbonDropDown = component
            Dim list As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 180}
            AddHandler list.SelectedIndexChanged, Sub() dropDown.SelectedItemIndex = list.SelectedIndex
            refreshes.Add(Sub()
                              Dim labels As String() = dropDown.Items.Select(Function(item) item.Label).ToArray()
                              If Not labels.SequenceEqual(list.Items.Cast(Of String)()) Then
                                  list.Items.Clear()
                                  list.Items.AddRange(labels)
                              End If
                          End Sub)
            labelled.Controls.Add(list)
        End If
        Return labelled
    End Function
End Module
