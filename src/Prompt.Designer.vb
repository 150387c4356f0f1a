<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Prompt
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
    private sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim dgvCategory_DefaultCellStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim dgvCategory_RowsDefaultCellStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Prompt))
		Me.txtPromptTag = New System.Windows.Forms.TextBox()
		Me.cmsDataGridViewCategory = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.tsmEdit = New System.Windows.Forms.ToolStripMenuItem()
		Me.tsmRemove = New System.Windows.Forms.ToolStripMenuItem()
		Me.dgvCategory = New System.Windows.Forms.DataGridView()
		Me.colPromptID = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.colApplicationAutoID = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.colPromptTag = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.colPromptValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.colPromptSeparator = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.colParentID = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.colPromptPriority = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.colIsIgnored = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.colIsSystemDefined = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.colCompanyID = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.colLocationID = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.colIsDeleted = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.lblCount = New System.Windows.Forms.Label()
		Me.ttControl = New System.Windows.Forms.ToolTip(Me.components)
		Me.cmdSave = New System.Windows.Forms.Button()
		Me.lblMyTitle = New System.Windows.Forms.Label()
		Me.lblTitle = New System.Windows.Forms.Label()
		Me.pnlBottom = New System.Windows.Forms.Panel()
		Me.lblUp = New System.Windows.Forms.Label()
		Me.lblDown = New System.Windows.Forms.Label()
		Me.lblExit = New System.Windows.Forms.Label()
		Me.cmsDataGridViewCategory.SuspendLayout
		CType(Me.dgvCategory,System.ComponentModel.ISupportInitialize).BeginInit
		Me.pnlBottom.SuspendLayout
		Me.SuspendLayout
		' 
		'txtPromptTag
		' 
		Me.txtPromptTag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtPromptTag.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txtPromptTag.Location = New System.Drawing.Point(15, 417)
		Me.txtPromptTag.MaxLength = 50
		Me.txtPromptTag.Name = "txtPromptTag"
		Me.txtPromptTag.Size = New System.Drawing.Size(334, 25)
		Me.txtPromptTag.TabIndex = 1
		Me.ttControl.SetToolTip(Me.txtPromptTag, "Enter Text")
		' 
		'cmsDataGridViewCategory
		' 
		Me.cmsDataGridViewCategory.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmEdit, Me.tsmRemove})
		Me.cmsDataGridViewCategory.Name = "cmsLsvCategory"
		Me.cmsDataGridViewCategory.ShowImageMargin = false
		Me.cmsDataGridViewCategory.Size = New System.Drawing.Size(148, 48)
		' 
		'tsmEdit
		' 
		Me.tsmEdit.Name = "tsmEdit"
		Me.tsmEdit.Size = New System.Drawing.Size(147, 22)
		Me.tsmEdit.Text = "Edit [Double Click]"
		' 
		'tsmRemove
		' 
		Me.tsmRemove.Name = "tsmRemove"
		Me.tsmRemove.Size = New System.Drawing.Size(147, 22)
		Me.tsmRemove.Text = "Remove [Delete]"
		' 
		'dgvCategory
		' 
		Me.dgvCategory.AllowUserToAddRows = false
		Me.dgvCategory.AllowUserToDeleteRows = false
		Me.dgvCategory.AllowUserToResizeColumns = false
		Me.dgvCategory.AllowUserToResizeRows = false
		Me.dgvCategory.BackgroundColor = System.Drawing.Color.White
		Me.dgvCategory.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.dgvCategory.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
		Me.dgvCategory.ColumnHeadersVisible = false
		Me.dgvCategory.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colPromptID, Me.colApplicationAutoID, Me.colPromptTag, Me.colPromptValue, Me.colPromptSeparator, Me.colParentID, Me.colPromptPriority, Me.colIsIgnored, Me.colIsSystemDefined, Me.colCompanyID, Me.colLocationID, Me.colIsDeleted})
		Me.dgvCategory.Cursor = System.Windows.Forms.Cursors.Hand
		dgvCategory_DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
		dgvCategory_DefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
		dgvCategory_DefaultCellStyle.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		dgvCategory_DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
		dgvCategory_DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
		dgvCategory_DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.HighlightText
		dgvCategory_DefaultCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
		Me.dgvCategory.DefaultCellStyle = dgvCategory_DefaultCellStyle
		Me.dgvCategory.Location = New System.Drawing.Point(15, 82)
		Me.dgvCategory.MultiSelect = false
		Me.dgvCategory.Name = "dgvCategory"
		Me.dgvCategory.ReadOnly = true
		Me.dgvCategory.RowHeadersVisible = false
		dgvCategory_RowsDefaultCellStyle.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.dgvCategory.RowsDefaultCellStyle = dgvCategory_RowsDefaultCellStyle
		Me.dgvCategory.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.dgvCategory.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
		Me.dgvCategory.Size = New System.Drawing.Size(362, 332)
		Me.dgvCategory.TabIndex = 0
		Me.dgvCategory.TabStop = false
		' 
		'colPromptID
		' 
		Me.colPromptID.DataPropertyName = "PromptID"
		Me.colPromptID.HeaderText = "Prompt ID"
		Me.colPromptID.Name = "colPromptID"
		Me.colPromptID.ReadOnly = true
		Me.colPromptID.Visible = false
		' 
		'colApplicationAutoID
		' 
		Me.colApplicationAutoID.DataPropertyName = "ApplicationAutoID"
		Me.colApplicationAutoID.HeaderText = "ApplicationAutoID"
		Me.colApplicationAutoID.Name = "colApplicationAutoID"
		Me.colApplicationAutoID.ReadOnly = true
		Me.colApplicationAutoID.Visible = false
		' 
		'colPromptTag
		' 
		Me.colPromptTag.ContextMenuStrip = Me.cmsDataGridViewCategory
		Me.colPromptTag.DataPropertyName = "PromptTag"
		Me.colPromptTag.HeaderText = "Prompt Tag"
		Me.colPromptTag.Name = "colPromptTag"
		Me.colPromptTag.ReadOnly = true
		Me.colPromptTag.Width = 362
		' 
		'colPromptValue
		' 
		Me.colPromptValue.DataPropertyName = "PromptValue"
		Me.colPromptValue.HeaderText = "Prompt Value"
		Me.colPromptValue.Name = "colPromptValue"
		Me.colPromptValue.ReadOnly = true
		Me.colPromptValue.Visible = false
		' 
		'colPromptSeparator
		' 
		Me.colPromptSeparator.DataPropertyName = "PromptSeparator"
		Me.colPromptSeparator.HeaderText = "Prompt Separator"
		Me.colPromptSeparator.Name = "colPromptSeparator"
		Me.colPromptSeparator.ReadOnly = true
		Me.colPromptSeparator.Visible = false
		' 
		'colParentID
		' 
		Me.colParentID.DataPropertyName = "ParentID"
		Me.colParentID.HeaderText = "Parent ID"
		Me.colParentID.Name = "colParentID"
		Me.colParentID.ReadOnly = true
		Me.colParentID.Visible = false
		' 
		'colPromptPriority
		' 
		Me.colPromptPriority.DataPropertyName = "PromptPriority"
		Me.colPromptPriority.HeaderText = "Prompt Priority"
		Me.colPromptPriority.Name = "colPromptPriority"
		Me.colPromptPriority.ReadOnly = true
		Me.colPromptPriority.Visible = false
		' 
		'colIsIgnored
		' 
		Me.colIsIgnored.DataPropertyName = "IsIgnored"
		Me.colIsIgnored.HeaderText = "Is Ignored"
		Me.colIsIgnored.Name = "colIsIgnored"
		Me.colIsIgnored.ReadOnly = true
		Me.colIsIgnored.Visible = false
		' 
		'colIsSystemDefined
		' 
		Me.colIsSystemDefined.DataPropertyName = "IsSystemDefined"
		Me.colIsSystemDefined.HeaderText = "Is System Defined"
		Me.colIsSystemDefined.Name = "colIsSystemDefined"
		Me.colIsSystemDefined.ReadOnly = true
		Me.colIsSystemDefined.Visible = false
		' 
		'colCompanyID
		' 
		Me.colCompanyID.DataPropertyName = "CompanyID"
		Me.colCompanyID.HeaderText = "CompanyID"
		Me.colCompanyID.Name = "colCompanyID"
		Me.colCompanyID.ReadOnly = true
		Me.colCompanyID.Visible = false
		' 
		'colLocationID
		' 
		Me.colLocationID.DataPropertyName = "LocationID"
		Me.colLocationID.HeaderText = "LocationID"
		Me.colLocationID.Name = "colLocationID"
		Me.colLocationID.ReadOnly = true
		Me.colLocationID.Visible = false
		' 
		'colIsDeleted
		' 
		Me.colIsDeleted.DataPropertyName = "IsDeleted"
		Me.colIsDeleted.HeaderText = "Is Deleted"
		Me.colIsDeleted.Name = "colIsDeleted"
		Me.colIsDeleted.ReadOnly = true
		Me.colIsDeleted.Visible = false
		' 
		'lblCount
		' 
		Me.lblCount.BackColor = System.Drawing.Color.Transparent
		Me.lblCount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.lblCount.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCount.Location = New System.Drawing.Point(323, 12)
		Me.lblCount.Name = "lblCount"
		Me.lblCount.Size = New System.Drawing.Size(55, 21)
		Me.lblCount.TabIndex = 3
		Me.lblCount.Text = "00"
		Me.lblCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		' 
		'ttControl
		' 
		Me.ttControl.IsBalloon = true
		' 
		'cmdSave
		' 
		Me.cmdSave.BackColor = System.Drawing.Color.White
		Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmdSave.FlatAppearance.BorderSize = 0
		Me.cmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdSave.Image = My.Resources.Resources.WZSAVE
		Me.cmdSave.Location = New System.Drawing.Point(355, 417)
		Me.cmdSave.Name = "cmdSave"
		Me.cmdSave.Size = New System.Drawing.Size(22, 25)
		Me.cmdSave.TabIndex = 2
		Me.ttControl.SetToolTip(Me.cmdSave, "Save" & ControlChars.CrLf & "[Ctrl+S]")
		Me.cmdSave.UseVisualStyleBackColor = false
		' 
		'lblMyTitle
		' 
		Me.lblMyTitle.BackColor = System.Drawing.Color.Maroon
		Me.lblMyTitle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.lblMyTitle.ForeColor = System.Drawing.Color.White
		Me.lblMyTitle.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.lblMyTitle.Location = New System.Drawing.Point(15, 49)
		Me.lblMyTitle.Name = "lblMyTitle"
		Me.lblMyTitle.Size = New System.Drawing.Size(362, 30)
		Me.lblMyTitle.TabIndex = 4
		Me.lblMyTitle.Text = "Title"
		Me.lblMyTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		' 
		'lblTitle
		' 
		Me.lblTitle.BackColor = System.Drawing.Color.Transparent
		Me.lblTitle.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.lblTitle.ForeColor = System.Drawing.Color.White
		Me.lblTitle.Location = New System.Drawing.Point(9, 11)
		Me.lblTitle.Name = "lblTitle"
		Me.lblTitle.Size = New System.Drawing.Size(267, 23)
		Me.lblTitle.TabIndex = 1
		Me.lblTitle.Text = "Menu Items"
		Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		' 
		'pnlBottom
		' 
		Me.pnlBottom.BackColor = System.Drawing.Color.Transparent
		Me.pnlBottom.Controls.Add(Me.lblUp)
		Me.pnlBottom.Controls.Add(Me.lblDown)
		Me.pnlBottom.Controls.Add(Me.lblExit)
		Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.pnlBottom.Location = New System.Drawing.Point(0, 450)
		Me.pnlBottom.Name = "pnlBottom"
		Me.pnlBottom.Size = New System.Drawing.Size(392, 70)
		Me.pnlBottom.TabIndex = 48
		' 
		'lblUp
		' 
		Me.lblUp.BackColor = System.Drawing.Color.Transparent
		Me.lblUp.Cursor = System.Windows.Forms.Cursors.Hand
		Me.lblUp.Dock = System.Windows.Forms.DockStyle.Left
		Me.lblUp.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.lblUp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
		Me.lblUp.Image = My.Resources.Resources.NavigateUp
		Me.lblUp.Location = New System.Drawing.Point(130, 0)
		Me.lblUp.Name = "lblUp"
		Me.lblUp.Size = New System.Drawing.Size(60, 70)
		Me.lblUp.TabIndex = 37
		Me.lblUp.Tag = "-1"
		Me.lblUp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		' 
		'lblDown
		' 
		Me.lblDown.BackColor = System.Drawing.Color.Transparent
		Me.lblDown.Cursor = System.Windows.Forms.Cursors.Hand
		Me.lblDown.Dock = System.Windows.Forms.DockStyle.Left
		Me.lblDown.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.lblDown.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
		Me.lblDown.Image = My.Resources.Resources.NavigateDown
		Me.lblDown.Location = New System.Drawing.Point(70, 0)
		Me.lblDown.Name = "lblDown"
		Me.lblDown.Size = New System.Drawing.Size(60, 70)
		Me.lblDown.TabIndex = 38
		Me.lblDown.Tag = "1"
		Me.lblDown.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		' 
		'lblExit
		' 
		Me.lblExit.BackColor = System.Drawing.Color.Transparent
		Me.lblExit.Cursor = System.Windows.Forms.Cursors.Hand
		Me.lblExit.Dock = System.Windows.Forms.DockStyle.Left
		Me.lblExit.Image = My.Resources.Resources.ExitIcon
		Me.lblExit.Location = New System.Drawing.Point(0, 0)
		Me.lblExit.Name = "lblExit"
		Me.lblExit.Size = New System.Drawing.Size(70, 70)
		Me.lblExit.TabIndex = 1
		Me.lblExit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		' 
		'Prompt
		' 
		Me.AutoScaleDimensions = New System.Drawing.SizeF(12F, 23F)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
		Me.ClientSize = New System.Drawing.Size(392, 520)
		Me.Controls.Add(Me.lblTitle)
		Me.Controls.Add(Me.lblCount)
		Me.Controls.Add(Me.pnlBottom)
		Me.Controls.Add(Me.lblMyTitle)
		Me.Controls.Add(Me.dgvCategory)
		Me.Controls.Add(Me.cmdSave)
		Me.Controls.Add(Me.txtPromptTag)
		Me.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
		Me.KeyPreview = true
		Me.MaximizeBox = false
		Me.MinimizeBox = false
		Me.Name = "Prompt"
		Me.ShowInTaskbar = false
		Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Prompts ::.."
		Me.cmsDataGridViewCategory.ResumeLayout(false)
		CType(Me.dgvCategory,System.ComponentModel.ISupportInitialize).EndInit
		Me.pnlBottom.ResumeLayout(false)
		Me.ResumeLayout(false)
		Me.PerformLayout
	End Sub

    Friend WithEvents txtPromptTag As System.Windows.Forms.TextBox
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmsDataGridViewCategory As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dgvCategory As System.Windows.Forms.DataGridView
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents tsmRemove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ttControl As System.Windows.Forms.ToolTip
    Friend WithEvents lblMyTitle As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents lblExit As System.Windows.Forms.Label
    Friend WithEvents lblUp As System.Windows.Forms.Label
    Friend WithEvents lblDown As System.Windows.Forms.Label
    Friend WithEvents colPromptID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colApplicationAutoID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPromptTag As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPromptValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPromptSeparator As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colParentID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPromptPriority As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colIsIgnored As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colIsSystemDefined As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCompanyID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLocationID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colIsDeleted As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
