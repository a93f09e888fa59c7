Imports System.ComponentModel

Partial Class AboutDialog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblSeparatorTop As System.Windows.Forms.Label
    Friend WithEvents pnlHeader As System.Windows.Forms.Panel
    Friend WithEvents picClose As System.Windows.Forms.PictureBox
    Friend WithEvents lblAbout As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblSeparatorBottom As System.Windows.Forms.Label
    Friend WithEvents btnSysInfo As System.Windows.Forms.Button
    Friend WithEvents lblOSDescription As System.Windows.Forms.Label
    Friend WithEvents lblFramework As System.Windows.Forms.Label
    Friend WithEvents lblProductVersion As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents lblCopyright As System.Windows.Forms.Label
    Friend WithEvents lblUser As System.Windows.Forms.Label
    Friend WithEvents lblOrganization As System.Windows.Forms.Label
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents llbSupport As System.Windows.Forms.LinkLabel
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents lblClock As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblDateTime As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblUpTime As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents pnlTitle As System.Windows.Forms.Panel
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents picApplication As System.Windows.Forms.PictureBox
    Friend WithEvents pnlForm As System.Windows.Forms.Panel
    Friend WithEvents tmrTickCount As System.Windows.Forms.Timer
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AboutDialog))
        Me.tmrTickCount = New System.Windows.Forms.Timer(Me.components)
        Me.lblSeparatorTop = New System.Windows.Forms.Label
        Me.pnlHeader = New System.Windows.Forms.Panel
        Me.lblAbout = New System.Windows.Forms.Label
        Me.picClose = New System.Windows.Forms.PictureBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnOK = New System.Windows.Forms.Button
        Me.lblSeparatorBottom = New System.Windows.Forms.Label
        Me.btnSysInfo = New System.Windows.Forms.Button
        Me.lblOSDescription = New System.Windows.Forms.Label
        Me.lblFramework = New System.Windows.Forms.Label
        Me.lblProductVersion = New System.Windows.Forms.Label
        Me.lblVersion = New System.Windows.Forms.Label
        Me.lblDescription = New System.Windows.Forms.Label
        Me.lblCopyright = New System.Windows.Forms.Label
        Me.lblUser = New System.Windows.Forms.Label
        Me.lblOrganization = New System.Windows.Forms.Label
        Me.lblCompany = New System.Windows.Forms.Label
        Me.llbSupport = New System.Windows.Forms.LinkLabel
        Me.StatusStrip = New System.Windows.Forms.StatusStrip
        Me.lblClock = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblDateTime = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblUpTime = New System.Windows.Forms.ToolStripStatusLabel
        Me.pnlTitle = New System.Windows.Forms.Panel
        Me.lblTitle = New System.Windows.Forms.Label
        Me.picApplication = New System.Windows.Forms.PictureBox
        Me.pnlForm = New System.Windows.Forms.Panel
        Me.pnlHeader.SuspendLayout()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip.SuspendLayout()
        Me.pnlTitle.SuspendLayout()
        CType(Me.picApplication, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlForm.SuspendLayout()
        Me.SuspendLayout()
        '
        'tmrTickCount
        '
        Me.tmrTickCount.Interval = 1000
        '
        'lblSeparatorTop
        '
        Me.lblSeparatorTop.BackColor = System.Drawing.SystemColors.Control
        Me.lblSeparatorTop.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSeparatorTop.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblSeparatorTop.Location = New System.Drawing.Point(2, 94)
        Me.lblSeparatorTop.Name = "lblSeparatorTop"
        Me.lblSeparatorTop.Size = New System.Drawing.Size(386, 3)
        Me.lblSeparatorTop.TabIndex = 5
        '
        'pnlHeader
        '
        Me.pnlHeader.BackColor = System.Drawing.Color.DodgerBlue
        Me.pnlHeader.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlHeader.Controls.Add(Me.lblAbout)
        Me.pnlHeader.Controls.Add(Me.picClose)
        Me.pnlHeader.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pnlHeader.Location = New System.Drawing.Point(2, 2)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(385, 28)
        Me.pnlHeader.TabIndex = 6
        '
        'lblAbout
        '
        Me.lblAbout.AutoSize = True
        Me.lblAbout.BackColor = System.Drawing.Color.Transparent
        Me.lblAbout.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAbout.ForeColor = System.Drawing.Color.White
        Me.lblAbout.Location = New System.Drawing.Point(6, 7)
        Me.lblAbout.Name = "lblAbout"
        Me.lblAbout.Size = New System.Drawing.Size(157, 16)
        Me.lblAbout.TabIndex = 3
        Me.lblAbout.Text = "About IxteVia.co.uk"
        '
        'picClose
        '
        Me.picClose.BackColor = System.Drawing.Color.Transparent
        Me.picClose.Image = My.Resources.closeapp
        Me.picClose.Location = New System.Drawing.Point(363, 7)
        Me.picClose.Name = "picClose"
        Me.picClose.Size = New System.Drawing.Size(16, 16)
        Me.picClose.TabIndex = 2
        Me.picClose.TabStop = False
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnOK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.ForeColor = System.Drawing.Color.Black
        Me.btnOK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnOK.Location = New System.Drawing.Point(292, 314)
        Me.btnOK.Margin = New System.Windows.Forms.Padding(0)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(87, 33)
        Me.btnOK.TabIndex = 40
        Me.btnOK.Text = "Close"
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'lblSeparatorBottom
        '
        Me.lblSeparatorBottom.BackColor = System.Drawing.Color.Silver
        Me.lblSeparatorBottom.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSeparatorBottom.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblSeparatorBottom.Location = New System.Drawing.Point(7, 304)
        Me.lblSeparatorBottom.Name = "lblSeparatorBottom"
        Me.lblSeparatorBottom.Size = New System.Drawing.Size(370, 3)
        Me.lblSeparatorBottom.TabIndex = 42
        '
        'btnSysInfo
        '
        Me.btnSysInfo.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnSysInfo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSysInfo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSysInfo.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnSysInfo.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnSysInfo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSysInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSysInfo.ForeColor = System.Drawing.Color.Black
        Me.btnSysInfo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSysInfo.Location = New System.Drawing.Point(9, 314)
        Me.btnSysInfo.Name = "btnSysInfo"
        Me.btnSysInfo.Size = New System.Drawing.Size(93, 33)
        Me.btnSysInfo.TabIndex = 41
        Me.btnSysInfo.Text = "System Info"
        Me.btnSysInfo.UseVisualStyleBackColor = False
        '
        'lblOSDescription
        '
        Me.lblOSDescription.AutoSize = True
        Me.lblOSDescription.BackColor = System.Drawing.Color.Transparent
        Me.lblOSDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOSDescription.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblOSDescription.Location = New System.Drawing.Point(19, 248)
        Me.lblOSDescription.Name = "lblOSDescription"
        Me.lblOSDescription.Size = New System.Drawing.Size(110, 15)
        Me.lblOSDescription.TabIndex = 43
        Me.lblOSDescription.Text = "Operating System: "
        Me.lblOSDescription.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFramework
        '
        Me.lblFramework.AutoSize = True
        Me.lblFramework.BackColor = System.Drawing.Color.Transparent
        Me.lblFramework.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFramework.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblFramework.Location = New System.Drawing.Point(19, 280)
        Me.lblFramework.Name = "lblFramework"
        Me.lblFramework.Size = New System.Drawing.Size(99, 15)
        Me.lblFramework.TabIndex = 44
        Me.lblFramework.Text = "NET Framework:"
        Me.lblFramework.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblProductVersion
        '
        Me.lblProductVersion.AutoSize = True
        Me.lblProductVersion.BackColor = System.Drawing.Color.Transparent
        Me.lblProductVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProductVersion.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblProductVersion.Location = New System.Drawing.Point(19, 264)
        Me.lblProductVersion.Name = "lblProductVersion"
        Me.lblProductVersion.Size = New System.Drawing.Size(96, 15)
        Me.lblProductVersion.TabIndex = 45
        Me.lblProductVersion.Text = "Product Version:"
        Me.lblProductVersion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblVersion
        '
        Me.lblVersion.AutoSize = True
        Me.lblVersion.BackColor = System.Drawing.Color.Transparent
        Me.lblVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblVersion.Location = New System.Drawing.Point(19, 76)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(117, 15)
        Me.lblVersion.TabIndex = 46
        Me.lblVersion.Text = "Application Version: "
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDescription
        '
        Me.lblDescription.BackColor = System.Drawing.Color.Transparent
        Me.lblDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescription.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDescription.Location = New System.Drawing.Point(19, 92)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(348, 36)
        Me.lblDescription.TabIndex = 47
        Me.lblDescription.Text = "Application Description: "
        '
        'lblCopyright
        '
        Me.lblCopyright.AutoSize = True
        Me.lblCopyright.BackColor = System.Drawing.Color.Transparent
        Me.lblCopyright.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCopyright.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCopyright.Location = New System.Drawing.Point(19, 128)
        Me.lblCopyright.Name = "lblCopyright"
        Me.lblCopyright.Size = New System.Drawing.Size(127, 15)
        Me.lblCopyright.TabIndex = 48
        Me.lblCopyright.Text = "Application Copyright: "
        Me.lblCopyright.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUser
        '
        Me.lblUser.AutoSize = True
        Me.lblUser.BackColor = System.Drawing.Color.Transparent
        Me.lblUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUser.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUser.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblUser.Location = New System.Drawing.Point(19, 178)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(0, 15)
        Me.lblUser.TabIndex = 50
        Me.lblUser.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblOrganization
        '
        Me.lblOrganization.AutoSize = True
        Me.lblOrganization.BackColor = System.Drawing.Color.Transparent
        Me.lblOrganization.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrganization.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOrganization.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblOrganization.Location = New System.Drawing.Point(19, 192)
        Me.lblOrganization.Name = "lblOrganization"
        Me.lblOrganization.Size = New System.Drawing.Size(0, 15)
        Me.lblOrganization.TabIndex = 52
        Me.lblOrganization.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCompany
        '
        Me.lblCompany.AutoSize = True
        Me.lblCompany.BackColor = System.Drawing.Color.Transparent
        Me.lblCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompany.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCompany.Location = New System.Drawing.Point(19, 212)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(0, 15)
        Me.lblCompany.TabIndex = 53
        Me.lblCompany.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'llbSupport
        '
        Me.llbSupport.BackColor = System.Drawing.Color.Transparent
        Me.llbSupport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llbSupport.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.llbSupport.LinkColor = System.Drawing.Color.MediumBlue
        Me.llbSupport.Location = New System.Drawing.Point(19, 228)
        Me.llbSupport.Name = "llbSupport"
        Me.llbSupport.Size = New System.Drawing.Size(352, 15)
        Me.llbSupport.TabIndex = 54
        Me.llbSupport.UseCompatibleTextRendering = True
        Me.llbSupport.Visible = False
        '
        'StatusStrip
        '
        Me.StatusStrip.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.StatusStrip.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblClock, Me.lblDateTime, Me.lblUpTime})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 355)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(385, 22)
        Me.StatusStrip.SizingGrip = False
        Me.StatusStrip.TabIndex = 55
        '
        'lblClock
        '
        Me.lblClock.Name = "lblClock"
        Me.lblClock.Size = New System.Drawing.Size(0, 17)
        '
        'lblDateTime
        '
        Me.lblDateTime.BackColor = System.Drawing.Color.Transparent
        Me.lblDateTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDateTime.Name = "lblDateTime"
        Me.lblDateTime.Size = New System.Drawing.Size(252, 17)
        Me.lblDateTime.Text = "Wednesday, December 07, 2005 8:08:03 PM"
        '
        'lblUpTime
        '
        Me.lblUpTime.BackColor = System.Drawing.Color.Transparent
        Me.lblUpTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUpTime.Name = "lblUpTime"
        Me.lblUpTime.Size = New System.Drawing.Size(118, 17)
        Me.lblUpTime.Text = "Up Time: 1:12:45:36"
        '
        'pnlTitle
        '
        Me.pnlTitle.BackColor = System.Drawing.Color.DodgerBlue
        Me.pnlTitle.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlTitle.Controls.Add(Me.lblTitle)
        Me.pnlTitle.Controls.Add(Me.picApplication)
        Me.pnlTitle.Location = New System.Drawing.Point(-1, 0)
        Me.pnlTitle.Name = "pnlTitle"
        Me.pnlTitle.Size = New System.Drawing.Size(386, 64)
        Me.pnlTitle.TabIndex = 56
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.lblTitle.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTitle.Location = New System.Drawing.Point(18, 24)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(296, 18)
        Me.lblTitle.TabIndex = 24
        '
        'picApplication
        '
        Me.picApplication.BackColor = System.Drawing.Color.Transparent
        Me.picApplication.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picApplication.Image = CType(resources.GetObject("picApplication.Image"), System.Drawing.Image)
        Me.picApplication.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picApplication.Location = New System.Drawing.Point(314, 8)
        Me.picApplication.Name = "picApplication"
        Me.picApplication.Size = New System.Drawing.Size(63, 48)
        Me.picApplication.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picApplication.TabIndex = 23
        Me.picApplication.TabStop = False
        '
        'pnlForm
        '
        Me.pnlForm.BackColor = System.Drawing.Color.DodgerBlue
        Me.pnlForm.Controls.Add(Me.pnlTitle)
        Me.pnlForm.Controls.Add(Me.StatusStrip)
        Me.pnlForm.Controls.Add(Me.llbSupport)
        Me.pnlForm.Controls.Add(Me.lblCompany)
        Me.pnlForm.Controls.Add(Me.lblOrganization)
        Me.pnlForm.Controls.Add(Me.lblUser)
        Me.pnlForm.Controls.Add(Me.lblCopyright)
        Me.pnlForm.Controls.Add(Me.lblDescription)
        Me.pnlForm.Controls.Add(Me.lblVersion)
        Me.pnlForm.Controls.Add(Me.lblProductVersion)
        Me.pnlForm.Controls.Add(Me.lblFramework)
        Me.pnlForm.Controls.Add(Me.lblOSDescription)
        Me.pnlForm.Controls.Add(Me.btnSysInfo)
        Me.pnlForm.Controls.Add(Me.lblSeparatorBottom)
        Me.pnlForm.Controls.Add(Me.btnOK)
        Me.pnlForm.Location = New System.Drawing.Point(2, 31)
        Me.pnlForm.Name = "pnlForm"
        Me.pnlForm.Size = New System.Drawing.Size(385, 377)
        Me.pnlForm.TabIndex = 4
        '
        'AboutDialog
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(391, 411)
        Me.Controls.Add(Me.pnlHeader)
        Me.Controls.Add(Me.lblSeparatorTop)
        Me.Controls.Add(Me.pnlForm)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AboutDialog"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About ..."
        Me.pnlHeader.ResumeLayout(False)
        Me.pnlHeader.PerformLayout()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.pnlTitle.ResumeLayout(False)
        CType(Me.picApplication, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlForm.ResumeLayout(False)
        Me.pnlForm.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
