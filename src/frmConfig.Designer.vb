<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfig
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfig))
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.tcOptions = New System.Windows.Forms.TabControl
        Me.tpGeneral = New System.Windows.Forms.TabPage
        Me.grpLanguage = New System.Windows.Forms.GroupBox
        Me.lblLanguage = New System.Windows.Forms.Label
        Me.cbbLanguage = New System.Windows.Forms.ComboBox
        Me.btnMailto = New System.Windows.Forms.Button
        Me.grpBrowsers = New System.Windows.Forms.GroupBox
        Me.lblBrowser = New System.Windows.Forms.Label
        Me.cbbBrowsers = New System.Windows.Forms.ComboBox
        Me.grpInterval = New System.Windows.Forms.GroupBox
        Me.lblMinutes = New System.Windows.Forms.Label
        Me.lblInterval = New System.Windows.Forms.Label
        Me.numInterval = New System.Windows.Forms.NumericUpDown
        Me.tpEvents = New System.Windows.Forms.TabPage
        Me.grpNewMessage = New System.Windows.Forms.GroupBox
        Me.btnBrowseSound = New System.Windows.Forms.Button
        Me.txtSoundFile = New System.Windows.Forms.TextBox
        Me.rbSoundFile = New System.Windows.Forms.RadioButton
        Me.rbSystemBeep = New System.Windows.Forms.RadioButton
        Me.rbDoNothing = New System.Windows.Forms.RadioButton
        Me.tpAdvanced = New System.Windows.Forms.TabPage
        Me.chkNewVersion = New System.Windows.Forms.CheckBox
        Me.grpInboxUrl = New System.Windows.Forms.GroupBox
        Me.txtInboxUrl = New System.Windows.Forms.TextBox
        Me.rbCustomInboxUrl = New System.Windows.Forms.RadioButton
        Me.rbDefaultInboxUrl = New System.Windows.Forms.RadioButton
        Me.lblInboxUrlInfo = New System.Windows.Forms.Label
        Me.tcOptions.SuspendLayout()
        Me.tpGeneral.SuspendLayout()
        Me.grpLanguage.SuspendLayout()
        Me.grpBrowsers.SuspendLayout()
        Me.grpInterval.SuspendLayout()
        CType(Me.numInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpEvents.SuspendLayout()
        Me.grpNewMessage.SuspendLayout()
        Me.tpAdvanced.SuspendLayout()
        Me.grpInboxUrl.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOk
        '
        Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOk.Location = New System.Drawing.Point(12, 344)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 3
        Me.btnOk.Text = "OK"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(93, 344)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'tcOptions
        '
        Me.tcOptions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tcOptions.Controls.Add(Me.tpGeneral)
        Me.tcOptions.Controls.Add(Me.tpEvents)
        Me.tcOptions.Controls.Add(Me.tpAdvanced)
        Me.tcOptions.Location = New System.Drawing.Point(9, 12)
        Me.tcOptions.Name = "tcOptions"
        Me.tcOptions.SelectedIndex = 0
        Me.tcOptions.Size = New System.Drawing.Size(307, 326)
        Me.tcOptions.TabIndex = 5
        '
        'tpGeneral
        '
        Me.tpGeneral.Controls.Add(Me.grpLanguage)
        Me.tpGeneral.Controls.Add(Me.btnMailto)
        Me.tpGeneral.Controls.Add(Me.grpBrowsers)
        Me.tpGeneral.Controls.Add(Me.grpInterval)
        Me.tpGeneral.Location = New System.Drawing.Point(4, 22)
        Me.tpGeneral.Name = "tpGeneral"
        Me.tpGeneral.Padding = New System.Windows.Forms.Padding(3)
        Me.tpGeneral.Size = New System.Drawing.Size(299, 300)
        Me.tpGeneral.TabIndex = 0
        Me.tpGeneral.Text = "General"
        Me.tpGeneral.UseVisualStyleBackColor = True
        '
        'grpLanguage
        '
        Me.grpLanguage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpLanguage.Controls.Add(Me.lblLanguage)
        Me.grpLanguage.Controls.Add(Me.cbbLanguage)
        Me.grpLanguage.Location = New System.Drawing.Point(8, 201)
        Me.grpLanguage.Name = "grpLanguage"
        Me.grpLanguage.Size = New System.Drawing.Size(285, 68)
        Me.grpLanguage.TabIndex = 17
        Me.grpLanguage.TabStop = False
        Me.grpLanguage.Text = "Language"
        '
        'lblLanguage
        '
        Me.lblLanguage.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLanguage.Location = New System.Drawing.Point(6, 16)
        Me.lblLanguage.Name = "lblLanguage"
        Me.lblLanguage.Size = New System.Drawing.Size(273, 22)
        Me.lblLanguage.TabIndex = 1
        Me.lblLanguage.Text = "Select the language for EVRARO Gmail."
        '
        'cbbLanguage
        '
        Me.cbbLanguage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbbLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbLanguage.FormattingEnabled = True
        Me.cbbLanguage.Location = New System.Drawing.Point(6, 41)
        Me.cbbLanguage.Name = "cbbLanguage"
        Me.cbbLanguage.Size = New System.Drawing.Size(273, 21)
        Me.cbbLanguage.TabIndex = 0
        '
        'btnMailto
        '
        Me.btnMailto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMailto.Location = New System.Drawing.Point(6, 6)
        Me.btnMailto.Name = "btnMailto"
        Me.btnMailto.Size = New System.Drawing.Size(287, 23)
        Me.btnMailto.TabIndex = 15
        Me.btnMailto.Text = "Set EVRARO Gmail as default mailto handler"
        Me.btnMailto.UseVisualStyleBackColor = True
        '
        'grpBrowsers
        '
        Me.grpBrowsers.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpBrowsers.Controls.Add(Me.lblBrowser)
        Me.grpBrowsers.Controls.Add(Me.cbbBrowsers)
        Me.grpBrowsers.Location = New System.Drawing.Point(8, 117)
        Me.grpBrowsers.Name = "grpBrowsers"
        Me.grpBrowsers.Size = New System.Drawing.Size(285, 78)
        Me.grpBrowsers.TabIndex = 14
        Me.grpBrowsers.TabStop = False
        Me.grpBrowsers.Text = "Web browser"
        '
        'lblBrowser
        '
        Me.lblBrowser.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblBrowser.Location = New System.Drawing.Point(6, 16)
        Me.lblBrowser.Name = "lblBrowser"
        Me.lblBrowser.Size = New System.Drawing.Size(273, 31)
        Me.lblBrowser.TabIndex = 1
        Me.lblBrowser.Text = "Please choose which web browser you would like EVRARO Gmail to use when displaying y" & _
            "our inbox."
        '
        'cbbBrowsers
        '
        Me.cbbBrowsers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbbBrowsers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbBrowsers.FormattingEnabled = True
        Me.cbbBrowsers.Location = New System.Drawing.Point(6, 50)
        Me.cbbBrowsers.Name = "cbbBrowsers"
        Me.cbbBrowsers.Size = New System.Drawing.Size(273, 21)
        Me.cbbBrowsers.TabIndex = 0
        '
        'grpInterval
        '
        Me.grpInterval.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpInterval.Controls.Add(Me.lblMinutes)
        Me.grpInterval.Controls.Add(Me.lblInterval)
        Me.grpInterval.Controls.Add(Me.numInterval)
        Me.grpInterval.Location = New System.Drawing.Point(8, 35)
        Me.grpInterval.Name = "grpInterval"
        Me.grpInterval.Size = New System.Drawing.Size(285, 76)
        Me.grpInterval.TabIndex = 16
        Me.grpInterval.TabStop = False
        Me.grpInterval.Text = "Interval"
        '
        'lblMinutes
        '
        Me.lblMinutes.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMinutes.AutoSize = True
        Me.lblMinutes.Location = New System.Drawing.Point(93, 52)
        Me.lblMinutes.Name = "lblMinutes"
        Me.lblMinutes.Size = New System.Drawing.Size(41, 13)
        Me.lblMinutes.TabIndex = 9
        Me.lblMinutes.Text = "minute."
        '
        'lblInterval
        '
        Me.lblInterval.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblInterval.Location = New System.Drawing.Point(6, 16)
        Me.lblInterval.Name = "lblInterval"
        Me.lblInterval.Size = New System.Drawing.Size(273, 28)
        Me.lblInterval.TabIndex = 8
        Me.lblInterval.Text = "Set how often EVRARO Gmail should check your inbox for new conversations."
        '
        'numInterval
        '
        Me.numInterval.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.numInterval.Location = New System.Drawing.Point(6, 50)
        Me.numInterval.Maximum = New Decimal(New Integer() {120, 0, 0, 0})
        Me.numInterval.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numInterval.Name = "numInterval"
        Me.numInterval.Size = New System.Drawing.Size(81, 20)
        Me.numInterval.TabIndex = 7
        Me.numInterval.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'tpEvents
        '
        Me.tpEvents.Controls.Add(Me.grpNewMessage)
        Me.tpEvents.Location = New System.Drawing.Point(4, 22)
        Me.tpEvents.Name = "tpEvents"
        Me.tpEvents.Padding = New System.Windows.Forms.Padding(3)
        Me.tpEvents.Size = New System.Drawing.Size(299, 300)
        Me.tpEvents.TabIndex = 1
        Me.tpEvents.Text = "Events"
        Me.tpEvents.UseVisualStyleBackColor = True
        '
        'grpNewMessage
        '
        Me.grpNewMessage.Controls.Add(Me.btnBrowseSound)
        Me.grpNewMessage.Controls.Add(Me.txtSoundFile)
        Me.grpNewMessage.Controls.Add(Me.rbSoundFile)
        Me.grpNewMessage.Controls.Add(Me.rbSystemBeep)
        Me.grpNewMessage.Controls.Add(Me.rbDoNothing)
        Me.grpNewMessage.Location = New System.Drawing.Point(6, 6)
        Me.grpNewMessage.Name = "grpNewMessage"
        Me.grpNewMessage.Size = New System.Drawing.Size(287, 124)
        Me.grpNewMessage.TabIndex = 0
        Me.grpNewMessage.TabStop = False
        Me.grpNewMessage.Text = "New message"
        '
        'btnBrowseSound
        '
        Me.btnBrowseSound.Enabled = False
        Me.btnBrowseSound.Location = New System.Drawing.Point(234, 86)
        Me.btnBrowseSound.Name = "btnBrowseSound"
        Me.btnBrowseSound.Size = New System.Drawing.Size(30, 23)
        Me.btnBrowseSound.TabIndex = 4
        Me.btnBrowseSound.Text = "..."
        Me.btnBrowseSound.UseVisualStyleBackColor = True
        '
        'txtSoundFile
        '
        Me.txtSoundFile.Enabled = False
        Me.txtSoundFile.Location = New System.Drawing.Point(26, 88)
        Me.txtSoundFile.Name = "txtSoundFile"
        Me.txtSoundFile.Size = New System.Drawing.Size(202, 20)
        Me.txtSoundFile.TabIndex = 3
        '
        'rbSoundFile
        '
        Me.rbSoundFile.AutoSize = True
        Me.rbSoundFile.Location = New System.Drawing.Point(6, 65)
        Me.rbSoundFile.Name = "rbSoundFile"
        Me.rbSoundFile.Size = New System.Drawing.Size(93, 17)
        Me.rbSoundFile.TabIndex = 2
        Me.rbSoundFile.Tag = "2"
        Me.rbSoundFile.Text = "Play sound file"
        Me.rbSoundFile.UseVisualStyleBackColor = True
        '
        'rbSystemBeep
        '
        Me.rbSystemBeep.AutoSize = True
        Me.rbSystemBeep.Checked = True
        Me.rbSystemBeep.Location = New System.Drawing.Point(6, 42)
        Me.rbSystemBeep.Name = "rbSystemBeep"
        Me.rbSystemBeep.Size = New System.Drawing.Size(107, 17)
        Me.rbSystemBeep.TabIndex = 1
        Me.rbSystemBeep.TabStop = True
        Me.rbSystemBeep.Tag = "1"
        Me.rbSystemBeep.Text = "Play system beep"
        Me.rbSystemBeep.UseVisualStyleBackColor = True
        '
        'rbDoNothing
        '
        Me.rbDoNothing.AutoSize = True
        Me.rbDoNothing.Location = New System.Drawing.Point(6, 19)
        Me.rbDoNothing.Name = "rbDoNothing"
        Me.rbDoNothing.Size = New System.Drawing.Size(77, 17)
        Me.rbDoNothing.TabIndex = 0
        Me.rbDoNothing.Tag = "0"
        Me.rbDoNothing.Text = "Do nothing"
        Me.rbDoNothing.UseVisualStyleBackColor = True
        '
        'tpAdvanced
        '
        Me.tpAdvanced.Controls.Add(Me.chkNewVersion)
        Me.tpAdvanced.Controls.Add(Me.grpInboxUrl)
        Me.tpAdvanced.Location = New System.Drawing.Point(4, 22)
        Me.tpAdvanced.Name = "tpAdvanced"
        Me.tpAdvanced.Padding = New System.Windows.Forms.Padding(3)
        Me.tpAdvanced.Size = New System.Drawing.Size(299, 300)
        Me.tpAdvanced.TabIndex = 2
        Me.tpAdvanced.Text = "Advanced"
        Me.tpAdvanced.UseVisualStyleBackColor = True
        '
        'chkNewVersion
        '
        Me.chkNewVersion.Checked = True
        Me.chkNewVersion.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNewVersion.Location = New System.Drawing.Point(15, 146)
        Me.chkNewVersion.Name = "chkNewVersion"
        Me.chkNewVersion.Size = New System.Drawing.Size(272, 71)
        Me.chkNewVersion.TabIndex = 2
        Me.chkNewVersion.Text = "Automaticly check for new versions of EVRARO Gmail."
        Me.chkNewVersion.UseVisualStyleBackColor = True
        '
        'grpInboxUrl
        '
        Me.grpInboxUrl.Controls.Add(Me.txtInboxUrl)
        Me.grpInboxUrl.Controls.Add(Me.rbCustomInboxUrl)
        Me.grpInboxUrl.Controls.Add(Me.rbDefaultInboxUrl)
        Me.grpInboxUrl.Controls.Add(Me.lblInboxUrlInfo)
        Me.grpInboxUrl.Location = New System.Drawing.Point(6, 6)
        Me.grpInboxUrl.Name = "grpInboxUrl"
        Me.grpInboxUrl.Size = New System.Drawing.Size(287, 134)
        Me.grpInboxUrl.TabIndex = 0
        Me.grpInboxUrl.TabStop = False
        Me.grpInboxUrl.Text = "Inbox URL"
        '
        'txtInboxUrl
        '
        Me.txtInboxUrl.Enabled = False
        Me.txtInboxUrl.Location = New System.Drawing.Point(9, 98)
        Me.txtInboxUrl.Name = "txtInboxUrl"
        Me.txtInboxUrl.Size = New System.Drawing.Size(272, 20)
        Me.txtInboxUrl.TabIndex = 3
        '
        'rbCustomInboxUrl
        '
        Me.rbCustomInboxUrl.AutoSize = True
        Me.rbCustomInboxUrl.Location = New System.Drawing.Point(9, 75)
        Me.rbCustomInboxUrl.Name = "rbCustomInboxUrl"
        Me.rbCustomInboxUrl.Size = New System.Drawing.Size(60, 17)
        Me.rbCustomInboxUrl.TabIndex = 2
        Me.rbCustomInboxUrl.Text = "Custom"
        Me.rbCustomInboxUrl.UseVisualStyleBackColor = True
        '
        'rbDefaultInboxUrl
        '
        Me.rbDefaultInboxUrl.AutoSize = True
        Me.rbDefaultInboxUrl.Checked = True
        Me.rbDefaultInboxUrl.Location = New System.Drawing.Point(9, 52)
        Me.rbDefaultInboxUrl.Name = "rbDefaultInboxUrl"
        Me.rbDefaultInboxUrl.Size = New System.Drawing.Size(79, 17)
        Me.rbDefaultInboxUrl.TabIndex = 1
        Me.rbDefaultInboxUrl.TabStop = True
        Me.rbDefaultInboxUrl.Text = "Use default"
        Me.rbDefaultInboxUrl.UseVisualStyleBackColor = True
        '
        'lblInboxUrlInfo
        '
        Me.lblInboxUrlInfo.Location = New System.Drawing.Point(6, 16)
        Me.lblInboxUrlInfo.Name = "lblInboxUrlInfo"
        Me.lblInboxUrlInfo.Size = New System.Drawing.Size(275, 33)
        Me.lblInboxUrlInfo.TabIndex = 0
        Me.lblInboxUrlInfo.Text = "You may select a custom url you want EVRARO Gmail to use when opening your inbox."
        '
        'frmConfig
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(328, 379)
        Me.Controls.Add(Me.tcOptions)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfig"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "EVRARO Gmail Options"
        Me.tcOptions.ResumeLayout(False)
        Me.tpGeneral.ResumeLayout(False)
        Me.grpLanguage.ResumeLayout(False)
        Me.grpBrowsers.ResumeLayout(False)
        Me.grpInterval.ResumeLayout(False)
        Me.grpInterval.PerformLayout()
        CType(Me.numInterval, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpEvents.ResumeLayout(False)
        Me.grpNewMessage.ResumeLayout(False)
        Me.grpNewMessage.PerformLayout()
        Me.tpAdvanced.ResumeLayout(False)
        Me.grpInboxUrl.ResumeLayout(False)
        Me.grpInboxUrl.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents tcOptions As System.Windows.Forms.TabControl
    Friend WithEvents tpGeneral As System.Windows.Forms.TabPage
    Friend WithEvents tpEvents As System.Windows.Forms.TabPage
    Friend WithEvents grpLanguage As System.Windows.Forms.GroupBox
    Friend WithEvents lblLanguage As System.Windows.Forms.Label
    Friend WithEvents cbbLanguage As System.Windows.Forms.ComboBox
    Friend WithEvents btnMailto As System.Windows.Forms.Button
    Friend WithEvents grpBrowsers As System.Windows.Forms.GroupBox
    Friend WithEvents lblBrowser As System.Windows.Forms.Label
    Friend WithEvents cbbBrowsers As System.Windows.Forms.ComboBox
    Friend WithEvents grpInterval As System.Windows.Forms.GroupBox
    Friend WithEvents lblMinutes As System.Windows.Forms.Label
    Friend WithEvents lblInterval As System.Windows.Forms.Label
    Friend WithEvents numInterval As System.Windows.Forms.NumericUpDown
    Friend WithEvents grpNewMessage As System.Windows.Forms.GroupBox
    Friend WithEvents rbDoNothing As System.Windows.Forms.RadioButton
    Friend WithEvents btnBrowseSound As System.Windows.Forms.Button
    Friend WithEvents txtSoundFile As System.Windows.Forms.TextBox
    Friend WithEvents rbSoundFile As System.Windows.Forms.RadioButton
    Friend WithEvents rbSystemBeep As System.Windows.Forms.RadioButton
    Friend WithEvents tpAdvanced As System.Windows.Forms.TabPage
    Friend WithEvents grpInboxUrl As System.Windows.Forms.GroupBox
    Friend WithEvents txtInboxUrl As System.Windows.Forms.TextBox
    Friend WithEvents rbCustomInboxUrl As System.Windows.Forms.RadioButton
    Friend WithEvents rbDefaultInboxUrl As System.Windows.Forms.RadioButton
    Friend WithEvents lblInboxUrlInfo As System.Windows.Forms.Label
    Friend WithEvents chkNewVersion As System.Windows.Forms.CheckBox
End Class
