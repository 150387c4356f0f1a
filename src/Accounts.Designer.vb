<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Accounts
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Accounts))
        Me.ttAccounts = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblExit = New System.Windows.Forms.Label
        Me.lblReports = New System.Windows.Forms.Label
        Me.lblStatus = New System.Windows.Forms.Label
        Me.pnlFooter = New System.Windows.Forms.Panel
        Me.pnlTop = New System.Windows.Forms.Panel
        Me.lblOpeningBalance = New System.Windows.Forms.Label
        Me.lblOpeningBalanceAmount = New System.Windows.Forms.Label
        Me.lblClosingBalance = New System.Windows.Forms.Label
        Me.lblClosingBalanceAmount = New System.Windows.Forms.Label
        Me.lblBudget = New System.Windows.Forms.Label
        Me.lblBudgetAmount = New System.Windows.Forms.Label
        Me.lblYear = New System.Windows.Forms.Label
        Me.pnlVouchers = New System.Windows.Forms.Panel
        Me.lblDateCaption = New System.Windows.Forms.Label
        Me.lblNumberCaption = New System.Windows.Forms.Label
        Me.lblTypeCaption = New System.Windows.Forms.Label
        Me.lblTagCaption = New System.Windows.Forms.Label
        Me.lblPayModeCaption = New System.Windows.Forms.Label
        Me.lblNarrationCaption = New System.Windows.Forms.Label
        Me.lblAmountCaption = New System.Windows.Forms.Label
        Me.dgvVouchers = New System.Windows.Forms.DataGridView
        Me.colAccountsDAutoID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colVoucherDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colVoucherNumber = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colVoucherType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colPaymentType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colPayMode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colNarration = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colVoucherValue = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.pnlHeader = New System.Windows.Forms.Panel
        Me.lblTitle = New System.Windows.Forms.Label
        Me.picLogo = New System.Windows.Forms.PictureBox
        Me.pnlFooter.SuspendLayout()
        Me.pnlTop.SuspendLayout()
        Me.pnlVouchers.SuspendLayout()
        CType(Me.dgvVouchers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlHeader.SuspendLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ttAccounts
        '
        Me.ttAccounts.IsBalloon = True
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
        Me.ttAccounts.SetToolTip(Me.lblExit, "Exit [Esc]")
        '
        'lblReports
        '
        Me.lblReports.BackColor = System.Drawing.Color.Transparent
        Me.lblReports.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblReports.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblReports.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblReports.Image = My.Resources.Resources.CSVExport
        Me.lblReports.Location = New System.Drawing.Point(938, 0)
        Me.lblReports.Name = "lblReports"
        Me.lblReports.Size = New System.Drawing.Size(70, 70)
        Me.lblReports.TabIndex = 2
        Me.lblReports.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttAccounts.SetToolTip(Me.lblReports, "Explore Reports [Ctrl + R]")
        '
        'lblStatus
        '
        Me.lblStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblStatus.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.Location = New System.Drawing.Point(70, 0)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(868, 70)
        Me.lblStatus.TabIndex = 1
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlFooter
        '
        Me.pnlFooter.BackColor = System.Drawing.Color.Transparent
        Me.pnlFooter.Controls.Add(Me.lblStatus)
        Me.pnlFooter.Controls.Add(Me.lblReports)
        Me.pnlFooter.Controls.Add(Me.lblExit)
        Me.pnlFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlFooter.Location = New System.Drawing.Point(0, 660)
        Me.pnlFooter.Name = "pnlFooter"
        Me.pnlFooter.Size = New System.Drawing.Size(1008, 70)
        Me.pnlFooter.TabIndex = 115
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.lblOpeningBalance)
        Me.pnlTop.Controls.Add(Me.lblOpeningBalanceAmount)
        Me.pnlTop.Controls.Add(Me.lblClosingBalance)
        Me.pnlTop.Controls.Add(Me.lblClosingBalanceAmount)
        Me.pnlTop.Controls.Add(Me.lblBudget)
        Me.pnlTop.Controls.Add(Me.lblBudgetAmount)
        Me.pnlTop.Controls.Add(Me.lblYear)
        Me.pnlTop.Location = New System.Drawing.Point(16, 80)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(986, 57)
        Me.pnlTop.TabIndex = 114
        '
        'lblOpeningBalance
        '
        Me.lblOpeningBalance.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpeningBalance.Location = New System.Drawing.Point(5, 15)
        Me.lblOpeningBalance.Name = "lblOpeningBalance"
        Me.lblOpeningBalance.Size = New System.Drawing.Size(90, 26)
        Me.lblOpeningBalance.TabIndex = 10
        Me.lblOpeningBalance.Text = "Opening"
        Me.lblOpeningBalance.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOpeningBalanceAmount
        '
        Me.lblOpeningBalanceAmount.BackColor = System.Drawing.Color.White
        Me.lblOpeningBalanceAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOpeningBalanceAmount.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblOpeningBalanceAmount.Font = New System.Drawing.Font("Verdana", 11.25!)
        Me.lblOpeningBalanceAmount.Location = New System.Drawing.Point(100, 15)
        Me.lblOpeningBalanceAmount.Name = "lblOpeningBalanceAmount"
        Me.lblOpeningBalanceAmount.Size = New System.Drawing.Size(132, 26)
        Me.lblOpeningBalanceAmount.TabIndex = 11
        Me.lblOpeningBalanceAmount.Text = "0.00"
        Me.lblOpeningBalanceAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ttAccounts.SetToolTip(Me.lblOpeningBalanceAmount, "Modify Opening Balance [Ctrl + O]")
        '
        'lblClosingBalance
        '
        Me.lblClosingBalance.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClosingBalance.Location = New System.Drawing.Point(262, 15)
        Me.lblClosingBalance.Name = "lblClosingBalance"
        Me.lblClosingBalance.Size = New System.Drawing.Size(90, 26)
        Me.lblClosingBalance.TabIndex = 12
        Me.lblClosingBalance.Text = "Closing"
        Me.lblClosingBalance.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblClosingBalanceAmount
        '
        Me.lblClosingBalanceAmount.BackColor = System.Drawing.Color.White
        Me.lblClosingBalanceAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblClosingBalanceAmount.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblClosingBalanceAmount.Font = New System.Drawing.Font("Verdana", 11.25!)
        Me.lblClosingBalanceAmount.Location = New System.Drawing.Point(357, 15)
        Me.lblClosingBalanceAmount.Name = "lblClosingBalanceAmount"
        Me.lblClosingBalanceAmount.Size = New System.Drawing.Size(132, 26)
        Me.lblClosingBalanceAmount.TabIndex = 13
        Me.lblClosingBalanceAmount.Text = "0.00"
        Me.lblClosingBalanceAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ttAccounts.SetToolTip(Me.lblClosingBalanceAmount, "Ledger [Ctrl + L]")
        '
        'lblBudget
        '
        Me.lblBudget.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBudget.Location = New System.Drawing.Point(519, 15)
        Me.lblBudget.Name = "lblBudget"
        Me.lblBudget.Size = New System.Drawing.Size(90, 26)
        Me.lblBudget.TabIndex = 14
        Me.lblBudget.Text = "Budget"
        Me.lblBudget.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBudgetAmount
        '
        Me.lblBudgetAmount.BackColor = System.Drawing.Color.White
        Me.lblBudgetAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBudgetAmount.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblBudgetAmount.Font = New System.Drawing.Font("Verdana", 11.25!)
        Me.lblBudgetAmount.Location = New System.Drawing.Point(614, 15)
        Me.lblBudgetAmount.Name = "lblBudgetAmount"
        Me.lblBudgetAmount.Size = New System.Drawing.Size(132, 26)
        Me.lblBudgetAmount.TabIndex = 15
        Me.lblBudgetAmount.Text = "0.00"
        Me.lblBudgetAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ttAccounts.SetToolTip(Me.lblBudgetAmount, "Modify Budget [Ctrl + B]")
        '
        'lblYear
        '
        Me.lblYear.BackColor = System.Drawing.Color.White
        Me.lblYear.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblYear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblYear.Location = New System.Drawing.Point(838, 16)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Size = New System.Drawing.Size(134, 25)
        Me.lblYear.TabIndex = 16
        Me.lblYear.Text = "..."
        Me.lblYear.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttAccounts.SetToolTip(Me.lblYear, "Financial Year")
        '
        'pnlVouchers
        '
        Me.pnlVouchers.Controls.Add(Me.lblDateCaption)
        Me.pnlVouchers.Controls.Add(Me.lblNumberCaption)
        Me.pnlVouchers.Controls.Add(Me.lblTypeCaption)
        Me.pnlVouchers.Controls.Add(Me.lblTagCaption)
        Me.pnlVouchers.Controls.Add(Me.lblPayModeCaption)
        Me.pnlVouchers.Controls.Add(Me.lblNarrationCaption)
        Me.pnlVouchers.Controls.Add(Me.lblAmountCaption)
        Me.pnlVouchers.Controls.Add(Me.dgvVouchers)
        Me.pnlVouchers.Location = New System.Drawing.Point(16, 145)
        Me.pnlVouchers.Name = "pnlVouchers"
        Me.pnlVouchers.Size = New System.Drawing.Size(986, 497)
        Me.pnlVouchers.TabIndex = 112
        '
        'lblDateCaption
        '
        Me.lblDateCaption.BackColor = System.Drawing.Color.Maroon
        Me.lblDateCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDateCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDateCaption.ForeColor = System.Drawing.Color.White
        Me.lblDateCaption.Location = New System.Drawing.Point(9, 12)
        Me.lblDateCaption.Name = "lblDateCaption"
        Me.lblDateCaption.Size = New System.Drawing.Size(104, 24)
        Me.lblDateCaption.TabIndex = 0
        Me.lblDateCaption.Text = "Date"
        Me.lblDateCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNumberCaption
        '
        Me.lblNumberCaption.BackColor = System.Drawing.Color.Maroon
        Me.lblNumberCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNumberCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumberCaption.ForeColor = System.Drawing.Color.White
        Me.lblNumberCaption.Location = New System.Drawing.Point(114, 12)
        Me.lblNumberCaption.Name = "lblNumberCaption"
        Me.lblNumberCaption.Size = New System.Drawing.Size(59, 24)
        Me.lblNumberCaption.TabIndex = 1
        Me.lblNumberCaption.Text = "Number"
        Me.lblNumberCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTypeCaption
        '
        Me.lblTypeCaption.BackColor = System.Drawing.Color.Maroon
        Me.lblTypeCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTypeCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTypeCaption.ForeColor = System.Drawing.Color.White
        Me.lblTypeCaption.Location = New System.Drawing.Point(174, 12)
        Me.lblTypeCaption.Name = "lblTypeCaption"
        Me.lblTypeCaption.Size = New System.Drawing.Size(159, 24)
        Me.lblTypeCaption.TabIndex = 2
        Me.lblTypeCaption.Text = "Type"
        Me.lblTypeCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTagCaption
        '
        Me.lblTagCaption.BackColor = System.Drawing.Color.Maroon
        Me.lblTagCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTagCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTagCaption.ForeColor = System.Drawing.Color.White
        Me.lblTagCaption.Location = New System.Drawing.Point(334, 12)
        Me.lblTagCaption.Name = "lblTagCaption"
        Me.lblTagCaption.Size = New System.Drawing.Size(69, 24)
        Me.lblTagCaption.TabIndex = 3
        Me.lblTagCaption.Text = "Tag"
        Me.lblTagCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPayModeCaption
        '
        Me.lblPayModeCaption.BackColor = System.Drawing.Color.Maroon
        Me.lblPayModeCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPayModeCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPayModeCaption.ForeColor = System.Drawing.Color.White
        Me.lblPayModeCaption.Location = New System.Drawing.Point(404, 12)
        Me.lblPayModeCaption.Name = "lblPayModeCaption"
        Me.lblPayModeCaption.Size = New System.Drawing.Size(84, 24)
        Me.lblPayModeCaption.TabIndex = 4
        Me.lblPayModeCaption.Text = "Pay Mode"
        Me.lblPayModeCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNarrationCaption
        '
        Me.lblNarrationCaption.BackColor = System.Drawing.Color.Maroon
        Me.lblNarrationCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNarrationCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNarrationCaption.ForeColor = System.Drawing.Color.White
        Me.lblNarrationCaption.Location = New System.Drawing.Point(489, 12)
        Me.lblNarrationCaption.Name = "lblNarrationCaption"
        Me.lblNarrationCaption.Size = New System.Drawing.Size(360, 24)
        Me.lblNarrationCaption.TabIndex = 5
        Me.lblNarrationCaption.Text = "Narration"
        Me.lblNarrationCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAmountCaption
        '
        Me.lblAmountCaption.BackColor = System.Drawing.Color.Maroon
        Me.lblAmountCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAmountCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmountCaption.ForeColor = System.Drawing.Color.White
        Me.lblAmountCaption.Location = New System.Drawing.Point(850, 12)
        Me.lblAmountCaption.Name = "lblAmountCaption"
        Me.lblAmountCaption.Size = New System.Drawing.Size(110, 24)
        Me.lblAmountCaption.TabIndex = 6
        Me.lblAmountCaption.Text = "Amount"
        Me.lblAmountCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgvVouchers
        '
        Me.dgvVouchers.AllowUserToAddRows = False
        Me.dgvVouchers.AllowUserToDeleteRows = False
        Me.dgvVouchers.AllowUserToResizeColumns = False
        Me.dgvVouchers.AllowUserToResizeRows = False
        Me.dgvVouchers.BackgroundColor = System.Drawing.SystemColors.ActiveCaption
        Me.dgvVouchers.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvVouchers.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgvVouchers.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgvVouchers.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvVouchers.ColumnHeadersVisible = False
        Me.dgvVouchers.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colAccountsDAutoID, Me.colVoucherDate, Me.colVoucherNumber, Me.colVoucherType, Me.colPaymentType, Me.colPayMode, Me.colNarration, Me.colVoucherValue})
        Me.dgvVouchers.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvVouchers.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgvVouchers.EnableHeadersVisualStyles = False
        Me.dgvVouchers.Location = New System.Drawing.Point(9, 38)
        Me.dgvVouchers.MultiSelect = False
        Me.dgvVouchers.Name = "dgvVouchers"
        Me.dgvVouchers.ReadOnly = True
        Me.dgvVouchers.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgvVouchers.RowHeadersVisible = False
        Me.dgvVouchers.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvVouchers.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvVouchers.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvVouchers.Size = New System.Drawing.Size(968, 444)
        Me.dgvVouchers.TabIndex = 7
        '
        'colAccountsDAutoID
        '
        Me.colAccountsDAutoID.DataPropertyName = "AccountsDAutoID"
        Me.colAccountsDAutoID.HeaderText = "AccountsDAutoID"
        Me.colAccountsDAutoID.Name = "colAccountsDAutoID"
        Me.colAccountsDAutoID.ReadOnly = True
        Me.colAccountsDAutoID.Visible = False
        Me.colAccountsDAutoID.Width = 5
        '
        'colVoucherDate
        '
        Me.colVoucherDate.DataPropertyName = "VoucherDate"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.Format = "dd MMM yyyy"
        Me.colVoucherDate.DefaultCellStyle = DataGridViewCellStyle2
        Me.colVoucherDate.HeaderText = "VoucherDate"
        Me.colVoucherDate.Name = "colVoucherDate"
        Me.colVoucherDate.ReadOnly = True
        Me.colVoucherDate.Width = 105
        '
        'colVoucherNumber
        '
        Me.colVoucherNumber.DataPropertyName = "VoucherNumber"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colVoucherNumber.DefaultCellStyle = DataGridViewCellStyle3
        Me.colVoucherNumber.HeaderText = "VoucherNumber"
        Me.colVoucherNumber.Name = "colVoucherNumber"
        Me.colVoucherNumber.ReadOnly = True
        Me.colVoucherNumber.Width = 60
        '
        'colVoucherType
        '
        Me.colVoucherType.DataPropertyName = "VoucherType"
        Me.colVoucherType.HeaderText = "VoucherType"
        Me.colVoucherType.Name = "colVoucherType"
        Me.colVoucherType.ReadOnly = True
        Me.colVoucherType.Width = 160
        '
        'colPaymentType
        '
        Me.colPaymentType.DataPropertyName = "PaymentType"
        Me.colPaymentType.HeaderText = "PaymentType"
        Me.colPaymentType.Name = "colPaymentType"
        Me.colPaymentType.ReadOnly = True
        Me.colPaymentType.Width = 70
        '
        'colPayMode
        '
        Me.colPayMode.DataPropertyName = "PayMode"
        Me.colPayMode.HeaderText = "PayMode"
        Me.colPayMode.Name = "colPayMode"
        Me.colPayMode.ReadOnly = True
        Me.colPayMode.Width = 85
        '
        'colNarration
        '
        Me.colNarration.DataPropertyName = "VoucherNarration"
        Me.colNarration.HeaderText = "VoucherNarration"
        Me.colNarration.Name = "colNarration"
        Me.colNarration.ReadOnly = True
        Me.colNarration.Width = 361
        '
        'colVoucherValue
        '
        Me.colVoucherValue.DataPropertyName = "VoucherValue"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "##,##,##,##0.00"
        Me.colVoucherValue.DefaultCellStyle = DataGridViewCellStyle4
        Me.colVoucherValue.HeaderText = "VoucherValue"
        Me.colVoucherValue.Name = "colVoucherValue"
        Me.colVoucherValue.ReadOnly = True
        Me.colVoucherValue.Width = 110
        '
        'pnlHeader
        '
        Me.pnlHeader.BackColor = System.Drawing.Color.Transparent
        Me.pnlHeader.Controls.Add(Me.lblTitle)
        Me.pnlHeader.Controls.Add(Me.picLogo)
        Me.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHeader.Location = New System.Drawing.Point(0, 0)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(1008, 80)
        Me.pnlHeader.TabIndex = 116
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(23, 24)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(504, 23)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Accounts"
        '
        'picLogo
        '
        Me.picLogo.Dock = System.Windows.Forms.DockStyle.Right
        Me.picLogo.Location = New System.Drawing.Point(908, 0)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(100, 80)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picLogo.TabIndex = 103
        Me.picLogo.TabStop = False
        '
        'Accounts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 730)
        Me.Controls.Add(Me.pnlHeader)
        Me.Controls.Add(Me.pnlTop)
        Me.Controls.Add(Me.pnlFooter)
        Me.Controls.Add(Me.pnlVouchers)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "Accounts"
        Me.Text = "Accounts"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlFooter.ResumeLayout(False)
        Me.pnlTop.ResumeLayout(False)
        Me.pnlVouchers.ResumeLayout(False)
        CType(Me.dgvVouchers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlHeader.ResumeLayout(False)
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ttAccounts As System.Windows.Forms.ToolTip
    Friend WithEvents lblExit As System.Windows.Forms.Label
    Friend WithEvents lblReports As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents pnlFooter As System.Windows.Forms.Panel
    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents lblOpeningBalance As System.Windows.Forms.Label
    Friend WithEvents lblOpeningBalanceAmount As System.Windows.Forms.Label
    Friend WithEvents lblClosingBalance As System.Windows.Forms.Label
    Friend WithEvents lblClosingBalanceAmount As System.Windows.Forms.Label
    Friend WithEvents lblBudget As System.Windows.Forms.Label
    Friend WithEvents lblBudgetAmount As System.Windows.Forms.Label
    Friend WithEvents lblYear As System.Windows.Forms.Label
    Friend WithEvents pnlVouchers As System.Windows.Forms.Panel
    Friend WithEvents lblDateCaption As System.Windows.Forms.Label
    Friend WithEvents lblNumberCaption As System.Windows.Forms.Label
    Friend WithEvents lblTypeCaption As System.Windows.Forms.Label
    Friend WithEvents lblTagCaption As System.Windows.Forms.Label
    Friend WithEvents lblPayModeCaption As System.Windows.Forms.Label
    Friend WithEvents lblNarrationCaption As System.Windows.Forms.Label
    Friend WithEvents lblAmountCaption As System.Windows.Forms.Label
    Friend WithEvents dgvVouchers As System.Windows.Forms.DataGridView
    Friend WithEvents colAccountsDAutoID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colVoucherDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colVoucherNumber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colVoucherType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPaymentType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPayMode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNarration As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colVoucherValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pnlHeader As System.Windows.Forms.Panel
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
End Class
