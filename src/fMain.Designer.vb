<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fMain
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
        Me.mainMenu1 = New System.Windows.Forms.MainMenu()
        Me.mnuMenu = New System.Windows.Forms.MenuItem()
        Me.mnuAbout = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.mnuFeedback = New System.Windows.Forms.MenuItem()
        Me.mnuNewFeature = New System.Windows.Forms.MenuItem()
        Me.mnuNewSoftware = New System.Windows.Forms.MenuItem()
        Me.mnuReportBug = New System.Windows.Forms.MenuItem()
        Me.mnuErase = New System.Windows.Forms.MenuItem()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkAppointments = New System.Windows.Forms.CheckBox()
        Me.chkContacts = New System.Windows.Forms.CheckBox()
        Me.chkTasks = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'mainMenu1
        '
        Me.mainMenu1.MenuItems.Add(Me.mnuMenu)
        Me.mainMenu1.MenuItems.Add(Me.mnuErase)
        '
        'mnuMenu
        '
        Me.mnuMenu.MenuItems.Add(Me.mnuAbout)
        Me.mnuMenu.MenuItems.Add(Me.MenuItem5)
        Me.mnuMenu.MenuItems.Add(Me.mnuFeedback)
        Me.mnuMenu.MenuItems.Add(Me.mnuNewFeature)
        Me.mnuMenu.MenuItems.Add(Me.mnuNewSoftware)
        Me.mnuMenu.MenuItems.Add(Me.mnuReportBug)
        Me.mnuMenu.Text = "&Menu"
        '
        'mnuAbout
        '
        Me.mnuAbout.Text = "&About"
        '
        'MenuItem5
        '
        Me.MenuItem5.Text = "-"
        '
        'mnuFeedback
        '
        Me.mnuFeedback.Text = "&Leave feedback"
        '
        'mnuNewFeature
        '
        Me.mnuNewFeature.Text = "&Suggest new feature"
        '
        'mnuNewSoftware
        '
        Me.mnuNewSoftware.Text = "&Suggest new software!"
        '
        'mnuReportBug
        '
        Me.mnuReportBug.Text = "&Report a bug !!!"
        '
        'mnuErase
        '
        Me.mnuErase.Text = "&Erase!"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(3, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(222, 16)
        Me.Label1.Text = "What do you want to erase today?"
        '
        'chkAppointments
        '
        Me.chkAppointments.Location = New System.Drawing.Point(4, 29)
        Me.chkAppointments.Name = "chkAppointments"
        Me.chkAppointments.Size = New System.Drawing.Size(221, 20)
        Me.chkAppointments.TabIndex = 1
        Me.chkAppointments.Text = "Appointments"
        '
        'chkContacts
        '
        Me.chkContacts.Location = New System.Drawing.Point(4, 55)
        Me.chkContacts.Name = "chkContacts"
        Me.chkContacts.Size = New System.Drawing.Size(221, 20)
        Me.chkContacts.TabIndex = 2
        Me.chkContacts.Text = "Contacts"
        '
        'chkTasks
        '
        Me.chkTasks.Location = New System.Drawing.Point(4, 81)
        Me.chkTasks.Name = "chkTasks"
        Me.chkTasks.Size = New System.Drawing.Size(221, 20)
        Me.chkTasks.TabIndex = 3
        Me.chkTasks.Text = "Tasks"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(4, 128)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(221, 33)
        Me.Label2.Text = "This application is provided as is." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Use it at your risk!"
        '
        'fMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.chkTasks)
        Me.Controls.Add(Me.chkContacts)
        Me.Controls.Add(Me.chkAppointments)
        Me.Controls.Add(Me.Label1)
        Me.Menu = Me.mainMenu1
        Me.MinimizeBox = False
        Me.Name = "fMain"
        Me.Text = "[title]"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents mnuMenu As System.Windows.Forms.MenuItem
    Friend WithEvents mnuErase As System.Windows.Forms.MenuItem
    Friend WithEvents chkAppointments As System.Windows.Forms.CheckBox
    Friend WithEvents chkContacts As System.Windows.Forms.CheckBox
    Friend WithEvents chkTasks As System.Windows.Forms.CheckBox
    Friend WithEvents mnuAbout As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFeedback As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNewFeature As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNewSoftware As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuReportBug As System.Windows.Forms.MenuItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
