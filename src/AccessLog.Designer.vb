<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AccessLog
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AccessLog))
        Me.ttpAccessLog = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblExit = New System.Windows.Forms.Label
        Me.pnlTop = New System.Windows.Forms.Panel
        Me.picLogo = New System.Windows.Forms.PictureBox
        Me.lblTitle = New System.Windows.Forms.Label
        Me.pnlMain = New System.Windows.Forms.Panel
        Me.lblHeadDateTime = New System.Windows.Forms.Label
        Me.lblHeadUser = New System.Windows.Forms.Label
        Me.lblHeadMachine = New System.Windows.Forms.Label
        Me.dgvLog = New System.Windows.Forms.DataGridView
        Me.colLogTime = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colLogUser = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colLogMachine = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.lblResultCount = New System.Windows.Forms.Label
        Me.pnlFooter = New System.Windows.Forms.Panel
        Me.pnlTop.SuspendLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMain.SuspendLayout()
        CType(Me.dgvLog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFooter.SuspendLayout()
        Me.SuspendLayout()
        '
        'ttpAccessLog
        '
        Me.ttpAccessLog.IsBalloon = True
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
        Me.ttpAccessLog.SetToolTip(Me.lblExit, "Exit [Esc]")
        '
        'pnlTop
        '
        Me.pnlTop.BackColor = System.Drawing.Color.Transparent
        Me.pnlTop.Controls.Add(Me.picLogo)
        Me.pnlTop.Controls.Add(Me.lblTitle)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(600, 60)
        Me.pnlTop.TabIndex = 0
        '
        'picLogo
        '
        Me.picLogo.Dock = System.Windows.Forms.DockStyle.Right
        Me.picLogo.Location = New System.Drawing.Point(500, 0)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(100, 60)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picLogo.TabIndex = 1
        Me.picLogo.TabStop = False
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(12, 18)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(480, 23)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Access Log"
        '
        'pnlMain
        '
        Me.pnlMain.BackColor = System.Drawing.Color.Silver
        Me.pnlMain.Controls.Add(Me.lblHeadDateTime)
        Me.pnlMain.Controls.Add(Me.lblHeadUser)
        Me.pnlMain.Controls.Add(Me.lblHeadMachine)
        Me.pnlMain.Controls.Add(Me.dgvLog)
        Me.pnlMain.Controls.Add(Me.lblResultCount)
        Me.pnlMain.Location = New System.Drawing.Point(12, 66)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(576, 420)
        Me.pnlMain.TabIndex = 1
        '
        'lblHeadDateTime
        '
        Me.lblHeadDateTime.BackColor = System.Drawing.Color.Maroon
        Me.lblHeadDateTime.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeadDateTime.ForeColor = System.Drawing.Color.White
        Me.lblHeadDateTime.Location = New System.Drawing.Point(12, 10)
        Me.lblHeadDateTime.Name = "lblHeadDateTime"
        Me.lblHeadDateTime.Size = New System.Drawing.Size(180, 24)
        Me.lblHeadDateTime.TabIndex = 0
        Me.lblHeadDateTime.Text = "Date && Time"
        Me.lblHeadDateTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHeadUser
        '
        Me.lblHeadUser.BackColor = System.Drawing.Color.Maroon
        Me.lblHeadUser.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeadUser.ForeColor = System.Drawing.Color.White
        Me.lblHeadUser.Location = New System.Drawing.Point(194, 10)
        Me.lblHeadUser.Name = "lblHeadUser"
        Me.lblHeadUser.Size = New System.Drawing.Size(210, 24)
        Me.lblHeadUser.TabIndex = 1
        Me.lblHeadUser.Text = "User"
        Me.lblHeadUser.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHeadMachine
        '
        Me.lblHeadMachine.BackColor = System.Drawing.Color.Maroon
        Me.lblHeadMachine.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeadMachine.ForeColor = System.Drawing.Color.White
        Me.lblHeadMachine.Location = New System.Drawing.Point(406, 10)
        Me.lblHeadMachine.Name = "lblHeadMachine"
        Me.lblHeadMachine.Size = New System.Drawing.Size(158, 24)
        Me.lblHeadMachine.TabIndex = 2
        Me.lblHeadMachine.Text = "Machine"
        Me.lblHeadMachine.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgvLog
        '
        Me.dgvLog.AllowUserToAddRows = False
        Me.dgvLog.AllowUserToDeleteRows = False
        Me.dgvLog.AllowUserToResizeColumns = False
        Me.dgvLog.AllowUserToResizeRows = False
        Me.dgvLog.BackgroundColor = System.Drawing.SystemColors.ActiveCaption
        Me.dgvLog.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvLog.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgvLog.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgvLog.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvLog.ColumnHeadersVisible = False
        Me.dgvLog.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colLogTime, Me.colLogUser, Me.colLogMachine})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvLog.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgvLog.EnableHeadersVisualStyles = False
        Me.dgvLog.Location = New System.Drawing.Point(12, 36)
        Me.dgvLog.MultiSelect = False
        Me.dgvLog.Name = "dgvLog"
        Me.dgvLog.ReadOnly = True
        Me.dgvLog.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgvLog.RowHeadersVisible = False
        Me.dgvLog.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvLog.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvLog.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvLog.Size = New System.Drawing.Size(552, 346)
        Me.dgvLog.TabIndex = 3
        '
        'colLogTime
        '
        Me.colLogTime.DataPropertyName = "LogTime"
        DataGridViewCellStyle2.Format = "dd MMM yyyy HH:mm:ss"
        Me.colLogTime.DefaultCellStyle = DataGridViewCellStyle2
        Me.colLogTime.HeaderText = "Date & Time"
        Me.colLogTime.Name = "colLogTime"
        Me.colLogTime.ReadOnly = True
        Me.colLogTime.Width = 182
        '
        'colLogUser
        '
        Me.colLogUser.DataPropertyName = "LogUser"
        Me.colLogUser.HeaderText = "User"
        Me.colLogUser.Name = "colLogUser"
        Me.colLogUser.ReadOnly = True
        Me.colLogUser.Width = 212
        '
        'colLogMachine
        '
        Me.colLogMachine.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colLogMachine.DataPropertyName = "LogMachine"
        Me.colLogMachine.HeaderText = "Machine"
        Me.colLogMachine.Name = "colLogMachine"
        Me.colLogMachine.ReadOnly = True
        '
        'lblResultCount
        '
        Me.lblResultCount.BackColor = System.Drawing.Color.Transparent
        Me.lblResultCount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResultCount.Location = New System.Drawing.Point(12, 388)
        Me.lblResultCount.Name = "lblResultCount"
        Me.lblResultCount.Size = New System.Drawing.Size(552, 23)
        Me.lblResultCount.TabIndex = 4
        Me.lblResultCount.Text = "0 Change(s) Found."
        Me.lblResultCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlFooter
        '
        Me.pnlFooter.BackColor = System.Drawing.Color.Transparent
        Me.pnlFooter.Controls.Add(Me.lblExit)
        Me.pnlFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlFooter.Location = New System.Drawing.Point(0, 496)
        Me.pnlFooter.Name = "pnlFooter"
        Me.pnlFooter.Size = New System.Drawing.Size(600, 70)
        Me.pnlFooter.TabIndex = 2
        '
        'AccessLog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(600, 566)
        Me.Controls.Add(Me.pnlTop)
        Me.Controls.Add(Me.pnlFooter)
        Me.Controls.Add(Me.pnlMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AccessLog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Access Log"
        Me.pnlTop.ResumeLayout(False)
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMain.ResumeLayout(False)
        CType(Me.dgvLog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFooter.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ttpAccessLog As System.Windows.Forms.ToolTip
    Friend WithEvents lblExit As System.Windows.Forms.Label
    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents lblHeadDateTime As System.Windows.Forms.Label
    Friend WithEvents lblHeadUser As System.Windows.Forms.Label
    Friend WithEvents lblHeadMachine As System.Windows.Forms.Label
    Friend WithEvents dgvLog As System.Windows.Forms.DataGridView
    Friend WithEvents colLogTime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLogUser As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLogMachine As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblResultCount As System.Windows.Forms.Label
    Friend WithEvents pnlFooter As System.Windows.Forms.Panel
End Class
