<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserManagement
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UserManagement))
        Me.pnlLeft = New System.Windows.Forms.Panel
        Me.gbUserRights = New System.Windows.Forms.GroupBox
        Me.txtSearchRights = New System.Windows.Forms.TextBox
        Me.lblResultCount = New System.Windows.Forms.Label
        Me.lblCopyAccessRights = New System.Windows.Forms.Label
        Me.lbldgvAccessRights = New System.Windows.Forms.Label
        Me.dgvUserAccessRights = New System.Windows.Forms.DataGridView
        Me.colAccessRightAutoID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAccessRightID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAccessRightTitle = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colIsDeleted = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.gbUserAccessLog = New System.Windows.Forms.GroupBox
        Me.lblExportToExcel = New System.Windows.Forms.Label
        Me.lblBetween = New System.Windows.Forms.Label
        Me.lblToDate = New System.Windows.Forms.Label
        Me.lblFromDate = New System.Windows.Forms.Label
        Me.lblSelectLocation = New System.Windows.Forms.Label
        Me.lblSelectCompany = New System.Windows.Forms.Label
        Me.chkIsAdmin = New System.Windows.Forms.CheckBox
        Me.chkIsSuspended = New System.Windows.Forms.CheckBox
        Me.txtMobileNumber = New System.Windows.Forms.TextBox
        Me.lblMobileNumber = New System.Windows.Forms.Label
        Me.txtEmailAddress = New System.Windows.Forms.TextBox
        Me.lblEmailAddress = New System.Windows.Forms.Label
        Me.txtLocation = New System.Windows.Forms.TextBox
        Me.lblLocationID = New System.Windows.Forms.Label
        Me.txtCompany = New System.Windows.Forms.TextBox
        Me.lblCompanyID = New System.Windows.Forms.Label
        Me.txtUserTitle = New System.Windows.Forms.TextBox
        Me.lblUserTile = New System.Windows.Forms.Label
        Me.gbAccessDaysAndTime = New System.Windows.Forms.GroupBox
        Me.dtpToTime = New System.Windows.Forms.DateTimePicker
        Me.chkSaturday = New System.Windows.Forms.CheckBox
        Me.lblTo = New System.Windows.Forms.Label
        Me.chkFriday = New System.Windows.Forms.CheckBox
        Me.dtpFromTime = New System.Windows.Forms.DateTimePicker
        Me.lblFrom = New System.Windows.Forms.Label
        Me.chkThursday = New System.Windows.Forms.CheckBox
        Me.chkWednesday = New System.Windows.Forms.CheckBox
        Me.chkTuesday = New System.Windows.Forms.CheckBox
        Me.chkMonday = New System.Windows.Forms.CheckBox
        Me.chkSunday = New System.Windows.Forms.CheckBox
        Me.txtUserID = New System.Windows.Forms.TextBox
        Me.lblUserID = New System.Windows.Forms.Label
        Me.txtUserPassword = New System.Windows.Forms.TextBox
        Me.lblUserPassword = New System.Windows.Forms.Label
        Me.ttpUserPortfolio = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblAccessID = New System.Windows.Forms.Label
        Me.lblFind = New System.Windows.Forms.Label
        Me.lblCopyKeyID = New System.Windows.Forms.Label
        Me.lblDelete = New System.Windows.Forms.Label
        Me.lblAddNew = New System.Windows.Forms.Label
        Me.lblUpdate = New System.Windows.Forms.Label
        Me.lblExit = New System.Windows.Forms.Label
        Me.pnlTop = New System.Windows.Forms.Panel
        Me.picLogo = New System.Windows.Forms.PictureBox
        Me.lblTitle = New System.Windows.Forms.Label
        Me.pnlFooter = New System.Windows.Forms.Panel
        Me.lblStatus = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.txtSearch = New System.Windows.Forms.TextBox
        Me.pnlLeft.SuspendLayout()
        Me.gbUserRights.SuspendLayout()
        CType(Me.dgvUserAccessRights, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbUserAccessLog.SuspendLayout()
        Me.gbAccessDaysAndTime.SuspendLayout()
        Me.pnlTop.SuspendLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFooter.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        'pnlLeft
        Me.pnlLeft.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pnlLeft.Controls.Add(Me.gbUserRights)
        Me.pnlLeft.Controls.Add(Me.gbUserAccessLog)
        Me.pnlLeft.Controls.Add(Me.lblSelectLocation)
        Me.pnlLeft.Controls.Add(Me.lblSelectCompany)
        Me.pnlLeft.Controls.Add(Me.chkIsAdmin)
        Me.pnlLeft.Controls.Add(Me.chkIsSuspended)
        Me.pnlLeft.Controls.Add(Me.txtMobileNumber)
        Me.pnlLeft.Controls.Add(Me.lblMobileNumber)
        Me.pnlLeft.Controls.Add(Me.txtEmailAddress)
        Me.pnlLeft.Controls.Add(Me.lblEmailAddress)
        Me.pnlLeft.Controls.Add(Me.txtLocation)
        Me.pnlLeft.Controls.Add(Me.lblLocationID)
        Me.pnlLeft.Controls.Add(Me.txtCompany)
        Me.pnlLeft.Controls.Add(Me.lblCompanyID)
        Me.pnlLeft.Controls.Add(Me.txtUserTitle)
        Me.pnlLeft.Controls.Add(Me.lblUserTile)
        Me.pnlLeft.Controls.Add(Me.gbAccessDaysAndTime)
        Me.pnlLeft.Controls.Add(Me.txtUserID)
        Me.pnlLeft.Controls.Add(Me.lblUserID)
        Me.pnlLeft.Controls.Add(Me.txtUserPassword)
        Me.pnlLeft.Controls.Add(Me.lblUserPassword)
        Me.pnlLeft.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlLeft.Location = New System.Drawing.Point(23, 80)
        Me.pnlLeft.Name = "pnlLeft"
        Me.pnlLeft.Size = New System.Drawing.Size(975, 550)
        Me.pnlLeft.TabIndex = 1
        'gbUserRights
        Me.gbUserRights.Controls.Add(Me.txtSearchRights)
        Me.gbUserRights.Controls.Add(Me.lblResultCount)
        Me.gbUserRights.Controls.Add(Me.lblCopyAccessRights)
        Me.gbUserRights.Controls.Add(Me.lbldgvAccessRights)
        Me.gbUserRights.Controls.Add(Me.dgvUserAccessRights)
        Me.gbUserRights.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbUserRights.Location = New System.Drawing.Point(495, 15)
        Me.gbUserRights.Name = "gbUserRights"
        Me.gbUserRights.Size = New System.Drawing.Size(441, 521)
        Me.gbUserRights.TabIndex = 20
        Me.gbUserRights.TabStop = False
        Me.gbUserRights.Text = "User Rights"
        'txtSearchRights
        Me.txtSearchRights.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSearchRights.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearchRights.Location = New System.Drawing.Point(24, 36)
        Me.txtSearchRights.MaxLength = 64
        Me.txtSearchRights.Name = "txtSearchRights"
        Me.txtSearchRights.Size = New System.Drawing.Size(309, 25)
        Me.txtSearchRights.TabIndex = 0
        Me.txtSearchRights.TabStop = False
        'lblResultCount
        Me.lblResultCount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResultCount.Location = New System.Drawing.Point(347, 38)
        Me.lblResultCount.Name = "lblResultCount"
        Me.lblResultCount.Size = New System.Drawing.Size(74, 23)
        Me.lblResultCount.TabIndex = 1
        Me.lblResultCount.Text = "00"
        Me.lblResultCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblCopyAccessRights
        Me.lblCopyAccessRights.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCopyAccessRights.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCopyAccessRights.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCopyAccessRights.Location = New System.Drawing.Point(24, 477)
        Me.lblCopyAccessRights.Name = "lblCopyAccessRights"
        Me.lblCopyAccessRights.Size = New System.Drawing.Size(394, 25)
        Me.lblCopyAccessRights.TabIndex = 4
        Me.lblCopyAccessRights.Text = "Copy Access Rights"
        Me.lblCopyAccessRights.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttpUserPortfolio.SetToolTip(Me.lblCopyAccessRights, "Copy Access Rights [Ctrl + D]")
        'lbldgvAccessRights
        Me.lbldgvAccessRights.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbldgvAccessRights.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbldgvAccessRights.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldgvAccessRights.ForeColor = System.Drawing.Color.White
        Me.lbldgvAccessRights.Location = New System.Drawing.Point(24, 64)
        Me.lbldgvAccessRights.Name = "lbldgvAccessRights"
        Me.lbldgvAccessRights.Size = New System.Drawing.Size(394, 24)
        Me.lbldgvAccessRights.TabIndex = 2
        Me.lbldgvAccessRights.Tag = ""
        Me.lbldgvAccessRights.Text = "Access &Rights"
        Me.lbldgvAccessRights.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'dgvUserAccessRights
        Me.dgvUserAccessRights.AllowUserToAddRows = False
        Me.dgvUserAccessRights.AllowUserToDeleteRows = False
        Me.dgvUserAccessRights.AllowUserToResizeColumns = False
        Me.dgvUserAccessRights.AllowUserToResizeRows = False
        Me.dgvUserAccessRights.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvUserAccessRights.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgvUserAccessRights.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgvUserAccessRights.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvUserAccessRights.ColumnHeadersVisible = False
        Me.dgvUserAccessRights.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colAccessRightAutoID, Me.colAccessRightID, Me.colAccessRightTitle, Me.colIsDeleted})
        Me.dgvUserAccessRights.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgvUserAccessRights.EnableHeadersVisualStyles = False
        Me.dgvUserAccessRights.Location = New System.Drawing.Point(24, 89)
        Me.dgvUserAccessRights.MultiSelect = False
        Me.dgvUserAccessRights.Name = "dgvUserAccessRights"
        Me.dgvUserAccessRights.ReadOnly = True
        Me.dgvUserAccessRights.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgvUserAccessRights.RowHeadersVisible = False
        Me.dgvUserAccessRights.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvUserAccessRights.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvUserAccessRights.Size = New System.Drawing.Size(394, 377)
        Me.dgvUserAccessRights.TabIndex = 3
        Me.dgvUserAccessRights.TabStop = False
        'colAccessRightAutoID
        Me.colAccessRightAutoID.DataPropertyName = "AccessRightAutoID"
        Me.colAccessRightAutoID.HeaderText = "AccessRightAutoID"
        Me.colAccessRightAutoID.Name = "colAccessRightAutoID"
        Me.colAccessRightAutoID.ReadOnly = True
        Me.colAccessRightAutoID.Visible = False
        'colAccessRightID
        Me.colAccessRightID.DataPropertyName = "AccessRightID"
        Me.colAccessRightID.HeaderText = "AccessRightID"
        Me.colAccessRightID.Name = "colAccessRightID"
        Me.colAccessRightID.ReadOnly = True
        Me.colAccessRightID.Visible = False
        'colAccessRightTitle
        Me.colAccessRightTitle.DataPropertyName = "AccessRightTitle"
        Me.colAccessRightTitle.HeaderText = "AccessRightTitle"
        Me.colAccessRightTitle.Name = "colAccessRightTitle"
        Me.colAccessRightTitle.ReadOnly = True
        Me.colAccessRightTitle.Width = 390
        'colIsDeleted
        Me.colIsDeleted.DataPropertyName = "IsDeleted"
        Me.colIsDeleted.HeaderText = "IsDeleted"
        Me.colIsDeleted.Name = "colIsDeleted"
        Me.colIsDeleted.ReadOnly = True
        Me.colIsDeleted.Visible = False
        'gbUserAccessLog
        Me.gbUserAccessLog.Controls.Add(Me.lblExportToExcel)
        Me.gbUserAccessLog.Controls.Add(Me.lblBetween)
        Me.gbUserAccessLog.Controls.Add(Me.lblToDate)
        Me.gbUserAccessLog.Controls.Add(Me.lblFromDate)
        Me.gbUserAccessLog.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbUserAccessLog.Location = New System.Drawing.Point(14, 462)
        Me.gbUserAccessLog.Name = "gbUserAccessLog"
        Me.gbUserAccessLog.Size = New System.Drawing.Size(442, 74)
        Me.gbUserAccessLog.TabIndex = 19
        Me.gbUserAccessLog.TabStop = False
        Me.gbUserAccessLog.Text = "Show User Access Log"
        'lblExportToExcel
        Me.lblExportToExcel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblExportToExcel.Image = My.Resources.Resources.Excel
        Me.lblExportToExcel.Location = New System.Drawing.Point(384, 16)
        Me.lblExportToExcel.Name = "lblExportToExcel"
        Me.lblExportToExcel.Size = New System.Drawing.Size(50, 50)
        Me.lblExportToExcel.TabIndex = 3
        Me.ttpUserPortfolio.SetToolTip(Me.lblExportToExcel, "Export to Excel [Ctrl + E]")
        'lblBetween
        Me.lblBetween.Location = New System.Drawing.Point(11, 29)
        Me.lblBetween.Name = "lblBetween"
        Me.lblBetween.Size = New System.Drawing.Size(75, 25)
        Me.lblBetween.TabIndex = 0
        Me.lblBetween.Text = "Between"
        Me.lblBetween.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblToDate
        Me.lblToDate.BackColor = System.Drawing.Color.White
        Me.lblToDate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblToDate.Location = New System.Drawing.Point(229, 29)
        Me.lblToDate.Name = "lblToDate"
        Me.lblToDate.Size = New System.Drawing.Size(121, 25)
        Me.lblToDate.TabIndex = 2
        Me.lblToDate.Text = "..."
        Me.lblToDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttpUserPortfolio.SetToolTip(Me.lblToDate, "Modify Date [Ctrl + 2]")
        'lblFromDate
        Me.lblFromDate.BackColor = System.Drawing.Color.White
        Me.lblFromDate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblFromDate.Location = New System.Drawing.Point(97, 29)
        Me.lblFromDate.Name = "lblFromDate"
        Me.lblFromDate.Size = New System.Drawing.Size(121, 25)
        Me.lblFromDate.TabIndex = 1
        Me.lblFromDate.Text = "..."
        Me.lblFromDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttpUserPortfolio.SetToolTip(Me.lblFromDate, "Modify Date [Ctrl + 1]")
        'lblSelectLocation
        Me.lblSelectLocation.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSelectLocation.Location = New System.Drawing.Point(425, 414)
        Me.lblSelectLocation.Name = "lblSelectLocation"
        Me.lblSelectLocation.Size = New System.Drawing.Size(23, 21)
        Me.lblSelectLocation.TabIndex = 18
        Me.lblSelectLocation.Text = "+"
        Me.lblSelectLocation.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttpUserPortfolio.SetToolTip(Me.lblSelectLocation, "Select Location [Ctrl + L]")
        'lblSelectCompany
        Me.lblSelectCompany.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSelectCompany.Location = New System.Drawing.Point(425, 381)
        Me.lblSelectCompany.Name = "lblSelectCompany"
        Me.lblSelectCompany.Size = New System.Drawing.Size(23, 21)
        Me.lblSelectCompany.TabIndex = 15
        Me.lblSelectCompany.Text = "+"
        Me.lblSelectCompany.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttpUserPortfolio.SetToolTip(Me.lblSelectCompany, "Select Company [Ctrl + O]")
        'chkIsAdmin
        Me.chkIsAdmin.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIsAdmin.Location = New System.Drawing.Point(110, 161)
        Me.chkIsAdmin.Name = "chkIsAdmin"
        Me.chkIsAdmin.Size = New System.Drawing.Size(148, 24)
        Me.chkIsAdmin.TabIndex = 10
        Me.chkIsAdmin.Text = "&Admin User"
        Me.chkIsAdmin.UseVisualStyleBackColor = True
        'chkIsSuspended
        Me.chkIsSuspended.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIsSuspended.Location = New System.Drawing.Point(300, 161)
        Me.chkIsSuspended.Name = "chkIsSuspended"
        Me.chkIsSuspended.Size = New System.Drawing.Size(148, 24)
        Me.chkIsSuspended.TabIndex = 11
        Me.chkIsSuspended.Text = "&Suspended User"
        Me.chkIsSuspended.UseVisualStyleBackColor = True
        'txtMobileNumber
        Me.txtMobileNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMobileNumber.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMobileNumber.Location = New System.Drawing.Point(110, 124)
        Me.txtMobileNumber.MaxLength = 100
        Me.txtMobileNumber.Name = "txtMobileNumber"
        Me.txtMobileNumber.Size = New System.Drawing.Size(338, 25)
        Me.txtMobileNumber.TabIndex = 9
        'lblMobileNumber
        Me.lblMobileNumber.BackColor = System.Drawing.Color.Transparent
        Me.lblMobileNumber.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMobileNumber.Location = New System.Drawing.Point(11, 124)
        Me.lblMobileNumber.Name = "lblMobileNumber"
        Me.lblMobileNumber.Size = New System.Drawing.Size(89, 25)
        Me.lblMobileNumber.TabIndex = 8
        Me.lblMobileNumber.Text = "&Mobile"
        Me.lblMobileNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtEmailAddress
        Me.txtEmailAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmailAddress.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmailAddress.Location = New System.Drawing.Point(110, 93)
        Me.txtEmailAddress.MaxLength = 100
        Me.txtEmailAddress.Name = "txtEmailAddress"
        Me.txtEmailAddress.Size = New System.Drawing.Size(338, 25)
        Me.txtEmailAddress.TabIndex = 7
        'lblEmailAddress
        Me.lblEmailAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblEmailAddress.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmailAddress.Location = New System.Drawing.Point(11, 93)
        Me.lblEmailAddress.Name = "lblEmailAddress"
        Me.lblEmailAddress.Size = New System.Drawing.Size(89, 25)
        Me.lblEmailAddress.TabIndex = 6
        Me.lblEmailAddress.Text = "&Email"
        Me.lblEmailAddress.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtLocation
        Me.txtLocation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLocation.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLocation.Location = New System.Drawing.Point(110, 412)
        Me.txtLocation.MaxLength = 64
        Me.txtLocation.Name = "txtLocation"
        Me.txtLocation.Size = New System.Drawing.Size(309, 25)
        Me.txtLocation.TabIndex = 17
        Me.txtLocation.Text = "0"
        'lblLocationID
        Me.lblLocationID.BackColor = System.Drawing.Color.Transparent
        Me.lblLocationID.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLocationID.Location = New System.Drawing.Point(11, 412)
        Me.lblLocationID.Name = "lblLocationID"
        Me.lblLocationID.Size = New System.Drawing.Size(89, 25)
        Me.lblLocationID.TabIndex = 16
        Me.lblLocationID.Text = "&Location ID"
        Me.lblLocationID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtCompany
        Me.txtCompany.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCompany.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompany.Location = New System.Drawing.Point(110, 381)
        Me.txtCompany.MaxLength = 64
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(309, 25)
        Me.txtCompany.TabIndex = 14
        Me.txtCompany.Text = "0"
        'lblCompanyID
        Me.lblCompanyID.BackColor = System.Drawing.Color.Transparent
        Me.lblCompanyID.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompanyID.Location = New System.Drawing.Point(4, 381)
        Me.lblCompanyID.Name = "lblCompanyID"
        Me.lblCompanyID.Size = New System.Drawing.Size(96, 25)
        Me.lblCompanyID.TabIndex = 13
        Me.lblCompanyID.Text = "&Company ID"
        Me.lblCompanyID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtUserTitle
        Me.txtUserTitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUserTitle.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserTitle.Location = New System.Drawing.Point(110, 31)
        Me.txtUserTitle.MaxLength = 100
        Me.txtUserTitle.Name = "txtUserTitle"
        Me.txtUserTitle.Size = New System.Drawing.Size(338, 25)
        Me.txtUserTitle.TabIndex = 1
        'lblUserTile
        Me.lblUserTile.BackColor = System.Drawing.Color.Transparent
        Me.lblUserTile.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserTile.Location = New System.Drawing.Point(11, 31)
        Me.lblUserTile.Name = "lblUserTile"
        Me.lblUserTile.Size = New System.Drawing.Size(89, 25)
        Me.lblUserTile.TabIndex = 0
        Me.lblUserTile.Text = "&Title"
        Me.lblUserTile.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'gbAccessDaysAndTime
        Me.gbAccessDaysAndTime.BackColor = System.Drawing.Color.Transparent
        Me.gbAccessDaysAndTime.Controls.Add(Me.dtpToTime)
        Me.gbAccessDaysAndTime.Controls.Add(Me.chkSaturday)
        Me.gbAccessDaysAndTime.Controls.Add(Me.lblTo)
        Me.gbAccessDaysAndTime.Controls.Add(Me.chkFriday)
        Me.gbAccessDaysAndTime.Controls.Add(Me.dtpFromTime)
        Me.gbAccessDaysAndTime.Controls.Add(Me.lblFrom)
        Me.gbAccessDaysAndTime.Controls.Add(Me.chkThursday)
        Me.gbAccessDaysAndTime.Controls.Add(Me.chkWednesday)
        Me.gbAccessDaysAndTime.Controls.Add(Me.chkTuesday)
        Me.gbAccessDaysAndTime.Controls.Add(Me.chkMonday)
        Me.gbAccessDaysAndTime.Controls.Add(Me.chkSunday)
        Me.gbAccessDaysAndTime.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbAccessDaysAndTime.Location = New System.Drawing.Point(15, 204)
        Me.gbAccessDaysAndTime.Name = "gbAccessDaysAndTime"
        Me.gbAccessDaysAndTime.Size = New System.Drawing.Size(441, 151)
        Me.gbAccessDaysAndTime.TabIndex = 12
        Me.gbAccessDaysAndTime.TabStop = False
        Me.gbAccessDaysAndTime.Text = "Access Days and Time"
        'dtpToTime
        Me.dtpToTime.CustomFormat = "HH:mm"
        Me.dtpToTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpToTime.Location = New System.Drawing.Point(358, 60)
        Me.dtpToTime.Name = "dtpToTime"
        Me.dtpToTime.ShowUpDown = True
        Me.dtpToTime.Size = New System.Drawing.Size(75, 25)
        Me.dtpToTime.TabIndex = 10
        'chkSaturday
        Me.chkSaturday.AutoSize = True
        Me.chkSaturday.Checked = True
        Me.chkSaturday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSaturday.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSaturday.Location = New System.Drawing.Point(204, 87)
        Me.chkSaturday.Name = "chkSaturday"
        Me.chkSaturday.Size = New System.Drawing.Size(76, 24)
        Me.chkSaturday.TabIndex = 6
        Me.chkSaturday.Text = "Satur&day"
        Me.chkSaturday.UseVisualStyleBackColor = True
        'lblTo
        Me.lblTo.BackColor = System.Drawing.Color.Transparent
        Me.lblTo.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTo.Location = New System.Drawing.Point(290, 60)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(62, 25)
        Me.lblTo.TabIndex = 9
        Me.lblTo.Text = "T&o"
        Me.lblTo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'chkFriday
        Me.chkFriday.AutoSize = True
        Me.chkFriday.Checked = True
        Me.chkFriday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFriday.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFriday.Location = New System.Drawing.Point(204, 60)
        Me.chkFriday.Name = "chkFriday"
        Me.chkFriday.Size = New System.Drawing.Size(62, 24)
        Me.chkFriday.TabIndex = 5
        Me.chkFriday.Text = "&Friday"
        Me.chkFriday.UseVisualStyleBackColor = True
        'dtpFromTime
        Me.dtpFromTime.CustomFormat = "HH:mm"
        Me.dtpFromTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFromTime.Location = New System.Drawing.Point(358, 30)
        Me.dtpFromTime.Name = "dtpFromTime"
        Me.dtpFromTime.ShowUpDown = True
        Me.dtpFromTime.Size = New System.Drawing.Size(75, 25)
        Me.dtpFromTime.TabIndex = 8
        Me.dtpFromTime.Value = New Date(2009, 9, 30, 0, 0, 0, 0)
        'lblFrom
        Me.lblFrom.BackColor = System.Drawing.Color.Transparent
        Me.lblFrom.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFrom.Location = New System.Drawing.Point(304, 30)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(48, 25)
        Me.lblFrom.TabIndex = 7
        Me.lblFrom.Text = "Fr&om"
        Me.lblFrom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'chkThursday
        Me.chkThursday.AutoSize = True
        Me.chkThursday.Checked = True
        Me.chkThursday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkThursday.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkThursday.Location = New System.Drawing.Point(204, 33)
        Me.chkThursday.Name = "chkThursday"
        Me.chkThursday.Size = New System.Drawing.Size(80, 24)
        Me.chkThursday.TabIndex = 4
        Me.chkThursday.Text = "T&hursday"
        Me.chkThursday.UseVisualStyleBackColor = True
        'chkWednesday
        Me.chkWednesday.AutoSize = True
        Me.chkWednesday.Checked = True
        Me.chkWednesday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkWednesday.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkWednesday.Location = New System.Drawing.Point(95, 114)
        Me.chkWednesday.Name = "chkWednesday"
        Me.chkWednesday.Size = New System.Drawing.Size(92, 24)
        Me.chkWednesday.TabIndex = 3
        Me.chkWednesday.Text = "&Wednesday"
        Me.chkWednesday.UseVisualStyleBackColor = True
        'chkTuesday
        Me.chkTuesday.AutoSize = True
        Me.chkTuesday.Checked = True
        Me.chkTuesday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTuesday.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTuesday.Location = New System.Drawing.Point(95, 87)
        Me.chkTuesday.Name = "chkTuesday"
        Me.chkTuesday.Size = New System.Drawing.Size(76, 24)
        Me.chkTuesday.TabIndex = 2
        Me.chkTuesday.Text = "T&uesday"
        Me.chkTuesday.UseVisualStyleBackColor = True
        'chkMonday
        Me.chkMonday.AutoSize = True
        Me.chkMonday.Checked = True
        Me.chkMonday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMonday.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMonday.Location = New System.Drawing.Point(95, 60)
        Me.chkMonday.Name = "chkMonday"
        Me.chkMonday.Size = New System.Drawing.Size(72, 24)
        Me.chkMonday.TabIndex = 1
        Me.chkMonday.Text = "&Monday"
        Me.chkMonday.UseVisualStyleBackColor = True
        'chkSunday
        Me.chkSunday.AutoSize = True
        Me.chkSunday.Checked = True
        Me.chkSunday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSunday.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSunday.Location = New System.Drawing.Point(95, 33)
        Me.chkSunday.Name = "chkSunday"
        Me.chkSunday.Size = New System.Drawing.Size(69, 24)
        Me.chkSunday.TabIndex = 0
        Me.chkSunday.Text = "Sunda&y"
        Me.chkSunday.UseVisualStyleBackColor = True
        'txtUserID
        Me.txtUserID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUserID.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserID.Location = New System.Drawing.Point(110, 62)
        Me.txtUserID.MaxLength = 50
        Me.txtUserID.Name = "txtUserID"
        Me.txtUserID.Size = New System.Drawing.Size(128, 25)
        Me.txtUserID.TabIndex = 3
        'lblUserID
        Me.lblUserID.BackColor = System.Drawing.Color.Transparent
        Me.lblUserID.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserID.Location = New System.Drawing.Point(11, 62)
        Me.lblUserID.Name = "lblUserID"
        Me.lblUserID.Size = New System.Drawing.Size(89, 25)
        Me.lblUserID.TabIndex = 2
        Me.lblUserID.Text = "User &ID"
        Me.lblUserID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtUserPassword
        Me.txtUserPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUserPassword.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserPassword.Location = New System.Drawing.Point(320, 62)
        Me.txtUserPassword.MaxLength = 50
        Me.txtUserPassword.Name = "txtUserPassword"
        Me.txtUserPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtUserPassword.Size = New System.Drawing.Size(128, 25)
        Me.txtUserPassword.TabIndex = 5
        'lblUserPassword
        Me.lblUserPassword.BackColor = System.Drawing.Color.Transparent
        Me.lblUserPassword.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserPassword.Location = New System.Drawing.Point(244, 62)
        Me.lblUserPassword.Name = "lblUserPassword"
        Me.lblUserPassword.Size = New System.Drawing.Size(66, 25)
        Me.lblUserPassword.TabIndex = 4
        Me.lblUserPassword.Text = "&Password"
        Me.lblUserPassword.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'ttpUserPortfolio
        Me.ttpUserPortfolio.IsBalloon = True
        'lblAccessID
        Me.lblAccessID.BackColor = System.Drawing.Color.Transparent
        Me.lblAccessID.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblAccessID.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblAccessID.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblAccessID.Image = My.Resources.Resources.IDCard
        Me.lblAccessID.Location = New System.Drawing.Point(350, 0)
        Me.lblAccessID.Name = "lblAccessID"
        Me.lblAccessID.Size = New System.Drawing.Size(70, 70)
        Me.lblAccessID.TabIndex = 5
        Me.lblAccessID.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttpUserPortfolio.SetToolTip(Me.lblAccessID, "Access ID Management [Ctrl + I]")
        'lblFind
        Me.lblFind.BackColor = System.Drawing.Color.Transparent
        Me.lblFind.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblFind.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblFind.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblFind.Image = My.Resources.Resources.Find
        Me.lblFind.Location = New System.Drawing.Point(88, 0)
        Me.lblFind.Name = "lblFind"
        Me.lblFind.Size = New System.Drawing.Size(70, 70)
        Me.lblFind.TabIndex = 1
        Me.lblFind.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttpUserPortfolio.SetToolTip(Me.lblFind, "Find [Ctrl + F]")
        'lblCopyKeyID
        Me.lblCopyKeyID.BackColor = System.Drawing.Color.Transparent
        Me.lblCopyKeyID.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCopyKeyID.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblCopyKeyID.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblCopyKeyID.Image = My.Resources.Resources.Copy
        Me.lblCopyKeyID.Location = New System.Drawing.Point(280, 0)
        Me.lblCopyKeyID.Name = "lblCopyKeyID"
        Me.lblCopyKeyID.Size = New System.Drawing.Size(70, 70)
        Me.lblCopyKeyID.TabIndex = 4
        Me.lblCopyKeyID.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttpUserPortfolio.SetToolTip(Me.lblCopyKeyID, "Copy Key ID [Ctrl + K]")
        'lblDelete
        Me.lblDelete.BackColor = System.Drawing.Color.Transparent
        Me.lblDelete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDelete.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblDelete.Enabled = False
        Me.lblDelete.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblDelete.Image = My.Resources.Resources.Remove
        Me.lblDelete.Location = New System.Drawing.Point(210, 0)
        Me.lblDelete.Name = "lblDelete"
        Me.lblDelete.Size = New System.Drawing.Size(70, 70)
        Me.lblDelete.TabIndex = 3
        Me.lblDelete.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttpUserPortfolio.SetToolTip(Me.lblDelete, "Remove")
        'lblAddNew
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
        Me.ttpUserPortfolio.SetToolTip(Me.lblAddNew, "Add New [Ctrl + N]")
        'lblUpdate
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
        Me.ttpUserPortfolio.SetToolTip(Me.lblUpdate, "Update [Ctrl + S]")
        'lblExit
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
        Me.ttpUserPortfolio.SetToolTip(Me.lblExit, "Exit [Esc]")
        'pnlTop
        Me.pnlTop.BackColor = System.Drawing.Color.Transparent
        Me.pnlTop.Controls.Add(Me.picLogo)
        Me.pnlTop.Controls.Add(Me.lblTitle)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(1018, 80)
        Me.pnlTop.TabIndex = 0
        'picLogo
        Me.picLogo.Dock = System.Windows.Forms.DockStyle.Right
        Me.picLogo.Location = New System.Drawing.Point(918, 0)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(100, 80)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picLogo.TabIndex = 103
        Me.picLogo.TabStop = False
        'lblTitle
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(23, 24)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(504, 23)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Manage Users "
        'pnlFooter
        Me.pnlFooter.BackColor = System.Drawing.Color.Transparent
        Me.pnlFooter.Controls.Add(Me.lblStatus)
        Me.pnlFooter.Controls.Add(Me.lblAccessID)
        Me.pnlFooter.Controls.Add(Me.lblCopyKeyID)
        Me.pnlFooter.Controls.Add(Me.lblDelete)
        Me.pnlFooter.Controls.Add(Me.lblAddNew)
        Me.pnlFooter.Controls.Add(Me.lblUpdate)
        Me.pnlFooter.Controls.Add(Me.lblExit)
        Me.pnlFooter.Controls.Add(Me.Panel1)
        Me.pnlFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlFooter.Location = New System.Drawing.Point(0, 670)
        Me.pnlFooter.Name = "pnlFooter"
        Me.pnlFooter.Size = New System.Drawing.Size(1018, 70)
        Me.pnlFooter.TabIndex = 6
        'lblStatus
        Me.lblStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblStatus.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.Red
        Me.lblStatus.Location = New System.Drawing.Point(420, 0)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(440, 70)
        Me.lblStatus.TabIndex = 6
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Panel1
        Me.Panel1.Controls.Add(Me.lblFind)
        Me.Panel1.Controls.Add(Me.txtSearch)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel1.Location = New System.Drawing.Point(860, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(158, 70)
        Me.Panel1.TabIndex = 7
        'txtSearch
        Me.txtSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSearch.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch.Location = New System.Drawing.Point(12, 22)
        Me.txtSearch.MaxLength = 50
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(67, 25)
        Me.txtSearch.TabIndex = 0
        Me.txtSearch.TabStop = False
        'UserManagement
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1018, 740)
        Me.Controls.Add(Me.pnlFooter)
        Me.Controls.Add(Me.pnlTop)
        Me.Controls.Add(Me.pnlLeft)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "UserManagement"
        Me.Text = "Manage Users "
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlLeft.ResumeLayout(False)
        Me.pnlLeft.PerformLayout()
        Me.gbUserRights.ResumeLayout(False)
        Me.gbUserRights.PerformLayout()
        CType(Me.dgvUserAccessRights, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbUserAccessLog.ResumeLayout(False)
        Me.gbAccessDaysAndTime.ResumeLayout(False)
        Me.gbAccessDaysAndTime.PerformLayout()
        Me.pnlTop.ResumeLayout(False)
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFooter.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlLeft As System.Windows.Forms.Panel
    Friend WithEvents txtUserPassword As System.Windows.Forms.TextBox
    Friend WithEvents lblUserPassword As System.Windows.Forms.Label
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents txtUserID As System.Windows.Forms.TextBox
    Friend WithEvents lblUserID As System.Windows.Forms.Label
    Friend WithEvents dtpFromTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents gbAccessDaysAndTime As System.Windows.Forms.GroupBox
    Friend WithEvents chkSaturday As System.Windows.Forms.CheckBox
    Friend WithEvents chkFriday As System.Windows.Forms.CheckBox
    Friend WithEvents chkThursday As System.Windows.Forms.CheckBox
    Friend WithEvents chkWednesday As System.Windows.Forms.CheckBox
    Friend WithEvents chkTuesday As System.Windows.Forms.CheckBox
    Friend WithEvents chkMonday As System.Windows.Forms.CheckBox
    Friend WithEvents chkSunday As System.Windows.Forms.CheckBox
    Friend WithEvents txtUserTitle As System.Windows.Forms.TextBox
    Friend WithEvents lblUserTile As System.Windows.Forms.Label
    Friend WithEvents dtpToTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents ttpUserPortfolio As System.Windows.Forms.ToolTip
    Friend WithEvents txtLocation As System.Windows.Forms.TextBox
    Friend WithEvents lblLocationID As System.Windows.Forms.Label
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents lblCompanyID As System.Windows.Forms.Label
    Friend WithEvents txtEmailAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblEmailAddress As System.Windows.Forms.Label
    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents pnlFooter As System.Windows.Forms.Panel
    Friend WithEvents lblAddNew As System.Windows.Forms.Label
    Friend WithEvents lblUpdate As System.Windows.Forms.Label
    Friend WithEvents lblExit As System.Windows.Forms.Label
    Friend WithEvents txtMobileNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblMobileNumber As System.Windows.Forms.Label
    Friend WithEvents chkIsAdmin As System.Windows.Forms.CheckBox
    Friend WithEvents chkIsSuspended As System.Windows.Forms.CheckBox
    Friend WithEvents lblSelectCompany As System.Windows.Forms.Label
    Friend WithEvents lblSelectLocation As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents lblFind As System.Windows.Forms.Label
    Friend WithEvents gbUserAccessLog As System.Windows.Forms.GroupBox
    Friend WithEvents lblFromDate As System.Windows.Forms.Label
    Friend WithEvents lblBetween As System.Windows.Forms.Label
    Friend WithEvents lblToDate As System.Windows.Forms.Label
    Friend WithEvents lblExportToExcel As System.Windows.Forms.Label
    Friend WithEvents gbUserRights As System.Windows.Forms.GroupBox
    Friend WithEvents dgvUserAccessRights As System.Windows.Forms.DataGridView
    Friend WithEvents lbldgvAccessRights As System.Windows.Forms.Label
    Friend WithEvents lblDelete As System.Windows.Forms.Label
    Friend WithEvents lblCopyKeyID As System.Windows.Forms.Label
    Friend WithEvents lblAccessID As System.Windows.Forms.Label
    Friend WithEvents lblCopyAccessRights As System.Windows.Forms.Label
    Friend WithEvents lblResultCount As System.Windows.Forms.Label
    Friend WithEvents txtSearchRights As System.Windows.Forms.TextBox
    Friend WithEvents colAccessRightAutoID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAccessRightID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAccessRightTitle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colIsDeleted As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
