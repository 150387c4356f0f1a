<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SerialNumber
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
        Dim dgvStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SerialNumber))
        Me.pnlTop = New System.Windows.Forms.Panel
        Me.picLogo = New System.Windows.Forms.PictureBox
        Me.lblTitle = New System.Windows.Forms.Label
        Me.pnlFooter = New System.Windows.Forms.Panel
        Me.lblStatus = New System.Windows.Forms.Label
        Me.lblEnum = New System.Windows.Forms.Label
        Me.lblExit = New System.Windows.Forms.Label
        Me.pnlSerialNumber = New System.Windows.Forms.Panel
        Me.lbldgvSerialNumber = New System.Windows.Forms.Label
        Me.txtSerialNumber = New System.Windows.Forms.TextBox
        Me.cmbFormat = New System.Windows.Forms.ComboBox
        Me.lblResultCount = New System.Windows.Forms.Label
        Me.cmdSave = New System.Windows.Forms.Button
        Me.txtLocationID = New System.Windows.Forms.TextBox
        Me.txtCompanyID = New System.Windows.Forms.TextBox
        Me.txtPostfix = New System.Windows.Forms.TextBox
        Me.txtValue = New System.Windows.Forms.TextBox
        Me.txtPrefix = New System.Windows.Forms.TextBox
        Me.txtTitle = New System.Windows.Forms.TextBox
        Me.lbldgvLocationID = New System.Windows.Forms.Label
        Me.lbldgvCompanyID = New System.Windows.Forms.Label
        Me.lbldgvFormat = New System.Windows.Forms.Label
        Me.lbldgvPostfix = New System.Windows.Forms.Label
        Me.lbldgvValue = New System.Windows.Forms.Label
        Me.lbldgvPrefix = New System.Windows.Forms.Label
        Me.lbldgvTitle = New System.Windows.Forms.Label
        Me.dgvSerialNumber = New System.Windows.Forms.DataGridView
        Me.colSerialNoAutoID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colSerialNoID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colSerialNoPrompt = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colSerialNoPrefix = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colSerialNoValue = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colSerialNoPostFix = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colSerialNumberFormat = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colCompanyID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colLocationID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cmsRemove = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmRemove = New System.Windows.Forms.ToolStripMenuItem
        Me.ttSerialNumber = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlTop.SuspendLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFooter.SuspendLayout()
        Me.pnlSerialNumber.SuspendLayout()
        CType(Me.dgvSerialNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsRemove.SuspendLayout()
        Me.SuspendLayout()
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
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(23, 24)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(504, 23)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Serial Number"
        '
        'pnlFooter
        '
        Me.pnlFooter.BackColor = System.Drawing.Color.Transparent
        Me.pnlFooter.Controls.Add(Me.lblStatus)
        Me.pnlFooter.Controls.Add(Me.lblEnum)
        Me.pnlFooter.Controls.Add(Me.lblExit)
        Me.pnlFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlFooter.Location = New System.Drawing.Point(0, 670)
        Me.pnlFooter.Name = "pnlFooter"
        Me.pnlFooter.Size = New System.Drawing.Size(1018, 70)
        Me.pnlFooter.TabIndex = 46
        '
        'lblStatus
        '
        Me.lblStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblStatus.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.Red
        Me.lblStatus.Location = New System.Drawing.Point(140, 0)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(878, 70)
        Me.lblStatus.TabIndex = 2
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEnum
        '
        Me.lblEnum.BackColor = System.Drawing.Color.Transparent
        Me.lblEnum.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblEnum.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblEnum.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblEnum.Image = My.Resources.Resources._ENUM
        Me.lblEnum.Location = New System.Drawing.Point(70, 0)
        Me.lblEnum.Name = "lblEnum"
        Me.lblEnum.Size = New System.Drawing.Size(70, 70)
        Me.lblEnum.TabIndex = 1
        Me.lblEnum.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttSerialNumber.SetToolTip(Me.lblEnum, "Generate Enum [Ctrl + E]")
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
        Me.ttSerialNumber.SetToolTip(Me.lblExit, "Exit [Esc]")
        '
        'pnlSerialNumber
        '
        Me.pnlSerialNumber.Controls.Add(Me.lbldgvSerialNumber)
        Me.pnlSerialNumber.Controls.Add(Me.txtSerialNumber)
        Me.pnlSerialNumber.Controls.Add(Me.cmbFormat)
        Me.pnlSerialNumber.Controls.Add(Me.lblResultCount)
        Me.pnlSerialNumber.Controls.Add(Me.cmdSave)
        Me.pnlSerialNumber.Controls.Add(Me.txtLocationID)
        Me.pnlSerialNumber.Controls.Add(Me.txtCompanyID)
        Me.pnlSerialNumber.Controls.Add(Me.txtPostfix)
        Me.pnlSerialNumber.Controls.Add(Me.txtValue)
        Me.pnlSerialNumber.Controls.Add(Me.txtPrefix)
        Me.pnlSerialNumber.Controls.Add(Me.txtTitle)
        Me.pnlSerialNumber.Controls.Add(Me.lbldgvLocationID)
        Me.pnlSerialNumber.Controls.Add(Me.lbldgvCompanyID)
        Me.pnlSerialNumber.Controls.Add(Me.lbldgvFormat)
        Me.pnlSerialNumber.Controls.Add(Me.lbldgvPostfix)
        Me.pnlSerialNumber.Controls.Add(Me.lbldgvValue)
        Me.pnlSerialNumber.Controls.Add(Me.lbldgvPrefix)
        Me.pnlSerialNumber.Controls.Add(Me.lbldgvTitle)
        Me.pnlSerialNumber.Controls.Add(Me.dgvSerialNumber)
        Me.pnlSerialNumber.Location = New System.Drawing.Point(12, 80)
        Me.pnlSerialNumber.Name = "pnlSerialNumber"
        Me.pnlSerialNumber.Size = New System.Drawing.Size(999, 550)
        Me.pnlSerialNumber.TabIndex = 1
        '
        'lbldgvSerialNumber
        '
        Me.lbldgvSerialNumber.BackColor = System.Drawing.Color.Silver
        Me.lbldgvSerialNumber.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbldgvSerialNumber.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldgvSerialNumber.ForeColor = System.Drawing.Color.White
        Me.lbldgvSerialNumber.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbldgvSerialNumber.Location = New System.Drawing.Point(27, 40)
        Me.lbldgvSerialNumber.Name = "lbldgvSerialNumber"
        Me.lbldgvSerialNumber.Size = New System.Drawing.Size(67, 23)
        Me.lbldgvSerialNumber.TabIndex = 1
        Me.lbldgvSerialNumber.Tag = ""
        Me.lbldgvSerialNumber.Text = "Number"
        Me.lbldgvSerialNumber.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSerialNumber
        '
        Me.txtSerialNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSerialNumber.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSerialNumber.Location = New System.Drawing.Point(27, 494)
        Me.txtSerialNumber.Name = "txtSerialNumber"
        Me.txtSerialNumber.Size = New System.Drawing.Size(67, 25)
        Me.txtSerialNumber.TabIndex = 10
        Me.txtSerialNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbFormat
        '
        Me.cmbFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFormat.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbFormat.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFormat.FormattingEnabled = True
        Me.cmbFormat.Items.AddRange(New Object() {"0", "00", "000", "0000", "00000", "000000"})
        Me.cmbFormat.Location = New System.Drawing.Point(568, 494)
        Me.cmbFormat.Name = "cmbFormat"
        Me.cmbFormat.Size = New System.Drawing.Size(92, 28)
        Me.cmbFormat.TabIndex = 15
        '
        'lblResultCount
        '
        Me.lblResultCount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResultCount.Location = New System.Drawing.Point(807, 16)
        Me.lblResultCount.Name = "lblResultCount"
        Me.lblResultCount.Size = New System.Drawing.Size(143, 23)
        Me.lblResultCount.TabIndex = 0
        Me.lblResultCount.Text = "00"
        Me.lblResultCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.Color.White
        Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdSave.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.Image = My.Resources.Resources.WZSAVE
        Me.cmdSave.Location = New System.Drawing.Point(952, 494)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(23, 25)
        Me.cmdSave.TabIndex = 18
        Me.ttSerialNumber.SetToolTip(Me.cmdSave, "Update [Ctrl + S]")
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'txtLocationID
        '
        Me.txtLocationID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLocationID.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLocationID.Location = New System.Drawing.Point(807, 494)
        Me.txtLocationID.Name = "txtLocationID"
        Me.txtLocationID.Size = New System.Drawing.Size(143, 25)
        Me.txtLocationID.TabIndex = 17
        '
        'txtCompanyID
        '
        Me.txtCompanyID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCompanyID.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyID.Location = New System.Drawing.Point(662, 494)
        Me.txtCompanyID.Name = "txtCompanyID"
        Me.txtCompanyID.Size = New System.Drawing.Size(143, 25)
        Me.txtCompanyID.TabIndex = 16
        '
        'txtPostfix
        '
        Me.txtPostfix.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPostfix.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPostfix.Location = New System.Drawing.Point(498, 494)
        Me.txtPostfix.Name = "txtPostfix"
        Me.txtPostfix.Size = New System.Drawing.Size(68, 25)
        Me.txtPostfix.TabIndex = 14
        '
        'txtValue
        '
        Me.txtValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtValue.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValue.Location = New System.Drawing.Point(428, 494)
        Me.txtValue.Name = "txtValue"
        Me.txtValue.Size = New System.Drawing.Size(68, 25)
        Me.txtValue.TabIndex = 13
        Me.txtValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPrefix
        '
        Me.txtPrefix.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPrefix.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrefix.Location = New System.Drawing.Point(358, 494)
        Me.txtPrefix.Name = "txtPrefix"
        Me.txtPrefix.Size = New System.Drawing.Size(68, 25)
        Me.txtPrefix.TabIndex = 12
        '
        'txtTitle
        '
        Me.txtTitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTitle.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitle.Location = New System.Drawing.Point(96, 494)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(260, 25)
        Me.txtTitle.TabIndex = 11
        '
        'lbldgvLocationID
        '
        Me.lbldgvLocationID.BackColor = System.Drawing.Color.Silver
        Me.lbldgvLocationID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbldgvLocationID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldgvLocationID.ForeColor = System.Drawing.Color.White
        Me.lbldgvLocationID.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbldgvLocationID.Location = New System.Drawing.Point(806, 40)
        Me.lbldgvLocationID.Name = "lbldgvLocationID"
        Me.lbldgvLocationID.Size = New System.Drawing.Size(144, 23)
        Me.lbldgvLocationID.TabIndex = 8
        Me.lbldgvLocationID.Tag = ""
        Me.lbldgvLocationID.Text = "Location ID"
        Me.lbldgvLocationID.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbldgvCompanyID
        '
        Me.lbldgvCompanyID.BackColor = System.Drawing.Color.Silver
        Me.lbldgvCompanyID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbldgvCompanyID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldgvCompanyID.ForeColor = System.Drawing.Color.White
        Me.lbldgvCompanyID.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbldgvCompanyID.Location = New System.Drawing.Point(661, 40)
        Me.lbldgvCompanyID.Name = "lbldgvCompanyID"
        Me.lbldgvCompanyID.Size = New System.Drawing.Size(144, 23)
        Me.lbldgvCompanyID.TabIndex = 7
        Me.lbldgvCompanyID.Tag = ""
        Me.lbldgvCompanyID.Text = "Company ID"
        Me.lbldgvCompanyID.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbldgvFormat
        '
        Me.lbldgvFormat.BackColor = System.Drawing.Color.Silver
        Me.lbldgvFormat.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbldgvFormat.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldgvFormat.ForeColor = System.Drawing.Color.White
        Me.lbldgvFormat.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbldgvFormat.Location = New System.Drawing.Point(567, 40)
        Me.lbldgvFormat.Name = "lbldgvFormat"
        Me.lbldgvFormat.Size = New System.Drawing.Size(93, 23)
        Me.lbldgvFormat.TabIndex = 6
        Me.lbldgvFormat.Tag = ""
        Me.lbldgvFormat.Text = "Format"
        Me.lbldgvFormat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbldgvPostfix
        '
        Me.lbldgvPostfix.BackColor = System.Drawing.Color.Silver
        Me.lbldgvPostfix.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbldgvPostfix.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldgvPostfix.ForeColor = System.Drawing.Color.White
        Me.lbldgvPostfix.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbldgvPostfix.Location = New System.Drawing.Point(497, 40)
        Me.lbldgvPostfix.Name = "lbldgvPostfix"
        Me.lbldgvPostfix.Size = New System.Drawing.Size(69, 23)
        Me.lbldgvPostfix.TabIndex = 5
        Me.lbldgvPostfix.Tag = ""
        Me.lbldgvPostfix.Text = "Postfix"
        Me.lbldgvPostfix.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbldgvValue
        '
        Me.lbldgvValue.BackColor = System.Drawing.Color.Silver
        Me.lbldgvValue.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbldgvValue.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldgvValue.ForeColor = System.Drawing.Color.White
        Me.lbldgvValue.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbldgvValue.Location = New System.Drawing.Point(427, 40)
        Me.lbldgvValue.Name = "lbldgvValue"
        Me.lbldgvValue.Size = New System.Drawing.Size(69, 23)
        Me.lbldgvValue.TabIndex = 4
        Me.lbldgvValue.Tag = ""
        Me.lbldgvValue.Text = "Value"
        Me.lbldgvValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbldgvPrefix
        '
        Me.lbldgvPrefix.BackColor = System.Drawing.Color.Silver
        Me.lbldgvPrefix.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbldgvPrefix.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldgvPrefix.ForeColor = System.Drawing.Color.White
        Me.lbldgvPrefix.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbldgvPrefix.Location = New System.Drawing.Point(357, 40)
        Me.lbldgvPrefix.Name = "lbldgvPrefix"
        Me.lbldgvPrefix.Size = New System.Drawing.Size(69, 23)
        Me.lbldgvPrefix.TabIndex = 3
        Me.lbldgvPrefix.Tag = ""
        Me.lbldgvPrefix.Text = "Prefix"
        Me.lbldgvPrefix.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbldgvTitle
        '
        Me.lbldgvTitle.BackColor = System.Drawing.Color.Silver
        Me.lbldgvTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbldgvTitle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldgvTitle.ForeColor = System.Drawing.Color.White
        Me.lbldgvTitle.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbldgvTitle.Location = New System.Drawing.Point(95, 40)
        Me.lbldgvTitle.Name = "lbldgvTitle"
        Me.lbldgvTitle.Size = New System.Drawing.Size(261, 23)
        Me.lbldgvTitle.TabIndex = 2
        Me.lbldgvTitle.Tag = ""
        Me.lbldgvTitle.Text = "Title"
        Me.lbldgvTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgvSerialNumber
        '
        Me.dgvSerialNumber.AllowUserToAddRows = False
        Me.dgvSerialNumber.AllowUserToDeleteRows = False
        Me.dgvSerialNumber.AllowUserToResizeColumns = False
        Me.dgvSerialNumber.AllowUserToResizeRows = False
        Me.dgvSerialNumber.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvSerialNumber.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgvSerialNumber.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSerialNumber.ColumnHeadersVisible = False
        Me.dgvSerialNumber.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colSerialNoAutoID, Me.colSerialNoID, Me.colSerialNoPrompt, Me.colSerialNoPrefix, Me.colSerialNoValue, Me.colSerialNoPostFix, Me.colSerialNumberFormat, Me.colCompanyID, Me.colLocationID})
        Me.dgvSerialNumber.ContextMenuStrip = Me.cmsRemove
        Me.dgvSerialNumber.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgvSerialNumber.Location = New System.Drawing.Point(27, 64)
        Me.dgvSerialNumber.MultiSelect = False
        Me.dgvSerialNumber.Name = "dgvSerialNumber"
        Me.dgvSerialNumber.ReadOnly = True
        Me.dgvSerialNumber.RowHeadersVisible = False
        Me.dgvSerialNumber.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvSerialNumber.Size = New System.Drawing.Size(923, 426)
        Me.dgvSerialNumber.TabIndex = 9
        Me.dgvSerialNumber.TabStop = False
        '
        'colSerialNoAutoID
        '
        Me.colSerialNoAutoID.DataPropertyName = "SerialNoAutoID"
        Me.colSerialNoAutoID.HeaderText = "SerialNoAutoID"
        Me.colSerialNoAutoID.Name = "colSerialNoAutoID"
        Me.colSerialNoAutoID.ReadOnly = True
        Me.colSerialNoAutoID.Visible = False
        '
        'colSerialNoID
        '
        Me.colSerialNoID.DataPropertyName = "SerialNoID"
        Me.colSerialNoID.HeaderText = "SerialNoID"
        Me.colSerialNoID.Name = "colSerialNoID"
        Me.colSerialNoID.ReadOnly = True
        Me.colSerialNoID.Width = 67
        '
        'colSerialNoPrompt
        '
        Me.colSerialNoPrompt.DataPropertyName = "SerialNoPrompt"
        Me.colSerialNoPrompt.HeaderText = "SerialNoPrompt"
        Me.colSerialNoPrompt.Name = "colSerialNoPrompt"
        Me.colSerialNoPrompt.ReadOnly = True
        Me.colSerialNoPrompt.Width = 262
        '
        'colSerialNoPrefix
        '
        Me.colSerialNoPrefix.DataPropertyName = "SerialNoPrefix"
        Me.colSerialNoPrefix.HeaderText = "SerialNoPrefix"
        Me.colSerialNoPrefix.Name = "colSerialNoPrefix"
        Me.colSerialNoPrefix.ReadOnly = True
        Me.colSerialNoPrefix.Width = 70
        '
        'colSerialNoValue
        '
        Me.colSerialNoValue.DataPropertyName = "SerialNoValue"
        dgvStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colSerialNoValue.DefaultCellStyle = dgvStyle1
        Me.colSerialNoValue.HeaderText = "SerialNoValue"
        Me.colSerialNoValue.Name = "colSerialNoValue"
        Me.colSerialNoValue.ReadOnly = True
        Me.colSerialNoValue.Width = 70
        '
        'colSerialNoPostFix
        '
        Me.colSerialNoPostFix.DataPropertyName = "SerialNoPostFix"
        Me.colSerialNoPostFix.HeaderText = "SerialNoPostFix"
        Me.colSerialNoPostFix.Name = "colSerialNoPostFix"
        Me.colSerialNoPostFix.ReadOnly = True
        Me.colSerialNoPostFix.Width = 70
        '
        'colSerialNumberFormat
        '
        Me.colSerialNumberFormat.DataPropertyName = "SerialNumberFormat"
        Me.colSerialNumberFormat.HeaderText = "SerialNumberFormat"
        Me.colSerialNumberFormat.Name = "colSerialNumberFormat"
        Me.colSerialNumberFormat.ReadOnly = True
        Me.colSerialNumberFormat.Width = 94
        '
        'colCompanyID
        '
        Me.colCompanyID.DataPropertyName = "CompanyID"
        Me.colCompanyID.HeaderText = "CompanyID"
        Me.colCompanyID.Name = "colCompanyID"
        Me.colCompanyID.ReadOnly = True
        Me.colCompanyID.Width = 145
        '
        'colLocationID
        '
        Me.colLocationID.DataPropertyName = "LocationID"
        Me.colLocationID.HeaderText = "LocationID"
        Me.colLocationID.Name = "colLocationID"
        Me.colLocationID.ReadOnly = True
        Me.colLocationID.Width = 145
        '
        'cmsRemove
        '
        Me.cmsRemove.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmRemove})
        Me.cmsRemove.Name = "ContextMenuStrip1"
        Me.cmsRemove.Size = New System.Drawing.Size(118, 26)
        '
        'tsmRemove
        '
        Me.tsmRemove.Name = "tsmRemove"
        Me.tsmRemove.Size = New System.Drawing.Size(117, 22)
        Me.tsmRemove.Text = "Remove"
        '
        'ttSerialNumber
        '
        Me.ttSerialNumber.IsBalloon = True
        '
        'SerialNumber
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1018, 740)
        Me.Controls.Add(Me.pnlSerialNumber)
        Me.Controls.Add(Me.pnlFooter)
        Me.Controls.Add(Me.pnlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "SerialNumber"
        Me.Text = "Serial Number"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlTop.ResumeLayout(False)
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFooter.ResumeLayout(False)
        Me.pnlSerialNumber.ResumeLayout(False)
        Me.pnlSerialNumber.PerformLayout()
        CType(Me.dgvSerialNumber, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsRemove.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents pnlFooter As System.Windows.Forms.Panel
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblEnum As System.Windows.Forms.Label
    Friend WithEvents lblExit As System.Windows.Forms.Label
    Friend WithEvents pnlSerialNumber As System.Windows.Forms.Panel
    Friend WithEvents dgvSerialNumber As System.Windows.Forms.DataGridView
    Friend WithEvents lbldgvPostfix As System.Windows.Forms.Label
    Friend WithEvents lbldgvValue As System.Windows.Forms.Label
    Friend WithEvents lbldgvPrefix As System.Windows.Forms.Label
    Friend WithEvents lbldgvTitle As System.Windows.Forms.Label
    Friend WithEvents lbldgvLocationID As System.Windows.Forms.Label
    Friend WithEvents lbldgvCompanyID As System.Windows.Forms.Label
    Friend WithEvents lbldgvFormat As System.Windows.Forms.Label
    Friend WithEvents txtLocationID As System.Windows.Forms.TextBox
    Friend WithEvents txtCompanyID As System.Windows.Forms.TextBox
    Friend WithEvents txtPostfix As System.Windows.Forms.TextBox
    Friend WithEvents txtValue As System.Windows.Forms.TextBox
    Friend WithEvents txtPrefix As System.Windows.Forms.TextBox
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents lblResultCount As System.Windows.Forms.Label
    Friend WithEvents cmbFormat As System.Windows.Forms.ComboBox
    Friend WithEvents ttSerialNumber As System.Windows.Forms.ToolTip
    Friend WithEvents cmsRemove As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmRemove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtSerialNumber As System.Windows.Forms.TextBox
    Friend WithEvents lbldgvSerialNumber As System.Windows.Forms.Label
    Friend WithEvents colSerialNoAutoID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSerialNoID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSerialNoPrompt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSerialNoPrefix As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSerialNoValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSerialNoPostFix As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSerialNumberFormat As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCompanyID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLocationID As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
