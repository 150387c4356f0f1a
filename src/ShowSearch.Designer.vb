<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ShowSearch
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ShowSearch))
        Me.pnlFooter = New System.Windows.Forms.Panel
        Me.lblStatus = New System.Windows.Forms.Label
        Me.lblSelect = New System.Windows.Forms.Label
        Me.lblDown = New System.Windows.Forms.Label
        Me.lblUp = New System.Windows.Forms.Label
        Me.lblReturn = New System.Windows.Forms.Label
        Me.pnlSearch = New System.Windows.Forms.Panel
        Me.lbldgvDispalyName = New System.Windows.Forms.Label
        Me.lbldgvDisplayNumber = New System.Windows.Forms.Label
        Me.dgvSearchResult = New System.Windows.Forms.DataGridView
        Me.ColumnID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnDisplay1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnDisplay2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.txtSearch = New System.Windows.Forms.TextBox
        Me.lblResultCount = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me.ttSearch = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlFooter.SuspendLayout()
        Me.pnlSearch.SuspendLayout()
        CType(Me.dgvSearchResult, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlFooter
        '
        Me.pnlFooter.BackColor = System.Drawing.Color.Transparent
        Me.pnlFooter.Controls.Add(Me.lblStatus)
        Me.pnlFooter.Controls.Add(Me.lblSelect)
        Me.pnlFooter.Controls.Add(Me.lblDown)
        Me.pnlFooter.Controls.Add(Me.lblUp)
        Me.pnlFooter.Controls.Add(Me.lblReturn)
        Me.pnlFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlFooter.Location = New System.Drawing.Point(0, 454)
        Me.pnlFooter.Name = "pnlFooter"
        Me.pnlFooter.Size = New System.Drawing.Size(494, 68)
        Me.pnlFooter.TabIndex = 28
        '
        'lblStatus
        '
        Me.lblStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblStatus.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.Red
        Me.lblStatus.Location = New System.Drawing.Point(207, 0)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(218, 68)
        Me.lblStatus.TabIndex = 3
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSelect
        '
        Me.lblSelect.BackColor = System.Drawing.Color.Transparent
        Me.lblSelect.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSelect.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblSelect.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblSelect.Image = My.Resources.Resources.SelectIcon
        Me.lblSelect.Location = New System.Drawing.Point(425, 0)
        Me.lblSelect.Name = "lblSelect"
        Me.lblSelect.Size = New System.Drawing.Size(69, 68)
        Me.lblSelect.TabIndex = 1
        Me.lblSelect.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttSearch.SetToolTip(Me.lblSelect, "Select")
        '
        'lblDown
        '
        Me.lblDown.BackColor = System.Drawing.Color.Transparent
        Me.lblDown.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDown.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblDown.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblDown.Image = My.Resources.Resources.NavigateDown
        Me.lblDown.Location = New System.Drawing.Point(138, 0)
        Me.lblDown.Name = "lblDown"
        Me.lblDown.Size = New System.Drawing.Size(69, 68)
        Me.lblDown.TabIndex = 2
        Me.lblDown.Tag = "1"
        Me.lblDown.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUp
        '
        Me.lblUp.BackColor = System.Drawing.Color.Transparent
        Me.lblUp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblUp.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblUp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblUp.Image = My.Resources.Resources.NavigateUp
        Me.lblUp.Location = New System.Drawing.Point(69, 0)
        Me.lblUp.Name = "lblUp"
        Me.lblUp.Size = New System.Drawing.Size(69, 68)
        Me.lblUp.TabIndex = 1
        Me.lblUp.Tag = "-1"
        Me.lblUp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblReturn
        '
        Me.lblReturn.BackColor = System.Drawing.Color.Transparent
        Me.lblReturn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblReturn.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblReturn.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblReturn.Image = My.Resources.Resources.ReturnIcon
        Me.lblReturn.Location = New System.Drawing.Point(0, 0)
        Me.lblReturn.Name = "lblReturn"
        Me.lblReturn.Size = New System.Drawing.Size(69, 68)
        Me.lblReturn.TabIndex = 0
        Me.lblReturn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttSearch.SetToolTip(Me.lblReturn, "Close" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " [Esc]")
        '
        'pnlSearch
        '
        Me.pnlSearch.Controls.Add(Me.lbldgvDispalyName)
        Me.pnlSearch.Controls.Add(Me.lbldgvDisplayNumber)
        Me.pnlSearch.Controls.Add(Me.dgvSearchResult)
        Me.pnlSearch.Controls.Add(Me.txtSearch)
        Me.pnlSearch.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlSearch.Location = New System.Drawing.Point(12, 49)
        Me.pnlSearch.Name = "pnlSearch"
        Me.pnlSearch.Size = New System.Drawing.Size(472, 395)
        Me.pnlSearch.TabIndex = 0
        '
        'lbldgvDispalyName
        '
        Me.lbldgvDispalyName.BackColor = System.Drawing.Color.Maroon
        Me.lbldgvDispalyName.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbldgvDispalyName.ForeColor = System.Drawing.Color.White
        Me.lbldgvDispalyName.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbldgvDispalyName.Location = New System.Drawing.Point(169, 32)
        Me.lbldgvDispalyName.Name = "lbldgvDispalyName"
        Me.lbldgvDispalyName.Size = New System.Drawing.Size(295, 25)
        Me.lbldgvDispalyName.TabIndex = 2
        Me.lbldgvDispalyName.Text = "Name"
        Me.lbldgvDispalyName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbldgvDisplayNumber
        '
        Me.lbldgvDisplayNumber.BackColor = System.Drawing.Color.Maroon
        Me.lbldgvDisplayNumber.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbldgvDisplayNumber.ForeColor = System.Drawing.Color.White
        Me.lbldgvDisplayNumber.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbldgvDisplayNumber.Location = New System.Drawing.Point(9, 32)
        Me.lbldgvDisplayNumber.Name = "lbldgvDisplayNumber"
        Me.lbldgvDisplayNumber.Size = New System.Drawing.Size(159, 25)
        Me.lbldgvDisplayNumber.TabIndex = 1
        Me.lbldgvDisplayNumber.Text = "Number"
        Me.lbldgvDisplayNumber.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgvSearchResult
        '
        Me.dgvSearchResult.AllowUserToAddRows = False
        Me.dgvSearchResult.AllowUserToDeleteRows = False
        Me.dgvSearchResult.AllowUserToResizeColumns = False
        Me.dgvSearchResult.AllowUserToResizeRows = False
        Me.dgvSearchResult.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvSearchResult.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgvSearchResult.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSearchResult.ColumnHeadersVisible = False
        Me.dgvSearchResult.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnID, Me.ColumnDisplay1, Me.ColumnDisplay2})
        Me.dgvSearchResult.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgvSearchResult.Location = New System.Drawing.Point(9, 58)
        Me.dgvSearchResult.MultiSelect = False
        Me.dgvSearchResult.Name = "dgvSearchResult"
        Me.dgvSearchResult.ReadOnly = True
        Me.dgvSearchResult.RowHeadersVisible = False
        Me.dgvSearchResult.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvSearchResult.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvSearchResult.Size = New System.Drawing.Size(455, 328)
        Me.dgvSearchResult.TabIndex = 3
        Me.dgvSearchResult.TabStop = False
        '
        'ColumnID
        '
        Me.ColumnID.DataPropertyName = "ColumnID"
        Me.ColumnID.HeaderText = "ColumnID"
        Me.ColumnID.Name = "ColumnID"
        Me.ColumnID.ReadOnly = True
        Me.ColumnID.Visible = False
        '
        'ColumnDisplay1
        '
        Me.ColumnDisplay1.DataPropertyName = "ColumnDisplay1"
        Me.ColumnDisplay1.HeaderText = "ColumnDisplay1"
        Me.ColumnDisplay1.Name = "ColumnDisplay1"
        Me.ColumnDisplay1.ReadOnly = True
        Me.ColumnDisplay1.Width = 159
        '
        'ColumnDisplay2
        '
        Me.ColumnDisplay2.DataPropertyName = "ColumnDisplay2"
        Me.ColumnDisplay2.HeaderText = "ColumnDisplay2"
        Me.ColumnDisplay2.Name = "ColumnDisplay2"
        Me.ColumnDisplay2.ReadOnly = True
        Me.ColumnDisplay2.Width = 295
        '
        'txtSearch
        '
        Me.txtSearch.BackColor = System.Drawing.SystemColors.Info
        Me.txtSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSearch.Location = New System.Drawing.Point(9, 5)
        Me.txtSearch.MaxLength = 20
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(455, 25)
        Me.txtSearch.TabIndex = 0
        '
        'lblResultCount
        '
        Me.lblResultCount.BackColor = System.Drawing.Color.Transparent
        Me.lblResultCount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResultCount.Location = New System.Drawing.Point(384, 11)
        Me.lblResultCount.Name = "lblResultCount"
        Me.lblResultCount.Size = New System.Drawing.Size(91, 23)
        Me.lblResultCount.TabIndex = 5
        Me.lblResultCount.Text = "00"
        Me.lblResultCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(9, 11)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(369, 23)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Search Information"
        '
        'ttSearch
        '
        Me.ttSearch.IsBalloon = True
        '
        'ShowSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(494, 522)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblResultCount)
        Me.Controls.Add(Me.pnlSearch)
        Me.Controls.Add(Me.pnlFooter)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ShowSearch"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Search Information"
        Me.pnlFooter.ResumeLayout(False)
        Me.pnlSearch.ResumeLayout(False)
        Me.pnlSearch.PerformLayout()
        CType(Me.dgvSearchResult, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlFooter As System.Windows.Forms.Panel
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblDown As System.Windows.Forms.Label
    Friend WithEvents lblUp As System.Windows.Forms.Label
    Friend WithEvents lblReturn As System.Windows.Forms.Label
    Friend WithEvents pnlSearch As System.Windows.Forms.Panel
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents dgvSearchResult As System.Windows.Forms.DataGridView
    Friend WithEvents lbldgvDispalyName As System.Windows.Forms.Label
    Friend WithEvents lbldgvDisplayNumber As System.Windows.Forms.Label
    Friend WithEvents lblResultCount As System.Windows.Forms.Label
    Friend WithEvents ttSearch As System.Windows.Forms.ToolTip
    Friend WithEvents lblSelect As System.Windows.Forms.Label
    Friend WithEvents ColumnID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnDisplay1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnDisplay2 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
