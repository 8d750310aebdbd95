<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Me.components = New System.ComponentModel.Container
        Me.niTray = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.cmsTray = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiViewInbox = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiComposeMail = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiSearchMail = New System.Windows.Forms.ToolStripMenuItem
        Me.tstbSearch = New System.Windows.Forms.ToolStripTextBox
        Me.tssMail = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiCheckMailNow = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiTellMeAgain = New System.Windows.Forms.ToolStripMenuItem
        Me.tssSettings = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiOptions = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiChangeAccount = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiNewVersion = New System.Windows.Forms.ToolStripMenuItem
        Me.tssExit = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiExit = New System.Windows.Forms.ToolStripMenuItem
        Me.tmrCheckMail = New System.Windows.Forms.Timer(Me.components)
        Me.tmrVersionCheck = New System.Windows.Forms.Timer(Me.components)
        Me.cmsTray.SuspendLayout()
        Me.SuspendLayout()
        '
        'niTray
        '
        Me.niTray.ContextMenuStrip = Me.cmsTray
        Me.niTray.Icon = My.Resources.Resources.ico_gmail
        Me.niTray.Text = "EVRARO Gmail"
        Me.niTray.Visible = True
        '
        'cmsTray
        '
        Me.cmsTray.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiViewInbox, Me.tsmiComposeMail, Me.tsmiSearchMail, Me.tssMail, Me.tsmiCheckMailNow, Me.tsmiTellMeAgain, Me.tssSettings, Me.tsmiOptions, Me.tsmiChangeAccount, Me.tsmiAbout, Me.tsmiNewVersion, Me.tssExit, Me.tsmiExit})
        Me.cmsTray.Name = "cmsTray"
        Me.cmsTray.Size = New System.Drawing.Size(176, 242)
        '
        'tsmiViewInbox
        '
        Me.tsmiViewInbox.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.tsmiViewInbox.Image = My.Resources.Resources.img_email
        Me.tsmiViewInbox.Name = "tsmiViewInbox"
        Me.tsmiViewInbox.Size = New System.Drawing.Size(175, 22)
        Me.tsmiViewInbox.Text = "View Inbox"
        '
        'tsmiComposeMail
        '
        Me.tsmiComposeMail.Image = My.Resources.Resources.img_email_edit
        Me.tsmiComposeMail.Name = "tsmiComposeMail"
        Me.tsmiComposeMail.Size = New System.Drawing.Size(175, 22)
        Me.tsmiComposeMail.Text = "Compose Mail"
        '
        'tsmiSearchMail
        '
        Me.tsmiSearchMail.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tstbSearch})
        Me.tsmiSearchMail.Image = My.Resources.Resources.img_search
        Me.tsmiSearchMail.Name = "tsmiSearchMail"
        Me.tsmiSearchMail.Size = New System.Drawing.Size(175, 22)
        Me.tsmiSearchMail.Text = "Search Mail"
        '
        'tstbSearch
        '
        Me.tstbSearch.Name = "tstbSearch"
        Me.tstbSearch.Size = New System.Drawing.Size(150, 23)
        '
        'tssMail
        '
        Me.tssMail.Name = "tssMail"
        Me.tssMail.Size = New System.Drawing.Size(172, 6)
        '
        'tsmiCheckMailNow
        '
        Me.tsmiCheckMailNow.Image = My.Resources.Resources.img_email_go
        Me.tsmiCheckMailNow.Name = "tsmiCheckMailNow"
        Me.tsmiCheckMailNow.Size = New System.Drawing.Size(175, 22)
        Me.tsmiCheckMailNow.Text = "Check Mail Now"
        '
        'tsmiTellMeAgain
        '
        Me.tsmiTellMeAgain.Image = My.Resources.Resources.img_magnifier
        Me.tsmiTellMeAgain.Name = "tsmiTellMeAgain"
        Me.tsmiTellMeAgain.Size = New System.Drawing.Size(175, 22)
        Me.tsmiTellMeAgain.Text = "Tell me Again..."
        '
        'tssSettings
        '
        Me.tssSettings.Name = "tssSettings"
        Me.tssSettings.Size = New System.Drawing.Size(172, 6)
        '
        'tsmiOptions
        '
        Me.tsmiOptions.Image = My.Resources.Resources.img_wrench
        Me.tsmiOptions.Name = "tsmiOptions"
        Me.tsmiOptions.Size = New System.Drawing.Size(175, 22)
        Me.tsmiOptions.Text = "Options"
        '
        'tsmiChangeAccount
        '
        Me.tsmiChangeAccount.Image = My.Resources.Resources.img_key
        Me.tsmiChangeAccount.Name = "tsmiChangeAccount"
        Me.tsmiChangeAccount.Size = New System.Drawing.Size(175, 22)
        Me.tsmiChangeAccount.Text = "Change account..."
        '
        'tsmiAbout
        '
        Me.tsmiAbout.Name = "tsmiAbout"
        Me.tsmiAbout.Size = New System.Drawing.Size(175, 22)
        Me.tsmiAbout.Text = "About..."
        '
        'tsmiNewVersion
        '
        Me.tsmiNewVersion.Image = My.Resources.Resources.img_newver
        Me.tsmiNewVersion.Name = "tsmiNewVersion"
        Me.tsmiNewVersion.Size = New System.Drawing.Size(175, 22)
        Me.tsmiNewVersion.Text = "New version available"
        Me.tsmiNewVersion.Visible = False
        '
        'tssExit
        '
        Me.tssExit.Name = "tssExit"
        Me.tssExit.Size = New System.Drawing.Size(172, 6)
        '
        'tsmiExit
        '
        Me.tsmiExit.Image = My.Resources.Resources.img_cross
        Me.tsmiExit.Name = "tsmiExit"
        Me.tsmiExit.Size = New System.Drawing.Size(175, 22)
        Me.tsmiExit.Text = "Exit"
        '
        'tmrVersionCheck
        '
        Me.tmrVersionCheck.Interval = 500
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(120, 40)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = My.Resources.Resources.ico_app
        Me.Location = New System.Drawing.Point(-2000, -2000)
        Me.Name = "frmMain"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "EVRARO Gmail"
        Me.cmsTray.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents niTray As System.Windows.Forms.NotifyIcon
    Friend WithEvents cmsTray As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiViewInbox As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiComposeMail As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiSearchMail As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tstbSearch As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents tssMail As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiCheckMailNow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiTellMeAgain As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tssSettings As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiChangeAccount As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiNewVersion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tssExit As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmrCheckMail As System.Windows.Forms.Timer
    Friend WithEvents tmrVersionCheck As System.Windows.Forms.Timer
End Class
