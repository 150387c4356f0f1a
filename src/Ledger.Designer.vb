<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ledger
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
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Ledger))
        Me.ttMember = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblExit = New System.Windows.Forms.Label
        Me.lblFromDate = New System.Windows.Forms.Label
        Me.lblToDate = New System.Windows.Forms.Label
        Me.lblExportToExcel = New System.Windows.Forms.Label
        Me.lblStatus = New System.Windows.Forms.Label
        Me.pnlTop = New System.Windows.Forms.Panel
        Me.lblClosingBalance = New System.Windows.Forms.Label
        Me.lblOpeningBalanceAmount = New System.Windows.Forms.Label
        Me.lblOpeningBalance = New System.Windows.Forms.Label
        Me.lblClosingBalanceAmount = New System.Windows.Forms.Label
        Me.pnlFooter = New System.Windows.Forms.Panel
        Me.pnlLedger = New System.Windows.Forms.Panel
        Me.lblCreditDateCaption = New System.Windows.Forms.Label
        Me.lblDebitDateCaption = New System.Windows.Forms.Label
        Me.lblCreditAmountCaption = New System.Windows.Forms.Label
        Me.lblDebitAmountCaption = New System.Windows.Forms.Label
        Me.lblCreditNarrationCaption = New System.Windows.Forms.Label
        Me.dgvCredit = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgvDebit = New System.Windows.Forms.DataGridView
        Me.colLedgerAutoID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colVoucherDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colNarration = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colVoucherValue = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.lblDebitNarrationCaption = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.lblTitle = New System.Windows.Forms.Label
        Me.picLogo = New System.Windows.Forms.PictureBox
        Me.pnlTop.SuspendLayout()
        Me.pnlFooter.SuspendLayout()
        Me.pnlLedger.SuspendLayout()
        CType(Me.dgvCredit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvDebit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ttMember
        '
        Me.ttMember.IsBalloon = True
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
        Me.ttMember.SetToolTip(Me.lblExit, "Exit [Esc]")
        '
        'lblFromDate
        '
        Me.lblFromDate.BackColor = System.Drawing.Color.White
        Me.lblFromDate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblFromDate.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFromDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFromDate.Location = New System.Drawing.Point(695, 16)
        Me.lblFromDate.Name = "lblFromDate"
        Me.lblFromDate.Size = New System.Drawing.Size(134, 25)
        Me.lblFromDate.TabIndex = 8
        Me.lblFromDate.Text = "..."
        Me.lblFromDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttMember.SetToolTip(Me.lblFromDate, "Modify Date [Ctrl + 1]")
        '
        'lblToDate
        '
        Me.lblToDate.BackColor = System.Drawing.Color.White
        Me.lblToDate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblToDate.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblToDate.Location = New System.Drawing.Point(838, 16)
        Me.lblToDate.Name = "lblToDate"
        Me.lblToDate.Size = New System.Drawing.Size(134, 25)
        Me.lblToDate.TabIndex = 9
        Me.lblToDate.Text = "..."
        Me.lblToDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttMember.SetToolTip(Me.lblToDate, "Modify Date [Ctrl + 2]")
        '
        'lblExportToExcel
        '
        Me.lblExportToExcel.BackColor = System.Drawing.Color.Transparent
        Me.lblExportToExcel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblExportToExcel.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblExportToExcel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblExportToExcel.Image = My.Resources.Resources.Excel
        Me.lblExportToExcel.Location = New System.Drawing.Point(938, 0)
        Me.lblExportToExcel.Name = "lblExportToExcel"
        Me.lblExportToExcel.Size = New System.Drawing.Size(70, 70)
        Me.lblExportToExcel.TabIndex = 2
        Me.lblExportToExcel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttMember.SetToolTip(Me.lblExportToExcel, "Export to CSV [Ctrl + E]")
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
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.lblClosingBalance)
        Me.pnlTop.Controls.Add(Me.lblOpeningBalanceAmount)
        Me.pnlTop.Controls.Add(Me.lblOpeningBalance)
        Me.pnlTop.Controls.Add(Me.lblClosingBalanceAmount)
        Me.pnlTop.Controls.Add(Me.lblToDate)
        Me.pnlTop.Controls.Add(Me.lblFromDate)
        Me.pnlTop.Location = New System.Drawing.Point(16, 80)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(986, 57)
        Me.pnlTop.TabIndex = 114
        '
        'lblClosingBalance
        '
        Me.lblClosingBalance.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClosingBalance.Location = New System.Drawing.Point(262, 15)
        Me.lblClosingBalance.Name = "lblClosingBalance"
        Me.lblClosingBalance.Size = New System.Drawing.Size(91, 26)
        Me.lblClosingBalance.TabIndex = 13
        Me.lblClosingBalance.Text = "Closing"
        Me.lblClosingBalance.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.lblOpeningBalanceAmount.TabIndex = 10
        Me.lblOpeningBalanceAmount.Text = "0.00"
        Me.lblOpeningBalanceAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOpeningBalance
        '
        Me.lblOpeningBalance.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpeningBalance.Location = New System.Drawing.Point(5, 15)
        Me.lblOpeningBalance.Name = "lblOpeningBalance"
        Me.lblOpeningBalance.Size = New System.Drawing.Size(90, 26)
        Me.lblOpeningBalance.TabIndex = 12
        Me.lblOpeningBalance.Text = "Opening"
        Me.lblOpeningBalance.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblClosingBalanceAmount
        '
        Me.lblClosingBalanceAmount.BackColor = System.Drawing.Color.White
        Me.lblClosingBalanceAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblClosingBalanceAmount.Font = New System.Drawing.Font("Verdana", 11.25!)
        Me.lblClosingBalanceAmount.Location = New System.Drawing.Point(357, 15)
        Me.lblClosingBalanceAmount.Name = "lblClosingBalanceAmount"
        Me.lblClosingBalanceAmount.Size = New System.Drawing.Size(132, 26)
        Me.lblClosingBalanceAmount.TabIndex = 11
        Me.lblClosingBalanceAmount.Text = "0.00"
        Me.lblClosingBalanceAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlFooter
        '
        Me.pnlFooter.BackColor = System.Drawing.Color.Transparent
        Me.pnlFooter.Controls.Add(Me.lblStatus)
        Me.pnlFooter.Controls.Add(Me.lblExportToExcel)
        Me.pnlFooter.Controls.Add(Me.lblExit)
        Me.pnlFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlFooter.Location = New System.Drawing.Point(0, 660)
        Me.pnlFooter.Name = "pnlFooter"
        Me.pnlFooter.Size = New System.Drawing.Size(1008, 70)
        Me.pnlFooter.TabIndex = 115
        '
        'pnlLedger
        '
        Me.pnlLedger.Controls.Add(Me.lblCreditDateCaption)
        Me.pnlLedger.Controls.Add(Me.lblDebitDateCaption)
        Me.pnlLedger.Controls.Add(Me.lblCreditAmountCaption)
        Me.pnlLedger.Controls.Add(Me.lblDebitAmountCaption)
        Me.pnlLedger.Controls.Add(Me.lblCreditNarrationCaption)
        Me.pnlLedger.Controls.Add(Me.dgvCredit)
        Me.pnlLedger.Controls.Add(Me.dgvDebit)
        Me.pnlLedger.Controls.Add(Me.lblDebitNarrationCaption)
        Me.pnlLedger.Location = New System.Drawing.Point(16, 145)
        Me.pnlLedger.Name = "pnlLedger"
        Me.pnlLedger.Size = New System.Drawing.Size(986, 497)
        Me.pnlLedger.TabIndex = 112
        '
        'lblCreditDateCaption
        '
        Me.lblCreditDateCaption.BackColor = System.Drawing.Color.Maroon
        Me.lblCreditDateCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCreditDateCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreditDateCaption.ForeColor = System.Drawing.Color.White
        Me.lblCreditDateCaption.Location = New System.Drawing.Point(492, 12)
        Me.lblCreditDateCaption.Name = "lblCreditDateCaption"
        Me.lblCreditDateCaption.Size = New System.Drawing.Size(90, 24)
        Me.lblCreditDateCaption.TabIndex = 1
        Me.lblCreditDateCaption.Tag = ""
        Me.lblCreditDateCaption.Text = "Date"
        Me.lblCreditDateCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDebitDateCaption
        '
        Me.lblDebitDateCaption.BackColor = System.Drawing.Color.Maroon
        Me.lblDebitDateCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDebitDateCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDebitDateCaption.ForeColor = System.Drawing.Color.White
        Me.lblDebitDateCaption.Location = New System.Drawing.Point(9, 12)
        Me.lblDebitDateCaption.Name = "lblDebitDateCaption"
        Me.lblDebitDateCaption.Size = New System.Drawing.Size(90, 24)
        Me.lblDebitDateCaption.TabIndex = 1
        Me.lblDebitDateCaption.Tag = ""
        Me.lblDebitDateCaption.Text = "Date"
        Me.lblDebitDateCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCreditAmountCaption
        '
        Me.lblCreditAmountCaption.BackColor = System.Drawing.Color.Maroon
        Me.lblCreditAmountCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCreditAmountCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreditAmountCaption.ForeColor = System.Drawing.Color.White
        Me.lblCreditAmountCaption.Location = New System.Drawing.Point(878, 12)
        Me.lblCreditAmountCaption.Name = "lblCreditAmountCaption"
        Me.lblCreditAmountCaption.Size = New System.Drawing.Size(94, 24)
        Me.lblCreditAmountCaption.TabIndex = 2
        Me.lblCreditAmountCaption.Tag = ""
        Me.lblCreditAmountCaption.Text = "Amount"
        Me.lblCreditAmountCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDebitAmountCaption
        '
        Me.lblDebitAmountCaption.BackColor = System.Drawing.Color.Maroon
        Me.lblDebitAmountCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDebitAmountCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDebitAmountCaption.ForeColor = System.Drawing.Color.White
        Me.lblDebitAmountCaption.Location = New System.Drawing.Point(395, 12)
        Me.lblDebitAmountCaption.Name = "lblDebitAmountCaption"
        Me.lblDebitAmountCaption.Size = New System.Drawing.Size(94, 24)
        Me.lblDebitAmountCaption.TabIndex = 2
        Me.lblDebitAmountCaption.Tag = ""
        Me.lblDebitAmountCaption.Text = "Amount"
        Me.lblDebitAmountCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCreditNarrationCaption
        '
        Me.lblCreditNarrationCaption.BackColor = System.Drawing.Color.Maroon
        Me.lblCreditNarrationCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCreditNarrationCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreditNarrationCaption.ForeColor = System.Drawing.Color.White
        Me.lblCreditNarrationCaption.Location = New System.Drawing.Point(583, 12)
        Me.lblCreditNarrationCaption.Name = "lblCreditNarrationCaption"
        Me.lblCreditNarrationCaption.Size = New System.Drawing.Size(294, 24)
        Me.lblCreditNarrationCaption.TabIndex = 0
        Me.lblCreditNarrationCaption.Tag = ""
        Me.lblCreditNarrationCaption.Text = "Narration"
        Me.lblCreditNarrationCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgvCredit
        '
        Me.dgvCredit.AllowUserToAddRows = False
        Me.dgvCredit.AllowUserToDeleteRows = False
        Me.dgvCredit.AllowUserToResizeColumns = False
        Me.dgvCredit.AllowUserToResizeRows = False
        Me.dgvCredit.BackgroundColor = System.Drawing.SystemColors.ActiveCaption
        Me.dgvCredit.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvCredit.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgvCredit.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgvCredit.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvCredit.ColumnHeadersVisible = False
        Me.dgvCredit.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4})
        Me.dgvCredit.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvCredit.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgvCredit.EnableHeadersVisualStyles = False
        Me.dgvCredit.Location = New System.Drawing.Point(492, 38)
        Me.dgvCredit.MultiSelect = False
        Me.dgvCredit.Name = "dgvCredit"
        Me.dgvCredit.ReadOnly = True
        Me.dgvCredit.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgvCredit.RowHeadersVisible = False
        Me.dgvCredit.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvCredit.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvCredit.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvCredit.Size = New System.Drawing.Size(480, 444)
        Me.dgvCredit.TabIndex = 3
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "LedgerAutoID"
        Me.DataGridViewTextBoxColumn1.HeaderText = "LedgerAutoID"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        Me.DataGridViewTextBoxColumn1.Width = 5
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "VoucherDate"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn2.HeaderText = "VoucherDate"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 91
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "Narration"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Narration"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 295
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "VoucherValue"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "##,##,##,##0.00"
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn4.HeaderText = "VoucherValue"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 95
        '
        'dgvDebit
        '
        Me.dgvDebit.AllowUserToAddRows = False
        Me.dgvDebit.AllowUserToDeleteRows = False
        Me.dgvDebit.AllowUserToResizeColumns = False
        Me.dgvDebit.AllowUserToResizeRows = False
        Me.dgvDebit.BackgroundColor = System.Drawing.SystemColors.ActiveCaption
        Me.dgvDebit.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvDebit.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgvDebit.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgvDebit.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvDebit.ColumnHeadersVisible = False
        Me.dgvDebit.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colLedgerAutoID, Me.colVoucherDate, Me.colNarration, Me.colVoucherValue})
        Me.dgvDebit.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDebit.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgvDebit.EnableHeadersVisualStyles = False
        Me.dgvDebit.Location = New System.Drawing.Point(9, 38)
        Me.dgvDebit.MultiSelect = False
        Me.dgvDebit.Name = "dgvDebit"
        Me.dgvDebit.ReadOnly = True
        Me.dgvDebit.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgvDebit.RowHeadersVisible = False
        Me.dgvDebit.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvDebit.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvDebit.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvDebit.Size = New System.Drawing.Size(480, 444)
        Me.dgvDebit.TabIndex = 3
        '
        'colLedgerAutoID
        '
        Me.colLedgerAutoID.DataPropertyName = "LedgerAutoID"
        Me.colLedgerAutoID.HeaderText = "LedgerAutoID"
        Me.colLedgerAutoID.Name = "colLedgerAutoID"
        Me.colLedgerAutoID.ReadOnly = True
        Me.colLedgerAutoID.Visible = False
        Me.colLedgerAutoID.Width = 5
        '
        'colVoucherDate
        '
        Me.colVoucherDate.DataPropertyName = "VoucherDate"
        Me.colVoucherDate.HeaderText = "VoucherDate"
        Me.colVoucherDate.Name = "colVoucherDate"
        Me.colVoucherDate.ReadOnly = True
        Me.colVoucherDate.Width = 91
        '
        'colNarration
        '
        Me.colNarration.DataPropertyName = "Narration"
        Me.colNarration.HeaderText = "Narration"
        Me.colNarration.Name = "colNarration"
        Me.colNarration.ReadOnly = True
        Me.colNarration.Width = 295
        '
        'colVoucherValue
        '
        Me.colVoucherValue.DataPropertyName = "VoucherValue"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "##,##,##,##0.00"
        Me.colVoucherValue.DefaultCellStyle = DataGridViewCellStyle5
        Me.colVoucherValue.HeaderText = "VoucherValue"
        Me.colVoucherValue.Name = "colVoucherValue"
        Me.colVoucherValue.ReadOnly = True
        Me.colVoucherValue.Width = 95
        '
        'lblDebitNarrationCaption
        '
        Me.lblDebitNarrationCaption.BackColor = System.Drawing.Color.Maroon
        Me.lblDebitNarrationCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDebitNarrationCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDebitNarrationCaption.ForeColor = System.Drawing.Color.White
        Me.lblDebitNarrationCaption.Location = New System.Drawing.Point(100, 12)
        Me.lblDebitNarrationCaption.Name = "lblDebitNarrationCaption"
        Me.lblDebitNarrationCaption.Size = New System.Drawing.Size(294, 24)
        Me.lblDebitNarrationCaption.TabIndex = 0
        Me.lblDebitNarrationCaption.Tag = ""
        Me.lblDebitNarrationCaption.Text = "Narration"
        Me.lblDebitNarrationCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.Controls.Add(Me.lblTitle)
        Me.Panel3.Controls.Add(Me.picLogo)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1008, 80)
        Me.Panel3.TabIndex = 116
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(23, 24)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(504, 23)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Ledger"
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
        'Ledger
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 730)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.pnlTop)
        Me.Controls.Add(Me.pnlFooter)
        Me.Controls.Add(Me.pnlLedger)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "Ledger"
        Me.Text = "Personal Ledger"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlTop.ResumeLayout(False)
        Me.pnlFooter.ResumeLayout(False)
        Me.pnlLedger.ResumeLayout(False)
        CType(Me.dgvCredit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvDebit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ttMember As System.Windows.Forms.ToolTip
    Friend WithEvents lblExit As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents pnlFooter As System.Windows.Forms.Panel
    Friend WithEvents pnlLedger As System.Windows.Forms.Panel
    Friend WithEvents lblDebitDateCaption As System.Windows.Forms.Label
    Friend WithEvents lblDebitAmountCaption As System.Windows.Forms.Label
    Friend WithEvents dgvDebit As System.Windows.Forms.DataGridView
    Friend WithEvents lblDebitNarrationCaption As System.Windows.Forms.Label
    Friend WithEvents lblToDate As System.Windows.Forms.Label
    Friend WithEvents lblFromDate As System.Windows.Forms.Label
    Friend WithEvents lblCreditDateCaption As System.Windows.Forms.Label
    Friend WithEvents lblCreditAmountCaption As System.Windows.Forms.Label
    Friend WithEvents lblCreditNarrationCaption As System.Windows.Forms.Label
    Friend WithEvents dgvCredit As System.Windows.Forms.DataGridView
    Friend WithEvents lblExportToExcel As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents lblClosingBalance As System.Windows.Forms.Label
    Friend WithEvents lblOpeningBalanceAmount As System.Windows.Forms.Label
    Friend WithEvents lblOpeningBalance As System.Windows.Forms.Label
    Friend WithEvents lblClosingBalanceAmount As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLedgerAutoID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colVoucherDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNarration As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colVoucherValue As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
