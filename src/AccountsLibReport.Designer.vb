<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AccountsLibReport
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AccountsLibReport))
        Me.pnlFooter = New System.Windows.Forms.Panel
        Me.lblExcelSheet = New System.Windows.Forms.Label
        Me.lblExit = New System.Windows.Forms.Label
        Me.pnlMain = New System.Windows.Forms.Panel
        Me.rbClosingBalanceStatement = New System.Windows.Forms.RadioButton
        Me.rbVoucher = New System.Windows.Forms.RadioButton
        Me.cmbAccountType = New System.Windows.Forms.ComboBox
        Me.cmbPayMode = New System.Windows.Forms.ComboBox
        Me.cmbVoucherType = New System.Windows.Forms.ComboBox
        Me.chkSkipZero = New System.Windows.Forms.CheckBox
        Me.chkPayMode = New System.Windows.Forms.CheckBox
        Me.chkVoucherType = New System.Windows.Forms.CheckBox
        Me.lblToDate = New System.Windows.Forms.Label
        Me.lblFromDate = New System.Windows.Forms.Label
        Me.rbDayBook = New System.Windows.Forms.RadioButton
        Me.rbLedger = New System.Windows.Forms.RadioButton
        Me.lblTitle = New System.Windows.Forms.Label
        Me.ttpStockTransaction = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlFooter.SuspendLayout()
        Me.pnlMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlFooter
        '
        Me.pnlFooter.BackColor = System.Drawing.Color.Transparent
        Me.pnlFooter.Controls.Add(Me.lblExcelSheet)
        Me.pnlFooter.Controls.Add(Me.lblExit)
        Me.pnlFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlFooter.Location = New System.Drawing.Point(0, 400)
        Me.pnlFooter.Name = "pnlFooter"
        Me.pnlFooter.Size = New System.Drawing.Size(492, 70)
        Me.pnlFooter.TabIndex = 46
        '
        'lblExcelSheet
        '
        Me.lblExcelSheet.BackColor = System.Drawing.Color.Transparent
        Me.lblExcelSheet.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblExcelSheet.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblExcelSheet.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExcelSheet.Image = My.Resources.Resources.Excel
        Me.lblExcelSheet.Location = New System.Drawing.Point(422, 0)
        Me.lblExcelSheet.Name = "lblExcelSheet"
        Me.lblExcelSheet.Size = New System.Drawing.Size(70, 70)
        Me.lblExcelSheet.TabIndex = 0
        Me.lblExcelSheet.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttpStockTransaction.SetToolTip(Me.lblExcelSheet, "Export To CSV [Ctrl + E]")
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
        Me.ttpStockTransaction.SetToolTip(Me.lblExit, "Close [Esc]")
        '
        'pnlMain
        '
        Me.pnlMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pnlMain.Controls.Add(Me.rbClosingBalanceStatement)
        Me.pnlMain.Controls.Add(Me.rbVoucher)
        Me.pnlMain.Controls.Add(Me.cmbAccountType)
        Me.pnlMain.Controls.Add(Me.cmbPayMode)
        Me.pnlMain.Controls.Add(Me.cmbVoucherType)
        Me.pnlMain.Controls.Add(Me.chkSkipZero)
        Me.pnlMain.Controls.Add(Me.chkPayMode)
        Me.pnlMain.Controls.Add(Me.chkVoucherType)
        Me.pnlMain.Controls.Add(Me.lblToDate)
        Me.pnlMain.Controls.Add(Me.lblFromDate)
        Me.pnlMain.Controls.Add(Me.rbDayBook)
        Me.pnlMain.Controls.Add(Me.rbLedger)
        Me.pnlMain.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlMain.Location = New System.Drawing.Point(11, 70)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(468, 314)
        Me.pnlMain.TabIndex = 1
        '
        'rbClosingBalanceStatement
        '
        Me.rbClosingBalanceStatement.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.rbClosingBalanceStatement.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbClosingBalanceStatement.Location = New System.Drawing.Point(19, 205)
        Me.rbClosingBalanceStatement.Name = "rbClosingBalanceStatement"
        Me.rbClosingBalanceStatement.Size = New System.Drawing.Size(192, 24)
        Me.rbClosingBalanceStatement.TabIndex = 6
        Me.rbClosingBalanceStatement.TabStop = True
        Me.rbClosingBalanceStatement.Text = "&Closing Balance Statement"
        Me.rbClosingBalanceStatement.UseVisualStyleBackColor = True
        '
        'rbVoucher
        '
        Me.rbVoucher.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.rbVoucher.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbVoucher.Location = New System.Drawing.Point(19, 109)
        Me.rbVoucher.Name = "rbVoucher"
        Me.rbVoucher.Size = New System.Drawing.Size(192, 24)
        Me.rbVoucher.TabIndex = 1
        Me.rbVoucher.TabStop = True
        Me.rbVoucher.Text = "&Voucher"
        Me.rbVoucher.UseVisualStyleBackColor = True
        '
        'cmbAccountType
        '
        Me.cmbAccountType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAccountType.Enabled = False
        Me.cmbAccountType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbAccountType.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAccountType.FormattingEnabled = True
        Me.cmbAccountType.Items.AddRange(New Object() {"All", "Credit", "Debit"})
        Me.cmbAccountType.Location = New System.Drawing.Point(249, 203)
        Me.cmbAccountType.Name = "cmbAccountType"
        Me.cmbAccountType.Size = New System.Drawing.Size(203, 28)
        Me.cmbAccountType.TabIndex = 7
        '
        'cmbPayMode
        '
        Me.cmbPayMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPayMode.Enabled = False
        Me.cmbPayMode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbPayMode.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPayMode.FormattingEnabled = True
        Me.cmbPayMode.Location = New System.Drawing.Point(249, 170)
        Me.cmbPayMode.Name = "cmbPayMode"
        Me.cmbPayMode.Size = New System.Drawing.Size(203, 28)
        Me.cmbPayMode.TabIndex = 5
        '
        'cmbVoucherType
        '
        Me.cmbVoucherType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVoucherType.Enabled = False
        Me.cmbVoucherType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbVoucherType.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbVoucherType.FormattingEnabled = True
        Me.cmbVoucherType.Location = New System.Drawing.Point(249, 137)
        Me.cmbVoucherType.Name = "cmbVoucherType"
        Me.cmbVoucherType.Size = New System.Drawing.Size(203, 28)
        Me.cmbVoucherType.TabIndex = 3
        '
        'chkSkipZero
        '
        Me.chkSkipZero.BackColor = System.Drawing.Color.Transparent
        Me.chkSkipZero.Enabled = False
        Me.chkSkipZero.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkSkipZero.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSkipZero.Location = New System.Drawing.Point(55, 235)
        Me.chkSkipZero.Name = "chkSkipZero"
        Me.chkSkipZero.Size = New System.Drawing.Size(158, 24)
        Me.chkSkipZero.TabIndex = 8
        Me.chkSkipZero.Text = "Skip &Zero Balance"
        Me.chkSkipZero.UseVisualStyleBackColor = False
        '
        'chkPayMode
        '
        Me.chkPayMode.BackColor = System.Drawing.Color.Transparent
        Me.chkPayMode.Enabled = False
        Me.chkPayMode.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkPayMode.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPayMode.Location = New System.Drawing.Point(55, 172)
        Me.chkPayMode.Name = "chkPayMode"
        Me.chkPayMode.Size = New System.Drawing.Size(121, 24)
        Me.chkPayMode.TabIndex = 4
        Me.chkPayMode.Text = "&Pay Mode"
        Me.chkPayMode.UseVisualStyleBackColor = False
        '
        'chkVoucherType
        '
        Me.chkVoucherType.BackColor = System.Drawing.Color.Transparent
        Me.chkVoucherType.Enabled = False
        Me.chkVoucherType.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkVoucherType.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVoucherType.Location = New System.Drawing.Point(55, 139)
        Me.chkVoucherType.Name = "chkVoucherType"
        Me.chkVoucherType.Size = New System.Drawing.Size(121, 24)
        Me.chkVoucherType.TabIndex = 2
        Me.chkVoucherType.Text = "V&oucher Type"
        Me.chkVoucherType.UseVisualStyleBackColor = False
        '
        'lblToDate
        '
        Me.lblToDate.BackColor = System.Drawing.Color.White
        Me.lblToDate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblToDate.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblToDate.Location = New System.Drawing.Point(302, 16)
        Me.lblToDate.Name = "lblToDate"
        Me.lblToDate.Size = New System.Drawing.Size(150, 30)
        Me.lblToDate.TabIndex = 51
        Me.lblToDate.Text = "..."
        Me.lblToDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttpStockTransaction.SetToolTip(Me.lblToDate, "Modify Date [Ctrl + 2]")
        '
        'lblFromDate
        '
        Me.lblFromDate.BackColor = System.Drawing.Color.White
        Me.lblFromDate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblFromDate.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFromDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFromDate.Location = New System.Drawing.Point(15, 16)
        Me.lblFromDate.Name = "lblFromDate"
        Me.lblFromDate.Size = New System.Drawing.Size(150, 30)
        Me.lblFromDate.TabIndex = 50
        Me.lblFromDate.Text = "..."
        Me.lblFromDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttpStockTransaction.SetToolTip(Me.lblFromDate, "Modify Date [Ctrl + 1]")
        '
        'rbDayBook
        '
        Me.rbDayBook.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.rbDayBook.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbDayBook.Location = New System.Drawing.Point(19, 79)
        Me.rbDayBook.Name = "rbDayBook"
        Me.rbDayBook.Size = New System.Drawing.Size(192, 24)
        Me.rbDayBook.TabIndex = 0
        Me.rbDayBook.TabStop = True
        Me.rbDayBook.Text = "&Day Book"
        Me.rbDayBook.UseVisualStyleBackColor = True
        '
        'rbLedger
        '
        Me.rbLedger.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.rbLedger.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbLedger.Location = New System.Drawing.Point(19, 79)
        Me.rbLedger.Name = "rbLedger"
        Me.rbLedger.Size = New System.Drawing.Size(192, 24)
        Me.rbLedger.TabIndex = 58
        Me.rbLedger.TabStop = True
        Me.rbLedger.Text = "&Ledger"
        Me.rbLedger.UseVisualStyleBackColor = True
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.Black
        Me.lblTitle.Location = New System.Drawing.Point(12, 23)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(467, 23)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Personal Account"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ttpStockTransaction
        '
        Me.ttpStockTransaction.IsBalloon = True
        '
        'AccountsLibReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(492, 470)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.pnlFooter)
        Me.Controls.Add(Me.pnlMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AccountsLibReport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Personal Account Reports"
        Me.pnlFooter.ResumeLayout(False)
        Me.pnlMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlFooter As System.Windows.Forms.Panel
    Friend WithEvents lblExit As System.Windows.Forms.Label
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents ttpStockTransaction As System.Windows.Forms.ToolTip
    Friend WithEvents lblExcelSheet As System.Windows.Forms.Label
    Friend WithEvents lblToDate As System.Windows.Forms.Label
    Friend WithEvents lblFromDate As System.Windows.Forms.Label
    Friend WithEvents rbClosingBalanceStatement As System.Windows.Forms.RadioButton
    Friend WithEvents rbVoucher As System.Windows.Forms.RadioButton
    Friend WithEvents cmbAccountType As System.Windows.Forms.ComboBox
    Friend WithEvents cmbVoucherType As System.Windows.Forms.ComboBox
    Friend WithEvents chkPayMode As System.Windows.Forms.CheckBox
    Friend WithEvents chkVoucherType As System.Windows.Forms.CheckBox
    Friend WithEvents rbLedger As System.Windows.Forms.RadioButton
    Friend WithEvents rbDayBook As System.Windows.Forms.RadioButton
    Friend WithEvents chkSkipZero As System.Windows.Forms.CheckBox
    Friend WithEvents cmbPayMode As System.Windows.Forms.ComboBox
End Class
