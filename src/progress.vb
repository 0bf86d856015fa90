''' <summary>
''' A dialog that collects recipients, subject and body, keeps them in VB's per-user settings store,
''' and emails the active Word document. Load fills the three boxes from the saved values or
''' defaults. On OK the entries are saved and the inputs are swapped for a busy label and picture.
''' The send then runs on a worker thread while the UI thread pumps messages, and the form closes
''' when the thread ends. The worker reads the text boxes and SMTPset straight from the form.
''' </summary>
Public Class progress
    Public SMTPset As SMTPSettings
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub OK_Button_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        ' Keys 1 to 3 must match those read in Dialog1_Load so the entries reappear next time.
        SaveSetting("RenteLor Software", "receipt", "1", TextBox1.Text)
        SaveSetting("RenteLor Software", "receipt", "2", TextBox2.Text)
        SaveSetting("RenteLor Software", "receipt", "3", TextBox3.Text)

        Me.TextBox1.Visible = False
        Me.TextBox2.Visible = False
        Me.TextBox3.Visible = False

        Me.Label1.Visible = False
        Me.Label2.Visible = False
        Me.Label3.Visible = False

        ' Hiding OK_Button keeps a second click from starting another send while DoEvents is still
        ' processing input.
        Me.OK_Button.Visible = False


        Me.Label4.Visible = True
        Me.PictureBox1.Visible = True


        Dim t As Threading.Thread
        t = New Threading.Thread(AddressOf sendDelegate)
        t.Start()
        ' Pump messages until the send thread ends so the busy animation keeps drawing and the
        ' dialog stays open; Close runs only after sending finishes.
        Do While t.IsAlive
            Windows.Forms.Application.DoEvents()
        Loop
        Me.Close()
        
    End Sub

    Private Sub sendDelegate()
        Dim app As Microsoft.Office.Interop.Word.Application
        app = Globals.ThisAddIn.Application
        ' SMTPset must be assigned before the button is clicked.
        Dim fromEmail As String = Me.SMTPset.email & "@" & Me.SMTPset.domain
        Dim tos As String = Me.TextBox1.Text.Replace(" ", "")
        Dim strEmailRecipenTo() As String = tos.Split(New Char() {";"c}, StringSplitOptions.RemoveEmptyEntries)
        Dim strSubject As String = Me.TextBox2.Text
        Dim strBody As String = Me.TextBox3.Text & "<br /><a href=""http://publisher.example/2010/08/word-2010-power-house-add-in/"">Shared by Word Power Pack From 'RenteLor Software'</a>"
        ' The only attachment is the active document's FullName.
        Dim aStrFiles(0) As String
        aStrFiles(0) = app.ActiveDocument.FullName
        SendEmailMessage(fromEmail, strEmailRecipenTo, strSubject, strBody, aStrFiles, SMTPset)

        ' Only this local reference is cleared; the Word application itself stays open.
        app = Nothing
    End Sub

    Private Sub Dialog1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The defaults apply only when nothing has been saved under these keys yet.
        Me.TextBox1.Text = GetSetting("RenteLor Software", "receipt", "1", "email1@example.com ; email2@example.com")
        Me.TextBox2.Text = GetSetting("RenteLor Software", "receipt", "2", "The document we were working on")
        Me.TextBox3.Text = GetSetting("RenteLor Software", "receipt", "3", "Hi, here is the document we were working on")
    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub
End Class
