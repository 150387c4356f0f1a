<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class PrinterSetting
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PrinterSetting))
        Me.pnlLeft = New System.Windows.Forms.Panel()
        Me.lblFormStatus = New System.Windows.Forms.Label()
        Me.lblMachinName = New System.Windows.Forms.Label()
        Me.lblPrinterName = New System.Windows.Forms.Label()
        Me.txtPrinterTitle = New System.Windows.Forms.TextBox()
        Me.chkIsPortPrinting = New System.Windows.Forms.CheckBox()
        Me.chkIsSkipPrinting = New System.Windows.Forms.CheckBox()
        Me.lblMachine = New System.Windows.Forms.Label()
        Me.txtNarration = New System.Windows.Forms.TextBox()
        Me.lblNarration = New System.Windows.Forms.Label()
        Me.txtPrintParameters = New System.Windows.Forms.TextBox()
        Me.lblPrintParameters = New System.Windows.Forms.Label()
        Me.lblPrinter = New System.Windows.Forms.Label()
        Me.cmbReferenceGroup = New System.Windows.Forms.ComboBox()
        Me.cmbSeparatorID = New System.Windows.Forms.ComboBox()
        Me.lblPrintGroup = New System.Windows.Forms.Label()
        Me.pnlRight = New System.Windows.Forms.Panel()
        Me.lblSearchType = New System.Windows.Forms.Label()
        Me.lblResultCount = New System.Windows.Forms.Label()
        Me.lblSearchTitle = New System.Windows.Forms.Label()
        Me.dgvSearchResult = New System.Windows.Forms.DataGridView()
        Me.colPrinterSettingsAutoID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTitle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSeparatorID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colReferenceGroupID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMachineName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMachineID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmsRemove = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmRemove = New System.Windows.Forms.ToolStripMenuItem()
        Me.ttPrinterSetting = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblNew = New System.Windows.Forms.Label()
        Me.lblUpdate = New System.Windows.Forms.Label()
        Me.lblExit = New System.Windows.Forms.Label()
        Me.pnlFooter = New System.Windows.Forms.Panel()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.pnlTop = New System.Windows.Forms.Panel()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.pnlLeft.SuspendLayout()
        Me.pnlRight.SuspendLayout()
        CType(Me.dgvSearchResult, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsRemove.SuspendLayout()
        Me.pnlFooter.SuspendLayout()
        Me.pnlTop.SuspendLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlLeft
        '
        Me.pnlLeft.Controls.Add(Me.lblFormStatus)
        Me.pnlLeft.Controls.Add(Me.lblMachinName)
        Me.pnlLeft.Controls.Add(Me.lblPrinterName)
        Me.pnlLeft.Controls.Add(Me.txtPrinterTitle)
        Me.pnlLeft.Controls.Add(Me.chkIsPortPrinting)
        Me.pnlLeft.Controls.Add(Me.chkIsSkipPrinting)
        Me.pnlLeft.Controls.Add(Me.lblMachine)
        Me.pnlLeft.Controls.Add(Me.txtNarration)
        Me.pnlLeft.Controls.Add(Me.lblNarration)
        Me.pnlLeft.Controls.Add(Me.txtPrintParameters)
        Me.pnlLeft.Controls.Add(Me.lblPrintParameters)
        Me.pnlLeft.Controls.Add(Me.lblPrinter)
        Me.pnlLeft.Controls.Add(Me.cmbReferenceGroup)
        Me.pnlLeft.Controls.Add(Me.cmbSeparatorID)
        Me.pnlLeft.Controls.Add(Me.lblPrintGroup)
        Me.pnlLeft.Location = New System.Drawing.Point(23, 80)
        Me.pnlLeft.Name = "pnlLeft"
        Me.pnlLeft.Size = New System.Drawing.Size(500, 550)
        Me.pnlLeft.TabIndex = 1
        '
        'lblFormStatus
        '
        Me.lblFormStatus.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblFormStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormStatus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFormStatus.Location = New System.Drawing.Point(0, 509)
        Me.lblFormStatus.Name = "lblFormStatus"
        Me.lblFormStatus.Size = New System.Drawing.Size(500, 41)
        Me.lblFormStatus.TabIndex = 14
        Me.lblFormStatus.Text = "New Printer Setting"
        Me.lblFormStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMachinName
        '
        Me.lblMachinName.BackColor = System.Drawing.Color.White
        Me.lblMachinName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMachinName.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblMachinName.Font = New System.Drawing.Font("Arial Narrow", 11.25!)
        Me.lblMachinName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMachinName.Location = New System.Drawing.Point(163, 297)
        Me.lblMachinName.Name = "lblMachinName"
        Me.lblMachinName.Size = New System.Drawing.Size(294, 26)
        Me.lblMachinName.TabIndex = 10
        Me.lblMachinName.Text = "Select Machine"
        Me.lblMachinName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ttPrinterSetting.SetToolTip(Me.lblMachinName, "Select Machine  [F6]")
        '
        'lblPrinterName
        '
        Me.lblPrinterName.BackColor = System.Drawing.Color.White
        Me.lblPrinterName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrinterName.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblPrinterName.Font = New System.Drawing.Font("Arial Narrow", 11.25!)
        Me.lblPrinterName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPrinterName.Location = New System.Drawing.Point(163, 106)
        Me.lblPrinterName.Name = "lblPrinterName"
        Me.lblPrinterName.Size = New System.Drawing.Size(294, 48)
        Me.lblPrinterName.TabIndex = 4
        Me.lblPrinterName.Text = "Select Printer"
        Me.ttPrinterSetting.SetToolTip(Me.lblPrinterName, "Select Printer [F5]")
        '
        'txtPrinterTitle
        '
        Me.txtPrinterTitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPrinterTitle.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrinterTitle.Location = New System.Drawing.Point(163, 429)
        Me.txtPrinterTitle.MaxLength = 100
        Me.txtPrinterTitle.Name = "txtPrinterTitle"
        Me.txtPrinterTitle.Size = New System.Drawing.Size(294, 25)
        Me.txtPrinterTitle.TabIndex = 13
        Me.txtPrinterTitle.Visible = False
        '
        'chkIsPortPrinting
        '
        Me.chkIsPortPrinting.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkIsPortPrinting.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkIsPortPrinting.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.chkIsPortPrinting.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIsPortPrinting.Location = New System.Drawing.Point(163, 389)
        Me.chkIsPortPrinting.Name = "chkIsPortPrinting"
        Me.chkIsPortPrinting.Size = New System.Drawing.Size(294, 30)
        Me.chkIsPortPrinting.TabIndex = 12
        Me.chkIsPortPrinting.Text = "P&ort Printing (ASCII / DOS Compatible)"
        Me.chkIsPortPrinting.UseVisualStyleBackColor = True
        '
        'chkIsSkipPrinting
        '
        Me.chkIsSkipPrinting.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkIsSkipPrinting.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkIsSkipPrinting.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.chkIsSkipPrinting.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIsSkipPrinting.Location = New System.Drawing.Point(163, 351)
        Me.chkIsSkipPrinting.Name = "chkIsSkipPrinting"
        Me.chkIsSkipPrinting.Size = New System.Drawing.Size(294, 30)
        Me.chkIsSkipPrinting.TabIndex = 11
        Me.chkIsSkipPrinting.Text = "&DO NOT PRINT"
        Me.chkIsSkipPrinting.UseVisualStyleBackColor = True
        '
        'lblMachine
        '
        Me.lblMachine.Font = New System.Drawing.Font("Arial Narrow", 11.25!)
        Me.lblMachine.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMachine.Location = New System.Drawing.Point(35, 297)
        Me.lblMachine.Name = "lblMachine"
        Me.lblMachine.Size = New System.Drawing.Size(122, 26)
        Me.lblMachine.TabIndex = 9
        Me.lblMachine.Text = "Machine [F6]"
        Me.lblMachine.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNarration
        '
        Me.txtNarration.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNarration.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNarration.Location = New System.Drawing.Point(163, 225)
        Me.txtNarration.MaxLength = 200
        Me.txtNarration.Multiline = True
        Me.txtNarration.Name = "txtNarration"
        Me.txtNarration.Size = New System.Drawing.Size(294, 62)
        Me.txtNarration.TabIndex = 8
        '
        'lblNarration
        '
        Me.lblNarration.Font = New System.Drawing.Font("Arial Narrow", 11.25!)
        Me.lblNarration.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNarration.Location = New System.Drawing.Point(35, 225)
        Me.lblNarration.Name = "lblNarration"
        Me.lblNarration.Size = New System.Drawing.Size(122, 26)
        Me.lblNarration.TabIndex = 7
        Me.lblNarration.Text = "&Narration"
        Me.lblNarration.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPrintParameters
        '
        Me.txtPrintParameters.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPrintParameters.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrintParameters.Location = New System.Drawing.Point(163, 188)
        Me.txtPrintParameters.MaxLength = 50
        Me.txtPrintParameters.Name = "txtPrintParameters"
        Me.txtPrintParameters.Size = New System.Drawing.Size(294, 25)
        Me.txtPrintParameters.TabIndex = 6
        '
        'lblPrintParameters
        '
        Me.lblPrintParameters.Font = New System.Drawing.Font("Arial Narrow", 11.25!)
        Me.lblPrintParameters.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPrintParameters.Location = New System.Drawing.Point(35, 187)
        Me.lblPrintParameters.Name = "lblPrintParameters"
        Me.lblPrintParameters.Size = New System.Drawing.Size(122, 26)
        Me.lblPrintParameters.TabIndex = 5
        Me.lblPrintParameters.Text = "P&rint Parameters"
        Me.lblPrintParameters.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPrinter
        '
        Me.lblPrinter.Font = New System.Drawing.Font("Arial Narrow", 11.25!)
        Me.lblPrinter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPrinter.Location = New System.Drawing.Point(35, 106)
        Me.lblPrinter.Name = "lblPrinter"
        Me.lblPrinter.Size = New System.Drawing.Size(122, 26)
        Me.lblPrinter.TabIndex = 3
        Me.lblPrinter.Text = "Printer [F5]"
        Me.lblPrinter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbReferenceGroup
        '
        Me.cmbReferenceGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbReferenceGroup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbReferenceGroup.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbReferenceGroup.FormattingEnabled = True
        Me.cmbReferenceGroup.Location = New System.Drawing.Point(163, 62)
        Me.cmbReferenceGroup.Name = "cmbReferenceGroup"
        Me.cmbReferenceGroup.Size = New System.Drawing.Size(294, 28)
        Me.cmbReferenceGroup.TabIndex = 2
        Me.ttPrinterSetting.SetToolTip(Me.cmbReferenceGroup, "Preparation Counter [F7]")
        '
        'cmbSeparatorID
        '
        Me.cmbSeparatorID.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbSeparatorID.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbSeparatorID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSeparatorID.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbSeparatorID.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSeparatorID.FormattingEnabled = True
        Me.cmbSeparatorID.Location = New System.Drawing.Point(163, 20)
        Me.cmbSeparatorID.Name = "cmbSeparatorID"
        Me.cmbSeparatorID.Size = New System.Drawing.Size(294, 28)
        Me.cmbSeparatorID.TabIndex = 1
        '
        'lblPrintGroup
        '
        Me.lblPrintGroup.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPrintGroup.Font = New System.Drawing.Font("Arial Narrow", 11.25!)
        Me.lblPrintGroup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPrintGroup.Location = New System.Drawing.Point(35, 21)
        Me.lblPrintGroup.Name = "lblPrintGroup"
        Me.lblPrintGroup.Size = New System.Drawing.Size(122, 26)
        Me.lblPrintGroup.TabIndex = 0
        Me.lblPrintGroup.Tag = ""
        Me.lblPrintGroup.Text = "Print &Group"
        Me.lblPrintGroup.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlRight
        '
        Me.pnlRight.Controls.Add(Me.lblSearchType)
        Me.pnlRight.Controls.Add(Me.lblResultCount)
        Me.pnlRight.Controls.Add(Me.lblSearchTitle)
        Me.pnlRight.Controls.Add(Me.dgvSearchResult)
        Me.pnlRight.Location = New System.Drawing.Point(529, 80)
        Me.pnlRight.Name = "pnlRight"
        Me.pnlRight.Size = New System.Drawing.Size(480, 550)
        Me.pnlRight.TabIndex = 2
        '
        'lblSearchType
        '
        Me.lblSearchType.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblSearchType.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSearchType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSearchType.ForeColor = System.Drawing.Color.White
        Me.lblSearchType.Location = New System.Drawing.Point(307, 22)
        Me.lblSearchType.Name = "lblSearchType"
        Me.lblSearchType.Size = New System.Drawing.Size(160, 24)
        Me.lblSearchType.TabIndex = 1
        Me.lblSearchType.Tag = ""
        Me.lblSearchType.Text = "Machine"
        Me.lblSearchType.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblResultCount
        '
        Me.lblResultCount.BackColor = System.Drawing.Color.Transparent
        Me.lblResultCount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResultCount.Location = New System.Drawing.Point(14, 509)
        Me.lblResultCount.Name = "lblResultCount"
        Me.lblResultCount.Size = New System.Drawing.Size(453, 23)
        Me.lblResultCount.TabIndex = 3
        Me.lblResultCount.Text = "0 Printer Setting(s)"
        Me.lblResultCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSearchTitle
        '
        Me.lblSearchTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblSearchTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSearchTitle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSearchTitle.ForeColor = System.Drawing.Color.White
        Me.lblSearchTitle.Location = New System.Drawing.Point(14, 22)
        Me.lblSearchTitle.Name = "lblSearchTitle"
        Me.lblSearchTitle.Size = New System.Drawing.Size(291, 24)
        Me.lblSearchTitle.TabIndex = 0
        Me.lblSearchTitle.Tag = ""
        Me.lblSearchTitle.Text = "Print Group"
        Me.lblSearchTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.dgvSearchResult.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSearchResult.ColumnHeadersVisible = False
        Me.dgvSearchResult.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colPrinterSettingsAutoID, Me.colTitle, Me.colSeparatorID, Me.colReferenceGroupID, Me.colMachineName, Me.colMachineID})
        Me.dgvSearchResult.ContextMenuStrip = Me.cmsRemove
        Me.dgvSearchResult.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvSearchResult.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvSearchResult.GridColor = System.Drawing.Color.White
        Me.dgvSearchResult.Location = New System.Drawing.Point(14, 47)
        Me.dgvSearchResult.MultiSelect = False
        Me.dgvSearchResult.Name = "dgvSearchResult"
        Me.dgvSearchResult.ReadOnly = True
        Me.dgvSearchResult.RowHeadersVisible = False
        Me.dgvSearchResult.RowHeadersWidth = 35
        Me.dgvSearchResult.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvSearchResult.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvSearchResult.Size = New System.Drawing.Size(453, 455)
        Me.dgvSearchResult.TabIndex = 2
        Me.dgvSearchResult.TabStop = False
        '
        'colPrinterSettingsAutoID
        '
        Me.colPrinterSettingsAutoID.DataPropertyName = "PrinterSettingsAutoID"
        Me.colPrinterSettingsAutoID.HeaderText = "PrinterSettingsAutoID"
        Me.colPrinterSettingsAutoID.Name = "colPrinterSettingsAutoID"
        Me.colPrinterSettingsAutoID.ReadOnly = True
        Me.colPrinterSettingsAutoID.Visible = False
        '
        'colTitle
        '
        Me.colTitle.DataPropertyName = "Title"
        Me.colTitle.HeaderText = "Title"
        Me.colTitle.Name = "colTitle"
        Me.colTitle.ReadOnly = True
        Me.colTitle.Width = 291
        '
        'colSeparatorID
        '
        Me.colSeparatorID.DataPropertyName = "SeparatorID"
        Me.colSeparatorID.HeaderText = "SeparatorID"
        Me.colSeparatorID.Name = "colSeparatorID"
        Me.colSeparatorID.ReadOnly = True
        Me.colSeparatorID.Visible = False
        '
        'colReferenceGroupID
        '
        Me.colReferenceGroupID.DataPropertyName = "ReferenceGroupID"
        Me.colReferenceGroupID.HeaderText = "ReferenceGroupID"
        Me.colReferenceGroupID.Name = "colReferenceGroupID"
        Me.colReferenceGroupID.ReadOnly = True
        Me.colReferenceGroupID.Visible = False
        '
        'colMachineName
        '
        Me.colMachineName.DataPropertyName = "MachineName"
        Me.colMachineName.HeaderText = "MachineName"
        Me.colMachineName.Name = "colMachineName"
        Me.colMachineName.ReadOnly = True
        Me.colMachineName.Width = 161
        '
        'colMachineID
        '
        Me.colMachineID.DataPropertyName = "MachineID"
        Me.colMachineID.HeaderText = "MachineID"
        Me.colMachineID.Name = "colMachineID"
        Me.colMachineID.ReadOnly = True
        Me.colMachineID.Visible = False
        '
        'cmsRemove
        '
        Me.cmsRemove.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmRemove})
        Me.cmsRemove.Name = "cmsRemove"
        Me.cmsRemove.Size = New System.Drawing.Size(162, 26)
        '
        'tsmRemove
        '
        Me.tsmRemove.Name = "tsmRemove"
        Me.tsmRemove.Size = New System.Drawing.Size(161, 22)
        Me.tsmRemove.Text = "Remove [Delete]"
        '
        'ttPrinterSetting
        '
        Me.ttPrinterSetting.IsBalloon = True
        '
        'lblNew
        '
        Me.lblNew.BackColor = System.Drawing.Color.Transparent
        Me.lblNew.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblNew.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblNew.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblNew.Image = My.Resources.Resources.AddNew
        Me.lblNew.Location = New System.Drawing.Point(140, 0)
        Me.lblNew.Name = "lblNew"
        Me.lblNew.Size = New System.Drawing.Size(70, 70)
        Me.lblNew.TabIndex = 2
        Me.lblNew.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttPrinterSetting.SetToolTip(Me.lblNew, "Add New [Ctrl+N]")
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
        Me.ttPrinterSetting.SetToolTip(Me.lblUpdate, "Update [Ctrl+S]")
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
        Me.ttPrinterSetting.SetToolTip(Me.lblExit, "Exit [Esc]")
        '
        'pnlFooter
        '
        Me.pnlFooter.BackColor = System.Drawing.Color.Transparent
        Me.pnlFooter.Controls.Add(Me.lblStatus)
        Me.pnlFooter.Controls.Add(Me.lblNew)
        Me.pnlFooter.Controls.Add(Me.lblUpdate)
        Me.pnlFooter.Controls.Add(Me.lblExit)
        Me.pnlFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlFooter.Location = New System.Drawing.Point(0, 670)
        Me.pnlFooter.Name = "pnlFooter"
        Me.pnlFooter.Size = New System.Drawing.Size(1018, 70)
        Me.pnlFooter.TabIndex = 7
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
        Me.pnlTop.Controls.Add(Me.lblTitle)
        Me.pnlTop.Controls.Add(Me.picLogo)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(1018, 80)
        Me.pnlTop.TabIndex = 0
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(23, 24)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(504, 23)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Printer Settings"
        '
        'picLogo
        '
        Me.picLogo.Dock = System.Windows.Forms.DockStyle.Right
        Me.picLogo.Location = New System.Drawing.Point(918, 0)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(100, 80)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picLogo.TabIndex = 103
        Me.picLogo.TabStop = False
        '
        'PrinterSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1018, 740)
        Me.Controls.Add(Me.pnlTop)
        Me.Controls.Add(Me.pnlRight)
        Me.Controls.Add(Me.pnlLeft)
        Me.Controls.Add(Me.pnlFooter)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "PrinterSetting"
        Me.Text = "Printer Settings"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlLeft.ResumeLayout(False)
        Me.pnlLeft.PerformLayout()
        Me.pnlRight.ResumeLayout(False)
        CType(Me.dgvSearchResult, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsRemove.ResumeLayout(False)
        Me.pnlFooter.ResumeLayout(False)
        Me.pnlTop.ResumeLayout(False)
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlFooter As System.Windows.Forms.Panel
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblNew As System.Windows.Forms.Label
    Friend WithEvents lblUpdate As System.Windows.Forms.Label
    Friend WithEvents lblExit As System.Windows.Forms.Label
    Friend WithEvents pnlLeft As System.Windows.Forms.Panel
    Friend WithEvents pnlRight As System.Windows.Forms.Panel
    Friend WithEvents ttPrinterSetting As System.Windows.Forms.ToolTip
    Friend WithEvents lblPrinter As System.Windows.Forms.Label
    Friend WithEvents cmbReferenceGroup As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSeparatorID As System.Windows.Forms.ComboBox
    Friend WithEvents lblPrintGroup As System.Windows.Forms.Label
    Friend WithEvents txtPrintParameters As System.Windows.Forms.TextBox
    Friend WithEvents lblPrintParameters As System.Windows.Forms.Label
    Friend WithEvents txtNarration As System.Windows.Forms.TextBox
    Friend WithEvents lblNarration As System.Windows.Forms.Label
    Friend WithEvents lblMachine As System.Windows.Forms.Label
    Friend WithEvents txtPrinterTitle As System.Windows.Forms.TextBox
    Friend WithEvents chkIsPortPrinting As System.Windows.Forms.CheckBox
    Friend WithEvents chkIsSkipPrinting As System.Windows.Forms.CheckBox
    Friend WithEvents dgvSearchResult As System.Windows.Forms.DataGridView
    Friend WithEvents lblResultCount As System.Windows.Forms.Label
    Friend WithEvents lblSearchType As System.Windows.Forms.Label
    Friend WithEvents lblSearchTitle As System.Windows.Forms.Label
    Friend WithEvents cmsRemove As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmRemove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents lblPrinterName As System.Windows.Forms.Label
    Friend WithEvents lblMachinName As System.Windows.Forms.Label
    Friend WithEvents colPrinterSettingsAutoID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTitle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSeparatorID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colReferenceGroupID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMachineName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMachineID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblFormStatus As System.Windows.Forms.Label
End Class
