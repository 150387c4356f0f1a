<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Applications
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Applications))
        Me.ttpApplications = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblSave = New System.Windows.Forms.Label
        Me.lblExit = New System.Windows.Forms.Label
        Me.pnlTop = New System.Windows.Forms.Panel
        Me.picLogo = New System.Windows.Forms.PictureBox
        Me.lblTitle = New System.Windows.Forms.Label
        Me.pnlMain = New System.Windows.Forms.Panel
        Me.lblApplicationTitle = New System.Windows.Forms.Label
        Me.txtApplicationTitle = New System.Windows.Forms.TextBox
        Me.lblApplicationID = New System.Windows.Forms.Label
        Me.txtApplicationID = New System.Windows.Forms.TextBox
        Me.lblApplicationDescription = New System.Windows.Forms.Label
        Me.txtApplicationDescription = New System.Windows.Forms.TextBox
        Me.lblApplicationKey = New System.Windows.Forms.Label
        Me.txtApplicationKey = New System.Windows.Forms.TextBox
        Me.lblApplicationVersion = New System.Windows.Forms.Label
        Me.txtApplicationVersion = New System.Windows.Forms.TextBox
        Me.lblApplicationReleaseDate = New System.Windows.Forms.Label
        Me.dtpApplicationReleaseDate = New System.Windows.Forms.DateTimePicker
        Me.lblSupportTelephone = New System.Windows.Forms.Label
        Me.txtSupportTelephone = New System.Windows.Forms.TextBox
        Me.lblSupportEMail = New System.Windows.Forms.Label
        Me.txtSupportEMail = New System.Windows.Forms.TextBox
        Me.lblSupportURL = New System.Windows.Forms.Label
        Me.txtSupportURL = New System.Windows.Forms.TextBox
        Me.lblApplicationWebsiteURL = New System.Windows.Forms.Label
        Me.txtApplicationWebsiteURL = New System.Windows.Forms.TextBox
        Me.lblApplicationUpdateURL = New System.Windows.Forms.Label
        Me.txtApplicationUpdateURL = New System.Windows.Forms.TextBox
        Me.lblApplicationTypeID = New System.Windows.Forms.Label
        Me.txtApplicationTypeID = New System.Windows.Forms.TextBox
        Me.pnlFooter = New System.Windows.Forms.Panel
        Me.lblStatus = New System.Windows.Forms.Label
        Me.pnlTop.SuspendLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMain.SuspendLayout()
        Me.pnlFooter.SuspendLayout()
        Me.SuspendLayout()
        '
        'ttpApplications
        '
        Me.ttpApplications.IsBalloon = True
        '
        'lblSave
        '
        Me.lblSave.BackColor = System.Drawing.Color.Transparent
        Me.lblSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSave.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblSave.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblSave.Image = My.Resources.Resources.WZSAVE
        Me.lblSave.Location = New System.Drawing.Point(70, 0)
        Me.lblSave.Name = "lblSave"
        Me.lblSave.Size = New System.Drawing.Size(70, 70)
        Me.lblSave.TabIndex = 1
        Me.lblSave.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttpApplications.SetToolTip(Me.lblSave, "Save [Ctrl + S]")
        '
        'lblExit
        '
        Me.lblExit.BackColor = System.Drawing.Color.Transparent
        Me.lblExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblExit.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblExit.Image = My.Resources.Resources.ExitIcon
        Me.lblExit.Location = New System.Drawing.Point(0, 0)
        Me.lblExit.Name = "lblExit"
        Me.lblExit.Size = New System.Drawing.Size(70, 70)
        Me.lblExit.TabIndex = 0
        Me.lblExit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttpApplications.SetToolTip(Me.lblExit, "Exit [Esc]")
        '
        'pnlTop
        '
        Me.pnlTop.BackColor = System.Drawing.Color.Transparent
        Me.pnlTop.Controls.Add(Me.picLogo)
        Me.pnlTop.Controls.Add(Me.lblTitle)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(560, 60)
        Me.pnlTop.TabIndex = 0
        '
        'picLogo
        '
        Me.picLogo.Dock = System.Windows.Forms.DockStyle.Right
        Me.picLogo.Location = New System.Drawing.Point(460, 0)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(100, 60)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picLogo.TabIndex = 1
        Me.picLogo.TabStop = False
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(12, 18)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(436, 23)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Application Info"
        '
        'pnlMain
        '
        Me.pnlMain.BackColor = System.Drawing.Color.Silver
        Me.pnlMain.Controls.Add(Me.lblApplicationTitle)
        Me.pnlMain.Controls.Add(Me.txtApplicationTitle)
        Me.pnlMain.Controls.Add(Me.lblApplicationID)
        Me.pnlMain.Controls.Add(Me.txtApplicationID)
        Me.pnlMain.Controls.Add(Me.lblApplicationDescription)
        Me.pnlMain.Controls.Add(Me.txtApplicationDescription)
        Me.pnlMain.Controls.Add(Me.lblApplicationKey)
        Me.pnlMain.Controls.Add(Me.txtApplicationKey)
        Me.pnlMain.Controls.Add(Me.lblApplicationVersion)
        Me.pnlMain.Controls.Add(Me.txtApplicationVersion)
        Me.pnlMain.Controls.Add(Me.lblApplicationReleaseDate)
        Me.pnlMain.Controls.Add(Me.dtpApplicationReleaseDate)
        Me.pnlMain.Controls.Add(Me.lblSupportTelephone)
        Me.pnlMain.Controls.Add(Me.txtSupportTelephone)
        Me.pnlMain.Controls.Add(Me.lblSupportEMail)
        Me.pnlMain.Controls.Add(Me.txtSupportEMail)
        Me.pnlMain.Controls.Add(Me.lblSupportURL)
        Me.pnlMain.Controls.Add(Me.txtSupportURL)
        Me.pnlMain.Controls.Add(Me.lblApplicationWebsiteURL)
        Me.pnlMain.Controls.Add(Me.txtApplicationWebsiteURL)
        Me.pnlMain.Controls.Add(Me.lblApplicationUpdateURL)
        Me.pnlMain.Controls.Add(Me.txtApplicationUpdateURL)
        Me.pnlMain.Controls.Add(Me.lblApplicationTypeID)
        Me.pnlMain.Controls.Add(Me.txtApplicationTypeID)
        Me.pnlMain.Location = New System.Drawing.Point(12, 66)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(536, 429)
        Me.pnlMain.TabIndex = 1
        '
        'lblApplicationTitle
        '
        Me.lblApplicationTitle.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblApplicationTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblApplicationTitle.Location = New System.Drawing.Point(10, 17)
        Me.lblApplicationTitle.Name = "lblApplicationTitle"
        Me.lblApplicationTitle.Size = New System.Drawing.Size(160, 20)
        Me.lblApplicationTitle.TabIndex = 0
        Me.lblApplicationTitle.Text = "&Title"
        Me.lblApplicationTitle.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtApplicationTitle
        '
        Me.txtApplicationTitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtApplicationTitle.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtApplicationTitle.Location = New System.Drawing.Point(175, 15)
        Me.txtApplicationTitle.MaxLength = 100
        Me.txtApplicationTitle.Name = "txtApplicationTitle"
        Me.txtApplicationTitle.Size = New System.Drawing.Size(346, 25)
        Me.txtApplicationTitle.TabIndex = 1
        '
        'lblApplicationID
        '
        Me.lblApplicationID.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblApplicationID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblApplicationID.Location = New System.Drawing.Point(10, 51)
        Me.lblApplicationID.Name = "lblApplicationID"
        Me.lblApplicationID.Size = New System.Drawing.Size(160, 20)
        Me.lblApplicationID.TabIndex = 2
        Me.lblApplicationID.Text = "Application ID"
        Me.lblApplicationID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtApplicationID
        '
        Me.txtApplicationID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtApplicationID.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtApplicationID.Location = New System.Drawing.Point(175, 49)
        Me.txtApplicationID.Name = "txtApplicationID"
        Me.txtApplicationID.ReadOnly = True
        Me.txtApplicationID.Size = New System.Drawing.Size(346, 25)
        Me.txtApplicationID.TabIndex = 3
        Me.txtApplicationID.TabStop = False
        '
        'lblApplicationDescription
        '
        Me.lblApplicationDescription.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblApplicationDescription.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblApplicationDescription.Location = New System.Drawing.Point(10, 85)
        Me.lblApplicationDescription.Name = "lblApplicationDescription"
        Me.lblApplicationDescription.Size = New System.Drawing.Size(160, 20)
        Me.lblApplicationDescription.TabIndex = 4
        Me.lblApplicationDescription.Text = "&Description"
        Me.lblApplicationDescription.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtApplicationDescription
        '
        Me.txtApplicationDescription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtApplicationDescription.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtApplicationDescription.Location = New System.Drawing.Point(175, 83)
        Me.txtApplicationDescription.MaxLength = 255
        Me.txtApplicationDescription.Name = "txtApplicationDescription"
        Me.txtApplicationDescription.Size = New System.Drawing.Size(346, 25)
        Me.txtApplicationDescription.TabIndex = 5
        '
        'lblApplicationKey
        '
        Me.lblApplicationKey.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblApplicationKey.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblApplicationKey.Location = New System.Drawing.Point(10, 119)
        Me.lblApplicationKey.Name = "lblApplicationKey"
        Me.lblApplicationKey.Size = New System.Drawing.Size(160, 20)
        Me.lblApplicationKey.TabIndex = 6
        Me.lblApplicationKey.Text = "&Key"
        Me.lblApplicationKey.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtApplicationKey
        '
        Me.txtApplicationKey.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtApplicationKey.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtApplicationKey.Location = New System.Drawing.Point(175, 117)
        Me.txtApplicationKey.MaxLength = 100
        Me.txtApplicationKey.Name = "txtApplicationKey"
        Me.txtApplicationKey.Size = New System.Drawing.Size(346, 25)
        Me.txtApplicationKey.TabIndex = 7
        '
        'lblApplicationVersion
        '
        Me.lblApplicationVersion.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblApplicationVersion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblApplicationVersion.Location = New System.Drawing.Point(10, 153)
        Me.lblApplicationVersion.Name = "lblApplicationVersion"
        Me.lblApplicationVersion.Size = New System.Drawing.Size(160, 20)
        Me.lblApplicationVersion.TabIndex = 8
        Me.lblApplicationVersion.Text = "&Version"
        Me.lblApplicationVersion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtApplicationVersion
        '
        Me.txtApplicationVersion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtApplicationVersion.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtApplicationVersion.Location = New System.Drawing.Point(175, 151)
        Me.txtApplicationVersion.MaxLength = 50
        Me.txtApplicationVersion.Name = "txtApplicationVersion"
        Me.txtApplicationVersion.Size = New System.Drawing.Size(346, 25)
        Me.txtApplicationVersion.TabIndex = 9
        '
        'lblApplicationReleaseDate
        '
        Me.lblApplicationReleaseDate.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblApplicationReleaseDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblApplicationReleaseDate.Location = New System.Drawing.Point(10, 187)
        Me.lblApplicationReleaseDate.Name = "lblApplicationReleaseDate"
        Me.lblApplicationReleaseDate.Size = New System.Drawing.Size(160, 20)
        Me.lblApplicationReleaseDate.TabIndex = 10
        Me.lblApplicationReleaseDate.Text = "&Release Date"
        Me.lblApplicationReleaseDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpApplicationReleaseDate
        '
        Me.dtpApplicationReleaseDate.CustomFormat = "dd MMM yyyy"
        Me.dtpApplicationReleaseDate.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpApplicationReleaseDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpApplicationReleaseDate.Location = New System.Drawing.Point(175, 185)
        Me.dtpApplicationReleaseDate.Name = "dtpApplicationReleaseDate"
        Me.dtpApplicationReleaseDate.Size = New System.Drawing.Size(160, 25)
        Me.dtpApplicationReleaseDate.TabIndex = 11
        '
        'lblSupportTelephone
        '
        Me.lblSupportTelephone.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSupportTelephone.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSupportTelephone.Location = New System.Drawing.Point(10, 221)
        Me.lblSupportTelephone.Name = "lblSupportTelephone"
        Me.lblSupportTelephone.Size = New System.Drawing.Size(160, 20)
        Me.lblSupportTelephone.TabIndex = 12
        Me.lblSupportTelephone.Text = "Support Te&lephone"
        Me.lblSupportTelephone.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSupportTelephone
        '
        Me.txtSupportTelephone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSupportTelephone.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSupportTelephone.Location = New System.Drawing.Point(175, 219)
        Me.txtSupportTelephone.MaxLength = 100
        Me.txtSupportTelephone.Name = "txtSupportTelephone"
        Me.txtSupportTelephone.Size = New System.Drawing.Size(346, 25)
        Me.txtSupportTelephone.TabIndex = 13
        '
        'lblSupportEMail
        '
        Me.lblSupportEMail.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSupportEMail.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSupportEMail.Location = New System.Drawing.Point(10, 255)
        Me.lblSupportEMail.Name = "lblSupportEMail"
        Me.lblSupportEMail.Size = New System.Drawing.Size(160, 20)
        Me.lblSupportEMail.TabIndex = 14
        Me.lblSupportEMail.Text = "Support &E-Mail"
        Me.lblSupportEMail.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSupportEMail
        '
        Me.txtSupportEMail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSupportEMail.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSupportEMail.Location = New System.Drawing.Point(175, 253)
        Me.txtSupportEMail.MaxLength = 100
        Me.txtSupportEMail.Name = "txtSupportEMail"
        Me.txtSupportEMail.Size = New System.Drawing.Size(346, 25)
        Me.txtSupportEMail.TabIndex = 15
        '
        'lblSupportURL
        '
        Me.lblSupportURL.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSupportURL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSupportURL.Location = New System.Drawing.Point(10, 289)
        Me.lblSupportURL.Name = "lblSupportURL"
        Me.lblSupportURL.Size = New System.Drawing.Size(160, 20)
        Me.lblSupportURL.TabIndex = 16
        Me.lblSupportURL.Text = "Support &URL"
        Me.lblSupportURL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSupportURL
        '
        Me.txtSupportURL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSupportURL.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSupportURL.Location = New System.Drawing.Point(175, 287)
        Me.txtSupportURL.MaxLength = 255
        Me.txtSupportURL.Name = "txtSupportURL"
        Me.txtSupportURL.Size = New System.Drawing.Size(346, 25)
        Me.txtSupportURL.TabIndex = 17
        '
        'lblApplicationWebsiteURL
        '
        Me.lblApplicationWebsiteURL.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblApplicationWebsiteURL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblApplicationWebsiteURL.Location = New System.Drawing.Point(10, 323)
        Me.lblApplicationWebsiteURL.Name = "lblApplicationWebsiteURL"
        Me.lblApplicationWebsiteURL.Size = New System.Drawing.Size(160, 20)
        Me.lblApplicationWebsiteURL.TabIndex = 18
        Me.lblApplicationWebsiteURL.Text = "&Website URL"
        Me.lblApplicationWebsiteURL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtApplicationWebsiteURL
        '
        Me.txtApplicationWebsiteURL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtApplicationWebsiteURL.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtApplicationWebsiteURL.Location = New System.Drawing.Point(175, 321)
        Me.txtApplicationWebsiteURL.MaxLength = 255
        Me.txtApplicationWebsiteURL.Name = "txtApplicationWebsiteURL"
        Me.txtApplicationWebsiteURL.Size = New System.Drawing.Size(346, 25)
        Me.txtApplicationWebsiteURL.TabIndex = 19
        '
        'lblApplicationUpdateURL
        '
        Me.lblApplicationUpdateURL.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblApplicationUpdateURL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblApplicationUpdateURL.Location = New System.Drawing.Point(10, 357)
        Me.lblApplicationUpdateURL.Name = "lblApplicationUpdateURL"
        Me.lblApplicationUpdateURL.Size = New System.Drawing.Size(160, 20)
        Me.lblApplicationUpdateURL.TabIndex = 20
        Me.lblApplicationUpdateURL.Text = "U&pdate URL"
        Me.lblApplicationUpdateURL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtApplicationUpdateURL
        '
        Me.txtApplicationUpdateURL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtApplicationUpdateURL.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtApplicationUpdateURL.Location = New System.Drawing.Point(175, 355)
        Me.txtApplicationUpdateURL.MaxLength = 255
        Me.txtApplicationUpdateURL.Name = "txtApplicationUpdateURL"
        Me.txtApplicationUpdateURL.Size = New System.Drawing.Size(346, 25)
        Me.txtApplicationUpdateURL.TabIndex = 21
        '
        'lblApplicationTypeID
        '
        Me.lblApplicationTypeID.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblApplicationTypeID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblApplicationTypeID.Location = New System.Drawing.Point(10, 391)
        Me.lblApplicationTypeID.Name = "lblApplicationTypeID"
        Me.lblApplicationTypeID.Size = New System.Drawing.Size(160, 20)
        Me.lblApplicationTypeID.TabIndex = 22
        Me.lblApplicationTypeID.Text = "Application T&ype ID"
        Me.lblApplicationTypeID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtApplicationTypeID
        '
        Me.txtApplicationTypeID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtApplicationTypeID.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtApplicationTypeID.Location = New System.Drawing.Point(175, 389)
        Me.txtApplicationTypeID.MaxLength = 9
        Me.txtApplicationTypeID.Name = "txtApplicationTypeID"
        Me.txtApplicationTypeID.Size = New System.Drawing.Size(80, 25)
        Me.txtApplicationTypeID.TabIndex = 23
        '
        'pnlFooter
        '
        Me.pnlFooter.BackColor = System.Drawing.Color.Transparent
        Me.pnlFooter.Controls.Add(Me.lblStatus)
        Me.pnlFooter.Controls.Add(Me.lblSave)
        Me.pnlFooter.Controls.Add(Me.lblExit)
        Me.pnlFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlFooter.Location = New System.Drawing.Point(0, 505)
        Me.pnlFooter.Name = "pnlFooter"
        Me.pnlFooter.Size = New System.Drawing.Size(560, 70)
        Me.pnlFooter.TabIndex = 2
        '
        'lblStatus
        '
        Me.lblStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblStatus.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.Red
        Me.lblStatus.Location = New System.Drawing.Point(140, 0)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(420, 70)
        Me.lblStatus.TabIndex = 2
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Applications
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(560, 575)
        Me.Controls.Add(Me.pnlTop)
        Me.Controls.Add(Me.pnlFooter)
        Me.Controls.Add(Me.pnlMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Applications"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Application Info"
        Me.pnlTop.ResumeLayout(False)
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMain.PerformLayout()
        Me.pnlFooter.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ttpApplications As System.Windows.Forms.ToolTip
    Friend WithEvents lblSave As System.Windows.Forms.Label
    Friend WithEvents lblExit As System.Windows.Forms.Label
    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents lblApplicationTitle As System.Windows.Forms.Label
    Friend WithEvents txtApplicationTitle As System.Windows.Forms.TextBox
    Friend WithEvents lblApplicationID As System.Windows.Forms.Label
    Friend WithEvents txtApplicationID As System.Windows.Forms.TextBox
    Friend WithEvents lblApplicationDescription As System.Windows.Forms.Label
    Friend WithEvents txtApplicationDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblApplicationKey As System.Windows.Forms.Label
    Friend WithEvents txtApplicationKey As System.Windows.Forms.TextBox
    Friend WithEvents lblApplicationVersion As System.Windows.Forms.Label
    Friend WithEvents txtApplicationVersion As System.Windows.Forms.TextBox
    Friend WithEvents lblApplicationReleaseDate As System.Windows.Forms.Label
    Friend WithEvents dtpApplicationReleaseDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblSupportTelephone As System.Windows.Forms.Label
    Friend WithEvents txtSupportTelephone As System.Windows.Forms.TextBox
    Friend WithEvents lblSupportEMail As System.Windows.Forms.Label
    Friend WithEvents txtSupportEMail As System.Windows.Forms.TextBox
    Friend WithEvents lblSupportURL As System.Windows.Forms.Label
    Friend WithEvents txtSupportURL As System.Windows.Forms.TextBox
    Friend WithEvents lblApplicationWebsiteURL As System.Windows.Forms.Label
    Friend WithEvents txtApplicationWebsiteURL As System.Windows.Forms.TextBox
    Friend WithEvents lblApplicationUpdateURL As System.Windows.Forms.Label
    Friend WithEvents txtApplicationUpdateURL As System.Windows.Forms.TextBox
    Friend WithEvents lblApplicationTypeID As System.Windows.Forms.Label
    Friend WithEvents txtApplicationTypeID As System.Windows.Forms.TextBox
    Friend WithEvents pnlFooter As System.Windows.Forms.Panel
    Friend WithEvents lblStatus As System.Windows.Forms.Label
End Class
