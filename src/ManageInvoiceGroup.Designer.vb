<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ManageInvoiceGroup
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ManageInvoiceGroup))
        Me.ttpInvoiceGroup = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblAddNew = New System.Windows.Forms.Label
        Me.lblUpdate = New System.Windows.Forms.Label
        Me.lblExit = New System.Windows.Forms.Label
        Me.lblSearch = New System.Windows.Forms.Label
        Me.pnlLeft = New System.Windows.Forms.Panel
        Me.cmbTemplet = New System.Windows.Forms.ComboBox
        Me.gbBillingPolicy = New System.Windows.Forms.GroupBox
        Me.dtpInvoiceStartDate = New System.Windows.Forms.DateTimePicker
        Me.lblReset = New System.Windows.Forms.Label
        Me.cmbReset = New System.Windows.Forms.ComboBox
        Me.lblInvoiceStartNumber = New System.Windows.Forms.Label
        Me.txtInvoicePrefix = New System.Windows.Forms.TextBox
        Me.cmbInvoiceFormatNumber = New System.Windows.Forms.ComboBox
        Me.txtInvoiceStartNumber = New System.Windows.Forms.TextBox
        Me.lblInvoiceGroupTitle = New System.Windows.Forms.Label
        Me.txtInvoiceGroupTitle = New System.Windows.Forms.TextBox
        Me.lblInvoiceTempletID = New System.Windows.Forms.Label
        Me.pnlRight = New System.Windows.Forms.Panel
        Me.dgvSearchResult = New System.Windows.Forms.DataGridView
        Me.colResultAutoID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colResultTitle = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colResultTypeID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colInvoiceGroupID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.lblSearchType = New System.Windows.Forms.Label
        Me.lblSearchTitle = New System.Windows.Forms.Label
        Me.txtSearch = New System.Windows.Forms.TextBox
        Me.lblResultCount = New System.Windows.Forms.Label
        Me.pnlFooter = New System.Windows.Forms.Panel
        Me.lblStatus = New System.Windows.Forms.Label
        Me.pnlTop = New System.Windows.Forms.Panel
        Me.picLogo = New System.Windows.Forms.PictureBox
        Me.lblTitle = New System.Windows.Forms.Label
        Me.pnlLeft.SuspendLayout()
        Me.gbBillingPolicy.SuspendLayout()
        Me.pnlRight.SuspendLayout()
        CType(Me.dgvSearchResult, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFooter.SuspendLayout()
        Me.pnlTop.SuspendLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ttpInvoiceGroup
        '
        Me.ttpInvoiceGroup.IsBalloon = True
        '
        'lblAddNew
        '
        Me.lblAddNew.BackColor = System.Drawing.Color.Transparent
        Me.lblAddNew.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblAddNew.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblAddNew.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblAddNew.Image = My.Resources.Resources.AddNew
        Me.lblAddNew.Location = New System.Drawing.Point(140, 0)
        Me.lblAddNew.Name = "lblAddNew"
        Me.lblAddNew.Size = New System.Drawing.Size(70, 70)
        Me.lblAddNew.TabIndex = 2
        Me.lblAddNew.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttpInvoiceGroup.SetToolTip(Me.lblAddNew, "Add New [Ctrl + N]")
        '
        'lblUpdate
        '
        Me.lblUpdate.BackColor = System.Drawing.Color.Transparent
        Me.lblUpdate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblUpdate.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblUpdate.Image = My.Resources.Resources.Update
        Me.lblUpdate.Location = New System.Drawing.Point(70, 0)
        Me.lblUpdate.Name = "lblUpdate"
        Me.lblUpdate.Size = New System.Drawing.Size(70, 70)
        Me.lblUpdate.TabIndex = 1
        Me.lblUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttpInvoiceGroup.SetToolTip(Me.lblUpdate, "Update [Ctrl + S]")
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
        Me.ttpInvoiceGroup.SetToolTip(Me.lblExit, "Exit [Esc]")
        '
        'lblSearch
        '
        Me.lblSearch.BackColor = System.Drawing.Color.White
        Me.lblSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSearch.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSearch.Image = My.Resources.Resources.WZFIND
        Me.lblSearch.Location = New System.Drawing.Point(311, 23)
        Me.lblSearch.Name = "lblSearch"
        Me.lblSearch.Size = New System.Drawing.Size(21, 23)
        Me.lblSearch.TabIndex = 1
        Me.ttpInvoiceGroup.SetToolTip(Me.lblSearch, "Find [Ctrl + F]")
        '
        'pnlLeft
        '
        Me.pnlLeft.BackColor = System.Drawing.Color.Silver
        Me.pnlLeft.Controls.Add(Me.cmbTemplet)
        Me.pnlLeft.Controls.Add(Me.gbBillingPolicy)
        Me.pnlLeft.Controls.Add(Me.lblInvoiceGroupTitle)
        Me.pnlLeft.Controls.Add(Me.txtInvoiceGroupTitle)
        Me.pnlLeft.Controls.Add(Me.lblInvoiceTempletID)
        Me.pnlLeft.Location = New System.Drawing.Point(23, 80)
        Me.pnlLeft.Name = "pnlLeft"
        Me.pnlLeft.Size = New System.Drawing.Size(500, 550)
        Me.pnlLeft.TabIndex = 1
        '
        'cmbTemplet
        '
        Me.cmbTemplet.BackColor = System.Drawing.Color.White
        Me.cmbTemplet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTemplet.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmbTemplet.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTemplet.ForeColor = System.Drawing.Color.Black
        Me.cmbTemplet.FormattingEnabled = True
        Me.cmbTemplet.Location = New System.Drawing.Point(143, 57)
        Me.cmbTemplet.Name = "cmbTemplet"
        Me.cmbTemplet.Size = New System.Drawing.Size(322, 25)
        Me.cmbTemplet.TabIndex = 3
        '
        'gbBillingPolicy
        '
        Me.gbBillingPolicy.Controls.Add(Me.dtpInvoiceStartDate)
        Me.gbBillingPolicy.Controls.Add(Me.lblReset)
        Me.gbBillingPolicy.Controls.Add(Me.cmbReset)
        Me.gbBillingPolicy.Controls.Add(Me.lblInvoiceStartNumber)
        Me.gbBillingPolicy.Controls.Add(Me.txtInvoicePrefix)
        Me.gbBillingPolicy.Controls.Add(Me.cmbInvoiceFormatNumber)
        Me.gbBillingPolicy.Controls.Add(Me.txtInvoiceStartNumber)
        Me.gbBillingPolicy.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbBillingPolicy.Location = New System.Drawing.Point(17, 169)
        Me.gbBillingPolicy.Name = "gbBillingPolicy"
        Me.gbBillingPolicy.Size = New System.Drawing.Size(466, 221)
        Me.gbBillingPolicy.TabIndex = 4
        Me.gbBillingPolicy.TabStop = False
        Me.gbBillingPolicy.Text = "Invoice Policy"
        '
        'dtpInvoiceStartDate
        '
        Me.dtpInvoiceStartDate.CustomFormat = "dd MMM yyyy"
        Me.dtpInvoiceStartDate.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpInvoiceStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpInvoiceStartDate.Location = New System.Drawing.Point(186, 163)
        Me.dtpInvoiceStartDate.Name = "dtpInvoiceStartDate"
        Me.dtpInvoiceStartDate.Size = New System.Drawing.Size(203, 25)
        Me.dtpInvoiceStartDate.TabIndex = 6
        Me.dtpInvoiceStartDate.Visible = False
        '
        'lblReset
        '
        Me.lblReset.BackColor = System.Drawing.Color.Transparent
        Me.lblReset.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReset.Location = New System.Drawing.Point(61, 132)
        Me.lblReset.Name = "lblReset"
        Me.lblReset.Size = New System.Drawing.Size(120, 25)
        Me.lblReset.TabIndex = 4
        Me.lblReset.Text = "&Reset"
        Me.lblReset.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbReset
        '
        Me.cmbReset.BackColor = System.Drawing.Color.White
        Me.cmbReset.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbReset.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmbReset.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbReset.ForeColor = System.Drawing.Color.Black
        Me.cmbReset.FormattingEnabled = True
        Me.cmbReset.Location = New System.Drawing.Point(186, 132)
        Me.cmbReset.Name = "cmbReset"
        Me.cmbReset.Size = New System.Drawing.Size(203, 25)
        Me.cmbReset.TabIndex = 5
        '
        'lblInvoiceStartNumber
        '
        Me.lblInvoiceStartNumber.BackColor = System.Drawing.Color.Transparent
        Me.lblInvoiceStartNumber.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInvoiceStartNumber.Location = New System.Drawing.Point(58, 45)
        Me.lblInvoiceStartNumber.Name = "lblInvoiceStartNumber"
        Me.lblInvoiceStartNumber.Size = New System.Drawing.Size(123, 25)
        Me.lblInvoiceStartNumber.TabIndex = 0
        Me.lblInvoiceStartNumber.Text = "&Invoice Start"
        Me.lblInvoiceStartNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtInvoicePrefix
        '
        Me.txtInvoicePrefix.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInvoicePrefix.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInvoicePrefix.Location = New System.Drawing.Point(186, 45)
        Me.txtInvoicePrefix.MaxLength = 5
        Me.txtInvoicePrefix.Name = "txtInvoicePrefix"
        Me.txtInvoicePrefix.Size = New System.Drawing.Size(52, 25)
        Me.txtInvoicePrefix.TabIndex = 1
        '
        'cmbInvoiceFormatNumber
        '
        Me.cmbInvoiceFormatNumber.BackColor = System.Drawing.Color.White
        Me.cmbInvoiceFormatNumber.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInvoiceFormatNumber.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmbInvoiceFormatNumber.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbInvoiceFormatNumber.ForeColor = System.Drawing.Color.Black
        Me.cmbInvoiceFormatNumber.FormattingEnabled = True
        Me.cmbInvoiceFormatNumber.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5"})
        Me.cmbInvoiceFormatNumber.Location = New System.Drawing.Point(186, 76)
        Me.cmbInvoiceFormatNumber.Name = "cmbInvoiceFormatNumber"
        Me.cmbInvoiceFormatNumber.Size = New System.Drawing.Size(52, 25)
        Me.cmbInvoiceFormatNumber.TabIndex = 3
        '
        'txtInvoiceStartNumber
        '
        Me.txtInvoiceStartNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInvoiceStartNumber.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInvoiceStartNumber.Location = New System.Drawing.Point(244, 45)
        Me.txtInvoiceStartNumber.MaxLength = 5
        Me.txtInvoiceStartNumber.Name = "txtInvoiceStartNumber"
        Me.txtInvoiceStartNumber.Size = New System.Drawing.Size(145, 25)
        Me.txtInvoiceStartNumber.TabIndex = 2
        Me.txtInvoiceStartNumber.Text = "1"
        '
        'lblInvoiceGroupTitle
        '
        Me.lblInvoiceGroupTitle.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInvoiceGroupTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInvoiceGroupTitle.Location = New System.Drawing.Point(35, 24)
        Me.lblInvoiceGroupTitle.Name = "lblInvoiceGroupTitle"
        Me.lblInvoiceGroupTitle.Size = New System.Drawing.Size(103, 20)
        Me.lblInvoiceGroupTitle.TabIndex = 0
        Me.lblInvoiceGroupTitle.Text = "Group &Title"
        Me.lblInvoiceGroupTitle.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtInvoiceGroupTitle
        '
        Me.txtInvoiceGroupTitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInvoiceGroupTitle.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInvoiceGroupTitle.Location = New System.Drawing.Point(143, 22)
        Me.txtInvoiceGroupTitle.MaxLength = 50
        Me.txtInvoiceGroupTitle.Name = "txtInvoiceGroupTitle"
        Me.txtInvoiceGroupTitle.Size = New System.Drawing.Size(322, 25)
        Me.txtInvoiceGroupTitle.TabIndex = 1
        '
        'lblInvoiceTempletID
        '
        Me.lblInvoiceTempletID.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInvoiceTempletID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInvoiceTempletID.Location = New System.Drawing.Point(35, 59)
        Me.lblInvoiceTempletID.Name = "lblInvoiceTempletID"
        Me.lblInvoiceTempletID.Size = New System.Drawing.Size(103, 20)
        Me.lblInvoiceTempletID.TabIndex = 2
        Me.lblInvoiceTempletID.Text = "T&emplate"
        Me.lblInvoiceTempletID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlRight
        '
        Me.pnlRight.BackColor = System.Drawing.Color.Silver
        Me.pnlRight.Controls.Add(Me.dgvSearchResult)
        Me.pnlRight.Controls.Add(Me.lblSearchType)
        Me.pnlRight.Controls.Add(Me.lblSearchTitle)
        Me.pnlRight.Controls.Add(Me.lblSearch)
        Me.pnlRight.Controls.Add(Me.txtSearch)
        Me.pnlRight.Controls.Add(Me.lblResultCount)
        Me.pnlRight.Location = New System.Drawing.Point(529, 80)
        Me.pnlRight.Name = "pnlRight"
        Me.pnlRight.Size = New System.Drawing.Size(480, 550)
        Me.pnlRight.TabIndex = 2
        '
        'dgvSearchResult
        '
        Me.dgvSearchResult.AllowUserToAddRows = False
        Me.dgvSearchResult.AllowUserToDeleteRows = False
        Me.dgvSearchResult.AllowUserToResizeColumns = False
        Me.dgvSearchResult.AllowUserToResizeRows = False
        Me.dgvSearchResult.BackgroundColor = System.Drawing.SystemColors.ActiveCaption
        Me.dgvSearchResult.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvSearchResult.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgvSearchResult.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgvSearchResult.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvSearchResult.ColumnHeadersVisible = False
        Me.dgvSearchResult.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colResultAutoID, Me.colResultTitle, Me.colResultTypeID, Me.colInvoiceGroupID})
        Me.dgvSearchResult.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvSearchResult.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgvSearchResult.EnableHeadersVisualStyles = False
        Me.dgvSearchResult.Location = New System.Drawing.Point(14, 92)
        Me.dgvSearchResult.MultiSelect = False
        Me.dgvSearchResult.Name = "dgvSearchResult"
        Me.dgvSearchResult.ReadOnly = True
        Me.dgvSearchResult.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgvSearchResult.RowHeadersVisible = False
        Me.dgvSearchResult.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvSearchResult.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvSearchResult.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvSearchResult.Size = New System.Drawing.Size(453, 413)
        Me.dgvSearchResult.TabIndex = 4
        Me.dgvSearchResult.TabStop = False
        '
        'colResultAutoID
        '
        Me.colResultAutoID.DataPropertyName = "ResultAutoID"
        Me.colResultAutoID.HeaderText = "ResultAutoID"
        Me.colResultAutoID.Name = "colResultAutoID"
        Me.colResultAutoID.ReadOnly = True
        Me.colResultAutoID.Visible = False
        '
        'colResultTitle
        '
        Me.colResultTitle.DataPropertyName = "ResultTitle"
        Me.colResultTitle.HeaderText = "ResultTitle"
        Me.colResultTitle.Name = "colResultTitle"
        Me.colResultTitle.ReadOnly = True
        Me.colResultTitle.Width = 291
        '
        'colResultTypeID
        '
        Me.colResultTypeID.DataPropertyName = "ResultTypeID"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.colResultTypeID.DefaultCellStyle = DataGridViewCellStyle2
        Me.colResultTypeID.HeaderText = "ResultTypeID"
        Me.colResultTypeID.Name = "colResultTypeID"
        Me.colResultTypeID.ReadOnly = True
        Me.colResultTypeID.Width = 160
        '
        'colInvoiceGroupID
        '
        Me.colInvoiceGroupID.DataPropertyName = "InvoiceGroupID"
        Me.colInvoiceGroupID.HeaderText = "InvoiceGroupID"
        Me.colInvoiceGroupID.Name = "colInvoiceGroupID"
        Me.colInvoiceGroupID.ReadOnly = True
        Me.colInvoiceGroupID.Visible = False
        '
        'lblSearchType
        '
        Me.lblSearchType.BackColor = System.Drawing.Color.Maroon
        Me.lblSearchType.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSearchType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSearchType.ForeColor = System.Drawing.Color.White
        Me.lblSearchType.Location = New System.Drawing.Point(307, 66)
        Me.lblSearchType.Name = "lblSearchType"
        Me.lblSearchType.Size = New System.Drawing.Size(160, 24)
        Me.lblSearchType.TabIndex = 3
        Me.lblSearchType.Tag = ""
        Me.lblSearchType.Text = "Template"
        Me.lblSearchType.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSearchTitle
        '
        Me.lblSearchTitle.BackColor = System.Drawing.Color.Maroon
        Me.lblSearchTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSearchTitle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSearchTitle.ForeColor = System.Drawing.Color.White
        Me.lblSearchTitle.Location = New System.Drawing.Point(14, 66)
        Me.lblSearchTitle.Name = "lblSearchTitle"
        Me.lblSearchTitle.Size = New System.Drawing.Size(291, 24)
        Me.lblSearchTitle.TabIndex = 2
        Me.lblSearchTitle.Tag = ""
        Me.lblSearchTitle.Text = "Invoice Group Title"
        Me.lblSearchTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSearch
        '
        Me.txtSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSearch.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch.Location = New System.Drawing.Point(14, 22)
        Me.txtSearch.MaxLength = 200
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(291, 25)
        Me.txtSearch.TabIndex = 0
        '
        'lblResultCount
        '
        Me.lblResultCount.BackColor = System.Drawing.Color.Transparent
        Me.lblResultCount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResultCount.Location = New System.Drawing.Point(14, 509)
        Me.lblResultCount.Name = "lblResultCount"
        Me.lblResultCount.Size = New System.Drawing.Size(453, 23)
        Me.lblResultCount.TabIndex = 5
        Me.lblResultCount.Text = "0 Result (s) Count"
        Me.lblResultCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlFooter
        '
        Me.pnlFooter.BackColor = System.Drawing.Color.Transparent
        Me.pnlFooter.Controls.Add(Me.lblStatus)
        Me.pnlFooter.Controls.Add(Me.lblAddNew)
        Me.pnlFooter.Controls.Add(Me.lblUpdate)
        Me.pnlFooter.Controls.Add(Me.lblExit)
        Me.pnlFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlFooter.Location = New System.Drawing.Point(0, 670)
        Me.pnlFooter.Name = "pnlFooter"
        Me.pnlFooter.Size = New System.Drawing.Size(1018, 70)
        Me.pnlFooter.TabIndex = 42
        '
        'lblStatus
        '
        Me.lblStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblStatus.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.Red
        Me.lblStatus.Location = New System.Drawing.Point(210, 0)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(808, 70)
        Me.lblStatus.TabIndex = 3
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlTop
        '
        Me.pnlTop.BackColor = System.Drawing.Color.Transparent
        Me.pnlTop.Controls.Add(Me.picLogo)
        Me.pnlTop.Controls.Add(Me.lblTitle)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(1018, 80)
        Me.pnlTop.TabIndex = 0
        '
        'picLogo
        '
        Me.picLogo.Dock = System.Windows.Forms.DockStyle.Right
        Me.picLogo.Location = New System.Drawing.Point(918, 0)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(100, 80)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picLogo.TabIndex = 104
        Me.picLogo.TabStop = False
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(23, 24)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(504, 23)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Manage Invoice Groups"
        '
        'ManageInvoiceGroup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1018, 740)
        Me.Controls.Add(Me.pnlTop)
        Me.Controls.Add(Me.pnlFooter)
        Me.Controls.Add(Me.pnlRight)
        Me.Controls.Add(Me.pnlLeft)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "ManageInvoiceGroup"
        Me.Text = "Manage Invoice Groups"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlLeft.ResumeLayout(False)
        Me.pnlLeft.PerformLayout()
        Me.gbBillingPolicy.ResumeLayout(False)
        Me.gbBillingPolicy.PerformLayout()
        Me.pnlRight.ResumeLayout(False)
        Me.pnlRight.PerformLayout()
        CType(Me.dgvSearchResult, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFooter.ResumeLayout(False)
        Me.pnlTop.ResumeLayout(False)
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ttpInvoiceGroup As System.Windows.Forms.ToolTip
    Friend WithEvents pnlRight As System.Windows.Forms.Panel
    Friend WithEvents lblSearch As System.Windows.Forms.Label
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents lblResultCount As System.Windows.Forms.Label
    Friend WithEvents pnlLeft As System.Windows.Forms.Panel
    Friend WithEvents gbBillingPolicy As System.Windows.Forms.GroupBox
    Friend WithEvents dtpInvoiceStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblReset As System.Windows.Forms.Label
    Friend WithEvents cmbReset As System.Windows.Forms.ComboBox
    Friend WithEvents lblInvoiceStartNumber As System.Windows.Forms.Label
    Friend WithEvents txtInvoicePrefix As System.Windows.Forms.TextBox
    Friend WithEvents cmbInvoiceFormatNumber As System.Windows.Forms.ComboBox
    Friend WithEvents txtInvoiceStartNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblInvoiceGroupTitle As System.Windows.Forms.Label
    Friend WithEvents txtInvoiceGroupTitle As System.Windows.Forms.TextBox
    Friend WithEvents lblInvoiceTempletID As System.Windows.Forms.Label
    Friend WithEvents pnlFooter As System.Windows.Forms.Panel
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblAddNew As System.Windows.Forms.Label
    Friend WithEvents lblUpdate As System.Windows.Forms.Label
    Friend WithEvents lblExit As System.Windows.Forms.Label
    Friend WithEvents dgvSearchResult As System.Windows.Forms.DataGridView
    Friend WithEvents lblSearchType As System.Windows.Forms.Label
    Friend WithEvents lblSearchTitle As System.Windows.Forms.Label
    Friend WithEvents cmbTemplet As System.Windows.Forms.ComboBox
    Friend WithEvents colResultAutoID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colResultTitle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colResultTypeID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colInvoiceGroupID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
End Class
