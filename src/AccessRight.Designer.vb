<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AccessRight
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
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AccessRight))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.picLogo = New System.Windows.Forms.PictureBox
        Me.lblTitle = New System.Windows.Forms.Label
        Me.pnlFooter = New System.Windows.Forms.Panel
        Me.lblStatus = New System.Windows.Forms.Label
        Me.lblGenerateEnum = New System.Windows.Forms.Label
        Me.lblExit = New System.Windows.Forms.Label
        Me.pnlAccessRight = New System.Windows.Forms.Panel
        Me.lblSearch = New System.Windows.Forms.Label
        Me.txtSearch = New System.Windows.Forms.TextBox
        Me.lblResultCount = New System.Windows.Forms.Label
        Me.lbldgvID = New System.Windows.Forms.Label
        Me.lbldgvTitle = New System.Windows.Forms.Label
        Me.lbldgvDescription = New System.Windows.Forms.Label
        Me.dgvAccessRight = New System.Windows.Forms.DataGridView
        Me.colAccessRightAutoID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAccessRightID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colApplicationAutoID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAccessRightTitle = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAccessRightDescription = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colIsDeleted = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cmsAccessRight = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmRemove = New System.Windows.Forms.ToolStripMenuItem
        Me.cmdUpdate = New System.Windows.Forms.Button
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.lblAccessRightID = New System.Windows.Forms.Label
        Me.txtAccessRightTitle = New System.Windows.Forms.TextBox
        Me.ttAccessRight = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFooter.SuspendLayout()
        Me.pnlAccessRight.SuspendLayout()
        CType(Me.dgvAccessRight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsAccessRight.SuspendLayout()
        Me.SuspendLayout()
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
        Me.lblTitle.Text = "Access Rights"
        '
        'pnlFooter
        '
        Me.pnlFooter.BackColor = System.Drawing.Color.Transparent
        Me.pnlFooter.Controls.Add(Me.lblStatus)
        Me.pnlFooter.Controls.Add(Me.lblGenerateEnum)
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
        'lblGenerateEnum
        '
        Me.lblGenerateEnum.BackColor = System.Drawing.Color.Transparent
        Me.lblGenerateEnum.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblGenerateEnum.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblGenerateEnum.ForeColor = System.Drawing.Color.Purple
        Me.lblGenerateEnum.Image = My.Resources.Resources._ENUM
        Me.lblGenerateEnum.Location = New System.Drawing.Point(70, 0)
        Me.lblGenerateEnum.Name = "lblGenerateEnum"
        Me.lblGenerateEnum.Size = New System.Drawing.Size(70, 70)
        Me.lblGenerateEnum.TabIndex = 1
        Me.lblGenerateEnum.Tag = "1"
        Me.lblGenerateEnum.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttAccessRight.SetToolTip(Me.lblGenerateEnum, "Generate Enum [Ctrl + E]")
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
        Me.ttAccessRight.SetToolTip(Me.lblExit, "Exit [Esc]")
        '
        'pnlAccessRight
        '
        Me.pnlAccessRight.Controls.Add(Me.lblSearch)
        Me.pnlAccessRight.Controls.Add(Me.txtSearch)
        Me.pnlAccessRight.Controls.Add(Me.lblResultCount)
        Me.pnlAccessRight.Controls.Add(Me.lbldgvID)
        Me.pnlAccessRight.Controls.Add(Me.lbldgvTitle)
        Me.pnlAccessRight.Controls.Add(Me.lbldgvDescription)
        Me.pnlAccessRight.Controls.Add(Me.dgvAccessRight)
        Me.pnlAccessRight.Controls.Add(Me.cmdUpdate)
        Me.pnlAccessRight.Controls.Add(Me.txtDescription)
        Me.pnlAccessRight.Controls.Add(Me.lblAccessRightID)
        Me.pnlAccessRight.Controls.Add(Me.txtAccessRightTitle)
        Me.pnlAccessRight.Location = New System.Drawing.Point(12, 80)
        Me.pnlAccessRight.Name = "pnlAccessRight"
        Me.pnlAccessRight.Size = New System.Drawing.Size(999, 546)
        Me.pnlAccessRight.TabIndex = 1
        '
        'lblSearch
        '
        Me.lblSearch.BackColor = System.Drawing.Color.White
        Me.lblSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSearch.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSearch.Image = My.Resources.Resources.WZFIND
        Me.lblSearch.Location = New System.Drawing.Point(928, 18)
        Me.lblSearch.Name = "lblSearch"
        Me.lblSearch.Size = New System.Drawing.Size(26, 23)
        Me.lblSearch.TabIndex = 1
        Me.ttAccessRight.SetToolTip(Me.lblSearch, "Find [Ctrl + F]")
        '
        'txtSearch
        '
        Me.txtSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSearch.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch.Location = New System.Drawing.Point(647, 17)
        Me.txtSearch.MaxLength = 20
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(275, 25)
        Me.txtSearch.TabIndex = 0
        '
        'lblResultCount
        '
        Me.lblResultCount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResultCount.Location = New System.Drawing.Point(954, 56)
        Me.lblResultCount.Name = "lblResultCount"
        Me.lblResultCount.Size = New System.Drawing.Size(28, 23)
        Me.lblResultCount.TabIndex = 2
        Me.lblResultCount.Text = "00"
        Me.lblResultCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbldgvID
        '
        Me.lbldgvID.BackColor = System.Drawing.Color.Silver
        Me.lbldgvID.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbldgvID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldgvID.ForeColor = System.Drawing.Color.White
        Me.lbldgvID.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbldgvID.Location = New System.Drawing.Point(43, 56)
        Me.lbldgvID.Name = "lbldgvID"
        Me.lbldgvID.Size = New System.Drawing.Size(53, 23)
        Me.lbldgvID.TabIndex = 3
        Me.lbldgvID.Tag = "colAccessRightID"
        Me.lbldgvID.Text = "&ID"
        Me.lbldgvID.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbldgvTitle
        '
        Me.lbldgvTitle.BackColor = System.Drawing.Color.Silver
        Me.lbldgvTitle.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbldgvTitle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldgvTitle.ForeColor = System.Drawing.Color.White
        Me.lbldgvTitle.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbldgvTitle.Location = New System.Drawing.Point(97, 56)
        Me.lbldgvTitle.Name = "lbldgvTitle"
        Me.lbldgvTitle.Size = New System.Drawing.Size(365, 23)
        Me.lbldgvTitle.TabIndex = 4
        Me.lbldgvTitle.Tag = "colAccessRightTitle"
        Me.lbldgvTitle.Text = "&Title"
        Me.lbldgvTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbldgvDescription
        '
        Me.lbldgvDescription.BackColor = System.Drawing.Color.Silver
        Me.lbldgvDescription.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbldgvDescription.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldgvDescription.ForeColor = System.Drawing.Color.White
        Me.lbldgvDescription.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbldgvDescription.Location = New System.Drawing.Point(463, 56)
        Me.lbldgvDescription.Name = "lbldgvDescription"
        Me.lbldgvDescription.Size = New System.Drawing.Size(491, 23)
        Me.lbldgvDescription.TabIndex = 5
        Me.lbldgvDescription.Tag = ""
        Me.lbldgvDescription.Text = "&Description"
        Me.lbldgvDescription.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgvAccessRight
        '
        Me.dgvAccessRight.AllowUserToAddRows = False
        Me.dgvAccessRight.AllowUserToDeleteRows = False
        Me.dgvAccessRight.AllowUserToResizeColumns = False
        Me.dgvAccessRight.AllowUserToResizeRows = False
        Me.dgvAccessRight.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvAccessRight.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgvAccessRight.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAccessRight.ColumnHeadersVisible = False
        Me.dgvAccessRight.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colAccessRightAutoID, Me.colAccessRightID, Me.colApplicationAutoID, Me.colAccessRightTitle, Me.colAccessRightDescription, Me.colIsDeleted})
        Me.dgvAccessRight.ContextMenuStrip = Me.cmsAccessRight
        Me.dgvAccessRight.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvAccessRight.DefaultCellStyle = DataGridViewCellStyle18
        Me.dgvAccessRight.Location = New System.Drawing.Point(43, 80)
        Me.dgvAccessRight.Name = "dgvAccessRight"
        Me.dgvAccessRight.ReadOnly = True
        Me.dgvAccessRight.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgvAccessRight.RowHeadersVisible = False
        Me.dgvAccessRight.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvAccessRight.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvAccessRight.Size = New System.Drawing.Size(911, 419)
        Me.dgvAccessRight.TabIndex = 6
        Me.dgvAccessRight.TabStop = False
        '
        'colAccessRightAutoID
        '
        Me.colAccessRightAutoID.DataPropertyName = "AccessRightAutoID"
        Me.colAccessRightAutoID.HeaderText = "AccessRightAutoID"
        Me.colAccessRightAutoID.Name = "colAccessRightAutoID"
        Me.colAccessRightAutoID.ReadOnly = True
        Me.colAccessRightAutoID.Visible = False
        '
        'colAccessRightID
        '
        Me.colAccessRightID.DataPropertyName = "AccessRightID"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.colAccessRightID.DefaultCellStyle = DataGridViewCellStyle23
        Me.colAccessRightID.HeaderText = "AccessRightID"
        Me.colAccessRightID.Name = "colAccessRightID"
        Me.colAccessRightID.ReadOnly = True
        Me.colAccessRightID.Width = 53
        '
        'colApplicationAutoID
        '
        Me.colApplicationAutoID.DataPropertyName = "ApplicationAutoID"
        Me.colApplicationAutoID.HeaderText = "ApplicationAutoID"
        Me.colApplicationAutoID.Name = "colApplicationAutoID"
        Me.colApplicationAutoID.ReadOnly = True
        Me.colApplicationAutoID.Visible = False
        '
        'colAccessRightTitle
        '
        Me.colAccessRightTitle.DataPropertyName = "AccessRightTitle"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.colAccessRightTitle.DefaultCellStyle = DataGridViewCellStyle24
        Me.colAccessRightTitle.HeaderText = "AccessRightTitle"
        Me.colAccessRightTitle.Name = "colAccessRightTitle"
        Me.colAccessRightTitle.ReadOnly = True
        Me.colAccessRightTitle.Width = 365
        '
        'colAccessRightDescription
        '
        Me.colAccessRightDescription.DataPropertyName = "AccessRightDescription"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.colAccessRightDescription.DefaultCellStyle = DataGridViewCellStyle25
        Me.colAccessRightDescription.HeaderText = "AccessRightDescription"
        Me.colAccessRightDescription.Name = "colAccessRightDescription"
        Me.colAccessRightDescription.ReadOnly = True
        Me.colAccessRightDescription.Width = 492
        '
        'colIsDeleted
        '
        Me.colIsDeleted.DataPropertyName = "IsDeleted"
        Me.colIsDeleted.HeaderText = "IsDeleted"
        Me.colIsDeleted.Name = "colIsDeleted"
        Me.colIsDeleted.ReadOnly = True
        Me.colIsDeleted.Visible = False
        '
        'cmsAccessRight
        '
        Me.cmsAccessRight.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmRemove})
        Me.cmsAccessRight.Name = "cmsAccessRight"
        Me.cmsAccessRight.Size = New System.Drawing.Size(118, 26)
        '
        'tsmRemove
        '
        Me.tsmRemove.Name = "tsmRemove"
        Me.tsmRemove.Size = New System.Drawing.Size(117, 22)
        Me.tsmRemove.Text = "Remove"
        '
        'cmdUpdate
        '
        Me.cmdUpdate.BackColor = System.Drawing.Color.White
        Me.cmdUpdate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdUpdate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdate.ForeColor = System.Drawing.Color.Transparent
        Me.cmdUpdate.Image = My.Resources.Resources.WZSAVE
        Me.cmdUpdate.Location = New System.Drawing.Point(958, 503)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(24, 25)
        Me.cmdUpdate.TabIndex = 10
        Me.ttAccessRight.SetToolTip(Me.cmdUpdate, "Update [Ctrl + S]")
        Me.cmdUpdate.UseVisualStyleBackColor = False
        '
        'txtDescription
        '
        Me.txtDescription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDescription.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescription.Location = New System.Drawing.Point(463, 503)
        Me.txtDescription.MaxLength = 100
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(491, 25)
        Me.txtDescription.TabIndex = 9
        '
        'lblAccessRightID
        '
        Me.lblAccessRightID.BackColor = System.Drawing.Color.White
        Me.lblAccessRightID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAccessRightID.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAccessRightID.Location = New System.Drawing.Point(43, 504)
        Me.lblAccessRightID.Name = "lblAccessRightID"
        Me.lblAccessRightID.Size = New System.Drawing.Size(53, 23)
        Me.lblAccessRightID.TabIndex = 7
        Me.lblAccessRightID.Text = "NEW"
        Me.lblAccessRightID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAccessRightTitle
        '
        Me.txtAccessRightTitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAccessRightTitle.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccessRightTitle.Location = New System.Drawing.Point(97, 503)
        Me.txtAccessRightTitle.MaxLength = 100
        Me.txtAccessRightTitle.Name = "txtAccessRightTitle"
        Me.txtAccessRightTitle.Size = New System.Drawing.Size(365, 25)
        Me.txtAccessRightTitle.TabIndex = 8
        '
        'ttAccessRight
        '
        Me.ttAccessRight.IsBalloon = True
        '
        'AccessRight
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1018, 740)
        Me.Controls.Add(Me.pnlAccessRight)
        Me.Controls.Add(Me.pnlFooter)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "AccessRight"
        Me.Text = "Access Rights"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFooter.ResumeLayout(False)
        Me.pnlAccessRight.ResumeLayout(False)
        Me.pnlAccessRight.PerformLayout()
        CType(Me.dgvAccessRight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsAccessRight.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents pnlFooter As System.Windows.Forms.Panel
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblGenerateEnum As System.Windows.Forms.Label
    Friend WithEvents lblExit As System.Windows.Forms.Label
    Friend WithEvents pnlAccessRight As System.Windows.Forms.Panel
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblAccessRightID As System.Windows.Forms.Label
    Friend WithEvents txtAccessRightTitle As System.Windows.Forms.TextBox
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button
    Friend WithEvents dgvAccessRight As System.Windows.Forms.DataGridView
    Friend WithEvents lbldgvID As System.Windows.Forms.Label
    Friend WithEvents lbldgvTitle As System.Windows.Forms.Label
    Friend WithEvents lbldgvDescription As System.Windows.Forms.Label
    Friend WithEvents lblResultCount As System.Windows.Forms.Label
    Friend WithEvents ttAccessRight As System.Windows.Forms.ToolTip
    Friend WithEvents cmsAccessRight As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmRemove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblSearch As System.Windows.Forms.Label
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents colAccessRightAutoID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAccessRightID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colApplicationAutoID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAccessRightTitle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAccessRightDescription As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colIsDeleted As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
