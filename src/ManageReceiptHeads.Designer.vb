<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ManageReceiptHeads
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
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ManageReceiptHeads))
        Me.pnlTop = New System.Windows.Forms.Panel
        Me.lblTitle = New System.Windows.Forms.Label
        Me.picLogo = New System.Windows.Forms.PictureBox
        Me.pnlFooter = New System.Windows.Forms.Panel
        Me.lblStatus = New System.Windows.Forms.Label
        Me.lblExit = New System.Windows.Forms.Label
        Me.pnlMain = New System.Windows.Forms.Panel
        Me.lblResultCount = New System.Windows.Forms.Label
        Me.cmdSaveDetails = New System.Windows.Forms.Button
        Me.chkNarrationRequired = New System.Windows.Forms.CheckBox
        Me.txtDisplayOrder = New System.Windows.Forms.TextBox
        Me.cmbVoucherType = New System.Windows.Forms.ComboBox
        Me.txtDefaultAmount = New System.Windows.Forms.TextBox
        Me.txtRecieptTitle = New System.Windows.Forms.TextBox
        Me.lblNarrationReqiuredCaption = New System.Windows.Forms.Label
        Me.lblDisplayOrderCaption = New System.Windows.Forms.Label
        Me.lblVoucherTypeCaption = New System.Windows.Forms.Label
        Me.lblDefaultAmountCaption = New System.Windows.Forms.Label
        Me.dgvRecieptHead = New System.Windows.Forms.DataGridView
        Me.colReceiptHeadAutoID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colReceiptHeadID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colVoucherTypeID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colIsNarrationRequired = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colReceiptTitle = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colDefaultAmount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colVoucherType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colDisplayOrder = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colNarrationRequired = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cmsRemove = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmRemove = New System.Windows.Forms.ToolStripMenuItem
        Me.lblRecieptTitleCaption = New System.Windows.Forms.Label
        Me.ttRecieptHead = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlTop.SuspendLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFooter.SuspendLayout()
        Me.pnlMain.SuspendLayout()
        CType(Me.dgvRecieptHead, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsRemove.SuspendLayout()
        Me.SuspendLayout()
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
        Me.lblTitle.Text = "Manage Receipt Heads"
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
        'pnlFooter
        '
        Me.pnlFooter.BackColor = System.Drawing.Color.Transparent
        Me.pnlFooter.Controls.Add(Me.lblStatus)
        Me.pnlFooter.Controls.Add(Me.lblExit)
        Me.pnlFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlFooter.Location = New System.Drawing.Point(0, 671)
        Me.pnlFooter.Name = "pnlFooter"
        Me.pnlFooter.Size = New System.Drawing.Size(1018, 69)
        Me.pnlFooter.TabIndex = 107
        '
        'lblStatus
        '
        Me.lblStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblStatus.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.White
        Me.lblStatus.Location = New System.Drawing.Point(69, 0)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(949, 69)
        Me.lblStatus.TabIndex = 1
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.lblExit.Size = New System.Drawing.Size(69, 69)
        Me.lblExit.TabIndex = 0
        Me.lblExit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttRecieptHead.SetToolTip(Me.lblExit, "Exit [Esc]")
        '
        'pnlMain
        '
        Me.pnlMain.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlMain.Controls.Add(Me.lblResultCount)
        Me.pnlMain.Controls.Add(Me.cmdSaveDetails)
        Me.pnlMain.Controls.Add(Me.chkNarrationRequired)
        Me.pnlMain.Controls.Add(Me.txtDisplayOrder)
        Me.pnlMain.Controls.Add(Me.cmbVoucherType)
        Me.pnlMain.Controls.Add(Me.txtDefaultAmount)
        Me.pnlMain.Controls.Add(Me.txtRecieptTitle)
        Me.pnlMain.Controls.Add(Me.lblNarrationReqiuredCaption)
        Me.pnlMain.Controls.Add(Me.lblDisplayOrderCaption)
        Me.pnlMain.Controls.Add(Me.lblVoucherTypeCaption)
        Me.pnlMain.Controls.Add(Me.lblDefaultAmountCaption)
        Me.pnlMain.Controls.Add(Me.dgvRecieptHead)
        Me.pnlMain.Controls.Add(Me.lblRecieptTitleCaption)
        Me.pnlMain.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlMain.Location = New System.Drawing.Point(19, 80)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(986, 549)
        Me.pnlMain.TabIndex = 1
        '
        'lblResultCount
        '
        Me.lblResultCount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResultCount.Location = New System.Drawing.Point(799, 17)
        Me.lblResultCount.Name = "lblResultCount"
        Me.lblResultCount.Size = New System.Drawing.Size(146, 23)
        Me.lblResultCount.TabIndex = 12
        Me.lblResultCount.Text = "00"
        Me.lblResultCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdSaveDetails
        '
        Me.cmdSaveDetails.BackColor = System.Drawing.Color.White
        Me.cmdSaveDetails.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdSaveDetails.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdSaveDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSaveDetails.Image = My.Resources.Resources.WZSAVE
        Me.cmdSaveDetails.Location = New System.Drawing.Point(951, 486)
        Me.cmdSaveDetails.Name = "cmdSaveDetails"
        Me.cmdSaveDetails.Size = New System.Drawing.Size(23, 26)
        Me.cmdSaveDetails.TabIndex = 10
        Me.ttRecieptHead.SetToolTip(Me.cmdSaveDetails, "Update [Ctrl + S]")
        Me.cmdSaveDetails.UseVisualStyleBackColor = False
        '
        'chkNarrationRequired
        '
        Me.chkNarrationRequired.Location = New System.Drawing.Point(781, 486)
        Me.chkNarrationRequired.Name = "chkNarrationRequired"
        Me.chkNarrationRequired.Size = New System.Drawing.Size(164, 24)
        Me.chkNarrationRequired.TabIndex = 9
        Me.chkNarrationRequired.Text = "Narration Required"
        Me.chkNarrationRequired.UseVisualStyleBackColor = True
        '
        'txtDisplayOrder
        '
        Me.txtDisplayOrder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDisplayOrder.Location = New System.Drawing.Point(623, 486)
        Me.txtDisplayOrder.MaxLength = 2
        Me.txtDisplayOrder.Name = "txtDisplayOrder"
        Me.txtDisplayOrder.Size = New System.Drawing.Size(153, 25)
        Me.txtDisplayOrder.TabIndex = 7
        Me.txtDisplayOrder.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbVoucherType
        '
        Me.cmbVoucherType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVoucherType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbVoucherType.FormattingEnabled = True
        Me.cmbVoucherType.Location = New System.Drawing.Point(460, 486)
        Me.cmbVoucherType.Name = "cmbVoucherType"
        Me.cmbVoucherType.Size = New System.Drawing.Size(160, 28)
        Me.cmbVoucherType.TabIndex = 5
        '
        'txtDefaultAmount
        '
        Me.txtDefaultAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDefaultAmount.Location = New System.Drawing.Point(295, 486)
        Me.txtDefaultAmount.MaxLength = 9
        Me.txtDefaultAmount.Name = "txtDefaultAmount"
        Me.txtDefaultAmount.Size = New System.Drawing.Size(162, 25)
        Me.txtDefaultAmount.TabIndex = 3
        Me.txtDefaultAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRecieptTitle
        '
        Me.txtRecieptTitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRecieptTitle.Location = New System.Drawing.Point(28, 486)
        Me.txtRecieptTitle.MaxLength = 75
        Me.txtRecieptTitle.Name = "txtRecieptTitle"
        Me.txtRecieptTitle.Size = New System.Drawing.Size(265, 25)
        Me.txtRecieptTitle.TabIndex = 1
        '
        'lblNarrationReqiuredCaption
        '
        Me.lblNarrationReqiuredCaption.BackColor = System.Drawing.Color.Maroon
        Me.lblNarrationReqiuredCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNarrationReqiuredCaption.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNarrationReqiuredCaption.ForeColor = System.Drawing.Color.White
        Me.lblNarrationReqiuredCaption.Location = New System.Drawing.Point(783, 41)
        Me.lblNarrationReqiuredCaption.Name = "lblNarrationReqiuredCaption"
        Me.lblNarrationReqiuredCaption.Size = New System.Drawing.Size(162, 24)
        Me.lblNarrationReqiuredCaption.TabIndex = 8
        Me.lblNarrationReqiuredCaption.Tag = ""
        Me.lblNarrationReqiuredCaption.Text = "&Narration Required"
        Me.lblNarrationReqiuredCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDisplayOrderCaption
        '
        Me.lblDisplayOrderCaption.BackColor = System.Drawing.Color.Maroon
        Me.lblDisplayOrderCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDisplayOrderCaption.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisplayOrderCaption.ForeColor = System.Drawing.Color.White
        Me.lblDisplayOrderCaption.Location = New System.Drawing.Point(620, 41)
        Me.lblDisplayOrderCaption.Name = "lblDisplayOrderCaption"
        Me.lblDisplayOrderCaption.Size = New System.Drawing.Size(162, 24)
        Me.lblDisplayOrderCaption.TabIndex = 6
        Me.lblDisplayOrderCaption.Tag = ""
        Me.lblDisplayOrderCaption.Text = "Display &Order"
        Me.lblDisplayOrderCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblVoucherTypeCaption
        '
        Me.lblVoucherTypeCaption.BackColor = System.Drawing.Color.Maroon
        Me.lblVoucherTypeCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVoucherTypeCaption.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVoucherTypeCaption.ForeColor = System.Drawing.Color.White
        Me.lblVoucherTypeCaption.Location = New System.Drawing.Point(457, 41)
        Me.lblVoucherTypeCaption.Name = "lblVoucherTypeCaption"
        Me.lblVoucherTypeCaption.Size = New System.Drawing.Size(162, 24)
        Me.lblVoucherTypeCaption.TabIndex = 4
        Me.lblVoucherTypeCaption.Tag = ""
        Me.lblVoucherTypeCaption.Text = "&Voucher Type"
        Me.lblVoucherTypeCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDefaultAmountCaption
        '
        Me.lblDefaultAmountCaption.BackColor = System.Drawing.Color.Maroon
        Me.lblDefaultAmountCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDefaultAmountCaption.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDefaultAmountCaption.ForeColor = System.Drawing.Color.White
        Me.lblDefaultAmountCaption.Location = New System.Drawing.Point(294, 41)
        Me.lblDefaultAmountCaption.Name = "lblDefaultAmountCaption"
        Me.lblDefaultAmountCaption.Size = New System.Drawing.Size(162, 24)
        Me.lblDefaultAmountCaption.TabIndex = 2
        Me.lblDefaultAmountCaption.Tag = ""
        Me.lblDefaultAmountCaption.Text = "Default &Amount"
        Me.lblDefaultAmountCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgvRecieptHead
        '
        Me.dgvRecieptHead.AllowUserToAddRows = False
        Me.dgvRecieptHead.AllowUserToDeleteRows = False
        Me.dgvRecieptHead.AllowUserToResizeColumns = False
        Me.dgvRecieptHead.AllowUserToResizeRows = False
        Me.dgvRecieptHead.BackgroundColor = System.Drawing.SystemColors.ActiveCaption
        Me.dgvRecieptHead.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvRecieptHead.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgvRecieptHead.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgvRecieptHead.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvRecieptHead.ColumnHeadersVisible = False
        Me.dgvRecieptHead.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colReceiptHeadAutoID, Me.colReceiptHeadID, Me.colVoucherTypeID, Me.colIsNarrationRequired, Me.colReceiptTitle, Me.colDefaultAmount, Me.colVoucherType, Me.colDisplayOrder, Me.colNarrationRequired})
        Me.dgvRecieptHead.ContextMenuStrip = Me.cmsRemove
        Me.dgvRecieptHead.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgvRecieptHead.EnableHeadersVisualStyles = False
        Me.dgvRecieptHead.Location = New System.Drawing.Point(28, 66)
        Me.dgvRecieptHead.MultiSelect = False
        Me.dgvRecieptHead.Name = "dgvRecieptHead"
        Me.dgvRecieptHead.ReadOnly = True
        Me.dgvRecieptHead.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgvRecieptHead.RowHeadersVisible = False
        Me.dgvRecieptHead.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvRecieptHead.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvRecieptHead.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvRecieptHead.Size = New System.Drawing.Size(917, 415)
        Me.dgvRecieptHead.TabIndex = 11
        Me.dgvRecieptHead.TabStop = False
        '
        'colReceiptHeadAutoID
        '
        Me.colReceiptHeadAutoID.DataPropertyName = "ReceiptHeadAutoID"
        Me.colReceiptHeadAutoID.HeaderText = "ReceiptHeadAutoID"
        Me.colReceiptHeadAutoID.Name = "colReceiptHeadAutoID"
        Me.colReceiptHeadAutoID.ReadOnly = True
        Me.colReceiptHeadAutoID.Visible = False
        '
        'colReceiptHeadID
        '
        Me.colReceiptHeadID.DataPropertyName = "ReceiptHeadID"
        Me.colReceiptHeadID.HeaderText = "ReceiptHeadID"
        Me.colReceiptHeadID.Name = "colReceiptHeadID"
        Me.colReceiptHeadID.ReadOnly = True
        Me.colReceiptHeadID.Visible = False
        '
        'colVoucherTypeID
        '
        Me.colVoucherTypeID.DataPropertyName = "VoucherTypeID"
        Me.colVoucherTypeID.HeaderText = "VoucherTypeID"
        Me.colVoucherTypeID.Name = "colVoucherTypeID"
        Me.colVoucherTypeID.ReadOnly = True
        Me.colVoucherTypeID.Visible = False
        '
        'colIsNarrationRequired
        '
        Me.colIsNarrationRequired.DataPropertyName = "IsNarrationRequired"
        Me.colIsNarrationRequired.HeaderText = "IsNarrationRequired"
        Me.colIsNarrationRequired.Name = "colIsNarrationRequired"
        Me.colIsNarrationRequired.ReadOnly = True
        Me.colIsNarrationRequired.Visible = False
        '
        'colReceiptTitle
        '
        Me.colReceiptTitle.DataPropertyName = "ReceiptTitle"
        Me.colReceiptTitle.HeaderText = "RecieptTitle"
        Me.colReceiptTitle.Name = "colReceiptTitle"
        Me.colReceiptTitle.ReadOnly = True
        Me.colReceiptTitle.Width = 265
        '
        'colDefaultAmount
        '
        Me.colDefaultAmount.DataPropertyName = "DefaultAmount"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colDefaultAmount.DefaultCellStyle = DataGridViewCellStyle4
        Me.colDefaultAmount.HeaderText = "DefaultAmount"
        Me.colDefaultAmount.Name = "colDefaultAmount"
        Me.colDefaultAmount.ReadOnly = True
        Me.colDefaultAmount.Width = 163
        '
        'colVoucherType
        '
        Me.colVoucherType.DataPropertyName = "VoucherType"
        Me.colVoucherType.HeaderText = "VoucherType"
        Me.colVoucherType.Name = "colVoucherType"
        Me.colVoucherType.ReadOnly = True
        Me.colVoucherType.Width = 163
        '
        'colDisplayOrder
        '
        Me.colDisplayOrder.DataPropertyName = "DisplayOrder"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colDisplayOrder.DefaultCellStyle = DataGridViewCellStyle5
        Me.colDisplayOrder.HeaderText = "DisplayOrder"
        Me.colDisplayOrder.Name = "colDisplayOrder"
        Me.colDisplayOrder.ReadOnly = True
        Me.colDisplayOrder.Width = 163
        '
        'colNarrationRequired
        '
        Me.colNarrationRequired.DataPropertyName = "NarrationRequired"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colNarrationRequired.DefaultCellStyle = DataGridViewCellStyle6
        Me.colNarrationRequired.HeaderText = "NarrationRequired"
        Me.colNarrationRequired.Name = "colNarrationRequired"
        Me.colNarrationRequired.ReadOnly = True
        Me.colNarrationRequired.Width = 163
        '
        'cmsRemove
        '
        Me.cmsRemove.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmRemove})
        Me.cmsRemove.Name = "cmsRemove"
        Me.cmsRemove.Size = New System.Drawing.Size(118, 26)
        '
        'tsmRemove
        '
        Me.tsmRemove.Name = "tsmRemove"
        Me.tsmRemove.Size = New System.Drawing.Size(117, 22)
        Me.tsmRemove.Text = "Remove"
        '
        'lblRecieptTitleCaption
        '
        Me.lblRecieptTitleCaption.BackColor = System.Drawing.Color.Maroon
        Me.lblRecieptTitleCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRecieptTitleCaption.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRecieptTitleCaption.ForeColor = System.Drawing.Color.White
        Me.lblRecieptTitleCaption.Location = New System.Drawing.Point(28, 41)
        Me.lblRecieptTitleCaption.Name = "lblRecieptTitleCaption"
        Me.lblRecieptTitleCaption.Size = New System.Drawing.Size(265, 24)
        Me.lblRecieptTitleCaption.TabIndex = 0
        Me.lblRecieptTitleCaption.Tag = ""
        Me.lblRecieptTitleCaption.Text = "&Description"
        Me.lblRecieptTitleCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ttRecieptHead
        '
        Me.ttRecieptHead.IsBalloon = True
        '
        'ManageReceiptHeads
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1018, 740)
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.pnlFooter)
        Me.Controls.Add(Me.pnlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "ManageReceiptHeads"
        Me.Text = "Manage Receipt Heads"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlTop.ResumeLayout(False)
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFooter.ResumeLayout(False)
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMain.PerformLayout()
        CType(Me.dgvRecieptHead, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsRemove.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents pnlFooter As System.Windows.Forms.Panel
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblExit As System.Windows.Forms.Label
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents lblRecieptTitleCaption As System.Windows.Forms.Label
    Friend WithEvents lblDefaultAmountCaption As System.Windows.Forms.Label
    Friend WithEvents dgvRecieptHead As System.Windows.Forms.DataGridView
    Friend WithEvents lblVoucherTypeCaption As System.Windows.Forms.Label
    Friend WithEvents lblDisplayOrderCaption As System.Windows.Forms.Label
    Friend WithEvents lblNarrationReqiuredCaption As System.Windows.Forms.Label
    Friend WithEvents txtRecieptTitle As System.Windows.Forms.TextBox
    Friend WithEvents txtDefaultAmount As System.Windows.Forms.TextBox
    Friend WithEvents txtDisplayOrder As System.Windows.Forms.TextBox
    Friend WithEvents cmbVoucherType As System.Windows.Forms.ComboBox
    Friend WithEvents chkNarrationRequired As System.Windows.Forms.CheckBox
    Friend WithEvents cmdSaveDetails As System.Windows.Forms.Button
    Friend WithEvents lblResultCount As System.Windows.Forms.Label
    Friend WithEvents cmsRemove As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmRemove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ttRecieptHead As System.Windows.Forms.ToolTip
    Friend WithEvents colReceiptHeadAutoID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colReceiptHeadID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colVoucherTypeID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colIsNarrationRequired As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colReceiptTitle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDefaultAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colVoucherType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDisplayOrder As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNarrationRequired As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
