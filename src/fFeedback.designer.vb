<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fFeedback
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Private mainMenu1 As System.Windows.Forms.MainMenu

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.mnuCancel = New System.Windows.Forms.MenuItem
        Me.mnuSend = New System.Windows.Forms.MenuItem
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.chkReply = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtEMail = New System.Windows.Forms.TextBox
        Me.txtBody = New System.Windows.Forms.TextBox
        Me.lblHeader = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Sending = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.Sending.SuspendLayout()
        Me.SuspendLayout()
        '
        'mainMenu1
        '
        Me.mainMenu1.MenuItems.Add(Me.mnuCancel)
        Me.mainMenu1.MenuItems.Add(Me.mnuSend)
        '
        'mnuCancel
        '
        Me.mnuCancel.Text = "&Cancel"
        '
        'mnuSend
        '
        Me.mnuSend.Text = "&Send!"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(3, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 20)
        Me.Label2.Text = "My name:"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(76, 71)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(160, 21)
        Me.txtName.TabIndex = 3
        '
        'chkReply
        '
        Me.chkReply.Location = New System.Drawing.Point(3, 31)
        Me.chkReply.Name = "chkReply"
        Me.chkReply.Size = New System.Drawing.Size(233, 20)
        Me.chkReply.TabIndex = 4
        Me.chkReply.Text = "If it is possible, I would like a reply"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(3, 95)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 20)
        Me.Label3.Text = "My e-mail:"
        '
        'txtEMail
        '
        Me.txtEMail.Location = New System.Drawing.Point(76, 98)
        Me.txtEMail.Name = "txtEMail"
        Me.txtEMail.Size = New System.Drawing.Size(160, 21)
        Me.txtEMail.TabIndex = 7
        '
        'txtBody
        '
        Me.txtBody.Location = New System.Drawing.Point(3, 125)
        Me.txtBody.Multiline = True
        Me.txtBody.Name = "txtBody"
        Me.txtBody.Size = New System.Drawing.Size(233, 95)
        Me.txtBody.TabIndex = 9
        '
        'lblHeader
        '
        Me.lblHeader.Location = New System.Drawing.Point(3, 4)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(233, 20)
        Me.lblHeader.Text = "[header]"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label1.Location = New System.Drawing.Point(4, 227)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(232, 41)
        Me.Label1.Text = "All the fields are optional." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "You need an Internet connection in order to send your feedba" & _
            "ck."
        '
        'Sending
        '
        Me.Sending.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Sending.BackColor = System.Drawing.Color.Red
        Me.Sending.Controls.Add(Me.Label4)
        Me.Sending.Location = New System.Drawing.Point(28, 57)
        Me.Sending.Name = "Sending"
        Me.Sending.Size = New System.Drawing.Size(184, 100)
        Me.Sending.Visible = False
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(3, 41)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(178, 20)
        Me.Label4.Text = "Sending..."
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'fFeedback
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.Sending)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblHeader)
        Me.Controls.Add(Me.txtBody)
        Me.Controls.Add(Me.txtEMail)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.chkReply)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.Label2)
        Me.Menu = Me.mainMenu1
        Me.Name = "fFeedback"
        Me.Text = "Leave feedback..."
        Me.Sending.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents mnuCancel As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSend As System.Windows.Forms.MenuItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents chkReply As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtEMail As System.Windows.Forms.TextBox
    Friend WithEvents txtBody As System.Windows.Forms.TextBox
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Sending As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
