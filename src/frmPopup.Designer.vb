<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPopup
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
        Me.timrUpdate = New System.Windows.Forms.Timer(Me.components)
        Me.tmrClose = New System.Windows.Forms.Timer(Me.components)
        Me.pnlInfoContainer = New System.Windows.Forms.Panel
        Me.pnlNewVersion = New System.Windows.Forms.Panel
        Me.lblDownloadLink = New System.Windows.Forms.Label
        Me.lblNewVerDetails = New System.Windows.Forms.Label
        Me.lblNewVerHeader = New System.Windows.Forms.Label
        Me.pnlSlide4 = New System.Windows.Forms.Panel
        Me.lblFamLink = New System.Windows.Forms.Label
        Me.lblMarkJames = New System.Windows.Forms.Label
        Me.lblIconsBy = New System.Windows.Forms.Label
        Me.pnlSlide1 = New System.Windows.Forms.Panel
        Me.lblEvraroLink = New System.Windows.Forms.Label
        Me.lblCopyright = New System.Windows.Forms.Label
        Me.lblVersion = New System.Windows.Forms.Label
        Me.lblAppName = New System.Windows.Forms.Label
        Me.pnlSlide3 = New System.Windows.Forms.Panel
        Me.pbHeart = New System.Windows.Forms.PictureBox
        Me.lblDenise = New System.Windows.Forms.Label
        Me.lblKjetil = New System.Windows.Forms.Label
        Me.lblMaren = New System.Windows.Forms.Label
        Me.lblThanks = New System.Windows.Forms.Label
        Me.pbLogo = New System.Windows.Forms.PictureBox
        Me.tmrAnimation = New System.Windows.Forms.Timer(Me.components)
        Me.pnlMsgContainer = New System.Windows.Forms.Panel
        Me.pnlMessage = New System.Windows.Forms.Panel
        Me.lblSummary = New System.Windows.Forms.Label
        Me.lblSeqTime = New System.Windows.Forms.Label
        Me.lblSubject = New System.Windows.Forms.Label
        Me.lblFrom = New System.Windows.Forms.Label
        Me.pbMessage = New System.Windows.Forms.PictureBox
        Me.pnlSlide2 = New System.Windows.Forms.Panel
        Me.lblAuthorName = New System.Windows.Forms.Label
        Me.lblAuthor = New System.Windows.Forms.Label
        Me.pnlInfoContainer.SuspendLayout()
        Me.pnlNewVersion.SuspendLayout()
        Me.pnlSlide4.SuspendLayout()
        Me.pnlSlide1.SuspendLayout()
        Me.pnlSlide3.SuspendLayout()
        CType(Me.pbHeart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMsgContainer.SuspendLayout()
        Me.pnlMessage.SuspendLayout()
        CType(Me.pbMessage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSlide2.SuspendLayout()
        Me.SuspendLayout()
        '
        'timrUpdate
        '
        Me.timrUpdate.Interval = 3500
        '
        'tmrClose
        '
        Me.tmrClose.Interval = 5000
        '
        'pnlInfoContainer
        '
        Me.pnlInfoContainer.BackColor = System.Drawing.SystemColors.Control
        Me.pnlInfoContainer.Controls.Add(Me.pnlSlide2)
        Me.pnlInfoContainer.Controls.Add(Me.pnlNewVersion)
        Me.pnlInfoContainer.Controls.Add(Me.pnlSlide4)
        Me.pnlInfoContainer.Controls.Add(Me.pnlSlide1)
        Me.pnlInfoContainer.Controls.Add(Me.pnlSlide3)
        Me.pnlInfoContainer.Controls.Add(Me.pbLogo)
        Me.pnlInfoContainer.Location = New System.Drawing.Point(9, 9)
        Me.pnlInfoContainer.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlInfoContainer.Name = "pnlInfoContainer"
        Me.pnlInfoContainer.Size = New System.Drawing.Size(616, 201)
        Me.pnlInfoContainer.TabIndex = 0
        '
        'pnlNewVersion
        '
        Me.pnlNewVersion.BackColor = System.Drawing.SystemColors.Control
        Me.pnlNewVersion.Controls.Add(Me.lblDownloadLink)
        Me.pnlNewVersion.Controls.Add(Me.lblNewVerDetails)
        Me.pnlNewVersion.Controls.Add(Me.lblNewVerHeader)
        Me.pnlNewVersion.Location = New System.Drawing.Point(330, 70)
        Me.pnlNewVersion.Name = "pnlNewVersion"
        Me.pnlNewVersion.Size = New System.Drawing.Size(254, 61)
        Me.pnlNewVersion.TabIndex = 4
        Me.pnlNewVersion.Visible = False
        '
        'lblDownloadLink
        '
        Me.lblDownloadLink.AutoSize = True
        Me.lblDownloadLink.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDownloadLink.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDownloadLink.ForeColor = System.Drawing.Color.Blue
        Me.lblDownloadLink.Location = New System.Drawing.Point(73, 32)
        Me.lblDownloadLink.Name = "lblDownloadLink"
        Me.lblDownloadLink.Size = New System.Drawing.Size(81, 13)
        Me.lblDownloadLink.TabIndex = 3
        Me.lblDownloadLink.Text = "Download now!"
        '
        'lblNewVerDetails
        '
        Me.lblNewVerDetails.Location = New System.Drawing.Point(3, 15)
        Me.lblNewVerDetails.Name = "lblNewVerDetails"
        Me.lblNewVerDetails.Size = New System.Drawing.Size(188, 28)
        Me.lblNewVerDetails.TabIndex = 1
        Me.lblNewVerDetails.Text = "A new version of EVRARO Gmail is available, click the link below to open the downlo" & _
            "ad page."
        '
        'lblNewVerHeader
        '
        Me.lblNewVerHeader.AutoSize = True
        Me.lblNewVerHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewVerHeader.Location = New System.Drawing.Point(3, 0)
        Me.lblNewVerHeader.Name = "lblNewVerHeader"
        Me.lblNewVerHeader.Size = New System.Drawing.Size(89, 15)
        Me.lblNewVerHeader.TabIndex = 0
        Me.lblNewVerHeader.Text = "New version!"
        '
        'pnlSlide4
        '
        Me.pnlSlide4.BackColor = System.Drawing.SystemColors.Control
        Me.pnlSlide4.Controls.Add(Me.lblFamLink)
        Me.pnlSlide4.Controls.Add(Me.lblMarkJames)
        Me.pnlSlide4.Controls.Add(Me.lblIconsBy)
        Me.pnlSlide4.Location = New System.Drawing.Point(70, 69)
        Me.pnlSlide4.Name = "pnlSlide4"
        Me.pnlSlide4.Size = New System.Drawing.Size(254, 61)
        Me.pnlSlide4.TabIndex = 2
        Me.pnlSlide4.Visible = False
        '
        'lblFamLink
        '
        Me.lblFamLink.AutoSize = True
        Me.lblFamLink.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblFamLink.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFamLink.ForeColor = System.Drawing.Color.Blue
        Me.lblFamLink.Location = New System.Drawing.Point(73, 32)
        Me.lblFamLink.Name = "lblFamLink"
        Me.lblFamLink.Size = New System.Drawing.Size(139, 13)
        Me.lblFamLink.TabIndex = 3
        Me.lblFamLink.Text = "http://www.famfamfam.com"
        '
        'lblMarkJames
        '
        Me.lblMarkJames.AutoSize = True
        Me.lblMarkJames.Location = New System.Drawing.Point(3, 15)
        Me.lblMarkJames.Name = "lblMarkJames"
        Me.lblMarkJames.Size = New System.Drawing.Size(64, 13)
        Me.lblMarkJames.TabIndex = 1
        Me.lblMarkJames.Text = "Mark James"
        '
        'lblIconsBy
        '
        Me.lblIconsBy.AutoSize = True
        Me.lblIconsBy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIconsBy.Location = New System.Drawing.Point(3, 0)
        Me.lblIconsBy.Name = "lblIconsBy"
        Me.lblIconsBy.Size = New System.Drawing.Size(59, 15)
        Me.lblIconsBy.TabIndex = 0
        Me.lblIconsBy.Text = "Icons by"
        '
        'pnlSlide1
        '
        Me.pnlSlide1.BackColor = System.Drawing.SystemColors.Control
        Me.pnlSlide1.Controls.Add(Me.lblEvraroLink)
        Me.pnlSlide1.Controls.Add(Me.lblCopyright)
        Me.pnlSlide1.Controls.Add(Me.lblVersion)
        Me.pnlSlide1.Controls.Add(Me.lblAppName)
        Me.pnlSlide1.Location = New System.Drawing.Point(330, 3)
        Me.pnlSlide1.Name = "pnlSlide1"
        Me.pnlSlide1.Size = New System.Drawing.Size(254, 61)
        Me.pnlSlide1.TabIndex = 1
        Me.pnlSlide1.Visible = False
        '
        'lblEvraroLink
        '
        Me.lblEvraroLink.AutoSize = True
        Me.lblEvraroLink.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblEvraroLink.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEvraroLink.ForeColor = System.Drawing.Color.Blue
        Me.lblEvraroLink.Location = New System.Drawing.Point(73, 32)
        Me.lblEvraroLink.Name = "lblEvraroLink"
        Me.lblEvraroLink.Size = New System.Drawing.Size(95, 13)
        Me.lblEvraroLink.TabIndex = 3
        Me.lblEvraroLink.Text = "http://mailnotifier.example"
        '
        'lblCopyright
        '
        Me.lblCopyright.AutoSize = True
        Me.lblCopyright.Location = New System.Drawing.Point(3, 48)
        Me.lblCopyright.Name = "lblCopyright"
        Me.lblCopyright.Size = New System.Drawing.Size(189, 13)
        Me.lblCopyright.TabIndex = 2
        Me.lblCopyright.Text = "Copyright © EVRARO Teknikk 2007 - 2008"
        '
        'lblVersion
        '
        Me.lblVersion.AutoSize = True
        Me.lblVersion.Location = New System.Drawing.Point(3, 15)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(78, 13)
        Me.lblVersion.TabIndex = 1
        Me.lblVersion.Text = "Version 0.0.0.0"
        '
        'lblAppName
        '
        Me.lblAppName.AutoSize = True
        Me.lblAppName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAppName.Location = New System.Drawing.Point(3, 0)
        Me.lblAppName.Name = "lblAppName"
        Me.lblAppName.Size = New System.Drawing.Size(77, 15)
        Me.lblAppName.TabIndex = 0
        Me.lblAppName.Text = "EVRARO Gmail"
        '
        'pnlSlide3
        '
        Me.pnlSlide3.BackColor = System.Drawing.SystemColors.Control
        Me.pnlSlide3.Controls.Add(Me.pbHeart)
        Me.pnlSlide3.Controls.Add(Me.lblDenise)
        Me.pnlSlide3.Controls.Add(Me.lblKjetil)
        Me.pnlSlide3.Controls.Add(Me.lblMaren)
        Me.pnlSlide3.Controls.Add(Me.lblThanks)
        Me.pnlSlide3.Location = New System.Drawing.Point(70, 2)
        Me.pnlSlide3.Name = "pnlSlide3"
        Me.pnlSlide3.Size = New System.Drawing.Size(254, 61)
        Me.pnlSlide3.TabIndex = 3
        Me.pnlSlide3.Visible = False
        '
        'pbHeart
        '
        Me.pbHeart.Image = My.Resources.Resources.img_heart
        Me.pbHeart.Location = New System.Drawing.Point(210, 16)
        Me.pbHeart.Name = "pbHeart"
        Me.pbHeart.Size = New System.Drawing.Size(16, 16)
        Me.pbHeart.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbHeart.TabIndex = 4
        Me.pbHeart.TabStop = False
        Me.pbHeart.Visible = False
        '
        'lblDenise
        '
        Me.lblDenise.AutoSize = True
        Me.lblDenise.Location = New System.Drawing.Point(87, 35)
        Me.lblDenise.Name = "lblDenise"
        Me.lblDenise.Size = New System.Drawing.Size(84, 13)
        Me.lblDenise.TabIndex = 3
        Me.lblDenise.Text = "Anna Berg"
        '
        'lblKjetil
        '
        Me.lblKjetil.AutoSize = True
        Me.lblKjetil.Location = New System.Drawing.Point(7, 35)
        Me.lblKjetil.Name = "lblKjetil"
        Me.lblKjetil.Size = New System.Drawing.Size(69, 13)
        Me.lblKjetil.TabIndex = 2
        Me.lblKjetil.Text = "Per Olsen"
        '
        'lblMaren
        '
        Me.lblMaren.AutoSize = True
        Me.lblMaren.Location = New System.Drawing.Point(8, 18)
        Me.lblMaren.Name = "lblMaren"
        Me.lblMaren.Size = New System.Drawing.Size(88, 13)
        Me.lblMaren.TabIndex = 1
        Me.lblMaren.Text = "Kari Nordby"
        '
        'lblThanks
        '
        Me.lblThanks.AutoSize = True
        Me.lblThanks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblThanks.Location = New System.Drawing.Point(3, 0)
        Me.lblThanks.Name = "lblThanks"
        Me.lblThanks.Size = New System.Drawing.Size(69, 15)
        Me.lblThanks.TabIndex = 0
        Me.lblThanks.Text = "Thanks to"
        '
        'pbLogo
        '
        Me.pbLogo.Image = My.Resources.Resources.rect2160
        Me.pbLogo.Location = New System.Drawing.Point(0, 0)
        Me.pbLogo.Name = "pbLogo"
        Me.pbLogo.Size = New System.Drawing.Size(64, 64)
        Me.pbLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbLogo.TabIndex = 0
        Me.pbLogo.TabStop = False
        '
        'pnlMsgContainer
        '
        Me.pnlMsgContainer.BackColor = System.Drawing.SystemColors.Control
        Me.pnlMsgContainer.Controls.Add(Me.pnlMessage)
        Me.pnlMsgContainer.Controls.Add(Me.pbMessage)
        Me.pnlMsgContainer.Location = New System.Drawing.Point(27, 234)
        Me.pnlMsgContainer.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlMsgContainer.Name = "pnlMsgContainer"
        Me.pnlMsgContainer.Size = New System.Drawing.Size(248, 53)
        Me.pnlMsgContainer.TabIndex = 1
        Me.pnlMsgContainer.Visible = False
        '
        'pnlMessage
        '
        Me.pnlMessage.BackColor = System.Drawing.SystemColors.Control
        Me.pnlMessage.Controls.Add(Me.lblSummary)
        Me.pnlMessage.Controls.Add(Me.lblSeqTime)
        Me.pnlMessage.Controls.Add(Me.lblSubject)
        Me.pnlMessage.Controls.Add(Me.lblFrom)
        Me.pnlMessage.Location = New System.Drawing.Point(36, 2)
        Me.pnlMessage.Name = "pnlMessage"
        Me.pnlMessage.Size = New System.Drawing.Size(205, 42)
        Me.pnlMessage.TabIndex = 3
        '
        'lblSummary
        '
        Me.lblSummary.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSummary.Location = New System.Drawing.Point(37, 19)
        Me.lblSummary.Name = "lblSummary"
        Me.lblSummary.Size = New System.Drawing.Size(167, 16)
        Me.lblSummary.TabIndex = 3
        Me.lblSummary.Text = "..."
        '
        'lblSeqTime
        '
        Me.lblSeqTime.AutoSize = True
        Me.lblSeqTime.Location = New System.Drawing.Point(3, 3)
        Me.lblSeqTime.Name = "lblSeqTime"
        Me.lblSeqTime.Size = New System.Drawing.Size(16, 13)
        Me.lblSeqTime.TabIndex = 2
        Me.lblSeqTime.Text = "..."
        '
        'lblSubject
        '
        Me.lblSubject.AutoSize = True
        Me.lblSubject.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubject.Location = New System.Drawing.Point(3, 19)
        Me.lblSubject.Name = "lblSubject"
        Me.lblSubject.Size = New System.Drawing.Size(19, 13)
        Me.lblSubject.TabIndex = 1
        Me.lblSubject.Text = "..."
        '
        'lblFrom
        '
        Me.lblFrom.AutoSize = True
        Me.lblFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFrom.Location = New System.Drawing.Point(136, 1)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(19, 13)
        Me.lblFrom.TabIndex = 0
        Me.lblFrom.Text = "..."
        '
        'pbMessage
        '
        Me.pbMessage.Image = My.Resources.Resources.img_email
        Me.pbMessage.Location = New System.Drawing.Point(14, 18)
        Me.pbMessage.Name = "pbMessage"
        Me.pbMessage.Size = New System.Drawing.Size(16, 16)
        Me.pbMessage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbMessage.TabIndex = 0
        Me.pbMessage.TabStop = False
        '
        'pnlSlide2
        '
        Me.pnlSlide2.BackColor = System.Drawing.SystemColors.Control
        Me.pnlSlide2.Controls.Add(Me.lblAuthorName)
        Me.pnlSlide2.Controls.Add(Me.lblAuthor)
        Me.pnlSlide2.Location = New System.Drawing.Point(330, 137)
        Me.pnlSlide2.Name = "pnlSlide2"
        Me.pnlSlide2.Size = New System.Drawing.Size(254, 61)
        Me.pnlSlide2.TabIndex = 4
        Me.pnlSlide2.Visible = False
        '
        'lblAuthorName
        '
        Me.lblAuthorName.AutoSize = True
        Me.lblAuthorName.Location = New System.Drawing.Point(3, 15)
        Me.lblAuthorName.Name = "lblAuthorName"
        Me.lblAuthorName.Size = New System.Drawing.Size(92, 13)
        Me.lblAuthorName.TabIndex = 1
        Me.lblAuthorName.Text = "Ola Hansen"
        '
        'lblAuthor
        '
        Me.lblAuthor.AutoSize = True
        Me.lblAuthor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAuthor.Location = New System.Drawing.Point(3, 0)
        Me.lblAuthor.Name = "lblAuthor"
        Me.lblAuthor.Size = New System.Drawing.Size(48, 15)
        Me.lblAuthor.TabIndex = 0
        Me.lblAuthor.Text = "Author"
        '
        'frmPopup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(649, 360)
        Me.Controls.Add(Me.pnlMsgContainer)
        Me.Controls.Add(Me.pnlInfoContainer)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmPopup"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "EVRARO Gmail"
        Me.TopMost = True
        Me.pnlInfoContainer.ResumeLayout(False)
        Me.pnlNewVersion.ResumeLayout(False)
        Me.pnlNewVersion.PerformLayout()
        Me.pnlSlide4.ResumeLayout(False)
        Me.pnlSlide4.PerformLayout()
        Me.pnlSlide1.ResumeLayout(False)
        Me.pnlSlide1.PerformLayout()
        Me.pnlSlide3.ResumeLayout(False)
        Me.pnlSlide3.PerformLayout()
        CType(Me.pbHeart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMsgContainer.ResumeLayout(False)
        Me.pnlMsgContainer.PerformLayout()
        Me.pnlMessage.ResumeLayout(False)
        Me.pnlMessage.PerformLayout()
        CType(Me.pbMessage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSlide2.ResumeLayout(False)
        Me.pnlSlide2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents timrUpdate As System.Windows.Forms.Timer
    Friend WithEvents tmrClose As System.Windows.Forms.Timer
    Friend WithEvents pnlInfoContainer As System.Windows.Forms.Panel
    Friend WithEvents pbLogo As System.Windows.Forms.PictureBox
    Friend WithEvents pnlSlide1 As System.Windows.Forms.Panel
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents lblAppName As System.Windows.Forms.Label
    Friend WithEvents lblCopyright As System.Windows.Forms.Label
    Friend WithEvents lblEvraroLink As System.Windows.Forms.Label
    Friend WithEvents pnlSlide4 As System.Windows.Forms.Panel
    Friend WithEvents lblFamLink As System.Windows.Forms.Label
    Friend WithEvents lblMarkJames As System.Windows.Forms.Label
    Friend WithEvents lblIconsBy As System.Windows.Forms.Label
    Friend WithEvents pnlSlide3 As System.Windows.Forms.Panel
    Friend WithEvents lblDenise As System.Windows.Forms.Label
    Friend WithEvents lblKjetil As System.Windows.Forms.Label
    Friend WithEvents lblMaren As System.Windows.Forms.Label
    Friend WithEvents lblThanks As System.Windows.Forms.Label
    Friend WithEvents tmrAnimation As System.Windows.Forms.Timer
    Friend WithEvents pnlNewVersion As System.Windows.Forms.Panel
    Friend WithEvents lblDownloadLink As System.Windows.Forms.Label
    Friend WithEvents lblNewVerDetails As System.Windows.Forms.Label
    Friend WithEvents lblNewVerHeader As System.Windows.Forms.Label
    Friend WithEvents pnlMsgContainer As System.Windows.Forms.Panel
    Friend WithEvents pnlMessage As System.Windows.Forms.Panel
    Friend WithEvents lblSeqTime As System.Windows.Forms.Label
    Friend WithEvents lblSubject As System.Windows.Forms.Label
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents pbMessage As System.Windows.Forms.PictureBox
    Friend WithEvents lblSummary As System.Windows.Forms.Label
    Friend WithEvents pbHeart As System.Windows.Forms.PictureBox
    Friend WithEvents pnlSlide2 As System.Windows.Forms.Panel
    Friend WithEvents lblAuthorName As System.Windows.Forms.Label
    Friend WithEvents lblAuthor As System.Windows.Forms.Label

End Class
