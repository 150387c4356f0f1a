<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ManageReports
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ManageReports))
        Me.pnlFooter = New System.Windows.Forms.Panel
        Me.lblStatus = New System.Windows.Forms.Label
        Me.lblGenerateEnum = New System.Windows.Forms.Label
        Me.lblAddReportOrderIn = New System.Windows.Forms.Label
        Me.pnlSearch = New System.Windows.Forms.Panel
        Me.txtSearch = New System.Windows.Forms.TextBox
        Me.lblFind = New System.Windows.Forms.Label
        Me.lblRemove = New System.Windows.Forms.Label
        Me.lblAddNew = New System.Windows.Forms.Label
        Me.lblUpdate = New System.Windows.Forms.Label
        Me.lblExit = New System.Windows.Forms.Label
        Me.pnlTop = New System.Windows.Forms.Panel
        Me.lblDisplayReportOrder = New System.Windows.Forms.Label
        Me.cmbReportMode = New System.Windows.Forms.ComboBox
        Me.lblReportMode = New System.Windows.Forms.Label
        Me.txtLocationID = New System.Windows.Forms.TextBox
        Me.lblLocationID = New System.Windows.Forms.Label
        Me.txtCompanyID = New System.Windows.Forms.TextBox
        Me.lblCompanyID = New System.Windows.Forms.Label
        Me.lblReportOrder = New System.Windows.Forms.Label
        Me.lblReportText = New System.Windows.Forms.Label
        Me.txtReportText = New System.Windows.Forms.TextBox
        Me.txtReportTitle = New System.Windows.Forms.TextBox
        Me.lblReportTitle = New System.Windows.Forms.Label
        Me.cmbReplaceDataType = New System.Windows.Forms.ComboBox
        Me.txtReplaceFormat = New System.Windows.Forms.TextBox
        Me.cmbTextAlign = New System.Windows.Forms.ComboBox
        Me.txtReplacePAD = New System.Windows.Forms.TextBox
        Me.txtLoopID = New System.Windows.Forms.TextBox
        Me.txtReplaceFLD = New System.Windows.Forms.TextBox
        Me.txtReplaceVAR = New System.Windows.Forms.TextBox
        Me.dgvReportVariables = New System.Windows.Forms.DataGridView
        Me.colReportsRAutoID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colTextAlign = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colReplaceDataType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colReplaceVAR = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colReplaceFLD = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colLoopID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colReplacePAD = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colDisplayTextAlign = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colReplaceFormat = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colDisplayReplaceDataType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cmsRemove = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmRemove = New System.Windows.Forms.ToolStripMenuItem
        Me.lbldgvReplaceDataType = New System.Windows.Forms.Label
        Me.lbldgvReplaceFormat = New System.Windows.Forms.Label
        Me.lbldgvTextAlign = New System.Windows.Forms.Label
        Me.lbldgvReplacePAD = New System.Windows.Forms.Label
        Me.lbldgvLoopID = New System.Windows.Forms.Label
        Me.lbldgvReplaceFLD = New System.Windows.Forms.Label
        Me.lbldgvReplaceVAR = New System.Windows.Forms.Label
        Me.pnlBottom = New System.Windows.Forms.Panel
        Me.lblResultCount = New System.Windows.Forms.Label
        Me.cmdSave = New System.Windows.Forms.Button
        Me.ttManageReports = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.picLogo = New System.Windows.Forms.PictureBox
        Me.lblTitle = New System.Windows.Forms.Label
        Me.pnlFooter.SuspendLayout()
        Me.pnlSearch.SuspendLayout()
        Me.pnlTop.SuspendLayout()
        CType(Me.dgvReportVariables, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsRemove.SuspendLayout()
        Me.pnlBottom.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlFooter
        '
        Me.pnlFooter.BackColor = System.Drawing.Color.Transparent
        Me.pnlFooter.Controls.Add(Me.lblStatus)
        Me.pnlFooter.Controls.Add(Me.lblGenerateEnum)
        Me.pnlFooter.Controls.Add(Me.lblAddReportOrderIn)
        Me.pnlFooter.Controls.Add(Me.pnlSearch)
        Me.pnlFooter.Controls.Add(Me.lblRemove)
        Me.pnlFooter.Controls.Add(Me.lblAddNew)
        Me.pnlFooter.Controls.Add(Me.lblUpdate)
        Me.pnlFooter.Controls.Add(Me.lblExit)
        Me.pnlFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlFooter.Location = New System.Drawing.Point(0, 670)
        Me.pnlFooter.Name = "pnlFooter"
        Me.pnlFooter.Size = New System.Drawing.Size(1018, 70)
        Me.pnlFooter.TabIndex = 45
        '
        'lblStatus
        '
        Me.lblStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblStatus.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.Red
        Me.lblStatus.Location = New System.Drawing.Point(420, 0)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(416, 70)
        Me.lblStatus.TabIndex = 6
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGenerateEnum
        '
        Me.lblGenerateEnum.BackColor = System.Drawing.Color.Transparent
        Me.lblGenerateEnum.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblGenerateEnum.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblGenerateEnum.ForeColor = System.Drawing.Color.Purple
        Me.lblGenerateEnum.Image = My.Resources.Resources._ENUM
        Me.lblGenerateEnum.Location = New System.Drawing.Point(350, 0)
        Me.lblGenerateEnum.Name = "lblGenerateEnum"
        Me.lblGenerateEnum.Size = New System.Drawing.Size(70, 70)
        Me.lblGenerateEnum.TabIndex = 5
        Me.lblGenerateEnum.Tag = "1"
        Me.lblGenerateEnum.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttManageReports.SetToolTip(Me.lblGenerateEnum, "Generate Enum [Ctrl + E]")
        '
        'lblAddReportOrderIn
        '
        Me.lblAddReportOrderIn.BackColor = System.Drawing.Color.Transparent
        Me.lblAddReportOrderIn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblAddReportOrderIn.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblAddReportOrderIn.ForeColor = System.Drawing.Color.Purple
        Me.lblAddReportOrderIn.Image = My.Resources.Resources.Copy
        Me.lblAddReportOrderIn.Location = New System.Drawing.Point(280, 0)
        Me.lblAddReportOrderIn.Name = "lblAddReportOrderIn"
        Me.lblAddReportOrderIn.Size = New System.Drawing.Size(70, 70)
        Me.lblAddReportOrderIn.TabIndex = 4
        Me.lblAddReportOrderIn.Tag = "1"
        Me.lblAddReportOrderIn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttManageReports.SetToolTip(Me.lblAddReportOrderIn, "Add Report Order In [Ctrl + D]")
        '
        'pnlSearch
        '
        Me.pnlSearch.Controls.Add(Me.txtSearch)
        Me.pnlSearch.Controls.Add(Me.lblFind)
        Me.pnlSearch.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlSearch.Location = New System.Drawing.Point(836, 0)
        Me.pnlSearch.Name = "pnlSearch"
        Me.pnlSearch.Size = New System.Drawing.Size(182, 70)
        Me.pnlSearch.TabIndex = 7
        '
        'txtSearch
        '
        Me.txtSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSearch.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch.Location = New System.Drawing.Point(34, 22)
        Me.txtSearch.MaxLength = 100
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(67, 25)
        Me.txtSearch.TabIndex = 0
        Me.txtSearch.TabStop = False
        '
        'lblFind
        '
        Me.lblFind.BackColor = System.Drawing.Color.Transparent
        Me.lblFind.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblFind.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblFind.ForeColor = System.Drawing.Color.Purple
        Me.lblFind.Image = My.Resources.Resources.Find
        Me.lblFind.Location = New System.Drawing.Point(112, 0)
        Me.lblFind.Name = "lblFind"
        Me.lblFind.Size = New System.Drawing.Size(70, 70)
        Me.lblFind.TabIndex = 1
        Me.lblFind.Tag = "1"
        Me.lblFind.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttManageReports.SetToolTip(Me.lblFind, "Find [Ctrl + F]")
        '
        'lblRemove
        '
        Me.lblRemove.BackColor = System.Drawing.Color.Transparent
        Me.lblRemove.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblRemove.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblRemove.ForeColor = System.Drawing.Color.Purple
        Me.lblRemove.Image = My.Resources.Resources.Remove
        Me.lblRemove.Location = New System.Drawing.Point(210, 0)
        Me.lblRemove.Name = "lblRemove"
        Me.lblRemove.Size = New System.Drawing.Size(70, 70)
        Me.lblRemove.TabIndex = 3
        Me.lblRemove.Tag = "1"
        Me.lblRemove.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttManageReports.SetToolTip(Me.lblRemove, "Remove Report [Ctrl + Delete]")
        '
        'lblAddNew
        '
        Me.lblAddNew.BackColor = System.Drawing.Color.Transparent
        Me.lblAddNew.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblAddNew.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblAddNew.ForeColor = System.Drawing.Color.Purple
        Me.lblAddNew.Image = My.Resources.Resources.AddNew
        Me.lblAddNew.Location = New System.Drawing.Point(140, 0)
        Me.lblAddNew.Name = "lblAddNew"
        Me.lblAddNew.Size = New System.Drawing.Size(70, 70)
        Me.lblAddNew.TabIndex = 2
        Me.lblAddNew.Tag = "1"
        Me.lblAddNew.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttManageReports.SetToolTip(Me.lblAddNew, "Add New [Ctrl + N]")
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
        Me.ttManageReports.SetToolTip(Me.lblUpdate, "Update [Ctrl + S]")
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
        Me.ttManageReports.SetToolTip(Me.lblExit, "Exit [Esc]")
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.lblDisplayReportOrder)
        Me.pnlTop.Controls.Add(Me.cmbReportMode)
        Me.pnlTop.Controls.Add(Me.lblReportMode)
        Me.pnlTop.Controls.Add(Me.txtLocationID)
        Me.pnlTop.Controls.Add(Me.lblLocationID)
        Me.pnlTop.Controls.Add(Me.txtCompanyID)
        Me.pnlTop.Controls.Add(Me.lblCompanyID)
        Me.pnlTop.Controls.Add(Me.lblReportOrder)
        Me.pnlTop.Controls.Add(Me.lblReportText)
        Me.pnlTop.Controls.Add(Me.txtReportText)
        Me.pnlTop.Controls.Add(Me.txtReportTitle)
        Me.pnlTop.Controls.Add(Me.lblReportTitle)
        Me.pnlTop.Location = New System.Drawing.Point(12, 80)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(994, 290)
        Me.pnlTop.TabIndex = 1
        '
        'lblDisplayReportOrder
        '
        Me.lblDisplayReportOrder.BackColor = System.Drawing.Color.White
        Me.lblDisplayReportOrder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDisplayReportOrder.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisplayReportOrder.Location = New System.Drawing.Point(865, 12)
        Me.lblDisplayReportOrder.Name = "lblDisplayReportOrder"
        Me.lblDisplayReportOrder.Size = New System.Drawing.Size(107, 23)
        Me.lblDisplayReportOrder.TabIndex = 5
        Me.lblDisplayReportOrder.Text = "0"
        Me.lblDisplayReportOrder.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbReportMode
        '
        Me.cmbReportMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbReportMode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbReportMode.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbReportMode.FormattingEnabled = True
        Me.cmbReportMode.Location = New System.Drawing.Point(583, 9)
        Me.cmbReportMode.Name = "cmbReportMode"
        Me.cmbReportMode.Size = New System.Drawing.Size(165, 28)
        Me.cmbReportMode.TabIndex = 3
        '
        'lblReportMode
        '
        Me.lblReportMode.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReportMode.Location = New System.Drawing.Point(490, 12)
        Me.lblReportMode.Name = "lblReportMode"
        Me.lblReportMode.Size = New System.Drawing.Size(86, 23)
        Me.lblReportMode.TabIndex = 2
        Me.lblReportMode.Text = "Report &Mode"
        Me.lblReportMode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLocationID
        '
        Me.txtLocationID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLocationID.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLocationID.Location = New System.Drawing.Point(583, 44)
        Me.txtLocationID.MaxLength = 64
        Me.txtLocationID.Name = "txtLocationID"
        Me.txtLocationID.Size = New System.Drawing.Size(389, 25)
        Me.txtLocationID.TabIndex = 9
        '
        'lblLocationID
        '
        Me.lblLocationID.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLocationID.Location = New System.Drawing.Point(490, 45)
        Me.lblLocationID.Name = "lblLocationID"
        Me.lblLocationID.Size = New System.Drawing.Size(86, 23)
        Me.lblLocationID.TabIndex = 8
        Me.lblLocationID.Text = "&Location ID"
        Me.lblLocationID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCompanyID
        '
        Me.txtCompanyID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCompanyID.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyID.Location = New System.Drawing.Point(95, 44)
        Me.txtCompanyID.MaxLength = 64
        Me.txtCompanyID.Name = "txtCompanyID"
        Me.txtCompanyID.Size = New System.Drawing.Size(389, 25)
        Me.txtCompanyID.TabIndex = 7
        '
        'lblCompanyID
        '
        Me.lblCompanyID.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompanyID.Location = New System.Drawing.Point(3, 45)
        Me.lblCompanyID.Name = "lblCompanyID"
        Me.lblCompanyID.Size = New System.Drawing.Size(86, 23)
        Me.lblCompanyID.TabIndex = 6
        Me.lblCompanyID.Text = "&Company ID"
        Me.lblCompanyID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblReportOrder
        '
        Me.lblReportOrder.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReportOrder.Location = New System.Drawing.Point(754, 12)
        Me.lblReportOrder.Name = "lblReportOrder"
        Me.lblReportOrder.Size = New System.Drawing.Size(105, 23)
        Me.lblReportOrder.TabIndex = 4
        Me.lblReportOrder.Text = "Report &Order"
        Me.lblReportOrder.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblReportText
        '
        Me.lblReportText.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReportText.Location = New System.Drawing.Point(3, 77)
        Me.lblReportText.Name = "lblReportText"
        Me.lblReportText.Size = New System.Drawing.Size(86, 23)
        Me.lblReportText.TabIndex = 10
        Me.lblReportText.Text = "T&ext"
        Me.lblReportText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtReportText
        '
        Me.txtReportText.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtReportText.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReportText.Location = New System.Drawing.Point(95, 76)
        Me.txtReportText.Multiline = True
        Me.txtReportText.Name = "txtReportText"
        Me.txtReportText.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtReportText.Size = New System.Drawing.Size(877, 203)
        Me.txtReportText.TabIndex = 11
        '
        'txtReportTitle
        '
        Me.txtReportTitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtReportTitle.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReportTitle.Location = New System.Drawing.Point(95, 11)
        Me.txtReportTitle.MaxLength = 100
        Me.txtReportTitle.Name = "txtReportTitle"
        Me.txtReportTitle.Size = New System.Drawing.Size(389, 25)
        Me.txtReportTitle.TabIndex = 1
        '
        'lblReportTitle
        '
        Me.lblReportTitle.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReportTitle.Location = New System.Drawing.Point(3, 12)
        Me.lblReportTitle.Name = "lblReportTitle"
        Me.lblReportTitle.Size = New System.Drawing.Size(86, 23)
        Me.lblReportTitle.TabIndex = 0
        Me.lblReportTitle.Text = "&Title"
        Me.lblReportTitle.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbReplaceDataType
        '
        Me.cmbReplaceDataType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbReplaceDataType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbReplaceDataType.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbReplaceDataType.FormattingEnabled = True
        Me.cmbReplaceDataType.Location = New System.Drawing.Point(856, 213)
        Me.cmbReplaceDataType.Name = "cmbReplaceDataType"
        Me.cmbReplaceDataType.Size = New System.Drawing.Size(89, 28)
        Me.cmbReplaceDataType.TabIndex = 14
        '
        'txtReplaceFormat
        '
        Me.txtReplaceFormat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtReplaceFormat.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReplaceFormat.Location = New System.Drawing.Point(693, 213)
        Me.txtReplaceFormat.MaxLength = 25
        Me.txtReplaceFormat.Name = "txtReplaceFormat"
        Me.txtReplaceFormat.Size = New System.Drawing.Size(161, 25)
        Me.txtReplaceFormat.TabIndex = 13
        '
        'cmbTextAlign
        '
        Me.cmbTextAlign.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTextAlign.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbTextAlign.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTextAlign.FormattingEnabled = True
        Me.cmbTextAlign.Location = New System.Drawing.Point(582, 213)
        Me.cmbTextAlign.Name = "cmbTextAlign"
        Me.cmbTextAlign.Size = New System.Drawing.Size(109, 28)
        Me.cmbTextAlign.TabIndex = 12
        '
        'txtReplacePAD
        '
        Me.txtReplacePAD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtReplacePAD.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReplacePAD.Location = New System.Drawing.Point(501, 213)
        Me.txtReplacePAD.MaxLength = 3
        Me.txtReplacePAD.Name = "txtReplacePAD"
        Me.txtReplacePAD.Size = New System.Drawing.Size(79, 25)
        Me.txtReplacePAD.TabIndex = 11
        Me.txtReplacePAD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLoopID
        '
        Me.txtLoopID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLoopID.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLoopID.Location = New System.Drawing.Point(443, 213)
        Me.txtLoopID.MaxLength = 2
        Me.txtLoopID.Name = "txtLoopID"
        Me.txtLoopID.Size = New System.Drawing.Size(57, 25)
        Me.txtLoopID.TabIndex = 10
        Me.txtLoopID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtReplaceFLD
        '
        Me.txtReplaceFLD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtReplaceFLD.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReplaceFLD.Location = New System.Drawing.Point(271, 213)
        Me.txtReplaceFLD.MaxLength = 50
        Me.txtReplaceFLD.Name = "txtReplaceFLD"
        Me.txtReplaceFLD.Size = New System.Drawing.Size(171, 25)
        Me.txtReplaceFLD.TabIndex = 9
        '
        'txtReplaceVAR
        '
        Me.txtReplaceVAR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtReplaceVAR.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReplaceVAR.Location = New System.Drawing.Point(95, 213)
        Me.txtReplaceVAR.MaxLength = 50
        Me.txtReplaceVAR.Name = "txtReplaceVAR"
        Me.txtReplaceVAR.Size = New System.Drawing.Size(175, 25)
        Me.txtReplaceVAR.TabIndex = 1
        '
        'dgvReportVariables
        '
        Me.dgvReportVariables.AllowUserToAddRows = False
        Me.dgvReportVariables.AllowUserToDeleteRows = False
        Me.dgvReportVariables.AllowUserToResizeColumns = False
        Me.dgvReportVariables.AllowUserToResizeRows = False
        Me.dgvReportVariables.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvReportVariables.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgvReportVariables.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvReportVariables.ColumnHeadersVisible = False
        Me.dgvReportVariables.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colReportsRAutoID, Me.colTextAlign, Me.colReplaceDataType, Me.colReplaceVAR, Me.colReplaceFLD, Me.colLoopID, Me.colReplacePAD, Me.colDisplayTextAlign, Me.colReplaceFormat, Me.colDisplayReplaceDataType})
        Me.dgvReportVariables.ContextMenuStrip = Me.cmsRemove
        Me.dgvReportVariables.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvReportVariables.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvReportVariables.Location = New System.Drawing.Point(95, 39)
        Me.dgvReportVariables.Name = "dgvReportVariables"
        Me.dgvReportVariables.ReadOnly = True
        Me.dgvReportVariables.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgvReportVariables.RowHeadersVisible = False
        Me.dgvReportVariables.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvReportVariables.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvReportVariables.Size = New System.Drawing.Size(850, 172)
        Me.dgvReportVariables.TabIndex = 8
        Me.dgvReportVariables.TabStop = False
        '
        'colReportsRAutoID
        '
        Me.colReportsRAutoID.DataPropertyName = "ReportsRAutoID"
        Me.colReportsRAutoID.HeaderText = "ReportsRAutoID"
        Me.colReportsRAutoID.Name = "colReportsRAutoID"
        Me.colReportsRAutoID.ReadOnly = True
        Me.colReportsRAutoID.Visible = False
        '
        'colTextAlign
        '
        Me.colTextAlign.DataPropertyName = "TextAlign"
        Me.colTextAlign.HeaderText = "TextAlign"
        Me.colTextAlign.Name = "colTextAlign"
        Me.colTextAlign.ReadOnly = True
        Me.colTextAlign.Visible = False
        '
        'colReplaceDataType
        '
        Me.colReplaceDataType.DataPropertyName = "ReplaceDataType"
        Me.colReplaceDataType.HeaderText = "ReplaceDataType"
        Me.colReplaceDataType.Name = "colReplaceDataType"
        Me.colReplaceDataType.ReadOnly = True
        Me.colReplaceDataType.Visible = False
        '
        'colReplaceVAR
        '
        Me.colReplaceVAR.DataPropertyName = "ReplaceVAR"
        Me.colReplaceVAR.HeaderText = "ReplaceVAR"
        Me.colReplaceVAR.Name = "colReplaceVAR"
        Me.colReplaceVAR.ReadOnly = True
        Me.colReplaceVAR.Width = 172
        '
        'colReplaceFLD
        '
        Me.colReplaceFLD.DataPropertyName = "ReplaceFLD"
        Me.colReplaceFLD.HeaderText = "ReplaceFLD"
        Me.colReplaceFLD.Name = "colReplaceFLD"
        Me.colReplaceFLD.ReadOnly = True
        Me.colReplaceFLD.Width = 173
        '
        'colLoopID
        '
        Me.colLoopID.DataPropertyName = "LoopID"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colLoopID.DefaultCellStyle = DataGridViewCellStyle3
        Me.colLoopID.HeaderText = "LoopID"
        Me.colLoopID.Name = "colLoopID"
        Me.colLoopID.ReadOnly = True
        Me.colLoopID.Width = 58
        '
        'colReplacePAD
        '
        Me.colReplacePAD.DataPropertyName = "ReplacePAD"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colReplacePAD.DefaultCellStyle = DataGridViewCellStyle4
        Me.colReplacePAD.HeaderText = "ReplacePAD"
        Me.colReplacePAD.Name = "colReplacePAD"
        Me.colReplacePAD.ReadOnly = True
        Me.colReplacePAD.Width = 81
        '
        'colDisplayTextAlign
        '
        Me.colDisplayTextAlign.DataPropertyName = "DisplayTextAlign"
        Me.colDisplayTextAlign.HeaderText = "DisplayTextAlign"
        Me.colDisplayTextAlign.Name = "colDisplayTextAlign"
        Me.colDisplayTextAlign.ReadOnly = True
        Me.colDisplayTextAlign.Width = 111
        '
        'colReplaceFormat
        '
        Me.colReplaceFormat.DataPropertyName = "ReplaceFormat"
        Me.colReplaceFormat.HeaderText = "ReplaceFormat"
        Me.colReplaceFormat.Name = "colReplaceFormat"
        Me.colReplaceFormat.ReadOnly = True
        Me.colReplaceFormat.Width = 163
        '
        'colDisplayReplaceDataType
        '
        Me.colDisplayReplaceDataType.DataPropertyName = "DisplayReplaceDataType"
        Me.colDisplayReplaceDataType.HeaderText = "DisplayReplaceDataType"
        Me.colDisplayReplaceDataType.Name = "colDisplayReplaceDataType"
        Me.colDisplayReplaceDataType.ReadOnly = True
        Me.colDisplayReplaceDataType.Width = 92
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
        'lbldgvReplaceDataType
        '
        Me.lbldgvReplaceDataType.BackColor = System.Drawing.Color.Silver
        Me.lbldgvReplaceDataType.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbldgvReplaceDataType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldgvReplaceDataType.ForeColor = System.Drawing.Color.White
        Me.lbldgvReplaceDataType.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbldgvReplaceDataType.Location = New System.Drawing.Point(854, 15)
        Me.lbldgvReplaceDataType.Name = "lbldgvReplaceDataType"
        Me.lbldgvReplaceDataType.Size = New System.Drawing.Size(91, 23)
        Me.lbldgvReplaceDataType.TabIndex = 7
        Me.lbldgvReplaceDataType.Tag = ""
        Me.lbldgvReplaceDataType.Text = "Data Type"
        Me.lbldgvReplaceDataType.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbldgvReplaceFormat
        '
        Me.lbldgvReplaceFormat.BackColor = System.Drawing.Color.Silver
        Me.lbldgvReplaceFormat.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbldgvReplaceFormat.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldgvReplaceFormat.ForeColor = System.Drawing.Color.White
        Me.lbldgvReplaceFormat.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbldgvReplaceFormat.Location = New System.Drawing.Point(691, 15)
        Me.lbldgvReplaceFormat.Name = "lbldgvReplaceFormat"
        Me.lbldgvReplaceFormat.Size = New System.Drawing.Size(162, 23)
        Me.lbldgvReplaceFormat.TabIndex = 6
        Me.lbldgvReplaceFormat.Tag = ""
        Me.lbldgvReplaceFormat.Text = "Format"
        Me.lbldgvReplaceFormat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbldgvTextAlign
        '
        Me.lbldgvTextAlign.BackColor = System.Drawing.Color.Silver
        Me.lbldgvTextAlign.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbldgvTextAlign.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldgvTextAlign.ForeColor = System.Drawing.Color.White
        Me.lbldgvTextAlign.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbldgvTextAlign.Location = New System.Drawing.Point(580, 15)
        Me.lbldgvTextAlign.Name = "lbldgvTextAlign"
        Me.lbldgvTextAlign.Size = New System.Drawing.Size(110, 23)
        Me.lbldgvTextAlign.TabIndex = 5
        Me.lbldgvTextAlign.Tag = ""
        Me.lbldgvTextAlign.Text = "Text Align"
        Me.lbldgvTextAlign.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbldgvReplacePAD
        '
        Me.lbldgvReplacePAD.BackColor = System.Drawing.Color.Silver
        Me.lbldgvReplacePAD.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbldgvReplacePAD.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldgvReplacePAD.ForeColor = System.Drawing.Color.White
        Me.lbldgvReplacePAD.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbldgvReplacePAD.Location = New System.Drawing.Point(499, 15)
        Me.lbldgvReplacePAD.Name = "lbldgvReplacePAD"
        Me.lbldgvReplacePAD.Size = New System.Drawing.Size(80, 23)
        Me.lbldgvReplacePAD.TabIndex = 4
        Me.lbldgvReplacePAD.Tag = ""
        Me.lbldgvReplacePAD.Text = "PAD"
        Me.lbldgvReplacePAD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbldgvLoopID
        '
        Me.lbldgvLoopID.BackColor = System.Drawing.Color.Silver
        Me.lbldgvLoopID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbldgvLoopID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldgvLoopID.ForeColor = System.Drawing.Color.White
        Me.lbldgvLoopID.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbldgvLoopID.Location = New System.Drawing.Point(441, 15)
        Me.lbldgvLoopID.Name = "lbldgvLoopID"
        Me.lbldgvLoopID.Size = New System.Drawing.Size(57, 23)
        Me.lbldgvLoopID.TabIndex = 3
        Me.lbldgvLoopID.Tag = ""
        Me.lbldgvLoopID.Text = "Loop"
        Me.lbldgvLoopID.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbldgvReplaceFLD
        '
        Me.lbldgvReplaceFLD.BackColor = System.Drawing.Color.Silver
        Me.lbldgvReplaceFLD.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbldgvReplaceFLD.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldgvReplaceFLD.ForeColor = System.Drawing.Color.White
        Me.lbldgvReplaceFLD.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbldgvReplaceFLD.Location = New System.Drawing.Point(268, 15)
        Me.lbldgvReplaceFLD.Name = "lbldgvReplaceFLD"
        Me.lbldgvReplaceFLD.Size = New System.Drawing.Size(172, 23)
        Me.lbldgvReplaceFLD.TabIndex = 2
        Me.lbldgvReplaceFLD.Tag = ""
        Me.lbldgvReplaceFLD.Text = "Data Field"
        Me.lbldgvReplaceFLD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbldgvReplaceVAR
        '
        Me.lbldgvReplaceVAR.BackColor = System.Drawing.Color.Silver
        Me.lbldgvReplaceVAR.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbldgvReplaceVAR.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldgvReplaceVAR.ForeColor = System.Drawing.Color.White
        Me.lbldgvReplaceVAR.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbldgvReplaceVAR.Location = New System.Drawing.Point(95, 15)
        Me.lbldgvReplaceVAR.Name = "lbldgvReplaceVAR"
        Me.lbldgvReplaceVAR.Size = New System.Drawing.Size(172, 23)
        Me.lbldgvReplaceVAR.TabIndex = 0
        Me.lbldgvReplaceVAR.Tag = ""
        Me.lbldgvReplaceVAR.Text = "&Variable"
        Me.lbldgvReplaceVAR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.lblResultCount)
        Me.pnlBottom.Controls.Add(Me.dgvReportVariables)
        Me.pnlBottom.Controls.Add(Me.cmdSave)
        Me.pnlBottom.Controls.Add(Me.lbldgvReplaceVAR)
        Me.pnlBottom.Controls.Add(Me.cmbReplaceDataType)
        Me.pnlBottom.Controls.Add(Me.lbldgvReplaceFLD)
        Me.pnlBottom.Controls.Add(Me.txtReplaceFormat)
        Me.pnlBottom.Controls.Add(Me.lbldgvLoopID)
        Me.pnlBottom.Controls.Add(Me.cmbTextAlign)
        Me.pnlBottom.Controls.Add(Me.lbldgvReplacePAD)
        Me.pnlBottom.Controls.Add(Me.txtReplacePAD)
        Me.pnlBottom.Controls.Add(Me.lbldgvTextAlign)
        Me.pnlBottom.Controls.Add(Me.txtLoopID)
        Me.pnlBottom.Controls.Add(Me.lbldgvReplaceFormat)
        Me.pnlBottom.Controls.Add(Me.txtReplaceFLD)
        Me.pnlBottom.Controls.Add(Me.lbldgvReplaceDataType)
        Me.pnlBottom.Controls.Add(Me.txtReplaceVAR)
        Me.pnlBottom.Location = New System.Drawing.Point(12, 375)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(994, 253)
        Me.pnlBottom.TabIndex = 2
        '
        'lblResultCount
        '
        Me.lblResultCount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResultCount.Location = New System.Drawing.Point(951, 15)
        Me.lblResultCount.Name = "lblResultCount"
        Me.lblResultCount.Size = New System.Drawing.Size(30, 23)
        Me.lblResultCount.TabIndex = 16
        Me.lblResultCount.Text = "00"
        Me.lblResultCount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.Color.White
        Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdSave.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.Image = My.Resources.Resources.WZSAVE
        Me.cmdSave.Location = New System.Drawing.Point(949, 213)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(23, 25)
        Me.cmdSave.TabIndex = 15
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'ttManageReports
        '
        Me.ttManageReports.IsBalloon = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.picLogo)
        Me.Panel1.Controls.Add(Me.lblTitle)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1018, 80)
        Me.Panel1.TabIndex = 0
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
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(23, 24)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(504, 23)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Manage Reports"
        '
        'ManageReports
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1018, 740)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlBottom)
        Me.Controls.Add(Me.pnlTop)
        Me.Controls.Add(Me.pnlFooter)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "ManageReports"
        Me.Text = "Manage Reports"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlFooter.ResumeLayout(False)
        Me.pnlSearch.ResumeLayout(False)
        Me.pnlSearch.PerformLayout()
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        CType(Me.dgvReportVariables, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsRemove.ResumeLayout(False)
        Me.pnlBottom.ResumeLayout(False)
        Me.pnlBottom.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlFooter As System.Windows.Forms.Panel
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents pnlSearch As System.Windows.Forms.Panel
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents lblFind As System.Windows.Forms.Label
    Friend WithEvents lblRemove As System.Windows.Forms.Label
    Friend WithEvents lblAddNew As System.Windows.Forms.Label
    Friend WithEvents lblUpdate As System.Windows.Forms.Label
    Friend WithEvents lblExit As System.Windows.Forms.Label
    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents lblReportText As System.Windows.Forms.Label
    Friend WithEvents txtReportText As System.Windows.Forms.TextBox
    Friend WithEvents txtReportTitle As System.Windows.Forms.TextBox
    Friend WithEvents lblReportTitle As System.Windows.Forms.Label
    Friend WithEvents lblReportOrder As System.Windows.Forms.Label
    Friend WithEvents txtLocationID As System.Windows.Forms.TextBox
    Friend WithEvents lblLocationID As System.Windows.Forms.Label
    Friend WithEvents txtCompanyID As System.Windows.Forms.TextBox
    Friend WithEvents lblCompanyID As System.Windows.Forms.Label
    Friend WithEvents lblReportMode As System.Windows.Forms.Label
    Friend WithEvents cmbReportMode As System.Windows.Forms.ComboBox
    Friend WithEvents lbldgvTextAlign As System.Windows.Forms.Label
    Friend WithEvents lbldgvReplacePAD As System.Windows.Forms.Label
    Friend WithEvents lbldgvLoopID As System.Windows.Forms.Label
    Friend WithEvents lbldgvReplaceFLD As System.Windows.Forms.Label
    Friend WithEvents lbldgvReplaceVAR As System.Windows.Forms.Label
    Friend WithEvents lbldgvReplaceDataType As System.Windows.Forms.Label
    Friend WithEvents lbldgvReplaceFormat As System.Windows.Forms.Label
    Friend WithEvents dgvReportVariables As System.Windows.Forms.DataGridView
    Friend WithEvents txtReplaceFLD As System.Windows.Forms.TextBox
    Friend WithEvents txtReplaceVAR As System.Windows.Forms.TextBox
    Friend WithEvents txtLoopID As System.Windows.Forms.TextBox
    Friend WithEvents cmbReplaceDataType As System.Windows.Forms.ComboBox
    Friend WithEvents txtReplaceFormat As System.Windows.Forms.TextBox
    Friend WithEvents cmbTextAlign As System.Windows.Forms.ComboBox
    Friend WithEvents txtReplacePAD As System.Windows.Forms.TextBox
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents lblAddReportOrderIn As System.Windows.Forms.Label
    Friend WithEvents ttManageReports As System.Windows.Forms.ToolTip
    Friend WithEvents lblGenerateEnum As System.Windows.Forms.Label
    Friend WithEvents cmsRemove As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmRemove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblResultCount As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblDisplayReportOrder As System.Windows.Forms.Label
    Friend WithEvents colReportsRAutoID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTextAlign As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colReplaceDataType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colReplaceVAR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colReplaceFLD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLoopID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colReplacePAD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDisplayTextAlign As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colReplaceFormat As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDisplayReplaceDataType As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
