<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ManageMembership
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
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ManageMembership))
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.pnlMembership = New System.Windows.Forms.Panel()
        Me.lblMembershipAmount = New System.Windows.Forms.Label()
        Me.lblSCAmount = New System.Windows.Forms.Label()
        Me.lblSTAmount = New System.Windows.Forms.Label()
        Me.lblVATAmount = New System.Windows.Forms.Label()
        Me.lblUnitPrice = New System.Windows.Forms.Label()
        Me.lblSTAmountCaption = New System.Windows.Forms.Label()
        Me.lblPackageAmountCaption = New System.Windows.Forms.Label()
        Me.cmdUpdate = New System.Windows.Forms.Button()
        Me.lblExpiryDate = New System.Windows.Forms.Label()
        Me.lblStartDate = New System.Windows.Forms.Label()
        Me.lblShowDetails = New System.Windows.Forms.Label()
        Me.lblAssociatesName = New System.Windows.Forms.Label()
        Me.lblPackageSearch = New System.Windows.Forms.Label()
        Me.txtSearchAssociate = New System.Windows.Forms.TextBox()
        Me.txtPackage = New System.Windows.Forms.TextBox()
        Me.lblPointsCaption = New System.Windows.Forms.Label()
        Me.lblMembershipAmountCaption = New System.Windows.Forms.Label()
        Me.lblSCAmountCaption = New System.Windows.Forms.Label()
        Me.lblVATAmountCaption = New System.Windows.Forms.Label()
        Me.lblStartDateCaption = New System.Windows.Forms.Label()
        Me.lblExpiryDateCaption = New System.Windows.Forms.Label()
        Me.dgvMembership = New System.Windows.Forms.DataGridView()
        Me.colPackageAutoID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSerialNumber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPackageTitle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colStartDateTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colExpiryDateTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPackageUnitPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colVATAmount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colServiceTaxAmount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colServiceChargeAmount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMembershipAmount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPointsEarned = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMembershipAutoID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMembershipStatusID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colExpireDays = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmsMembership = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmRemove = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblPackageTitleCaption = New System.Windows.Forms.Label()
        Me.pnlFooter = New System.Windows.Forms.Panel()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.lblPackages = New System.Windows.Forms.Label()
        Me.lblRemoveMembership = New System.Windows.Forms.Label()
        Me.lblReciept = New System.Windows.Forms.Label()
        Me.lblAccounts = New System.Windows.Forms.Label()
        Me.lblExportToExcel = New System.Windows.Forms.Label()
        Me.lblExit = New System.Windows.Forms.Label()
        Me.pnlSearch = New System.Windows.Forms.Panel()
        Me.lblResultFound = New System.Windows.Forms.Label()
        Me.lblMemberSearch = New System.Windows.Forms.Label()
        Me.txtSearchMember = New System.Windows.Forms.TextBox()
        Me.ttMember = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlTop = New System.Windows.Forms.Panel()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.pnlMembership.SuspendLayout()
        CType(Me.dgvMembership, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsMembership.SuspendLayout()
        Me.pnlFooter.SuspendLayout()
        Me.pnlSearch.SuspendLayout()
        Me.pnlTop.SuspendLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.Black
        Me.lblTitle.Location = New System.Drawing.Point(12, 29)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(576, 23)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Manage Membership"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlMembership
        '
        Me.pnlMembership.Controls.Add(Me.lblMembershipAmount)
        Me.pnlMembership.Controls.Add(Me.lblSCAmount)
        Me.pnlMembership.Controls.Add(Me.lblSTAmount)
        Me.pnlMembership.Controls.Add(Me.lblVATAmount)
        Me.pnlMembership.Controls.Add(Me.lblUnitPrice)
        Me.pnlMembership.Controls.Add(Me.lblSTAmountCaption)
        Me.pnlMembership.Controls.Add(Me.lblPackageAmountCaption)
        Me.pnlMembership.Controls.Add(Me.cmdUpdate)
        Me.pnlMembership.Controls.Add(Me.lblExpiryDate)
        Me.pnlMembership.Controls.Add(Me.lblStartDate)
        Me.pnlMembership.Controls.Add(Me.lblShowDetails)
        Me.pnlMembership.Controls.Add(Me.lblAssociatesName)
        Me.pnlMembership.Controls.Add(Me.lblPackageSearch)
        Me.pnlMembership.Controls.Add(Me.txtSearchAssociate)
        Me.pnlMembership.Controls.Add(Me.txtPackage)
        Me.pnlMembership.Controls.Add(Me.lblPointsCaption)
        Me.pnlMembership.Controls.Add(Me.lblMembershipAmountCaption)
        Me.pnlMembership.Controls.Add(Me.lblSCAmountCaption)
        Me.pnlMembership.Controls.Add(Me.lblVATAmountCaption)
        Me.pnlMembership.Controls.Add(Me.lblStartDateCaption)
        Me.pnlMembership.Controls.Add(Me.lblExpiryDateCaption)
        Me.pnlMembership.Controls.Add(Me.dgvMembership)
        Me.pnlMembership.Controls.Add(Me.lblPackageTitleCaption)
        Me.pnlMembership.Location = New System.Drawing.Point(16, 137)
        Me.pnlMembership.Name = "pnlMembership"
        Me.pnlMembership.Size = New System.Drawing.Size(986, 496)
        Me.pnlMembership.TabIndex = 2
        '
        'lblMembershipAmount
        '
        Me.lblMembershipAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblMembershipAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMembershipAmount.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMembershipAmount.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMembershipAmount.Location = New System.Drawing.Point(821, 435)
        Me.lblMembershipAmount.Name = "lblMembershipAmount"
        Me.lblMembershipAmount.Size = New System.Drawing.Size(131, 25)
        Me.lblMembershipAmount.TabIndex = 9
        Me.lblMembershipAmount.Text = "0.00"
        Me.lblMembershipAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSCAmount
        '
        Me.lblSCAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblSCAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSCAmount.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSCAmount.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSCAmount.Location = New System.Drawing.Point(732, 435)
        Me.lblSCAmount.Name = "lblSCAmount"
        Me.lblSCAmount.Size = New System.Drawing.Size(88, 25)
        Me.lblSCAmount.TabIndex = 8
        Me.lblSCAmount.Text = "0.00"
        Me.lblSCAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSTAmount
        '
        Me.lblSTAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblSTAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSTAmount.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSTAmount.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTAmount.Location = New System.Drawing.Point(643, 435)
        Me.lblSTAmount.Name = "lblSTAmount"
        Me.lblSTAmount.Size = New System.Drawing.Size(88, 25)
        Me.lblSTAmount.TabIndex = 7
        Me.lblSTAmount.Text = "0.00"
        Me.lblSTAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVATAmount
        '
        Me.lblVATAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblVATAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVATAmount.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVATAmount.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVATAmount.Location = New System.Drawing.Point(554, 435)
        Me.lblVATAmount.Name = "lblVATAmount"
        Me.lblVATAmount.Size = New System.Drawing.Size(88, 25)
        Me.lblVATAmount.TabIndex = 6
        Me.lblVATAmount.Text = "0.00"
        Me.lblVATAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUnitPrice
        '
        Me.lblUnitPrice.BackColor = System.Drawing.Color.Transparent
        Me.lblUnitPrice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUnitPrice.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblUnitPrice.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnitPrice.Location = New System.Drawing.Point(465, 435)
        Me.lblUnitPrice.Name = "lblUnitPrice"
        Me.lblUnitPrice.Size = New System.Drawing.Size(88, 25)
        Me.lblUnitPrice.TabIndex = 5
        Me.lblUnitPrice.Text = "0.00"
        Me.lblUnitPrice.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ttMember.SetToolTip(Me.lblUnitPrice, "Edit Amount [Ctrl + E]")
        '
        'lblSTAmountCaption
        '
        Me.lblSTAmountCaption.BackColor = System.Drawing.Color.Maroon
        Me.lblSTAmountCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSTAmountCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTAmountCaption.ForeColor = System.Drawing.Color.White
        Me.lblSTAmountCaption.Location = New System.Drawing.Point(643, 8)
        Me.lblSTAmountCaption.Name = "lblSTAmountCaption"
        Me.lblSTAmountCaption.Size = New System.Drawing.Size(88, 24)
        Me.lblSTAmountCaption.TabIndex = 14
        Me.lblSTAmountCaption.Tag = ""
        Me.lblSTAmountCaption.Text = "S.T."
        Me.lblSTAmountCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPackageAmountCaption
        '
        Me.lblPackageAmountCaption.BackColor = System.Drawing.Color.Maroon
        Me.lblPackageAmountCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPackageAmountCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPackageAmountCaption.ForeColor = System.Drawing.Color.White
        Me.lblPackageAmountCaption.Location = New System.Drawing.Point(465, 8)
        Me.lblPackageAmountCaption.Name = "lblPackageAmountCaption"
        Me.lblPackageAmountCaption.Size = New System.Drawing.Size(88, 24)
        Me.lblPackageAmountCaption.TabIndex = 14
        Me.lblPackageAmountCaption.Tag = ""
        Me.lblPackageAmountCaption.Text = "Amount"
        Me.lblPackageAmountCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdUpdate
        '
        Me.cmdUpdate.BackColor = System.Drawing.Color.White
        Me.cmdUpdate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdUpdate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdate.Image = My.Resources.Resources.WZSAVE
        Me.cmdUpdate.Location = New System.Drawing.Point(953, 435)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(23, 25)
        Me.cmdUpdate.TabIndex = 12
        Me.ttMember.SetToolTip(Me.cmdUpdate, "Update [Ctrl + S]")
        Me.cmdUpdate.UseVisualStyleBackColor = False
        '
        'lblExpiryDate
        '
        Me.lblExpiryDate.BackColor = System.Drawing.Color.White
        Me.lblExpiryDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblExpiryDate.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExpiryDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblExpiryDate.Location = New System.Drawing.Point(351, 435)
        Me.lblExpiryDate.Name = "lblExpiryDate"
        Me.lblExpiryDate.Size = New System.Drawing.Size(113, 25)
        Me.lblExpiryDate.TabIndex = 4
        Me.lblExpiryDate.Text = "..."
        Me.lblExpiryDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttMember.SetToolTip(Me.lblExpiryDate, "Expiry Date")
        '
        'lblStartDate
        '
        Me.lblStartDate.BackColor = System.Drawing.Color.White
        Me.lblStartDate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblStartDate.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStartDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStartDate.Location = New System.Drawing.Point(237, 435)
        Me.lblStartDate.Name = "lblStartDate"
        Me.lblStartDate.Size = New System.Drawing.Size(113, 25)
        Me.lblStartDate.TabIndex = 3
        Me.lblStartDate.Text = "..."
        Me.lblStartDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttMember.SetToolTip(Me.lblStartDate, "Modify Date [Ctrl + 1]")
        '
        'lblShowDetails
        '
        Me.lblShowDetails.BackColor = System.Drawing.Color.Transparent
        Me.lblShowDetails.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblShowDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShowDetails.Location = New System.Drawing.Point(56, 460)
        Me.lblShowDetails.Name = "lblShowDetails"
        Me.lblShowDetails.Size = New System.Drawing.Size(180, 25)
        Me.lblShowDetails.TabIndex = 2
        Me.lblShowDetails.Text = "Show Package Details >>"
        Me.lblShowDetails.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ttMember.SetToolTip(Me.lblShowDetails, "Show Package Details [Ctrl + F6]")
        '
        'lblAssociatesName
        '
        Me.lblAssociatesName.BackColor = System.Drawing.Color.Transparent
        Me.lblAssociatesName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAssociatesName.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblAssociatesName.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAssociatesName.Location = New System.Drawing.Point(732, 463)
        Me.lblAssociatesName.Name = "lblAssociatesName"
        Me.lblAssociatesName.Size = New System.Drawing.Size(220, 25)
        Me.lblAssociatesName.TabIndex = 11
        Me.lblAssociatesName.Text = "Select Associates Name [F7]"
        Me.lblAssociatesName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ttMember.SetToolTip(Me.lblAssociatesName, "Select Associates Name [F7]")
        '
        'lblPackageSearch
        '
        Me.lblPackageSearch.BackColor = System.Drawing.Color.Transparent
        Me.lblPackageSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPackageSearch.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblPackageSearch.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPackageSearch.Location = New System.Drawing.Point(56, 435)
        Me.lblPackageSearch.Name = "lblPackageSearch"
        Me.lblPackageSearch.Size = New System.Drawing.Size(180, 25)
        Me.lblPackageSearch.TabIndex = 1
        Me.lblPackageSearch.Text = "Select Package [F6]"
        Me.lblPackageSearch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ttMember.SetToolTip(Me.lblPackageSearch, "Select Package [F6]")
        '
        'txtSearchAssociate
        '
        Me.txtSearchAssociate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSearchAssociate.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearchAssociate.Location = New System.Drawing.Point(689, 463)
        Me.txtSearchAssociate.MaxLength = 50
        Me.txtSearchAssociate.Name = "txtSearchAssociate"
        Me.txtSearchAssociate.Size = New System.Drawing.Size(42, 25)
        Me.txtSearchAssociate.TabIndex = 10
        '
        'txtPackage
        '
        Me.txtPackage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPackage.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPackage.Location = New System.Drawing.Point(13, 435)
        Me.txtPackage.MaxLength = 50
        Me.txtPackage.Name = "txtPackage"
        Me.txtPackage.Size = New System.Drawing.Size(42, 25)
        Me.txtPackage.TabIndex = 0
        '
        'lblPointsCaption
        '
        Me.lblPointsCaption.BackColor = System.Drawing.Color.Maroon
        Me.lblPointsCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPointsCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPointsCaption.ForeColor = System.Drawing.Color.White
        Me.lblPointsCaption.Location = New System.Drawing.Point(922, 8)
        Me.lblPointsCaption.Name = "lblPointsCaption"
        Me.lblPointsCaption.Size = New System.Drawing.Size(53, 24)
        Me.lblPointsCaption.TabIndex = 4
        Me.lblPointsCaption.Tag = ""
        Me.lblPointsCaption.Text = "Points"
        Me.lblPointsCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMembershipAmountCaption
        '
        Me.lblMembershipAmountCaption.BackColor = System.Drawing.Color.Maroon
        Me.lblMembershipAmountCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMembershipAmountCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMembershipAmountCaption.ForeColor = System.Drawing.Color.White
        Me.lblMembershipAmountCaption.Location = New System.Drawing.Point(821, 8)
        Me.lblMembershipAmountCaption.Name = "lblMembershipAmountCaption"
        Me.lblMembershipAmountCaption.Size = New System.Drawing.Size(100, 24)
        Me.lblMembershipAmountCaption.TabIndex = 3
        Me.lblMembershipAmountCaption.Tag = ""
        Me.lblMembershipAmountCaption.Text = "Net Amount"
        Me.lblMembershipAmountCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSCAmountCaption
        '
        Me.lblSCAmountCaption.BackColor = System.Drawing.Color.Maroon
        Me.lblSCAmountCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSCAmountCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSCAmountCaption.ForeColor = System.Drawing.Color.White
        Me.lblSCAmountCaption.Location = New System.Drawing.Point(732, 8)
        Me.lblSCAmountCaption.Name = "lblSCAmountCaption"
        Me.lblSCAmountCaption.Size = New System.Drawing.Size(88, 24)
        Me.lblSCAmountCaption.TabIndex = 3
        Me.lblSCAmountCaption.Tag = ""
        Me.lblSCAmountCaption.Text = "S.C."
        Me.lblSCAmountCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblVATAmountCaption
        '
        Me.lblVATAmountCaption.BackColor = System.Drawing.Color.Maroon
        Me.lblVATAmountCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVATAmountCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVATAmountCaption.ForeColor = System.Drawing.Color.White
        Me.lblVATAmountCaption.Location = New System.Drawing.Point(554, 8)
        Me.lblVATAmountCaption.Name = "lblVATAmountCaption"
        Me.lblVATAmountCaption.Size = New System.Drawing.Size(88, 24)
        Me.lblVATAmountCaption.TabIndex = 3
        Me.lblVATAmountCaption.Tag = ""
        Me.lblVATAmountCaption.Text = "VAT"
        Me.lblVATAmountCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblStartDateCaption
        '
        Me.lblStartDateCaption.BackColor = System.Drawing.Color.Maroon
        Me.lblStartDateCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStartDateCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStartDateCaption.ForeColor = System.Drawing.Color.White
        Me.lblStartDateCaption.Location = New System.Drawing.Point(237, 8)
        Me.lblStartDateCaption.Name = "lblStartDateCaption"
        Me.lblStartDateCaption.Size = New System.Drawing.Size(113, 24)
        Me.lblStartDateCaption.TabIndex = 1
        Me.lblStartDateCaption.Tag = ""
        Me.lblStartDateCaption.Text = "Start Date"
        Me.lblStartDateCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblExpiryDateCaption
        '
        Me.lblExpiryDateCaption.BackColor = System.Drawing.Color.Maroon
        Me.lblExpiryDateCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblExpiryDateCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExpiryDateCaption.ForeColor = System.Drawing.Color.White
        Me.lblExpiryDateCaption.Location = New System.Drawing.Point(351, 8)
        Me.lblExpiryDateCaption.Name = "lblExpiryDateCaption"
        Me.lblExpiryDateCaption.Size = New System.Drawing.Size(113, 24)
        Me.lblExpiryDateCaption.TabIndex = 2
        Me.lblExpiryDateCaption.Tag = ""
        Me.lblExpiryDateCaption.Text = "Expiry Date"
        Me.lblExpiryDateCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgvMembership
        '
        Me.dgvMembership.AllowUserToAddRows = False
        Me.dgvMembership.AllowUserToDeleteRows = False
        Me.dgvMembership.AllowUserToResizeColumns = False
        Me.dgvMembership.AllowUserToResizeRows = False
        Me.dgvMembership.BackgroundColor = System.Drawing.SystemColors.ActiveCaption
        Me.dgvMembership.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvMembership.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgvMembership.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgvMembership.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvMembership.ColumnHeadersVisible = False
        Me.dgvMembership.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colPackageAutoID, Me.colSerialNumber, Me.colPackageTitle, Me.colStartDateTime, Me.colExpiryDateTime, Me.colPackageUnitPrice, Me.colVATAmount, Me.colServiceTaxAmount, Me.colServiceChargeAmount, Me.colMembershipAmount, Me.colPointsEarned, Me.colMembershipAutoID, Me.colMembershipStatusID, Me.colExpireDays})
        Me.dgvMembership.ContextMenuStrip = Me.cmsMembership
        Me.dgvMembership.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvMembership.DefaultCellStyle = DataGridViewCellStyle18
        Me.dgvMembership.EnableHeadersVisualStyles = False
        Me.dgvMembership.Location = New System.Drawing.Point(12, 33)
        Me.dgvMembership.MultiSelect = False
        Me.dgvMembership.Name = "dgvMembership"
        Me.dgvMembership.ReadOnly = True
        Me.dgvMembership.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgvMembership.RowHeadersVisible = False
        Me.dgvMembership.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvMembership.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvMembership.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvMembership.Size = New System.Drawing.Size(963, 396)
        Me.dgvMembership.TabIndex = 1
        Me.dgvMembership.TabStop = False
        '
        'colPackageAutoID
        '
        Me.colPackageAutoID.DataPropertyName = "PackageAutoID"
        Me.colPackageAutoID.HeaderText = "PackageAutoID"
        Me.colPackageAutoID.Name = "colPackageAutoID"
        Me.colPackageAutoID.ReadOnly = True
        Me.colPackageAutoID.Visible = False
        '
        'colSerialNumber
        '
        Me.colSerialNumber.DataPropertyName = "SerialNumber"
        Me.colSerialNumber.HeaderText = "SerialNumber"
        Me.colSerialNumber.Name = "colSerialNumber"
        Me.colSerialNumber.ReadOnly = True
        Me.colSerialNumber.Visible = False
        '
        'colPackageTitle
        '
        Me.colPackageTitle.DataPropertyName = "PackageTitle"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.colPackageTitle.DefaultCellStyle = DataGridViewCellStyle19
        Me.colPackageTitle.HeaderText = "PackageTitle"
        Me.colPackageTitle.Name = "colPackageTitle"
        Me.colPackageTitle.ReadOnly = True
        Me.colPackageTitle.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colPackageTitle.Width = 224
        '
        'colStartDateTime
        '
        Me.colStartDateTime.DataPropertyName = "StartDateTime"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.Format = "dd MMM yy"
        Me.colStartDateTime.DefaultCellStyle = DataGridViewCellStyle20
        Me.colStartDateTime.HeaderText = "StartDateTime"
        Me.colStartDateTime.Name = "colStartDateTime"
        Me.colStartDateTime.ReadOnly = True
        Me.colStartDateTime.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colStartDateTime.Width = 114
        '
        'colExpiryDateTime
        '
        Me.colExpiryDateTime.DataPropertyName = "ExpiryDateTime"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle21.Format = "dd MMM yy"
        Me.colExpiryDateTime.DefaultCellStyle = DataGridViewCellStyle21
        Me.colExpiryDateTime.HeaderText = "ExpiryDateTime"
        Me.colExpiryDateTime.Name = "colExpiryDateTime"
        Me.colExpiryDateTime.ReadOnly = True
        Me.colExpiryDateTime.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colExpiryDateTime.Width = 114
        '
        'colPackageUnitPrice
        '
        Me.colPackageUnitPrice.DataPropertyName = "Cost"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle22.Format = "##,##,##,##0"
        DataGridViewCellStyle22.NullValue = Nothing
        Me.colPackageUnitPrice.DefaultCellStyle = DataGridViewCellStyle22
        Me.colPackageUnitPrice.HeaderText = "PackageUnitPrice"
        Me.colPackageUnitPrice.Name = "colPackageUnitPrice"
        Me.colPackageUnitPrice.ReadOnly = True
        Me.colPackageUnitPrice.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colPackageUnitPrice.Width = 89
        '
        'colVATAmount
        '
        Me.colVATAmount.DataPropertyName = "VATAmount"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle23.Format = "##,##,##,##0.00"
        DataGridViewCellStyle23.NullValue = Nothing
        Me.colVATAmount.DefaultCellStyle = DataGridViewCellStyle23
        Me.colVATAmount.HeaderText = "VATAmount"
        Me.colVATAmount.Name = "colVATAmount"
        Me.colVATAmount.ReadOnly = True
        Me.colVATAmount.Width = 89
        '
        'colServiceTaxAmount
        '
        Me.colServiceTaxAmount.DataPropertyName = "ServiceTaxAmount"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle24.Format = "##,##,##,##0.00"
        Me.colServiceTaxAmount.DefaultCellStyle = DataGridViewCellStyle24
        Me.colServiceTaxAmount.HeaderText = "ServiceTaxAmount"
        Me.colServiceTaxAmount.Name = "colServiceTaxAmount"
        Me.colServiceTaxAmount.ReadOnly = True
        Me.colServiceTaxAmount.Width = 89
        '
        'colServiceChargeAmount
        '
        Me.colServiceChargeAmount.DataPropertyName = "ServiceChargeAmount"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle25.Format = "##,##,##,##0.00"
        Me.colServiceChargeAmount.DefaultCellStyle = DataGridViewCellStyle25
        Me.colServiceChargeAmount.HeaderText = "ServiceChargeAmount"
        Me.colServiceChargeAmount.Name = "colServiceChargeAmount"
        Me.colServiceChargeAmount.ReadOnly = True
        Me.colServiceChargeAmount.Width = 89
        '
        'colMembershipAmount
        '
        Me.colMembershipAmount.DataPropertyName = "MembershipAmount"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle26.Format = "##,##,##,##0"
        Me.colMembershipAmount.DefaultCellStyle = DataGridViewCellStyle26
        Me.colMembershipAmount.HeaderText = "MembershipAmount"
        Me.colMembershipAmount.Name = "colMembershipAmount"
        Me.colMembershipAmount.ReadOnly = True
        Me.colMembershipAmount.Width = 101
        '
        'colPointsEarned
        '
        Me.colPointsEarned.DataPropertyName = "Points"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colPointsEarned.DefaultCellStyle = DataGridViewCellStyle1
        Me.colPointsEarned.HeaderText = "PointsEarned"
        Me.colPointsEarned.Name = "colPointsEarned"
        Me.colPointsEarned.ReadOnly = True
        Me.colPointsEarned.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colPointsEarned.Width = 54
        '
        'colMembershipAutoID
        '
        Me.colMembershipAutoID.DataPropertyName = "MembershipAutoID"
        Me.colMembershipAutoID.HeaderText = "MembershipAutoID"
        Me.colMembershipAutoID.Name = "colMembershipAutoID"
        Me.colMembershipAutoID.ReadOnly = True
        Me.colMembershipAutoID.Visible = False
        '
        'colMembershipStatusID
        '
        Me.colMembershipStatusID.DataPropertyName = "MembershipStatusID"
        Me.colMembershipStatusID.HeaderText = "MembershipStatusID"
        Me.colMembershipStatusID.Name = "colMembershipStatusID"
        Me.colMembershipStatusID.ReadOnly = True
        Me.colMembershipStatusID.Visible = False
        '
        'colExpireDays
        '
        Me.colExpireDays.DataPropertyName = "ExpireDays"
        Me.colExpireDays.HeaderText = "ExpireDays"
        Me.colExpireDays.Name = "colExpireDays"
        Me.colExpireDays.ReadOnly = True
        Me.colExpireDays.Visible = False
        '
        'cmsMembership
        '
        Me.cmsMembership.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmRemove})
        Me.cmsMembership.Name = "cmsMembership"
        Me.cmsMembership.Size = New System.Drawing.Size(118, 26)
        '
        'tsmRemove
        '
        Me.tsmRemove.Name = "tsmRemove"
        Me.tsmRemove.Size = New System.Drawing.Size(117, 22)
        Me.tsmRemove.Text = "Remove"
        '
        'lblPackageTitleCaption
        '
        Me.lblPackageTitleCaption.BackColor = System.Drawing.Color.Maroon
        Me.lblPackageTitleCaption.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblPackageTitleCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPackageTitleCaption.ForeColor = System.Drawing.Color.White
        Me.lblPackageTitleCaption.Location = New System.Drawing.Point(12, 8)
        Me.lblPackageTitleCaption.Name = "lblPackageTitleCaption"
        Me.lblPackageTitleCaption.Size = New System.Drawing.Size(224, 24)
        Me.lblPackageTitleCaption.TabIndex = 0
        Me.lblPackageTitleCaption.Tag = ""
        Me.lblPackageTitleCaption.Text = "Package"
        Me.lblPackageTitleCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttMember.SetToolTip(Me.lblPackageTitleCaption, "Add New Package [F8]")
        '
        'pnlFooter
        '
        Me.pnlFooter.BackColor = System.Drawing.Color.Transparent
        Me.pnlFooter.Controls.Add(Me.lblStatus)
        Me.pnlFooter.Controls.Add(Me.lblPackages)
        Me.pnlFooter.Controls.Add(Me.lblRemoveMembership)
        Me.pnlFooter.Controls.Add(Me.lblReciept)
        Me.pnlFooter.Controls.Add(Me.lblAccounts)
        Me.pnlFooter.Controls.Add(Me.lblExportToExcel)
        Me.pnlFooter.Controls.Add(Me.lblExit)
        Me.pnlFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlFooter.Location = New System.Drawing.Point(0, 670)
        Me.pnlFooter.Name = "pnlFooter"
        Me.pnlFooter.Size = New System.Drawing.Size(1018, 70)
        Me.pnlFooter.TabIndex = 40
        '
        'lblStatus
        '
        Me.lblStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblStatus.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.Location = New System.Drawing.Point(140, 0)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(598, 70)
        Me.lblStatus.TabIndex = 1
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPackages
        '
        Me.lblPackages.BackColor = System.Drawing.Color.Transparent
        Me.lblPackages.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblPackages.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblPackages.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblPackages.Image = My.Resources.Resources.package
        Me.lblPackages.Location = New System.Drawing.Point(738, 0)
        Me.lblPackages.Name = "lblPackages"
        Me.lblPackages.Size = New System.Drawing.Size(70, 70)
        Me.lblPackages.TabIndex = 6
        Me.lblPackages.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttMember.SetToolTip(Me.lblPackages, "Packages [F8]")
        '
        'lblRemoveMembership
        '
        Me.lblRemoveMembership.BackColor = System.Drawing.Color.Transparent
        Me.lblRemoveMembership.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblRemoveMembership.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblRemoveMembership.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblRemoveMembership.Image = My.Resources.Resources.Delete
        Me.lblRemoveMembership.Location = New System.Drawing.Point(70, 0)
        Me.lblRemoveMembership.Name = "lblRemoveMembership"
        Me.lblRemoveMembership.Size = New System.Drawing.Size(70, 70)
        Me.lblRemoveMembership.TabIndex = 2
        Me.lblRemoveMembership.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttMember.SetToolTip(Me.lblRemoveMembership, "Remove [Ctrl + Delete]")
        '
        'lblReciept
        '
        Me.lblReciept.BackColor = System.Drawing.Color.Transparent
        Me.lblReciept.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblReciept.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblReciept.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblReciept.Image = My.Resources.Resources.Receipt
        Me.lblReciept.Location = New System.Drawing.Point(808, 0)
        Me.lblReciept.Name = "lblReciept"
        Me.lblReciept.Size = New System.Drawing.Size(70, 70)
        Me.lblReciept.TabIndex = 3
        Me.lblReciept.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttMember.SetToolTip(Me.lblReciept, "Reciepts [Ctrl + I]")
        '
        'lblAccounts
        '
        Me.lblAccounts.BackColor = System.Drawing.Color.Transparent
        Me.lblAccounts.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblAccounts.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblAccounts.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblAccounts.Image = My.Resources.Resources.Calculator
        Me.lblAccounts.Location = New System.Drawing.Point(878, 0)
        Me.lblAccounts.Name = "lblAccounts"
        Me.lblAccounts.Size = New System.Drawing.Size(70, 70)
        Me.lblAccounts.TabIndex = 4
        Me.lblAccounts.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttMember.SetToolTip(Me.lblAccounts, "Accounts [Ctrl + F10]")
        '
        'lblExportToExcel
        '
        Me.lblExportToExcel.BackColor = System.Drawing.Color.Transparent
        Me.lblExportToExcel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblExportToExcel.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblExportToExcel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblExportToExcel.Image = My.Resources.Resources.CSVExport
        Me.lblExportToExcel.Location = New System.Drawing.Point(948, 0)
        Me.lblExportToExcel.Name = "lblExportToExcel"
        Me.lblExportToExcel.Size = New System.Drawing.Size(70, 70)
        Me.lblExportToExcel.TabIndex = 5
        Me.lblExportToExcel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttMember.SetToolTip(Me.lblExportToExcel, "Membership Reports [Ctrl + R]")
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
        'pnlSearch
        '
        Me.pnlSearch.Controls.Add(Me.lblResultFound)
        Me.pnlSearch.Controls.Add(Me.lblMemberSearch)
        Me.pnlSearch.Controls.Add(Me.txtSearchMember)
        Me.pnlSearch.Location = New System.Drawing.Point(16, 80)
        Me.pnlSearch.Name = "pnlSearch"
        Me.pnlSearch.Size = New System.Drawing.Size(986, 57)
        Me.pnlSearch.TabIndex = 1
        '
        'lblResultFound
        '
        Me.lblResultFound.BackColor = System.Drawing.Color.Transparent
        Me.lblResultFound.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblResultFound.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResultFound.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultFound.Location = New System.Drawing.Point(949, 0)
        Me.lblResultFound.Name = "lblResultFound"
        Me.lblResultFound.Size = New System.Drawing.Size(37, 57)
        Me.lblResultFound.TabIndex = 112
        Me.lblResultFound.Text = "00"
        Me.lblResultFound.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMemberSearch
        '
        Me.lblMemberSearch.BackColor = System.Drawing.Color.Transparent
        Me.lblMemberSearch.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblMemberSearch.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMemberSearch.ForeColor = System.Drawing.Color.Maroon
        Me.lblMemberSearch.Location = New System.Drawing.Point(87, 16)
        Me.lblMemberSearch.Name = "lblMemberSearch"
        Me.lblMemberSearch.Size = New System.Drawing.Size(555, 24)
        Me.lblMemberSearch.TabIndex = 1
        Me.lblMemberSearch.Text = "Select Member [F3]"
        Me.lblMemberSearch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ttMember.SetToolTip(Me.lblMemberSearch, "Select Member [Ctrl + F]")
        '
        'txtSearchMember
        '
        Me.txtSearchMember.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSearchMember.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearchMember.Location = New System.Drawing.Point(13, 16)
        Me.txtSearchMember.MaxLength = 50
        Me.txtSearchMember.Name = "txtSearchMember"
        Me.txtSearchMember.Size = New System.Drawing.Size(67, 25)
        Me.txtSearchMember.TabIndex = 0
        '
        'ttMember
        '
        Me.ttMember.IsBalloon = True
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
        Me.picLogo.TabIndex = 103
        Me.picLogo.TabStop = False
        '
        'ManageMembership
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1018, 740)
        Me.Controls.Add(Me.pnlTop)
        Me.Controls.Add(Me.pnlFooter)
        Me.Controls.Add(Me.pnlSearch)
        Me.Controls.Add(Me.pnlMembership)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "ManageMembership"
        Me.Text = "Manage Membership"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlMembership.ResumeLayout(False)
        Me.pnlMembership.PerformLayout()
        CType(Me.dgvMembership, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsMembership.ResumeLayout(False)
        Me.pnlFooter.ResumeLayout(False)
        Me.pnlSearch.ResumeLayout(False)
        Me.pnlSearch.PerformLayout()
        Me.pnlTop.ResumeLayout(False)
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents pnlMembership As System.Windows.Forms.Panel
    Friend WithEvents dgvMembership As System.Windows.Forms.DataGridView
    Friend WithEvents lblExpiryDateCaption As System.Windows.Forms.Label
    Friend WithEvents lblPackageTitleCaption As System.Windows.Forms.Label
    Friend WithEvents pnlFooter As System.Windows.Forms.Panel
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblExit As System.Windows.Forms.Label
    Friend WithEvents lblVATAmountCaption As System.Windows.Forms.Label
    Friend WithEvents lblStartDateCaption As System.Windows.Forms.Label
    Friend WithEvents pnlSearch As System.Windows.Forms.Panel
    Friend WithEvents lblMemberSearch As System.Windows.Forms.Label
    Friend WithEvents txtSearchMember As System.Windows.Forms.TextBox
    Friend WithEvents lblPointsCaption As System.Windows.Forms.Label
    Friend WithEvents lblPackageSearch As System.Windows.Forms.Label
    Friend WithEvents txtPackage As System.Windows.Forms.TextBox
    Friend WithEvents lblExpiryDate As System.Windows.Forms.Label
    Friend WithEvents lblStartDate As System.Windows.Forms.Label
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button
    Friend WithEvents ttMember As System.Windows.Forms.ToolTip
    Friend WithEvents cmsMembership As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmRemove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblPackageAmountCaption As System.Windows.Forms.Label
    Friend WithEvents lblUnitPrice As System.Windows.Forms.Label
    Friend WithEvents lblResultFound As System.Windows.Forms.Label
    Friend WithEvents lblExportToExcel As System.Windows.Forms.Label
    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents lblMembershipAmount As System.Windows.Forms.Label
    Friend WithEvents lblSCAmount As System.Windows.Forms.Label
    Friend WithEvents lblSTAmount As System.Windows.Forms.Label
    Friend WithEvents lblVATAmount As System.Windows.Forms.Label
    Friend WithEvents lblAssociatesName As System.Windows.Forms.Label
    Friend WithEvents lblSTAmountCaption As System.Windows.Forms.Label
    Friend WithEvents lblMembershipAmountCaption As System.Windows.Forms.Label
    Friend WithEvents lblSCAmountCaption As System.Windows.Forms.Label
    Friend WithEvents lblReciept As System.Windows.Forms.Label
    Friend WithEvents lblAccounts As System.Windows.Forms.Label
    Friend WithEvents lblRemoveMembership As System.Windows.Forms.Label
    Friend WithEvents lblShowDetails As System.Windows.Forms.Label
    Friend WithEvents txtSearchAssociate As System.Windows.Forms.TextBox
    Friend WithEvents lblPackages As System.Windows.Forms.Label
    Friend WithEvents colPackageAutoID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSerialNumber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPackageTitle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colStartDateTime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colExpiryDateTime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPackageUnitPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colVATAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colServiceTaxAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colServiceChargeAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMembershipAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPointsEarned As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMembershipAutoID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMembershipStatusID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colExpireDays As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
