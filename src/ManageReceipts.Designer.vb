<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ManageReceipts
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
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ManageReceipts))
        Me.ttReceipt = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblDate = New System.Windows.Forms.Label
        Me.lblClosingBalanceAmount = New System.Windows.Forms.Label
        Me.lblReferenceName = New System.Windows.Forms.Label
        Me.lblRecieptHeadTitleCaption = New System.Windows.Forms.Label
        Me.lblPrint = New System.Windows.Forms.Label
        Me.lblExploreReport = New System.Windows.Forms.Label
        Me.lblRemove = New System.Windows.Forms.Label
        Me.lblNote = New System.Windows.Forms.Label
        Me.lblUpdate = New System.Windows.Forms.Label
        Me.lblNew = New System.Windows.Forms.Label
        Me.lblExit = New System.Windows.Forms.Label
        Me.lblAccounts = New System.Windows.Forms.Label
        Me.lblSearch = New System.Windows.Forms.Label
        Me.cmdSaveDetails = New System.Windows.Forms.Button
        Me.lblStatus = New System.Windows.Forms.Label
        Me.pnlFooter = New System.Windows.Forms.Panel
        Me.txtSearchReference = New System.Windows.Forms.TextBox
        Me.dgvRecieptContents = New System.Windows.Forms.DataGridView
        Me.colReceiptAutoID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colBatchAutoID1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colSerialNumber = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colReferenceAutoID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colReceiptHeadID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colReceiptDateTime1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colPayModeID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colReceiptNumber1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colApplicableQuantity = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colUnitPrice = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAuthenticationSignature = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colIsDeleted = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colReceiptTitle = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colItemAmount1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colNarration = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cmsReceipt = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmRemove = New System.Windows.Forms.ToolStripMenuItem
        Me.lblRecieptNumberCaption = New System.Windows.Forms.Label
        Me.dgvReciepts = New System.Windows.Forms.DataGridView
        Me.colReceiptNumber = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colReceiptDateTime = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colTotalUnitAmount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colBatchAutoID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.lblRecieptDateCaption = New System.Windows.Forms.Label
        Me.lblItemAmount = New System.Windows.Forms.Label
        Me.lblRecieptAmountCaption = New System.Windows.Forms.Label
        Me.cmbHead = New System.Windows.Forms.ComboBox
        Me.txtNarration = New System.Windows.Forms.TextBox
        Me.txtItemAmount = New System.Windows.Forms.TextBox
        Me.pnlMain = New System.Windows.Forms.Panel
        Me.txtSearch = New System.Windows.Forms.TextBox
        Me.gbDetails = New System.Windows.Forms.GroupBox
        Me.lblSumofAmount = New System.Windows.Forms.Label
        Me.cmbPaymentMode = New System.Windows.Forms.ComboBox
        Me.lblRecievedFrom = New System.Windows.Forms.Label
        Me.lblTotalAmount = New System.Windows.Forms.Label
        Me.lblNarrationCaption = New System.Windows.Forms.Label
        Me.lblRecieptNumber = New System.Windows.Forms.Label
        Me.lblReciept = New System.Windows.Forms.Label
        Me.pnlTop = New System.Windows.Forms.Panel
        Me.lblTitle = New System.Windows.Forms.Label
        Me.picLogo = New System.Windows.Forms.PictureBox
        Me.pnlFooter.SuspendLayout()
        CType(Me.dgvRecieptContents, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsReceipt.SuspendLayout()
        CType(Me.dgvReciepts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMain.SuspendLayout()
        Me.gbDetails.SuspendLayout()
        Me.pnlTop.SuspendLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ttReceipt
        '
        Me.ttReceipt.IsBalloon = True
        '
        'lblDate
        '
        Me.lblDate.BackColor = System.Drawing.Color.Transparent
        Me.lblDate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDate.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.ForeColor = System.Drawing.Color.Black
        Me.lblDate.Location = New System.Drawing.Point(143, 42)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(135, 24)
        Me.lblDate.TabIndex = 2
        Me.lblDate.Tag = ""
        Me.lblDate.Text = "..."
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ttReceipt.SetToolTip(Me.lblDate, "Modify Date [Ctrl + 1]")
        '
        'lblClosingBalanceAmount
        '
        Me.lblClosingBalanceAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblClosingBalanceAmount.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblClosingBalanceAmount.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClosingBalanceAmount.ForeColor = System.Drawing.Color.Black
        Me.lblClosingBalanceAmount.Location = New System.Drawing.Point(15, 100)
        Me.lblClosingBalanceAmount.Name = "lblClosingBalanceAmount"
        Me.lblClosingBalanceAmount.Size = New System.Drawing.Size(106, 24)
        Me.lblClosingBalanceAmount.TabIndex = 3
        Me.lblClosingBalanceAmount.Tag = ""
        Me.lblClosingBalanceAmount.Text = "(0.00)"
        Me.lblClosingBalanceAmount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ttReceipt.SetToolTip(Me.lblClosingBalanceAmount, "Closing Balance [Ctrl + L]")
        '
        'lblReferenceName
        '
        Me.lblReferenceName.BackColor = System.Drawing.Color.Transparent
        Me.lblReferenceName.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblReferenceName.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReferenceName.ForeColor = System.Drawing.Color.Maroon
        Me.lblReferenceName.Location = New System.Drawing.Point(91, 62)
        Me.lblReferenceName.Name = "lblReferenceName"
        Me.lblReferenceName.Size = New System.Drawing.Size(367, 23)
        Me.lblReferenceName.TabIndex = 2
        Me.lblReferenceName.Text = "Select Reference [F6]"
        Me.ttReceipt.SetToolTip(Me.lblReferenceName, "Select Reference [F6]")
        '
        'lblRecieptHeadTitleCaption
        '
        Me.lblRecieptHeadTitleCaption.BackColor = System.Drawing.Color.Maroon
        Me.lblRecieptHeadTitleCaption.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblRecieptHeadTitleCaption.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRecieptHeadTitleCaption.ForeColor = System.Drawing.Color.White
        Me.lblRecieptHeadTitleCaption.Location = New System.Drawing.Point(17, 248)
        Me.lblRecieptHeadTitleCaption.Name = "lblRecieptHeadTitleCaption"
        Me.lblRecieptHeadTitleCaption.Size = New System.Drawing.Size(258, 24)
        Me.lblRecieptHeadTitleCaption.TabIndex = 4
        Me.lblRecieptHeadTitleCaption.Tag = ""
        Me.lblRecieptHeadTitleCaption.Text = "&Description"
        Me.lblRecieptHeadTitleCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttReceipt.SetToolTip(Me.lblRecieptHeadTitleCaption, "Add Reciept Heads [Ctrl + H]")
        '
        'lblPrint
        '
        Me.lblPrint.BackColor = System.Drawing.Color.Transparent
        Me.lblPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblPrint.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblPrint.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblPrint.Image = My.Resources.Resources.Print
        Me.lblPrint.Location = New System.Drawing.Point(345, 0)
        Me.lblPrint.Name = "lblPrint"
        Me.lblPrint.Size = New System.Drawing.Size(69, 69)
        Me.lblPrint.TabIndex = 5
        Me.lblPrint.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttReceipt.SetToolTip(Me.lblPrint, "Print [Ctrl + P]")
        '
        'lblExploreReport
        '
        Me.lblExploreReport.BackColor = System.Drawing.Color.Transparent
        Me.lblExploreReport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblExploreReport.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblExploreReport.Image = My.Resources.Resources.CSVExport
        Me.lblExploreReport.Location = New System.Drawing.Point(948, 0)
        Me.lblExploreReport.Name = "lblExploreReport"
        Me.lblExploreReport.Size = New System.Drawing.Size(70, 69)
        Me.lblExploreReport.TabIndex = 8
        Me.ttReceipt.SetToolTip(Me.lblExploreReport, "Explore Reports [Ctrl + R]")
        '
        'lblRemove
        '
        Me.lblRemove.BackColor = System.Drawing.Color.Transparent
        Me.lblRemove.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblRemove.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblRemove.Enabled = False
        Me.lblRemove.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblRemove.Image = My.Resources.Resources.Delete
        Me.lblRemove.Location = New System.Drawing.Point(276, 0)
        Me.lblRemove.Name = "lblRemove"
        Me.lblRemove.Size = New System.Drawing.Size(69, 69)
        Me.lblRemove.TabIndex = 4
        Me.lblRemove.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttReceipt.SetToolTip(Me.lblRemove, "Remove Reciept [Ctrl + Delete]")
        '
        'lblNote
        '
        Me.lblNote.BackColor = System.Drawing.Color.Transparent
        Me.lblNote.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblNote.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblNote.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblNote.Image = My.Resources.Resources.note
        Me.lblNote.Location = New System.Drawing.Point(207, 0)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(69, 69)
        Me.lblNote.TabIndex = 3
        Me.lblNote.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttReceipt.SetToolTip(Me.lblNote, "Add Note [Ctrl + T]")
        '
        'lblUpdate
        '
        Me.lblUpdate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblUpdate.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblUpdate.Image = My.Resources.Resources.Update
        Me.lblUpdate.Location = New System.Drawing.Point(138, 0)
        Me.lblUpdate.Name = "lblUpdate"
        Me.lblUpdate.Size = New System.Drawing.Size(69, 69)
        Me.lblUpdate.TabIndex = 2
        Me.ttReceipt.SetToolTip(Me.lblUpdate, "Update [Ctrl + S]")
        '
        'lblNew
        '
        Me.lblNew.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblNew.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblNew.Image = My.Resources.Resources.AddNew
        Me.lblNew.Location = New System.Drawing.Point(69, 0)
        Me.lblNew.Name = "lblNew"
        Me.lblNew.Size = New System.Drawing.Size(69, 69)
        Me.lblNew.TabIndex = 1
        Me.ttReceipt.SetToolTip(Me.lblNew, "Add New [Ctrl + N]")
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
        Me.ttReceipt.SetToolTip(Me.lblExit, "Exit [Esc]")
        '
        'lblAccounts
        '
        Me.lblAccounts.BackColor = System.Drawing.Color.Transparent
        Me.lblAccounts.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblAccounts.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblAccounts.Image = My.Resources.Resources.Calculator
        Me.lblAccounts.Location = New System.Drawing.Point(878, 0)
        Me.lblAccounts.Name = "lblAccounts"
        Me.lblAccounts.Size = New System.Drawing.Size(70, 69)
        Me.lblAccounts.TabIndex = 7
        Me.ttReceipt.SetToolTip(Me.lblAccounts, "Manage Accounts [Ctrl + F10]")
        '
        'lblSearch
        '
        Me.lblSearch.BackColor = System.Drawing.Color.White
        Me.lblSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSearch.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSearch.Image = My.Resources.Resources.WZFIND
        Me.lblSearch.Location = New System.Drawing.Point(943, 57)
        Me.lblSearch.Name = "lblSearch"
        Me.lblSearch.Size = New System.Drawing.Size(26, 26)
        Me.lblSearch.TabIndex = 13
        Me.ttReceipt.SetToolTip(Me.lblSearch, "Find Reciepts [Ctrl + F]")
        '
        'cmdSaveDetails
        '
        Me.cmdSaveDetails.BackColor = System.Drawing.Color.White
        Me.cmdSaveDetails.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdSaveDetails.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdSaveDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSaveDetails.Image = My.Resources.Resources.WZSAVE
        Me.cmdSaveDetails.Location = New System.Drawing.Point(630, 502)
        Me.cmdSaveDetails.Name = "cmdSaveDetails"
        Me.cmdSaveDetails.Size = New System.Drawing.Size(23, 26)
        Me.cmdSaveDetails.TabIndex = 10
        Me.ttReceipt.SetToolTip(Me.cmdSaveDetails, "Update Reciept Details")
        Me.cmdSaveDetails.UseVisualStyleBackColor = False
        '
        'lblStatus
        '
        Me.lblStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblStatus.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.White
        Me.lblStatus.Location = New System.Drawing.Point(414, 0)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(464, 69)
        Me.lblStatus.TabIndex = 6
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlFooter
        '
        Me.pnlFooter.BackColor = System.Drawing.Color.Transparent
        Me.pnlFooter.Controls.Add(Me.lblStatus)
        Me.pnlFooter.Controls.Add(Me.lblAccounts)
        Me.pnlFooter.Controls.Add(Me.lblPrint)
        Me.pnlFooter.Controls.Add(Me.lblExploreReport)
        Me.pnlFooter.Controls.Add(Me.lblRemove)
        Me.pnlFooter.Controls.Add(Me.lblNote)
        Me.pnlFooter.Controls.Add(Me.lblUpdate)
        Me.pnlFooter.Controls.Add(Me.lblNew)
        Me.pnlFooter.Controls.Add(Me.lblExit)
        Me.pnlFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlFooter.Location = New System.Drawing.Point(0, 671)
        Me.pnlFooter.Name = "pnlFooter"
        Me.pnlFooter.Size = New System.Drawing.Size(1018, 69)
        Me.pnlFooter.TabIndex = 106
        '
        'txtSearchReference
        '
        Me.txtSearchReference.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSearchReference.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearchReference.Location = New System.Drawing.Point(18, 61)
        Me.txtSearchReference.Name = "txtSearchReference"
        Me.txtSearchReference.Size = New System.Drawing.Size(67, 25)
        Me.txtSearchReference.TabIndex = 1
        Me.txtSearchReference.TabStop = False
        '
        'dgvRecieptContents
        '
        Me.dgvRecieptContents.AllowUserToAddRows = False
        Me.dgvRecieptContents.AllowUserToDeleteRows = False
        Me.dgvRecieptContents.AllowUserToResizeColumns = False
        Me.dgvRecieptContents.AllowUserToResizeRows = False
        Me.dgvRecieptContents.BackgroundColor = System.Drawing.SystemColors.ActiveCaption
        Me.dgvRecieptContents.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvRecieptContents.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgvRecieptContents.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgvRecieptContents.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvRecieptContents.ColumnHeadersVisible = False
        Me.dgvRecieptContents.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colReceiptAutoID, Me.colBatchAutoID1, Me.colSerialNumber, Me.colReferenceAutoID, Me.colReceiptHeadID, Me.colReceiptDateTime1, Me.colPayModeID, Me.colReceiptNumber1, Me.colApplicableQuantity, Me.colUnitPrice, Me.colAuthenticationSignature, Me.colIsDeleted, Me.colReceiptTitle, Me.colItemAmount1, Me.colNarration})
        Me.dgvRecieptContents.ContextMenuStrip = Me.cmsReceipt
        Me.dgvRecieptContents.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgvRecieptContents.EnableHeadersVisualStyles = False
        Me.dgvRecieptContents.Location = New System.Drawing.Point(17, 273)
        Me.dgvRecieptContents.MultiSelect = False
        Me.dgvRecieptContents.Name = "dgvRecieptContents"
        Me.dgvRecieptContents.ReadOnly = True
        Me.dgvRecieptContents.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgvRecieptContents.RowHeadersVisible = False
        Me.dgvRecieptContents.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvRecieptContents.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvRecieptContents.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvRecieptContents.Size = New System.Drawing.Size(636, 226)
        Me.dgvRecieptContents.TabIndex = 11
        Me.dgvRecieptContents.TabStop = False
        '
        'colReceiptAutoID
        '
        Me.colReceiptAutoID.DataPropertyName = "ReceiptAutoID"
        Me.colReceiptAutoID.HeaderText = "ReceiptAutoID"
        Me.colReceiptAutoID.Name = "colReceiptAutoID"
        Me.colReceiptAutoID.ReadOnly = True
        Me.colReceiptAutoID.Visible = False
        '
        'colBatchAutoID1
        '
        Me.colBatchAutoID1.DataPropertyName = "BatchAutoID"
        Me.colBatchAutoID1.HeaderText = "BatchAutoID"
        Me.colBatchAutoID1.Name = "colBatchAutoID1"
        Me.colBatchAutoID1.ReadOnly = True
        Me.colBatchAutoID1.Visible = False
        '
        'colSerialNumber
        '
        Me.colSerialNumber.DataPropertyName = "SerialNumber"
        Me.colSerialNumber.HeaderText = "SerialNumber"
        Me.colSerialNumber.Name = "colSerialNumber"
        Me.colSerialNumber.ReadOnly = True
        Me.colSerialNumber.Visible = False
        '
        'colReferenceAutoID
        '
        Me.colReferenceAutoID.DataPropertyName = "ReferenceAutoID"
        Me.colReferenceAutoID.HeaderText = "ReferenceAutoID"
        Me.colReferenceAutoID.Name = "colReferenceAutoID"
        Me.colReferenceAutoID.ReadOnly = True
        Me.colReferenceAutoID.Visible = False
        '
        'colReceiptHeadID
        '
        Me.colReceiptHeadID.DataPropertyName = "ReceiptHeadID"
        Me.colReceiptHeadID.HeaderText = "ReceiptHeadID"
        Me.colReceiptHeadID.Name = "colReceiptHeadID"
        Me.colReceiptHeadID.ReadOnly = True
        Me.colReceiptHeadID.Visible = False
        '
        'colReceiptDateTime1
        '
        Me.colReceiptDateTime1.DataPropertyName = "ReceiptDateTime"
        Me.colReceiptDateTime1.HeaderText = "ReceiptDateTime"
        Me.colReceiptDateTime1.Name = "colReceiptDateTime1"
        Me.colReceiptDateTime1.ReadOnly = True
        Me.colReceiptDateTime1.Visible = False
        '
        'colPayModeID
        '
        Me.colPayModeID.DataPropertyName = "PayModeID"
        Me.colPayModeID.HeaderText = "PayModeID"
        Me.colPayModeID.Name = "colPayModeID"
        Me.colPayModeID.ReadOnly = True
        Me.colPayModeID.Visible = False
        '
        'colReceiptNumber1
        '
        Me.colReceiptNumber1.DataPropertyName = "ReceiptNumber"
        Me.colReceiptNumber1.HeaderText = "ReceiptNumber"
        Me.colReceiptNumber1.Name = "colReceiptNumber1"
        Me.colReceiptNumber1.ReadOnly = True
        Me.colReceiptNumber1.Visible = False
        '
        'colApplicableQuantity
        '
        Me.colApplicableQuantity.DataPropertyName = "ApplicableQuantity"
        Me.colApplicableQuantity.HeaderText = "ApplicableQuantity"
        Me.colApplicableQuantity.Name = "colApplicableQuantity"
        Me.colApplicableQuantity.ReadOnly = True
        Me.colApplicableQuantity.Visible = False
        '
        'colUnitPrice
        '
        Me.colUnitPrice.DataPropertyName = "UnitPrice"
        Me.colUnitPrice.HeaderText = "UnitPrice"
        Me.colUnitPrice.Name = "colUnitPrice"
        Me.colUnitPrice.ReadOnly = True
        Me.colUnitPrice.Visible = False
        '
        'colAuthenticationSignature
        '
        Me.colAuthenticationSignature.DataPropertyName = "AuthenticationSignature"
        Me.colAuthenticationSignature.HeaderText = "AuthenticationSignature"
        Me.colAuthenticationSignature.Name = "colAuthenticationSignature"
        Me.colAuthenticationSignature.ReadOnly = True
        Me.colAuthenticationSignature.Visible = False
        '
        'colIsDeleted
        '
        Me.colIsDeleted.DataPropertyName = "IsDeleted"
        Me.colIsDeleted.HeaderText = "IsDeleted"
        Me.colIsDeleted.Name = "colIsDeleted"
        Me.colIsDeleted.ReadOnly = True
        Me.colIsDeleted.Visible = False
        '
        'colReceiptTitle
        '
        Me.colReceiptTitle.DataPropertyName = "ReceiptTitle"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.colReceiptTitle.DefaultCellStyle = DataGridViewCellStyle6
        Me.colReceiptTitle.HeaderText = "ReceiptTitle"
        Me.colReceiptTitle.Name = "colReceiptTitle"
        Me.colReceiptTitle.ReadOnly = True
        Me.colReceiptTitle.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colReceiptTitle.Width = 258
        '
        'colItemAmount1
        '
        Me.colItemAmount1.DataPropertyName = "ItemAmount"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "##,##,##,##0.00"
        Me.colItemAmount1.DefaultCellStyle = DataGridViewCellStyle7
        Me.colItemAmount1.HeaderText = "ItemAmount"
        Me.colItemAmount1.Name = "colItemAmount1"
        Me.colItemAmount1.ReadOnly = True
        Me.colItemAmount1.Width = 110
        '
        'colNarration
        '
        Me.colNarration.DataPropertyName = "Narration"
        Me.colNarration.HeaderText = "Narration"
        Me.colNarration.Name = "colNarration"
        Me.colNarration.ReadOnly = True
        Me.colNarration.Width = 268
        '
        'cmsReceipt
        '
        Me.cmsReceipt.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmRemove})
        Me.cmsReceipt.Name = "ContextMenuStrip1"
        Me.cmsReceipt.Size = New System.Drawing.Size(118, 26)
        '
        'tsmRemove
        '
        Me.tsmRemove.Name = "tsmRemove"
        Me.tsmRemove.Size = New System.Drawing.Size(117, 22)
        Me.tsmRemove.Text = "Remove"
        '
        'lblRecieptNumberCaption
        '
        Me.lblRecieptNumberCaption.BackColor = System.Drawing.Color.Maroon
        Me.lblRecieptNumberCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRecieptNumberCaption.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRecieptNumberCaption.ForeColor = System.Drawing.Color.White
        Me.lblRecieptNumberCaption.Location = New System.Drawing.Point(679, 86)
        Me.lblRecieptNumberCaption.Name = "lblRecieptNumberCaption"
        Me.lblRecieptNumberCaption.Size = New System.Drawing.Size(79, 24)
        Me.lblRecieptNumberCaption.TabIndex = 14
        Me.lblRecieptNumberCaption.Tag = ""
        Me.lblRecieptNumberCaption.Text = "Receipt No."
        Me.lblRecieptNumberCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgvReciepts
        '
        Me.dgvReciepts.AllowUserToAddRows = False
        Me.dgvReciepts.AllowUserToDeleteRows = False
        Me.dgvReciepts.AllowUserToResizeColumns = False
        Me.dgvReciepts.AllowUserToResizeRows = False
        Me.dgvReciepts.BackgroundColor = System.Drawing.SystemColors.ActiveCaption
        Me.dgvReciepts.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvReciepts.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgvReciepts.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgvReciepts.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvReciepts.ColumnHeadersVisible = False
        Me.dgvReciepts.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colReceiptNumber, Me.colReceiptDateTime, Me.colTotalUnitAmount, Me.colBatchAutoID})
        Me.dgvReciepts.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgvReciepts.EnableHeadersVisualStyles = False
        Me.dgvReciepts.Location = New System.Drawing.Point(679, 111)
        Me.dgvReciepts.MultiSelect = False
        Me.dgvReciepts.Name = "dgvReciepts"
        Me.dgvReciepts.ReadOnly = True
        Me.dgvReciepts.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgvReciepts.RowHeadersVisible = False
        Me.dgvReciepts.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvReciepts.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvReciepts.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvReciepts.Size = New System.Drawing.Size(290, 417)
        Me.dgvReciepts.TabIndex = 17
        Me.dgvReciepts.TabStop = False
        '
        'colReceiptNumber
        '
        Me.colReceiptNumber.DataPropertyName = "ReceiptNumber"
        Me.colReceiptNumber.HeaderText = "ReceiptNumber"
        Me.colReceiptNumber.Name = "colReceiptNumber"
        Me.colReceiptNumber.ReadOnly = True
        Me.colReceiptNumber.Width = 79
        '
        'colReceiptDateTime
        '
        Me.colReceiptDateTime.DataPropertyName = "ReceiptDateTime"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.Format = "dd MMM yyyy"
        Me.colReceiptDateTime.DefaultCellStyle = DataGridViewCellStyle1
        Me.colReceiptDateTime.HeaderText = "ReceiptDateTime"
        Me.colReceiptDateTime.Name = "colReceiptDateTime"
        Me.colReceiptDateTime.ReadOnly = True
        Me.colReceiptDateTime.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colReceiptDateTime.Width = 120
        '
        'colTotalUnitAmount
        '
        Me.colTotalUnitAmount.DataPropertyName = "ItemAmount"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "##,##,##,##0.00"
        Me.colTotalUnitAmount.DefaultCellStyle = DataGridViewCellStyle2
        Me.colTotalUnitAmount.HeaderText = "ItemAmount"
        Me.colTotalUnitAmount.Name = "colTotalUnitAmount"
        Me.colTotalUnitAmount.ReadOnly = True
        Me.colTotalUnitAmount.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colTotalUnitAmount.Width = 91
        '
        'colBatchAutoID
        '
        Me.colBatchAutoID.DataPropertyName = "BatchAutoID"
        Me.colBatchAutoID.HeaderText = "colBatchAutoID"
        Me.colBatchAutoID.Name = "colBatchAutoID"
        Me.colBatchAutoID.ReadOnly = True
        Me.colBatchAutoID.Visible = False
        '
        'lblRecieptDateCaption
        '
        Me.lblRecieptDateCaption.BackColor = System.Drawing.Color.Maroon
        Me.lblRecieptDateCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRecieptDateCaption.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRecieptDateCaption.ForeColor = System.Drawing.Color.White
        Me.lblRecieptDateCaption.Location = New System.Drawing.Point(759, 86)
        Me.lblRecieptDateCaption.Name = "lblRecieptDateCaption"
        Me.lblRecieptDateCaption.Size = New System.Drawing.Size(119, 24)
        Me.lblRecieptDateCaption.TabIndex = 15
        Me.lblRecieptDateCaption.Tag = ""
        Me.lblRecieptDateCaption.Text = "Date"
        Me.lblRecieptDateCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblItemAmount
        '
        Me.lblItemAmount.BackColor = System.Drawing.Color.Maroon
        Me.lblItemAmount.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblItemAmount.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItemAmount.ForeColor = System.Drawing.Color.White
        Me.lblItemAmount.Location = New System.Drawing.Point(276, 248)
        Me.lblItemAmount.Name = "lblItemAmount"
        Me.lblItemAmount.Size = New System.Drawing.Size(109, 24)
        Me.lblItemAmount.TabIndex = 6
        Me.lblItemAmount.Tag = ""
        Me.lblItemAmount.Text = "&Amount"
        Me.lblItemAmount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRecieptAmountCaption
        '
        Me.lblRecieptAmountCaption.BackColor = System.Drawing.Color.Maroon
        Me.lblRecieptAmountCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRecieptAmountCaption.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRecieptAmountCaption.ForeColor = System.Drawing.Color.White
        Me.lblRecieptAmountCaption.Location = New System.Drawing.Point(879, 86)
        Me.lblRecieptAmountCaption.Name = "lblRecieptAmountCaption"
        Me.lblRecieptAmountCaption.Size = New System.Drawing.Size(90, 24)
        Me.lblRecieptAmountCaption.TabIndex = 16
        Me.lblRecieptAmountCaption.Tag = ""
        Me.lblRecieptAmountCaption.Text = "Total"
        Me.lblRecieptAmountCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbHead
        '
        Me.cmbHead.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHead.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbHead.FormattingEnabled = True
        Me.cmbHead.Location = New System.Drawing.Point(17, 502)
        Me.cmbHead.Name = "cmbHead"
        Me.cmbHead.Size = New System.Drawing.Size(258, 28)
        Me.cmbHead.TabIndex = 5
        '
        'txtNarration
        '
        Me.txtNarration.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNarration.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNarration.Location = New System.Drawing.Point(387, 502)
        Me.txtNarration.Name = "txtNarration"
        Me.txtNarration.Size = New System.Drawing.Size(241, 26)
        Me.txtNarration.TabIndex = 9
        '
        'txtItemAmount
        '
        Me.txtItemAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtItemAmount.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtItemAmount.Location = New System.Drawing.Point(278, 502)
        Me.txtItemAmount.Name = "txtItemAmount"
        Me.txtItemAmount.Size = New System.Drawing.Size(107, 26)
        Me.txtItemAmount.TabIndex = 7
        Me.txtItemAmount.Text = "0.00"
        Me.txtItemAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pnlMain
        '
        Me.pnlMain.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlMain.Controls.Add(Me.lblSearch)
        Me.pnlMain.Controls.Add(Me.txtSearch)
        Me.pnlMain.Controls.Add(Me.gbDetails)
        Me.pnlMain.Controls.Add(Me.lblNarrationCaption)
        Me.pnlMain.Controls.Add(Me.cmdSaveDetails)
        Me.pnlMain.Controls.Add(Me.txtItemAmount)
        Me.pnlMain.Controls.Add(Me.txtNarration)
        Me.pnlMain.Controls.Add(Me.cmbHead)
        Me.pnlMain.Controls.Add(Me.lblRecieptNumber)
        Me.pnlMain.Controls.Add(Me.lblDate)
        Me.pnlMain.Controls.Add(Me.lblRecieptAmountCaption)
        Me.pnlMain.Controls.Add(Me.lblItemAmount)
        Me.pnlMain.Controls.Add(Me.lblRecieptDateCaption)
        Me.pnlMain.Controls.Add(Me.dgvReciepts)
        Me.pnlMain.Controls.Add(Me.lblReciept)
        Me.pnlMain.Controls.Add(Me.lblRecieptNumberCaption)
        Me.pnlMain.Controls.Add(Me.dgvRecieptContents)
        Me.pnlMain.Controls.Add(Me.lblRecieptHeadTitleCaption)
        Me.pnlMain.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlMain.Location = New System.Drawing.Point(19, 80)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(986, 549)
        Me.pnlMain.TabIndex = 1
        '
        'txtSearch
        '
        Me.txtSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSearch.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch.Location = New System.Drawing.Point(759, 57)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(182, 26)
        Me.txtSearch.TabIndex = 12
        Me.txtSearch.TabStop = False
        '
        'gbDetails
        '
        Me.gbDetails.Controls.Add(Me.txtSearchReference)
        Me.gbDetails.Controls.Add(Me.lblSumofAmount)
        Me.gbDetails.Controls.Add(Me.lblReferenceName)
        Me.gbDetails.Controls.Add(Me.cmbPaymentMode)
        Me.gbDetails.Controls.Add(Me.lblRecievedFrom)
        Me.gbDetails.Controls.Add(Me.lblTotalAmount)
        Me.gbDetails.Controls.Add(Me.lblClosingBalanceAmount)
        Me.gbDetails.Location = New System.Drawing.Point(17, 77)
        Me.gbDetails.Name = "gbDetails"
        Me.gbDetails.Size = New System.Drawing.Size(636, 144)
        Me.gbDetails.TabIndex = 3
        Me.gbDetails.TabStop = False
        '
        'lblSumofAmount
        '
        Me.lblSumofAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblSumofAmount.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSumofAmount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSumofAmount.ForeColor = System.Drawing.Color.Black
        Me.lblSumofAmount.Location = New System.Drawing.Point(464, 33)
        Me.lblSumofAmount.Name = "lblSumofAmount"
        Me.lblSumofAmount.Size = New System.Drawing.Size(164, 24)
        Me.lblSumofAmount.TabIndex = 4
        Me.lblSumofAmount.Tag = ""
        Me.lblSumofAmount.Text = "Sum of Amount"
        Me.lblSumofAmount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbPaymentMode
        '
        Me.cmbPaymentMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPaymentMode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbPaymentMode.FormattingEnabled = True
        Me.cmbPaymentMode.Location = New System.Drawing.Point(464, 98)
        Me.cmbPaymentMode.Name = "cmbPaymentMode"
        Me.cmbPaymentMode.Size = New System.Drawing.Size(164, 28)
        Me.cmbPaymentMode.TabIndex = 6
        '
        'lblRecievedFrom
        '
        Me.lblRecievedFrom.BackColor = System.Drawing.Color.Transparent
        Me.lblRecievedFrom.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRecievedFrom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRecievedFrom.ForeColor = System.Drawing.Color.Black
        Me.lblRecievedFrom.Location = New System.Drawing.Point(15, 33)
        Me.lblRecievedFrom.Name = "lblRecievedFrom"
        Me.lblRecievedFrom.Size = New System.Drawing.Size(156, 24)
        Me.lblRecievedFrom.TabIndex = 0
        Me.lblRecievedFrom.Tag = ""
        Me.lblRecievedFrom.Text = "Received From"
        Me.lblRecievedFrom.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTotalAmount
        '
        Me.lblTotalAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblTotalAmount.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTotalAmount.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalAmount.ForeColor = System.Drawing.Color.Maroon
        Me.lblTotalAmount.Location = New System.Drawing.Point(464, 59)
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Size = New System.Drawing.Size(164, 28)
        Me.lblTotalAmount.TabIndex = 5
        Me.lblTotalAmount.Tag = ""
        Me.lblTotalAmount.Text = "..."
        Me.lblTotalAmount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNarrationCaption
        '
        Me.lblNarrationCaption.BackColor = System.Drawing.Color.Maroon
        Me.lblNarrationCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNarrationCaption.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNarrationCaption.ForeColor = System.Drawing.Color.White
        Me.lblNarrationCaption.Location = New System.Drawing.Point(386, 248)
        Me.lblNarrationCaption.Name = "lblNarrationCaption"
        Me.lblNarrationCaption.Size = New System.Drawing.Size(267, 24)
        Me.lblNarrationCaption.TabIndex = 8
        Me.lblNarrationCaption.Tag = ""
        Me.lblNarrationCaption.Text = "&Narration"
        Me.lblNarrationCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRecieptNumber
        '
        Me.lblRecieptNumber.BackColor = System.Drawing.Color.Transparent
        Me.lblRecieptNumber.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRecieptNumber.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRecieptNumber.ForeColor = System.Drawing.Color.Black
        Me.lblRecieptNumber.Location = New System.Drawing.Point(31, 42)
        Me.lblRecieptNumber.Name = "lblRecieptNumber"
        Me.lblRecieptNumber.Size = New System.Drawing.Size(106, 24)
        Me.lblRecieptNumber.TabIndex = 1
        Me.lblRecieptNumber.Tag = ""
        Me.lblRecieptNumber.Text = "New"
        Me.lblRecieptNumber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblReciept
        '
        Me.lblReciept.BackColor = System.Drawing.Color.Transparent
        Me.lblReciept.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblReciept.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReciept.ForeColor = System.Drawing.Color.Black
        Me.lblReciept.Location = New System.Drawing.Point(32, 16)
        Me.lblReciept.Name = "lblReciept"
        Me.lblReciept.Size = New System.Drawing.Size(129, 24)
        Me.lblReciept.TabIndex = 0
        Me.lblReciept.Tag = ""
        Me.lblReciept.Text = "Receipt Number"
        Me.lblReciept.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.lblTitle.Text = "Manage Receipts"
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
        'ManageReceipts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1018, 740)
        Me.Controls.Add(Me.pnlTop)
        Me.Controls.Add(Me.pnlFooter)
        Me.Controls.Add(Me.pnlMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "ManageReceipts"
        Me.Text = "Manage Receipts"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlFooter.ResumeLayout(False)
        CType(Me.dgvRecieptContents, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsReceipt.ResumeLayout(False)
        CType(Me.dgvReciepts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMain.PerformLayout()
        Me.gbDetails.ResumeLayout(False)
        Me.gbDetails.PerformLayout()
        Me.pnlTop.ResumeLayout(False)
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ttReceipt As System.Windows.Forms.ToolTip
    Friend WithEvents lblNew As System.Windows.Forms.Label
    Friend WithEvents lblExit As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents pnlFooter As System.Windows.Forms.Panel
    Friend WithEvents lblRecieptHeadTitleCaption As System.Windows.Forms.Label
    Friend WithEvents dgvRecieptContents As System.Windows.Forms.DataGridView
    Friend WithEvents lblRecieptNumberCaption As System.Windows.Forms.Label
    Friend WithEvents dgvReciepts As System.Windows.Forms.DataGridView
    Friend WithEvents lblRecieptDateCaption As System.Windows.Forms.Label
    Friend WithEvents lblItemAmount As System.Windows.Forms.Label
    Friend WithEvents lblRecieptAmountCaption As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents lblClosingBalanceAmount As System.Windows.Forms.Label
    Friend WithEvents cmbHead As System.Windows.Forms.ComboBox
    Friend WithEvents txtNarration As System.Windows.Forms.TextBox
    Friend WithEvents txtItemAmount As System.Windows.Forms.TextBox
    Friend WithEvents cmdSaveDetails As System.Windows.Forms.Button
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents lblRecieptNumber As System.Windows.Forms.Label
    Friend WithEvents lblReciept As System.Windows.Forms.Label
    Friend WithEvents lblAccounts As System.Windows.Forms.Label
    Friend WithEvents cmsReceipt As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents lblNote As System.Windows.Forms.Label
    Friend WithEvents lblUpdate As System.Windows.Forms.Label
    Friend WithEvents tsmRemove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblTotalAmount As System.Windows.Forms.Label
    Friend WithEvents lblRemove As System.Windows.Forms.Label
    Friend WithEvents cmbPaymentMode As System.Windows.Forms.ComboBox
    Friend WithEvents lblNarrationCaption As System.Windows.Forms.Label
    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents lblExploreReport As System.Windows.Forms.Label
    Friend WithEvents txtSearchReference As System.Windows.Forms.TextBox
    Friend WithEvents lblPrint As System.Windows.Forms.Label
    Friend WithEvents gbDetails As System.Windows.Forms.GroupBox
    Friend WithEvents lblSumofAmount As System.Windows.Forms.Label
    Friend WithEvents lblReferenceName As System.Windows.Forms.Label
    Friend WithEvents lblRecievedFrom As System.Windows.Forms.Label
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents lblSearch As System.Windows.Forms.Label
    Friend WithEvents colReceiptNumber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colReceiptDateTime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTotalUnitAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBatchAutoID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colReceiptAutoID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBatchAutoID1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSerialNumber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colReferenceAutoID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colReceiptHeadID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colReceiptDateTime1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPayModeID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colReceiptNumber1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colApplicableQuantity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUnitPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAuthenticationSignature As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colIsDeleted As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colReceiptTitle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colItemAmount1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNarration As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
