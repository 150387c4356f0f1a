<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Messenger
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Messenger))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.pnlMessenger = New System.Windows.Forms.Panel()
        Me.lblCaption = New System.Windows.Forms.Label()
        Me.gbEmail = New System.Windows.Forms.GroupBox()
        Me.lblEmailSetting = New System.Windows.Forms.Label()
        Me.txtSubject = New System.Windows.Forms.TextBox()
        Me.lblSendMail = New System.Windows.Forms.Label()
        Me.txtEmailBox = New System.Windows.Forms.TextBox()
        Me.cmdAttachment = New System.Windows.Forms.Button()
        Me.gbSMS = New System.Windows.Forms.GroupBox()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.lblSMSSetting = New System.Windows.Forms.Label()
        Me.txtSMSBox = New System.Windows.Forms.TextBox()
        Me.lblSendSMS = New System.Windows.Forms.Label()
        Me.dgvSearchResult = New System.Windows.Forms.DataGridView()
        Me.colSelect = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colRecipientNumber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRecipientName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMobileNumber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colEmailAddress = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.chkSelectAll = New System.Windows.Forms.CheckBox()
        Me.lblResultCount = New System.Windows.Forms.Label()
        Me.lblEmailAddress = New System.Windows.Forms.Label()
        Me.lblMobileNumber = New System.Windows.Forms.Label()
        Me.lblRecipientName = New System.Windows.Forms.Label()
        Me.lblRecipientNumber = New System.Windows.Forms.Label()
        Me.ttMessenger = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblSearch = New System.Windows.Forms.Label()
        Me.lblExit = New System.Windows.Forms.Label()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.pnlFooter = New System.Windows.Forms.Panel()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.pnlMessenger.SuspendLayout()
        Me.gbEmail.SuspendLayout()
        Me.gbSMS.SuspendLayout()
        CType(Me.dgvSearchResult, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFooter.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(19, 24)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(504, 23)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Messenger"
        '
        'pnlMessenger
        '
        Me.pnlMessenger.Controls.Add(Me.gbEmail)
        Me.pnlMessenger.Controls.Add(Me.gbSMS)
        Me.pnlMessenger.Controls.Add(Me.dgvSearchResult)
        Me.pnlMessenger.Controls.Add(Me.chkSelectAll)
        Me.pnlMessenger.Controls.Add(Me.lblResultCount)
        Me.pnlMessenger.Controls.Add(Me.lblEmailAddress)
        Me.pnlMessenger.Controls.Add(Me.lblMobileNumber)
        Me.pnlMessenger.Controls.Add(Me.lblRecipientName)
        Me.pnlMessenger.Controls.Add(Me.lblRecipientNumber)
        Me.pnlMessenger.Controls.Add(Me.lblCaption)
        Me.pnlMessenger.Location = New System.Drawing.Point(23, 70)
        Me.pnlMessenger.Name = "pnlMessenger"
        Me.pnlMessenger.Size = New System.Drawing.Size(986, 550)
        Me.pnlMessenger.TabIndex = 1
        '
        'lblCaption
        '
        Me.lblCaption.BackColor = System.Drawing.Color.Maroon
        Me.lblCaption.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaption.ForeColor = System.Drawing.Color.White
        Me.lblCaption.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCaption.Location = New System.Drawing.Point(44, 31)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(23, 24)
        Me.lblCaption.TabIndex = 100
        Me.lblCaption.Tag = "colRecipientNumber"
        Me.lblCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'gbEmail
        '
        Me.gbEmail.Controls.Add(Me.lblEmailSetting)
        Me.gbEmail.Controls.Add(Me.txtSubject)
        Me.gbEmail.Controls.Add(Me.lblSendMail)
        Me.gbEmail.Controls.Add(Me.txtEmailBox)
        Me.gbEmail.Controls.Add(Me.cmdAttachment)
        Me.gbEmail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbEmail.Location = New System.Drawing.Point(449, 331)
        Me.gbEmail.Name = "gbEmail"
        Me.gbEmail.Size = New System.Drawing.Size(496, 205)
        Me.gbEmail.TabIndex = 99
        Me.gbEmail.TabStop = False
        Me.gbEmail.Text = "Email"
        '
        'lblEmailSetting
        '
        Me.lblEmailSetting.BackColor = System.Drawing.Color.Transparent
        Me.lblEmailSetting.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblEmailSetting.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmailSetting.ForeColor = System.Drawing.Color.Gray
        Me.lblEmailSetting.Location = New System.Drawing.Point(416, 164)
        Me.lblEmailSetting.Name = "lblEmailSetting"
        Me.lblEmailSetting.Size = New System.Drawing.Size(69, 19)
        Me.lblEmailSetting.TabIndex = 97
        Me.lblEmailSetting.Text = "Settings"
        Me.lblEmailSetting.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttMessenger.SetToolTip(Me.lblEmailSetting, "Email Setting ")
        '
        'txtSubject
        '
        Me.txtSubject.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSubject.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubject.Location = New System.Drawing.Point(24, 22)
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Size = New System.Drawing.Size(386, 25)
        Me.txtSubject.TabIndex = 7
        Me.ttMessenger.SetToolTip(Me.txtSubject, "Subject")
        '
        'lblSendMail
        '
        Me.lblSendMail.BackColor = System.Drawing.Color.Transparent
        Me.lblSendMail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSendMail.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblSendMail.Image = My.Resources.Resources.email
        Me.lblSendMail.Location = New System.Drawing.Point(416, 94)
        Me.lblSendMail.Name = "lblSendMail"
        Me.lblSendMail.Size = New System.Drawing.Size(69, 68)
        Me.lblSendMail.TabIndex = 3
        Me.lblSendMail.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttMessenger.SetToolTip(Me.lblSendMail, "Send Email")
        '
        'txtEmailBox
        '
        Me.txtEmailBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmailBox.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmailBox.Location = New System.Drawing.Point(24, 53)
        Me.txtEmailBox.Multiline = True
        Me.txtEmailBox.Name = "txtEmailBox"
        Me.txtEmailBox.Size = New System.Drawing.Size(386, 130)
        Me.txtEmailBox.TabIndex = 8
        Me.ttMessenger.SetToolTip(Me.txtEmailBox, "Email Text")
        '
        'cmdAttachment
        '
        Me.cmdAttachment.BackColor = System.Drawing.Color.Transparent
        Me.cmdAttachment.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdAttachment.FlatAppearance.BorderSize = 0
        Me.cmdAttachment.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAttachment.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cmdAttachment.ForeColor = System.Drawing.Color.DimGray
        Me.cmdAttachment.Image = My.Resources.Resources.Attachment
        Me.cmdAttachment.Location = New System.Drawing.Point(416, 22)
        Me.cmdAttachment.Name = "cmdAttachment"
        Me.cmdAttachment.Size = New System.Drawing.Size(69, 56)
        Me.cmdAttachment.TabIndex = 96
        Me.cmdAttachment.TabStop = False
        Me.cmdAttachment.Text = ".."
        Me.cmdAttachment.UseVisualStyleBackColor = False
        '
        'gbSMS
        '
        Me.gbSMS.Controls.Add(Me.lblCount)
        Me.gbSMS.Controls.Add(Me.lblSMSSetting)
        Me.gbSMS.Controls.Add(Me.txtSMSBox)
        Me.gbSMS.Controls.Add(Me.lblSendSMS)
        Me.gbSMS.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbSMS.Location = New System.Drawing.Point(44, 331)
        Me.gbSMS.Name = "gbSMS"
        Me.gbSMS.Size = New System.Drawing.Size(387, 205)
        Me.gbSMS.TabIndex = 98
        Me.gbSMS.TabStop = False
        Me.gbSMS.Text = "SMS"
        '
        'lblCount
        '
        Me.lblCount.Location = New System.Drawing.Point(308, 22)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(69, 23)
        Me.lblCount.TabIndex = 13
        Me.lblCount.Text = "..."
        Me.lblCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSMSSetting
        '
        Me.lblSMSSetting.BackColor = System.Drawing.Color.Transparent
        Me.lblSMSSetting.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSMSSetting.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSMSSetting.ForeColor = System.Drawing.Color.Gray
        Me.lblSMSSetting.Location = New System.Drawing.Point(308, 164)
        Me.lblSMSSetting.Name = "lblSMSSetting"
        Me.lblSMSSetting.Size = New System.Drawing.Size(69, 19)
        Me.lblSMSSetting.TabIndex = 7
        Me.lblSMSSetting.Text = "Settings"
        Me.lblSMSSetting.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttMessenger.SetToolTip(Me.lblSMSSetting, "SMS Setting")
        '
        'txtSMSBox
        '
        Me.txtSMSBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSMSBox.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSMSBox.Location = New System.Drawing.Point(26, 22)
        Me.txtSMSBox.Multiline = True
        Me.txtSMSBox.Name = "txtSMSBox"
        Me.txtSMSBox.Size = New System.Drawing.Size(276, 161)
        Me.txtSMSBox.TabIndex = 6
        Me.ttMessenger.SetToolTip(Me.txtSMSBox, "SMS Text")
        '
        'lblSendSMS
        '
        Me.lblSendSMS.BackColor = System.Drawing.Color.Transparent
        Me.lblSendSMS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSendSMS.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblSendSMS.Image = CType(resources.GetObject("lblSendSMS.Image"), System.Drawing.Image)
        Me.lblSendSMS.Location = New System.Drawing.Point(308, 93)
        Me.lblSendSMS.Name = "lblSendSMS"
        Me.lblSendSMS.Size = New System.Drawing.Size(69, 68)
        Me.lblSendSMS.TabIndex = 2
        Me.lblSendSMS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttMessenger.SetToolTip(Me.lblSendSMS, "Send SMS")
        '
        'dgvSearchResult
        '
        Me.dgvSearchResult.AllowUserToAddRows = False
        Me.dgvSearchResult.AllowUserToDeleteRows = False
        Me.dgvSearchResult.AllowUserToResizeColumns = False
        Me.dgvSearchResult.AllowUserToResizeRows = False
        Me.dgvSearchResult.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dgvSearchResult.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvSearchResult.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgvSearchResult.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgvSearchResult.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSearchResult.ColumnHeadersVisible = False
        Me.dgvSearchResult.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colSelect, Me.colRecipientNumber, Me.colRecipientName, Me.colMobileNumber, Me.colEmailAddress})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvSearchResult.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgvSearchResult.Location = New System.Drawing.Point(44, 58)
        Me.dgvSearchResult.MultiSelect = False
        Me.dgvSearchResult.Name = "dgvSearchResult"
        Me.dgvSearchResult.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgvSearchResult.RowHeadersVisible = False
        Me.dgvSearchResult.RowTemplate.Height = 25
        Me.dgvSearchResult.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvSearchResult.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvSearchResult.Size = New System.Drawing.Size(901, 256)
        Me.dgvSearchResult.TabIndex = 95
        '
        'colSelect
        '
        Me.colSelect.HeaderText = "Select"
        Me.colSelect.Name = "colSelect"
        Me.colSelect.Width = 21
        '
        'colRecipientNumber
        '
        Me.colRecipientNumber.DataPropertyName = "RecipientNumber"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.Format = "dd-MMM-yyyy"
        Me.colRecipientNumber.DefaultCellStyle = DataGridViewCellStyle2
        Me.colRecipientNumber.HeaderText = "RecipientNumber"
        Me.colRecipientNumber.Name = "colRecipientNumber"
        Me.colRecipientNumber.ReadOnly = True
        Me.colRecipientNumber.Width = 149
        '
        'colRecipientName
        '
        Me.colRecipientName.DataPropertyName = "RecipientName"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.colRecipientName.DefaultCellStyle = DataGridViewCellStyle3
        Me.colRecipientName.HeaderText = "RecipientName"
        Me.colRecipientName.Name = "colRecipientName"
        Me.colRecipientName.ReadOnly = True
        Me.colRecipientName.Width = 311
        '
        'colMobileNumber
        '
        Me.colMobileNumber.DataPropertyName = "MobileNumber"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.Format = "##,##,##,##0.00"
        Me.colMobileNumber.DefaultCellStyle = DataGridViewCellStyle4
        Me.colMobileNumber.HeaderText = "MobileNumber"
        Me.colMobileNumber.Name = "colMobileNumber"
        Me.colMobileNumber.ReadOnly = True
        Me.colMobileNumber.Width = 169
        '
        'colEmailAddress
        '
        Me.colEmailAddress.DataPropertyName = "EmailAddress"
        Me.colEmailAddress.HeaderText = "EmailAddress"
        Me.colEmailAddress.Name = "colEmailAddress"
        Me.colEmailAddress.Width = 245
        '
        'chkSelectAll
        '
        Me.chkSelectAll.BackColor = System.Drawing.Color.Transparent
        Me.chkSelectAll.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSelectAll.Location = New System.Drawing.Point(46, 33)
        Me.chkSelectAll.Name = "chkSelectAll"
        Me.chkSelectAll.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.chkSelectAll.Size = New System.Drawing.Size(18, 20)
        Me.chkSelectAll.TabIndex = 0
        Me.chkSelectAll.UseVisualStyleBackColor = False
        '
        'lblResultCount
        '
        Me.lblResultCount.BackColor = System.Drawing.Color.Transparent
        Me.lblResultCount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResultCount.Location = New System.Drawing.Point(788, 5)
        Me.lblResultCount.Name = "lblResultCount"
        Me.lblResultCount.Size = New System.Drawing.Size(157, 23)
        Me.lblResultCount.TabIndex = 5
        Me.lblResultCount.Text = "00"
        Me.lblResultCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEmailAddress
        '
        Me.lblEmailAddress.BackColor = System.Drawing.Color.Maroon
        Me.lblEmailAddress.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblEmailAddress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmailAddress.ForeColor = System.Drawing.Color.White
        Me.lblEmailAddress.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblEmailAddress.Location = New System.Drawing.Point(694, 31)
        Me.lblEmailAddress.Name = "lblEmailAddress"
        Me.lblEmailAddress.Size = New System.Drawing.Size(251, 24)
        Me.lblEmailAddress.TabIndex = 4
        Me.lblEmailAddress.Tag = "colEmailAddress"
        Me.lblEmailAddress.Text = "Email Address"
        Me.lblEmailAddress.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMobileNumber
        '
        Me.lblMobileNumber.BackColor = System.Drawing.Color.Maroon
        Me.lblMobileNumber.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblMobileNumber.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMobileNumber.ForeColor = System.Drawing.Color.White
        Me.lblMobileNumber.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMobileNumber.Location = New System.Drawing.Point(526, 31)
        Me.lblMobileNumber.Name = "lblMobileNumber"
        Me.lblMobileNumber.Size = New System.Drawing.Size(167, 24)
        Me.lblMobileNumber.TabIndex = 3
        Me.lblMobileNumber.Tag = "colMobileNumber"
        Me.lblMobileNumber.Text = "Mobile Number"
        Me.lblMobileNumber.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRecipientName
        '
        Me.lblRecipientName.BackColor = System.Drawing.Color.Maroon
        Me.lblRecipientName.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblRecipientName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRecipientName.ForeColor = System.Drawing.Color.White
        Me.lblRecipientName.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblRecipientName.Location = New System.Drawing.Point(216, 31)
        Me.lblRecipientName.Name = "lblRecipientName"
        Me.lblRecipientName.Size = New System.Drawing.Size(309, 24)
        Me.lblRecipientName.TabIndex = 2
        Me.lblRecipientName.Tag = "colRecipientName"
        Me.lblRecipientName.Text = "Recipient Name"
        Me.lblRecipientName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRecipientNumber
        '
        Me.lblRecipientNumber.BackColor = System.Drawing.Color.Maroon
        Me.lblRecipientNumber.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblRecipientNumber.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRecipientNumber.ForeColor = System.Drawing.Color.White
        Me.lblRecipientNumber.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblRecipientNumber.Location = New System.Drawing.Point(68, 31)
        Me.lblRecipientNumber.Name = "lblRecipientNumber"
        Me.lblRecipientNumber.Size = New System.Drawing.Size(147, 24)
        Me.lblRecipientNumber.TabIndex = 1
        Me.lblRecipientNumber.Tag = "colRecipientNumber"
        Me.lblRecipientNumber.Text = "Reference"
        Me.lblRecipientNumber.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ttMessenger
        '
        Me.ttMessenger.IsBalloon = True
        '
        'lblSearch
        '
        Me.lblSearch.BackColor = System.Drawing.Color.White
        Me.lblSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSearch.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSearch.Image = My.Resources.Resources.WZFIND
        Me.lblSearch.Location = New System.Drawing.Point(942, 24)
        Me.lblSearch.Name = "lblSearch"
        Me.lblSearch.Size = New System.Drawing.Size(26, 23)
        Me.lblSearch.TabIndex = 12
        Me.ttMessenger.SetToolTip(Me.lblSearch, "Find [Ctrl + F]")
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
        Me.ttMessenger.SetToolTip(Me.lblExit, "Exit Messenger [Esc]")
        '
        'txtSearch
        '
        Me.txtSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSearch.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch.Location = New System.Drawing.Point(642, 24)
        Me.txtSearch.MaxLength = 20
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(291, 25)
        Me.txtSearch.TabIndex = 11
        '
        'pnlFooter
        '
        Me.pnlFooter.BackColor = System.Drawing.Color.Transparent
        Me.pnlFooter.Controls.Add(Me.lblStatus)
        Me.pnlFooter.Controls.Add(Me.lblExit)
        Me.pnlFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlFooter.Location = New System.Drawing.Point(0, 670)
        Me.pnlFooter.Name = "pnlFooter"
        Me.pnlFooter.Size = New System.Drawing.Size(1008, 70)
        Me.pnlFooter.TabIndex = 10
        '
        'lblStatus
        '
        Me.lblStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblStatus.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.Red
        Me.lblStatus.Location = New System.Drawing.Point(70, 0)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(938, 70)
        Me.lblStatus.TabIndex = 1
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Messenger
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 740)
        Me.Controls.Add(Me.lblSearch)
        Me.Controls.Add(Me.txtSearch)
        Me.Controls.Add(Me.pnlMessenger)
        Me.Controls.Add(Me.pnlFooter)
        Me.Controls.Add(Me.lblTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "Messenger"
        Me.Text = "Messenger"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlMessenger.ResumeLayout(False)
        Me.gbEmail.ResumeLayout(False)
        Me.gbEmail.PerformLayout()
        Me.gbSMS.ResumeLayout(False)
        Me.gbSMS.PerformLayout()
        CType(Me.dgvSearchResult, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFooter.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents pnlFooter As System.Windows.Forms.Panel
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblSendSMS As System.Windows.Forms.Label
    Friend WithEvents lblSendMail As System.Windows.Forms.Label
    Friend WithEvents lblExit As System.Windows.Forms.Label
    Friend WithEvents pnlMessenger As System.Windows.Forms.Panel
    Friend WithEvents lblEmailAddress As System.Windows.Forms.Label
    Friend WithEvents lblMobileNumber As System.Windows.Forms.Label
    Friend WithEvents lblRecipientName As System.Windows.Forms.Label
    Friend WithEvents lblRecipientNumber As System.Windows.Forms.Label
    Friend WithEvents lblResultCount As System.Windows.Forms.Label
    Friend WithEvents ttMessenger As System.Windows.Forms.ToolTip
    Friend WithEvents chkSelectAll As System.Windows.Forms.CheckBox
    Friend WithEvents dgvSearchResult As System.Windows.Forms.DataGridView
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents txtEmailBox As System.Windows.Forms.TextBox
    Friend WithEvents txtSMSBox As System.Windows.Forms.TextBox
    Friend WithEvents cmdAttachment As System.Windows.Forms.Button
    Friend WithEvents gbSMS As System.Windows.Forms.GroupBox
    Friend WithEvents gbEmail As System.Windows.Forms.GroupBox
    Friend WithEvents lblEmailSetting As System.Windows.Forms.Label
    Friend WithEvents lblSMSSetting As System.Windows.Forms.Label
    Friend WithEvents lblSearch As System.Windows.Forms.Label
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents colSelect As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colRecipientNumber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRecipientName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMobileNumber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colEmailAddress As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblCaption As System.Windows.Forms.Label
End Class
