Partial Class Ribbon1
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        If (container IsNot Nothing) Then
            container.Add(Me)
        End If

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New(Globals.Factory.GetRibbonFactory())

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Component Designer.
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer.
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PowerPack = Me.Factory.CreateRibbonTab
        Me.MSWshare = Me.Factory.CreateRibbonGroup
        Me.Box1 = Me.Factory.CreateRibbonBox
        Me.Button1 = Me.Factory.CreateRibbonButton
        Me.Button9 = Me.Factory.CreateRibbonButton
        Me.Group2 = Me.Factory.CreateRibbonGroup
        Me.Box2 = Me.Factory.CreateRibbonBox
        Me.EditBox1 = Me.Factory.CreateRibbonEditBox
        Me.Box3 = Me.Factory.CreateRibbonBox
        Me.Button2 = Me.Factory.CreateRibbonButton
        Me.Button3 = Me.Factory.CreateRibbonButton
        Me.Button4 = Me.Factory.CreateRibbonButton
        Me.Button5 = Me.Factory.CreateRibbonButton
        Me.Box4 = Me.Factory.CreateRibbonBox
        Me.Button6 = Me.Factory.CreateRibbonButton
        Me.Button7 = Me.Factory.CreateRibbonButton
        Me.Button8 = Me.Factory.CreateRibbonButton
        Me.Group1 = Me.Factory.CreateRibbonGroup
        Me.DropDown1 = Me.Factory.CreateRibbonDropDown
        Me.Box5 = Me.Factory.CreateRibbonBox
        Me.EditBox2 = Me.Factory.CreateRibbonEditBox
        Me.Button10 = Me.Factory.CreateRibbonButton
        Me.ButtonGroup1 = Me.Factory.CreateRibbonButtonGroup
        Me.Button11 = Me.Factory.CreateRibbonButton
        Me.Button12 = Me.Factory.CreateRibbonButton
        Me.PowerPack.SuspendLayout()
        Me.MSWshare.SuspendLayout()
        Me.Box1.SuspendLayout()
        Me.Group2.SuspendLayout()
        Me.Box2.SuspendLayout()
        Me.Box3.SuspendLayout()
        Me.Box4.SuspendLayout()
        Me.Group1.SuspendLayout()
        Me.Box5.SuspendLayout()
        Me.ButtonGroup1.SuspendLayout()
        '
        'PowerPack
        '
        Me.PowerPack.Groups.Add(Me.MSWshare)
        Me.PowerPack.Groups.Add(Me.Group2)
        Me.PowerPack.Groups.Add(Me.Group1)
        Me.PowerPack.Label = "PowerPack"
        Me.PowerPack.Name = "PowerPack"
        '
        'MSWshare
        '
        Me.MSWshare.Items.Add(Me.Box1)
        Me.MSWshare.Items.Add(Me.Button9)
        Me.MSWshare.Label = "Share Active Document"
        Me.MSWshare.Name = "MSWshare"
        '
        'Box1
        '
        Me.Box1.Items.Add(Me.Button1)
        Me.Box1.Name = "Box1"
        '
        'Button1
        '
        Me.Button1.Label = "Share via e-mail"
        Me.Button1.Name = "Button1"
        '
        'Button9
        '
        Me.Button9.Image = My.Resources.Resources.images
        Me.Button9.Label = "Recommend Software"
        Me.Button9.Name = "Button9"
        Me.Button9.ShowImage = True
        '
        'Group2
        '
        Me.Group2.Items.Add(Me.Box2)
        Me.Group2.Items.Add(Me.Box3)
        Me.Group2.Items.Add(Me.Box4)
        Me.Group2.Label = "Easy Research / Search"
        Me.Group2.Name = "Group2"
        '
        'Box2
        '
        Me.Box2.Items.Add(Me.EditBox1)
        Me.Box2.Name = "Box2"
        '
        'EditBox1
        '
        Me.EditBox1.Label = "Keyword"
        Me.EditBox1.Name = "EditBox1"
        Me.EditBox1.SizeString = "this is a sample sentence"
        Me.EditBox1.Text = Nothing
        '
        'Box3
        '
        Me.Box3.Items.Add(Me.Button2)
        Me.Box3.Items.Add(Me.Button3)
        Me.Box3.Items.Add(Me.Button4)
        Me.Box3.Items.Add(Me.Button5)
        Me.Box3.Name = "Box3"
        '
        'Button2
        '
        Me.Button2.Label = "Google"
        Me.Button2.Name = "Button2"
        '
        'Button3
        '
        Me.Button3.Label = "YouTube"
        Me.Button3.Name = "Button3"
        '
        'Button4
        '
        Me.Button4.Label = "News"
        Me.Button4.Name = "Button4"
        '
        'Button5
        '
        Me.Button5.Label = "Images"
        Me.Button5.Name = "Button5"
        '
        'Box4
        '
        Me.Box4.Items.Add(Me.Button6)
        Me.Box4.Items.Add(Me.Button7)
        Me.Box4.Items.Add(Me.Button8)
        Me.Box4.Name = "Box4"
        '
        'Button6
        '
        Me.Button6.Label = "Articles"
        Me.Button6.Name = "Button6"
        '
        'Button7
        '
        Me.Button7.Label = "WikiPedia"
        Me.Button7.Name = "Button7"
        '
        'Button8
        '
        Me.Button8.Label = "Reference Serach"
        Me.Button8.Name = "Button8"
        '
        'Group1
        '
        Me.Group1.Items.Add(Me.DropDown1)
        Me.Group1.Items.Add(Me.Box5)
        Me.Group1.Items.Add(Me.ButtonGroup1)
        Me.Group1.Label = "To-Do List Manager"
        Me.Group1.Name = "Group1"
        '
        'DropDown1
        '
        Me.DropDown1.Label = " List"
        Me.DropDown1.Name = "DropDown1"
        Me.DropDown1.SizeString = "This is an very important task"
        '
        'Box5
        '
        Me.Box5.Items.Add(Me.EditBox2)
        Me.Box5.Items.Add(Me.Button10)
        Me.Box5.Name = "Box5"
        '
        'EditBox2
        '
        Me.EditBox2.Label = "Add"
        Me.EditBox2.Name = "EditBox2"
        Me.EditBox2.Text = Nothing
        '
        'Button10
        '
        Me.Button10.Label = "Add Task"
        Me.Button10.Name = "Button10"
        '
        'ButtonGroup1
        '
        Me.ButtonGroup1.Items.Add(Me.Button11)
        Me.ButtonGroup1.Items.Add(Me.Button12)
        Me.ButtonGroup1.Name = "ButtonGroup1"
        '
        'Button11
        '
        Me.Button11.Label = "Clear All"
        Me.Button11.Name = "Button11"
        '
        'Button12
        '
        Me.Button12.Label = "Delete Selected"
        Me.Button12.Name = "Button12"
        '
        'Ribbon1
        '
        Me.Name = "Ribbon1"
        Me.RibbonType = "Microsoft.Word.Document"
        Me.Tabs.Add(Me.PowerPack)
        Me.PowerPack.ResumeLayout(False)
        Me.PowerPack.PerformLayout()
        Me.MSWshare.ResumeLayout(False)
        Me.MSWshare.PerformLayout()
        Me.Box1.ResumeLayout(False)
        Me.Box1.PerformLayout()
        Me.Group2.ResumeLayout(False)
        Me.Group2.PerformLayout()
        Me.Box2.ResumeLayout(False)
        Me.Box2.PerformLayout()
        Me.Box3.ResumeLayout(False)
        Me.Box3.PerformLayout()
        Me.Box4.ResumeLayout(False)
        Me.Box4.PerformLayout()
        Me.Group1.ResumeLayout(False)
        Me.Group1.PerformLayout()
        Me.Box5.ResumeLayout(False)
        Me.Box5.PerformLayout()
        Me.ButtonGroup1.ResumeLayout(False)
        Me.ButtonGroup1.PerformLayout()

    End Sub

    Friend WithEvents PowerPack As Microsoft.Office.Tools.Ribbon.RibbonTab
    Friend WithEvents MSWshare As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents Box1 As Microsoft.Office.Tools.Ribbon.RibbonBox
    Friend WithEvents Button1 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Group2 As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents Box2 As Microsoft.Office.Tools.Ribbon.RibbonBox
    Friend WithEvents EditBox1 As Microsoft.Office.Tools.Ribbon.RibbonEditBox
    Friend WithEvents Box3 As Microsoft.Office.Tools.Ribbon.RibbonBox
    Friend WithEvents Button2 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button3 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button4 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button5 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Box4 As Microsoft.Office.Tools.Ribbon.RibbonBox
    Friend WithEvents Button6 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button7 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button8 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button9 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Group1 As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents DropDown1 As Microsoft.Office.Tools.Ribbon.RibbonDropDown
    Friend WithEvents Box5 As Microsoft.Office.Tools.Ribbon.RibbonBox
    Friend WithEvents EditBox2 As Microsoft.Office.Tools.Ribbon.RibbonEditBox
    Friend WithEvents Button10 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents ButtonGroup1 As Microsoft.Office.Tools.Ribbon.RibbonButtonGroup
    Friend WithEvents Button11 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button12 As Microsoft.Office.Tools.Ribbon.RibbonButton
End Class
