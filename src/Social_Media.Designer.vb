<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Social_Media
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Facebook = New System.Windows.Forms.Button()
        Me.Twitter = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(260, 40)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Do you like Word Power Pack? Recommend it to your friends!"
        '
        'Facebook
        '
        Me.Facebook.Image = My.Resources.Resources.facebook
        Me.Facebook.Location = New System.Drawing.Point(12, 52)
        Me.Facebook.Name = "Facebook"
        Me.Facebook.Size = New System.Drawing.Size(125, 50)
        Me.Facebook.TabIndex = 1
        '
        'Twitter
        '
        Me.Twitter.Image = My.Resources.Resources.t2
        Me.Twitter.Location = New System.Drawing.Point(147, 52)
        Me.Twitter.Name = "Twitter"
        Me.Twitter.Size = New System.Drawing.Size(125, 50)
        Me.Twitter.TabIndex = 2
        '
        'Social_Media
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 114)
        Me.Controls.Add(Me.Twitter)
        Me.Controls.Add(Me.Facebook)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Social_Media"
        Me.Text = "Recommend Software"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Facebook As System.Windows.Forms.Button
    Friend WithEvents Twitter As System.Windows.Forms.Button

End Class
