<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ManageSqlQuery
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ManageSqlQuery))
        Me.pnlTop = New System.Windows.Forms.Panel
        Me.picLogo = New System.Windows.Forms.PictureBox
        Me.lblTitle = New System.Windows.Forms.Label
        Me.pnlFooter = New System.Windows.Forms.Panel
        Me.lblStatus = New System.Windows.Forms.Label
        Me.lblGenerateEnum = New System.Windows.Forms.Label
        Me.pnlSearch = New System.Windows.Forms.Panel
        Me.txtSearch = New System.Windows.Forms.TextBox
        Me.lblFind = New System.Windows.Forms.Label
        Me.lblRemove = New System.Windows.Forms.Label
        Me.lblAddNew = New System.Windows.Forms.Label
        Me.lblUpdate = New System.Windows.Forms.Label
        Me.lblExit = New System.Windows.Forms.Label
        Me.pnlQuery = New System.Windows.Forms.Panel
        Me.lblDispalyQueryID = New System.Windows.Forms.Label
        Me.lblQueryID = New System.Windows.Forms.Label
        Me.txtQueryDescription = New System.Windows.Forms.TextBox
        Me.lblQueryDescription = New System.Windows.Forms.Label
        Me.lblQueryText = New System.Windows.Forms.Label
        Me.txtQueryText = New System.Windows.Forms.TextBox
        Me.txtQueryTitle = New System.Windows.Forms.TextBox
        Me.lblQueryTitle = New System.Windows.Forms.Label
        Me.ttManageQuery = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlTop.SuspendLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFooter.SuspendLayout()
        Me.pnlSearch.SuspendLayout()
        Me.pnlQuery.SuspendLayout()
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
        Me.lblTitle.Text = "Manage SQL Query"
        '
        'pnlFooter
        '
        Me.pnlFooter.BackColor = System.Drawing.Color.Transparent
        Me.pnlFooter.Controls.Add(Me.lblStatus)
        Me.pnlFooter.Controls.Add(Me.lblGenerateEnum)
        Me.pnlFooter.Controls.Add(Me.pnlSearch)
        Me.pnlFooter.Controls.Add(Me.lblRemove)
        Me.pnlFooter.Controls.Add(Me.lblAddNew)
        Me.pnlFooter.Controls.Add(Me.lblUpdate)
        Me.pnlFooter.Controls.Add(Me.lblExit)
        Me.pnlFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlFooter.Location = New System.Drawing.Point(0, 670)
        Me.pnlFooter.Name = "pnlFooter"
        Me.pnlFooter.Size = New System.Drawing.Size(1018, 70)
        Me.pnlFooter.TabIndex = 44
        '
        'lblStatus
        '
        Me.lblStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblStatus.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.Red
        Me.lblStatus.Location = New System.Drawing.Point(350, 0)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(486, 70)
        Me.lblStatus.TabIndex = 4
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGenerateEnum
        '
        Me.lblGenerateEnum.BackColor = System.Drawing.Color.Transparent
        Me.lblGenerateEnum.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblGenerateEnum.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblGenerateEnum.ForeColor = System.Drawing.Color.Purple
        Me.lblGenerateEnum.Image = My.Resources.Resources._ENUM
        Me.lblGenerateEnum.Location = New System.Drawing.Point(280, 0)
        Me.lblGenerateEnum.Name = "lblGenerateEnum"
        Me.lblGenerateEnum.Size = New System.Drawing.Size(70, 70)
        Me.lblGenerateEnum.TabIndex = 5
        Me.lblGenerateEnum.Tag = "1"
        Me.lblGenerateEnum.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttManageQuery.SetToolTip(Me.lblGenerateEnum, "Generate Enum [Ctrl + E]")
        '
        'pnlSearch
        '
        Me.pnlSearch.Controls.Add(Me.txtSearch)
        Me.pnlSearch.Controls.Add(Me.lblFind)
        Me.pnlSearch.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlSearch.Location = New System.Drawing.Point(836, 0)
        Me.pnlSearch.Name = "pnlSearch"
        Me.pnlSearch.Size = New System.Drawing.Size(182, 70)
        Me.pnlSearch.TabIndex = 2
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
        Me.ttManageQuery.SetToolTip(Me.lblFind, "Find [Ctrl + F]")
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
        Me.ttManageQuery.SetToolTip(Me.lblRemove, "Remove Query [Ctrl + Delete]")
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
        Me.ttManageQuery.SetToolTip(Me.lblAddNew, "Add New [Ctrl + N]")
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
        Me.ttManageQuery.SetToolTip(Me.lblUpdate, "Update [Ctrl + S]")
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
        Me.ttManageQuery.SetToolTip(Me.lblExit, "Exit [Esc]")
        '
        'pnlQuery
        '
        Me.pnlQuery.Controls.Add(Me.lblDispalyQueryID)
        Me.pnlQuery.Controls.Add(Me.lblQueryID)
        Me.pnlQuery.Controls.Add(Me.txtQueryDescription)
        Me.pnlQuery.Controls.Add(Me.lblQueryDescription)
        Me.pnlQuery.Controls.Add(Me.lblQueryText)
        Me.pnlQuery.Controls.Add(Me.txtQueryText)
        Me.pnlQuery.Controls.Add(Me.txtQueryTitle)
        Me.pnlQuery.Controls.Add(Me.lblQueryTitle)
        Me.pnlQuery.Location = New System.Drawing.Point(12, 80)
        Me.pnlQuery.Name = "pnlQuery"
        Me.pnlQuery.Size = New System.Drawing.Size(999, 550)
        Me.pnlQuery.TabIndex = 1
        '
        'lblDispalyQueryID
        '
        Me.lblDispalyQueryID.BackColor = System.Drawing.Color.White
        Me.lblDispalyQueryID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDispalyQueryID.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDispalyQueryID.Location = New System.Drawing.Point(95, 30)
        Me.lblDispalyQueryID.Name = "lblDispalyQueryID"
        Me.lblDispalyQueryID.Size = New System.Drawing.Size(90, 23)
        Me.lblDispalyQueryID.TabIndex = 1
        Me.lblDispalyQueryID.Text = "NEW"
        Me.lblDispalyQueryID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblQueryID
        '
        Me.lblQueryID.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQueryID.Location = New System.Drawing.Point(7, 30)
        Me.lblQueryID.Name = "lblQueryID"
        Me.lblQueryID.Size = New System.Drawing.Size(82, 23)
        Me.lblQueryID.TabIndex = 0
        Me.lblQueryID.Text = "ID"
        Me.lblQueryID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtQueryDescription
        '
        Me.txtQueryDescription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtQueryDescription.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQueryDescription.Location = New System.Drawing.Point(95, 461)
        Me.txtQueryDescription.MaxLength = 200
        Me.txtQueryDescription.Multiline = True
        Me.txtQueryDescription.Name = "txtQueryDescription"
        Me.txtQueryDescription.Size = New System.Drawing.Size(852, 55)
        Me.txtQueryDescription.TabIndex = 7
        '
        'lblQueryDescription
        '
        Me.lblQueryDescription.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQueryDescription.Location = New System.Drawing.Point(7, 462)
        Me.lblQueryDescription.Name = "lblQueryDescription"
        Me.lblQueryDescription.Size = New System.Drawing.Size(82, 23)
        Me.lblQueryDescription.TabIndex = 6
        Me.lblQueryDescription.Text = "&Description"
        Me.lblQueryDescription.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblQueryText
        '
        Me.lblQueryText.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQueryText.Location = New System.Drawing.Point(7, 60)
        Me.lblQueryText.Name = "lblQueryText"
        Me.lblQueryText.Size = New System.Drawing.Size(82, 23)
        Me.lblQueryText.TabIndex = 4
        Me.lblQueryText.Text = "T&ext"
        Me.lblQueryText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtQueryText
        '
        Me.txtQueryText.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtQueryText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQueryText.Location = New System.Drawing.Point(95, 59)
        Me.txtQueryText.Multiline = True
        Me.txtQueryText.Name = "txtQueryText"
        Me.txtQueryText.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtQueryText.Size = New System.Drawing.Size(852, 397)
        Me.txtQueryText.TabIndex = 5
        '
        'txtQueryTitle
        '
        Me.txtQueryTitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtQueryTitle.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQueryTitle.Location = New System.Drawing.Point(238, 29)
        Me.txtQueryTitle.MaxLength = 100
        Me.txtQueryTitle.Name = "txtQueryTitle"
        Me.txtQueryTitle.Size = New System.Drawing.Size(709, 25)
        Me.txtQueryTitle.TabIndex = 3
        '
        'lblQueryTitle
        '
        Me.lblQueryTitle.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQueryTitle.Location = New System.Drawing.Point(188, 30)
        Me.lblQueryTitle.Name = "lblQueryTitle"
        Me.lblQueryTitle.Size = New System.Drawing.Size(44, 23)
        Me.lblQueryTitle.TabIndex = 2
        Me.lblQueryTitle.Text = "&Title"
        Me.lblQueryTitle.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ttManageQuery
        '
        Me.ttManageQuery.IsBalloon = True
        '
        'ManageSqlQuery
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1018, 740)
        Me.Controls.Add(Me.pnlQuery)
        Me.Controls.Add(Me.pnlFooter)
        Me.Controls.Add(Me.pnlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "ManageSqlQuery"
        Me.Text = "Manage SQL Query"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlTop.ResumeLayout(False)
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFooter.ResumeLayout(False)
        Me.pnlSearch.ResumeLayout(False)
        Me.pnlSearch.PerformLayout()
        Me.pnlQuery.ResumeLayout(False)
        Me.pnlQuery.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents pnlFooter As System.Windows.Forms.Panel
    Friend WithEvents lblAddNew As System.Windows.Forms.Label
    Friend WithEvents lblUpdate As System.Windows.Forms.Label
    Friend WithEvents lblExit As System.Windows.Forms.Label
    Friend WithEvents pnlQuery As System.Windows.Forms.Panel
    Friend WithEvents lblRemove As System.Windows.Forms.Label
    Friend WithEvents pnlSearch As System.Windows.Forms.Panel
    Friend WithEvents lblFind As System.Windows.Forms.Label
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblQueryTitle As System.Windows.Forms.Label
    Friend WithEvents txtQueryTitle As System.Windows.Forms.TextBox
    Friend WithEvents txtQueryDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblQueryDescription As System.Windows.Forms.Label
    Friend WithEvents lblQueryText As System.Windows.Forms.Label
    Friend WithEvents txtQueryText As System.Windows.Forms.TextBox
    Friend WithEvents lblDispalyQueryID As System.Windows.Forms.Label
    Friend WithEvents lblQueryID As System.Windows.Forms.Label
    Friend WithEvents ttManageQuery As System.Windows.Forms.ToolTip
    Friend WithEvents lblGenerateEnum As System.Windows.Forms.Label
End Class
