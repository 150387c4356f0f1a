<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ContactsManager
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ContactsManager))
        Me.tpContactManager = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblSearch = New System.Windows.Forms.Label()
        Me.lblMessenger = New System.Windows.Forms.Label()
        Me.lblNew = New System.Windows.Forms.Label()
        Me.lblUpdate = New System.Windows.Forms.Label()
        Me.lblExit = New System.Windows.Forms.Label()
        Me.cmbGender = New System.Windows.Forms.ComboBox()
        Me.lblContactType = New System.Windows.Forms.Label()
        Me.cmbContactType = New System.Windows.Forms.ComboBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.lblContactTitle = New System.Windows.Forms.Label()
        Me.pnlContactDetails = New System.Windows.Forms.Panel()
        Me.gbContactDetails = New System.Windows.Forms.GroupBox()
        Me.lblPercent = New System.Windows.Forms.Label()
        Me.lblDiscount = New System.Windows.Forms.Label()
        Me.txtDiscount = New System.Windows.Forms.TextBox()
        Me.lblResidenceEmail = New System.Windows.Forms.Label()
        Me.lblResidenceMobile = New System.Windows.Forms.Label()
        Me.lblResidencePhone = New System.Windows.Forms.Label()
        Me.lblCOTitle = New System.Windows.Forms.Label()
        Me.txtResidenceEmail = New System.Windows.Forms.TextBox()
        Me.txtCompany = New System.Windows.Forms.TextBox()
        Me.txtResidenceMobile = New System.Windows.Forms.TextBox()
        Me.txtResidencePhone = New System.Windows.Forms.TextBox()
        Me.gbAddressDetail = New System.Windows.Forms.GroupBox()
        Me.txtResidenceZip = New System.Windows.Forms.TextBox()
        Me.txtResidenceCountry = New System.Windows.Forms.TextBox()
        Me.txtResidenceState = New System.Windows.Forms.TextBox()
        Me.txtResidenceCity = New System.Windows.Forms.TextBox()
        Me.txtResidenceAddress = New System.Windows.Forms.TextBox()
        Me.lblResidenceState = New System.Windows.Forms.Label()
        Me.lblResidenceCity = New System.Windows.Forms.Label()
        Me.lblResidenceAddress = New System.Windows.Forms.Label()
        Me.lblResidenceCountry = New System.Windows.Forms.Label()
        Me.lblResidenceZip = New System.Windows.Forms.Label()
        Me.pnl1 = New System.Windows.Forms.Panel()
        Me.pnlFooter = New System.Windows.Forms.Panel()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.pnlContactHeader = New System.Windows.Forms.Panel()
        Me.txtNumber = New System.Windows.Forms.TextBox()
        Me.lblNumber = New System.Windows.Forms.Label()
        Me.pnl2 = New System.Windows.Forms.Panel()
        Me.pnlContactDetails.SuspendLayout()
        Me.gbContactDetails.SuspendLayout()
        Me.gbAddressDetail.SuspendLayout()
        Me.pnl1.SuspendLayout()
        Me.pnlFooter.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlContactHeader.SuspendLayout()
        Me.SuspendLayout()
        '
        'tpContactManager
        '
        Me.tpContactManager.IsBalloon = True
        '
        'lblSearch
        '
        Me.lblSearch.BackColor = System.Drawing.Color.Transparent
        Me.lblSearch.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSearch.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblSearch.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblSearch.Image = My.Resources.Resources.Find
        Me.lblSearch.Location = New System.Drawing.Point(97, 0)
        Me.lblSearch.Name = "lblSearch"
        Me.lblSearch.Size = New System.Drawing.Size(70, 70)
        Me.lblSearch.TabIndex = 1
        Me.lblSearch.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.tpContactManager.SetToolTip(Me.lblSearch, "Find [Ctrl + F]")
        '
        'lblMessenger
        '
        Me.lblMessenger.BackColor = System.Drawing.Color.Transparent
        Me.lblMessenger.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblMessenger.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblMessenger.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblMessenger.Image = My.Resources.Resources.Messenger
        Me.lblMessenger.Location = New System.Drawing.Point(948, 0)
        Me.lblMessenger.Name = "lblMessenger"
        Me.lblMessenger.Size = New System.Drawing.Size(70, 70)
        Me.lblMessenger.TabIndex = 5
        Me.lblMessenger.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.tpContactManager.SetToolTip(Me.lblMessenger, "Messenger [Ctrl + M]")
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
        Me.tpContactManager.SetToolTip(Me.lblNew, "Add New [Ctrl + N]")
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
        Me.tpContactManager.SetToolTip(Me.lblUpdate, "Update [Ctrl + S]")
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
        Me.tpContactManager.SetToolTip(Me.lblExit, "Exit [Esc]")
        '
        'cmbGender
        '
        Me.cmbGender.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbGender.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbGender.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGender.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbGender.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbGender.FormattingEnabled = True
        Me.cmbGender.Location = New System.Drawing.Point(13, 21)
        Me.cmbGender.Name = "cmbGender"
        Me.cmbGender.Size = New System.Drawing.Size(139, 28)
        Me.cmbGender.TabIndex = 0
        Me.cmbGender.Visible = False
        '
        'lblContactType
        '
        Me.lblContactType.BackColor = System.Drawing.Color.Transparent
        Me.lblContactType.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblContactType.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContactType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblContactType.Location = New System.Drawing.Point(4, 24)
        Me.lblContactType.Name = "lblContactType"
        Me.lblContactType.Size = New System.Drawing.Size(103, 21)
        Me.lblContactType.TabIndex = 0
        Me.lblContactType.Tag = "32"
        Me.lblContactType.Text = "C&ontact Type"
        Me.lblContactType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbContactType
        '
        Me.cmbContactType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbContactType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbContactType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbContactType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbContactType.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbContactType.FormattingEnabled = True
        Me.cmbContactType.Location = New System.Drawing.Point(111, 20)
        Me.cmbContactType.Name = "cmbContactType"
        Me.cmbContactType.Size = New System.Drawing.Size(152, 28)
        Me.cmbContactType.TabIndex = 1
        '
        'txtName
        '
        Me.txtName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtName.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.Location = New System.Drawing.Point(111, 59)
        Me.txtName.MaxLength = 50
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(393, 25)
        Me.txtName.TabIndex = 5
        '
        'lblContactTitle
        '
        Me.lblContactTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblContactTitle.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContactTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblContactTitle.Location = New System.Drawing.Point(3, 60)
        Me.lblContactTitle.Name = "lblContactTitle"
        Me.lblContactTitle.Size = New System.Drawing.Size(104, 21)
        Me.lblContactTitle.TabIndex = 4
        Me.lblContactTitle.Text = "Contact &Title"
        Me.lblContactTitle.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlContactDetails
        '
        Me.pnlContactDetails.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pnlContactDetails.Controls.Add(Me.gbContactDetails)
        Me.pnlContactDetails.Controls.Add(Me.gbAddressDetail)
        Me.pnlContactDetails.Location = New System.Drawing.Point(23, 203)
        Me.pnlContactDetails.Name = "pnlContactDetails"
        Me.pnlContactDetails.Size = New System.Drawing.Size(522, 406)
        Me.pnlContactDetails.TabIndex = 2
        '
        'gbContactDetails
        '
        Me.gbContactDetails.Controls.Add(Me.lblPercent)
        Me.gbContactDetails.Controls.Add(Me.lblDiscount)
        Me.gbContactDetails.Controls.Add(Me.txtDiscount)
        Me.gbContactDetails.Controls.Add(Me.lblResidenceEmail)
        Me.gbContactDetails.Controls.Add(Me.lblResidenceMobile)
        Me.gbContactDetails.Controls.Add(Me.lblResidencePhone)
        Me.gbContactDetails.Controls.Add(Me.lblCOTitle)
        Me.gbContactDetails.Controls.Add(Me.txtResidenceEmail)
        Me.gbContactDetails.Controls.Add(Me.txtCompany)
        Me.gbContactDetails.Controls.Add(Me.txtResidenceMobile)
        Me.gbContactDetails.Controls.Add(Me.txtResidencePhone)
        Me.gbContactDetails.Font = New System.Drawing.Font("Arial Narrow", 11.25!)
        Me.gbContactDetails.Location = New System.Drawing.Point(9, 216)
        Me.gbContactDetails.Name = "gbContactDetails"
        Me.gbContactDetails.Size = New System.Drawing.Size(505, 172)
        Me.gbContactDetails.TabIndex = 1
        Me.gbContactDetails.TabStop = False
        Me.gbContactDetails.Text = "Contact Details"
        '
        'lblPercent
        '
        Me.lblPercent.BackColor = System.Drawing.Color.Transparent
        Me.lblPercent.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPercent.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPercent.Location = New System.Drawing.Point(260, 140)
        Me.lblPercent.Name = "lblPercent"
        Me.lblPercent.Size = New System.Drawing.Size(67, 21)
        Me.lblPercent.TabIndex = 10
        Me.lblPercent.Text = "%"
        Me.lblPercent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDiscount
        '
        Me.lblDiscount.BackColor = System.Drawing.Color.Transparent
        Me.lblDiscount.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiscount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiscount.Location = New System.Drawing.Point(31, 140)
        Me.lblDiscount.Name = "lblDiscount"
        Me.lblDiscount.Size = New System.Drawing.Size(67, 21)
        Me.lblDiscount.TabIndex = 8
        Me.lblDiscount.Text = "&Discount"
        Me.lblDiscount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDiscount
        '
        Me.txtDiscount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDiscount.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDiscount.Location = New System.Drawing.Point(102, 138)
        Me.txtDiscount.MaxLength = 50
        Me.txtDiscount.Name = "txtDiscount"
        Me.txtDiscount.Size = New System.Drawing.Size(152, 25)
        Me.txtDiscount.TabIndex = 9
        Me.txtDiscount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblResidenceEmail
        '
        Me.lblResidenceEmail.BackColor = System.Drawing.Color.Transparent
        Me.lblResidenceEmail.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResidenceEmail.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResidenceEmail.Location = New System.Drawing.Point(31, 97)
        Me.lblResidenceEmail.Name = "lblResidenceEmail"
        Me.lblResidenceEmail.Size = New System.Drawing.Size(67, 21)
        Me.lblResidenceEmail.TabIndex = 6
        Me.lblResidenceEmail.Text = "&Email"
        Me.lblResidenceEmail.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblResidenceMobile
        '
        Me.lblResidenceMobile.BackColor = System.Drawing.Color.Transparent
        Me.lblResidenceMobile.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResidenceMobile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResidenceMobile.Location = New System.Drawing.Point(271, 66)
        Me.lblResidenceMobile.Name = "lblResidenceMobile"
        Me.lblResidenceMobile.Size = New System.Drawing.Size(67, 21)
        Me.lblResidenceMobile.TabIndex = 4
        Me.lblResidenceMobile.Text = "M&obile"
        Me.lblResidenceMobile.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblResidencePhone
        '
        Me.lblResidencePhone.BackColor = System.Drawing.Color.Transparent
        Me.lblResidencePhone.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResidencePhone.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResidencePhone.Location = New System.Drawing.Point(31, 66)
        Me.lblResidencePhone.Name = "lblResidencePhone"
        Me.lblResidencePhone.Size = New System.Drawing.Size(67, 21)
        Me.lblResidencePhone.TabIndex = 2
        Me.lblResidencePhone.Text = "&Phone"
        Me.lblResidencePhone.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCOTitle
        '
        Me.lblCOTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblCOTitle.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCOTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCOTitle.Location = New System.Drawing.Point(31, 35)
        Me.lblCOTitle.Name = "lblCOTitle"
        Me.lblCOTitle.Size = New System.Drawing.Size(67, 21)
        Me.lblCOTitle.TabIndex = 0
        Me.lblCOTitle.Text = "C/O."
        Me.lblCOTitle.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtResidenceEmail
        '
        Me.txtResidenceEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtResidenceEmail.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResidenceEmail.Location = New System.Drawing.Point(102, 95)
        Me.txtResidenceEmail.MaxLength = 100
        Me.txtResidenceEmail.Name = "txtResidenceEmail"
        Me.txtResidenceEmail.Size = New System.Drawing.Size(392, 25)
        Me.txtResidenceEmail.TabIndex = 7
        '
        'txtCompany
        '
        Me.txtCompany.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCompany.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompany.Location = New System.Drawing.Point(102, 33)
        Me.txtCompany.MaxLength = 50
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(392, 25)
        Me.txtCompany.TabIndex = 1
        '
        'txtResidenceMobile
        '
        Me.txtResidenceMobile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtResidenceMobile.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResidenceMobile.Location = New System.Drawing.Point(342, 64)
        Me.txtResidenceMobile.MaxLength = 50
        Me.txtResidenceMobile.Name = "txtResidenceMobile"
        Me.txtResidenceMobile.Size = New System.Drawing.Size(152, 25)
        Me.txtResidenceMobile.TabIndex = 5
        '
        'txtResidencePhone
        '
        Me.txtResidencePhone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtResidencePhone.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResidencePhone.Location = New System.Drawing.Point(102, 64)
        Me.txtResidencePhone.MaxLength = 50
        Me.txtResidencePhone.Name = "txtResidencePhone"
        Me.txtResidencePhone.Size = New System.Drawing.Size(152, 25)
        Me.txtResidencePhone.TabIndex = 3
        '
        'gbAddressDetail
        '
        Me.gbAddressDetail.Controls.Add(Me.txtResidenceZip)
        Me.gbAddressDetail.Controls.Add(Me.txtResidenceCountry)
        Me.gbAddressDetail.Controls.Add(Me.txtResidenceState)
        Me.gbAddressDetail.Controls.Add(Me.txtResidenceCity)
        Me.gbAddressDetail.Controls.Add(Me.txtResidenceAddress)
        Me.gbAddressDetail.Controls.Add(Me.lblResidenceState)
        Me.gbAddressDetail.Controls.Add(Me.lblResidenceCity)
        Me.gbAddressDetail.Controls.Add(Me.lblResidenceAddress)
        Me.gbAddressDetail.Controls.Add(Me.lblResidenceCountry)
        Me.gbAddressDetail.Controls.Add(Me.lblResidenceZip)
        Me.gbAddressDetail.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbAddressDetail.Location = New System.Drawing.Point(9, 18)
        Me.gbAddressDetail.Name = "gbAddressDetail"
        Me.gbAddressDetail.Size = New System.Drawing.Size(505, 181)
        Me.gbAddressDetail.TabIndex = 0
        Me.gbAddressDetail.TabStop = False
        Me.gbAddressDetail.Text = "Current Address"
        '
        'txtResidenceZip
        '
        Me.txtResidenceZip.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtResidenceZip.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResidenceZip.Location = New System.Drawing.Point(356, 102)
        Me.txtResidenceZip.MaxLength = 6
        Me.txtResidenceZip.Name = "txtResidenceZip"
        Me.txtResidenceZip.Size = New System.Drawing.Size(139, 25)
        Me.txtResidenceZip.TabIndex = 5
        '
        'txtResidenceCountry
        '
        Me.txtResidenceCountry.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtResidenceCountry.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResidenceCountry.Location = New System.Drawing.Point(356, 133)
        Me.txtResidenceCountry.MaxLength = 50
        Me.txtResidenceCountry.Name = "txtResidenceCountry"
        Me.txtResidenceCountry.Size = New System.Drawing.Size(139, 25)
        Me.txtResidenceCountry.TabIndex = 9
        '
        'txtResidenceState
        '
        Me.txtResidenceState.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtResidenceState.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResidenceState.Location = New System.Drawing.Point(102, 133)
        Me.txtResidenceState.MaxLength = 50
        Me.txtResidenceState.Name = "txtResidenceState"
        Me.txtResidenceState.Size = New System.Drawing.Size(152, 25)
        Me.txtResidenceState.TabIndex = 7
        '
        'txtResidenceCity
        '
        Me.txtResidenceCity.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtResidenceCity.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResidenceCity.Location = New System.Drawing.Point(102, 102)
        Me.txtResidenceCity.MaxLength = 50
        Me.txtResidenceCity.Name = "txtResidenceCity"
        Me.txtResidenceCity.Size = New System.Drawing.Size(151, 25)
        Me.txtResidenceCity.TabIndex = 3
        '
        'txtResidenceAddress
        '
        Me.txtResidenceAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtResidenceAddress.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResidenceAddress.Location = New System.Drawing.Point(102, 30)
        Me.txtResidenceAddress.MaxLength = 500
        Me.txtResidenceAddress.Multiline = True
        Me.txtResidenceAddress.Name = "txtResidenceAddress"
        Me.txtResidenceAddress.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtResidenceAddress.Size = New System.Drawing.Size(393, 66)
        Me.txtResidenceAddress.TabIndex = 1
        '
        'lblResidenceState
        '
        Me.lblResidenceState.BackColor = System.Drawing.Color.Transparent
        Me.lblResidenceState.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResidenceState.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResidenceState.Location = New System.Drawing.Point(30, 133)
        Me.lblResidenceState.Name = "lblResidenceState"
        Me.lblResidenceState.Size = New System.Drawing.Size(68, 23)
        Me.lblResidenceState.TabIndex = 6
        Me.lblResidenceState.Text = "&State"
        Me.lblResidenceState.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblResidenceCity
        '
        Me.lblResidenceCity.BackColor = System.Drawing.Color.Transparent
        Me.lblResidenceCity.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResidenceCity.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResidenceCity.Location = New System.Drawing.Point(30, 102)
        Me.lblResidenceCity.Name = "lblResidenceCity"
        Me.lblResidenceCity.Size = New System.Drawing.Size(68, 23)
        Me.lblResidenceCity.TabIndex = 2
        Me.lblResidenceCity.Text = "C&ity"
        Me.lblResidenceCity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblResidenceAddress
        '
        Me.lblResidenceAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblResidenceAddress.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResidenceAddress.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResidenceAddress.Location = New System.Drawing.Point(27, 30)
        Me.lblResidenceAddress.Name = "lblResidenceAddress"
        Me.lblResidenceAddress.Size = New System.Drawing.Size(71, 23)
        Me.lblResidenceAddress.TabIndex = 0
        Me.lblResidenceAddress.Text = "&Address"
        Me.lblResidenceAddress.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblResidenceCountry
        '
        Me.lblResidenceCountry.BackColor = System.Drawing.Color.Transparent
        Me.lblResidenceCountry.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResidenceCountry.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResidenceCountry.Location = New System.Drawing.Point(285, 134)
        Me.lblResidenceCountry.Name = "lblResidenceCountry"
        Me.lblResidenceCountry.Size = New System.Drawing.Size(69, 23)
        Me.lblResidenceCountry.TabIndex = 8
        Me.lblResidenceCountry.Text = "Co&untry"
        Me.lblResidenceCountry.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblResidenceZip
        '
        Me.lblResidenceZip.BackColor = System.Drawing.Color.Transparent
        Me.lblResidenceZip.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResidenceZip.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResidenceZip.Location = New System.Drawing.Point(284, 103)
        Me.lblResidenceZip.Name = "lblResidenceZip"
        Me.lblResidenceZip.Size = New System.Drawing.Size(70, 23)
        Me.lblResidenceZip.TabIndex = 4
        Me.lblResidenceZip.Text = "&Zip"
        Me.lblResidenceZip.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnl1
        '
        Me.pnl1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pnl1.Controls.Add(Me.cmbGender)
        Me.pnl1.Location = New System.Drawing.Point(558, 86)
        Me.pnl1.Name = "pnl1"
        Me.pnl1.Size = New System.Drawing.Size(448, 253)
        Me.pnl1.TabIndex = 3
        '
        'pnlFooter
        '
        Me.pnlFooter.BackColor = System.Drawing.Color.Transparent
        Me.pnlFooter.Controls.Add(Me.lblStatus)
        Me.pnlFooter.Controls.Add(Me.Panel1)
        Me.pnlFooter.Controls.Add(Me.lblMessenger)
        Me.pnlFooter.Controls.Add(Me.lblNew)
        Me.pnlFooter.Controls.Add(Me.lblUpdate)
        Me.pnlFooter.Controls.Add(Me.lblExit)
        Me.pnlFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlFooter.Location = New System.Drawing.Point(0, 670)
        Me.pnlFooter.Name = "pnlFooter"
        Me.pnlFooter.Size = New System.Drawing.Size(1018, 70)
        Me.pnlFooter.TabIndex = 6
        '
        'lblStatus
        '
        Me.lblStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblStatus.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.Red
        Me.lblStatus.Location = New System.Drawing.Point(210, 0)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(571, 70)
        Me.lblStatus.TabIndex = 3
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtSearch)
        Me.Panel1.Controls.Add(Me.lblSearch)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel1.Location = New System.Drawing.Point(781, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(167, 70)
        Me.Panel1.TabIndex = 4
        '
        'txtSearch
        '
        Me.txtSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSearch.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch.Location = New System.Drawing.Point(34, 23)
        Me.txtSearch.MaxLength = 50
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(60, 25)
        Me.txtSearch.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.Controls.Add(Me.lblTitle)
        Me.Panel3.Controls.Add(Me.picLogo)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1018, 80)
        Me.Panel3.TabIndex = 0
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(23, 24)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(504, 23)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Title"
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
        'pnlContactHeader
        '
        Me.pnlContactHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pnlContactHeader.Controls.Add(Me.txtNumber)
        Me.pnlContactHeader.Controls.Add(Me.lblNumber)
        Me.pnlContactHeader.Controls.Add(Me.cmbContactType)
        Me.pnlContactHeader.Controls.Add(Me.txtName)
        Me.pnlContactHeader.Controls.Add(Me.lblContactTitle)
        Me.pnlContactHeader.Controls.Add(Me.lblContactType)
        Me.pnlContactHeader.Location = New System.Drawing.Point(23, 86)
        Me.pnlContactHeader.Name = "pnlContactHeader"
        Me.pnlContactHeader.Size = New System.Drawing.Size(522, 100)
        Me.pnlContactHeader.TabIndex = 1
        '
        'txtNumber
        '
        Me.txtNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNumber.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumber.Location = New System.Drawing.Point(365, 22)
        Me.txtNumber.MaxLength = 50
        Me.txtNumber.Name = "txtNumber"
        Me.txtNumber.Size = New System.Drawing.Size(139, 25)
        Me.txtNumber.TabIndex = 3
        '
        'lblNumber
        '
        Me.lblNumber.BackColor = System.Drawing.Color.Transparent
        Me.lblNumber.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNumber.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumber.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNumber.Location = New System.Drawing.Point(268, 24)
        Me.lblNumber.Name = "lblNumber"
        Me.lblNumber.Size = New System.Drawing.Size(93, 21)
        Me.lblNumber.TabIndex = 2
        Me.lblNumber.Tag = "32"
        Me.lblNumber.Text = "&Vendor  Code"
        Me.lblNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnl2
        '
        Me.pnl2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pnl2.Location = New System.Drawing.Point(558, 356)
        Me.pnl2.Name = "pnl2"
        Me.pnl2.Size = New System.Drawing.Size(448, 253)
        Me.pnl2.TabIndex = 4
        '
        'ContactsManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1018, 740)
        Me.Controls.Add(Me.pnl2)
        Me.Controls.Add(Me.pnlContactHeader)
        Me.Controls.Add(Me.pnlContactDetails)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.pnl1)
        Me.Controls.Add(Me.pnlFooter)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "ContactsManager"
        Me.Text = "Contacts Manager"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlContactDetails.ResumeLayout(False)
        Me.gbContactDetails.ResumeLayout(False)
        Me.gbContactDetails.PerformLayout()
        Me.gbAddressDetail.ResumeLayout(False)
        Me.gbAddressDetail.PerformLayout()
        Me.pnl1.ResumeLayout(False)
        Me.pnlFooter.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlContactHeader.ResumeLayout(False)
        Me.pnlContactHeader.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlFooter As System.Windows.Forms.Panel
    Friend WithEvents lblNew As System.Windows.Forms.Label
    Friend WithEvents tpContactManager As System.Windows.Forms.ToolTip
    Friend WithEvents lblUpdate As System.Windows.Forms.Label
    Friend WithEvents lblExit As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblMessenger As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblSearch As System.Windows.Forms.Label
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents pnlContactDetails As System.Windows.Forms.Panel
    Friend WithEvents gbContactDetails As System.Windows.Forms.GroupBox
    Friend WithEvents txtResidenceEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents txtResidenceMobile As System.Windows.Forms.TextBox
    Friend WithEvents txtResidencePhone As System.Windows.Forms.TextBox
    Friend WithEvents lblCOTitle As System.Windows.Forms.Label
    Friend WithEvents lblResidenceEmail As System.Windows.Forms.Label
    Friend WithEvents lblResidenceMobile As System.Windows.Forms.Label
    Friend WithEvents lblResidencePhone As System.Windows.Forms.Label
    Friend WithEvents gbAddressDetail As System.Windows.Forms.GroupBox
    Friend WithEvents txtResidenceZip As System.Windows.Forms.TextBox
    Friend WithEvents txtResidenceCountry As System.Windows.Forms.TextBox
    Friend WithEvents txtResidenceState As System.Windows.Forms.TextBox
    Friend WithEvents txtResidenceCity As System.Windows.Forms.TextBox
    Friend WithEvents txtResidenceAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblResidenceState As System.Windows.Forms.Label
    Friend WithEvents lblResidenceCity As System.Windows.Forms.Label
    Friend WithEvents lblResidenceAddress As System.Windows.Forms.Label
    Friend WithEvents lblResidenceCountry As System.Windows.Forms.Label
    Friend WithEvents lblResidenceZip As System.Windows.Forms.Label
    Friend WithEvents pnl1 As System.Windows.Forms.Panel
    Friend WithEvents cmbGender As System.Windows.Forms.ComboBox
    Friend WithEvents lblContactType As System.Windows.Forms.Label
    Friend WithEvents cmbContactType As System.Windows.Forms.ComboBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblContactTitle As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents pnlContactHeader As System.Windows.Forms.Panel
    Friend WithEvents pnl2 As System.Windows.Forms.Panel
    Friend WithEvents lblDiscount As System.Windows.Forms.Label
    Friend WithEvents txtDiscount As System.Windows.Forms.TextBox
    Friend WithEvents txtNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblNumber As System.Windows.Forms.Label
    Friend WithEvents lblPercent As System.Windows.Forms.Label
End Class
