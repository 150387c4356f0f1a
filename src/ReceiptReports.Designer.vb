<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReceiptReports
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReceiptReports))
        Me.pnlFooter = New System.Windows.Forms.Panel()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.lblExportToCSV = New System.Windows.Forms.Label()
        Me.lblPrint = New System.Windows.Forms.Label()
        Me.lblReturn = New System.Windows.Forms.Label()
        Me.pnlReports = New System.Windows.Forms.Panel()
        Me.rbPayMode = New System.Windows.Forms.RadioButton()
        Me.rbRecieptHead = New System.Windows.Forms.RadioButton()
        Me.rbReciepts = New System.Windows.Forms.RadioButton()
        Me.rbPayModeSummary = New System.Windows.Forms.RadioButton()
        Me.rbReciepHeadSummary = New System.Windows.Forms.RadioButton()
        Me.cmbPayMode = New System.Windows.Forms.ComboBox()
        Me.lblRemoveReference = New System.Windows.Forms.Label()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.lblReferenceName = New System.Windows.Forms.Label()
        Me.cmbRecieptHead = New System.Windows.Forms.ComboBox()
        Me.lblToDate = New System.Windows.Forms.Label()
        Me.lblFromDate = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.ttRecieptReports = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlFooter.SuspendLayout()
        Me.pnlReports.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlFooter
        '
        Me.pnlFooter.BackColor = System.Drawing.Color.Transparent
        Me.pnlFooter.Controls.Add(Me.lblStatus)
        Me.pnlFooter.Controls.Add(Me.lblExportToCSV)
        Me.pnlFooter.Controls.Add(Me.lblPrint)
        Me.pnlFooter.Controls.Add(Me.lblReturn)
        Me.pnlFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlFooter.Location = New System.Drawing.Point(0, 402)
        Me.pnlFooter.Name = "pnlFooter"
        Me.pnlFooter.Size = New System.Drawing.Size(494, 70)
        Me.pnlFooter.TabIndex = 9
        '
        'lblStatus
        '
        Me.lblStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblStatus.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.Red
        Me.lblStatus.Location = New System.Drawing.Point(69, 0)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(285, 70)
        Me.lblStatus.TabIndex = 1
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblExportToCSV
        '
        Me.lblExportToCSV.BackColor = System.Drawing.Color.Transparent
        Me.lblExportToCSV.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblExportToCSV.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblExportToCSV.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblExportToCSV.Image = My.Resources.Resources.Excel
        Me.lblExportToCSV.Location = New System.Drawing.Point(354, 0)
        Me.lblExportToCSV.Name = "lblExportToCSV"
        Me.lblExportToCSV.Size = New System.Drawing.Size(70, 70)
        Me.lblExportToCSV.TabIndex = 2
        Me.lblExportToCSV.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttRecieptReports.SetToolTip(Me.lblExportToCSV, "Export to Excel [Ctrl + E]")
        '
        'lblPrint
        '
        Me.lblPrint.BackColor = System.Drawing.Color.Transparent
        Me.lblPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblPrint.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblPrint.Enabled = False
        Me.lblPrint.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblPrint.Image = My.Resources.Resources.Print
        Me.lblPrint.Location = New System.Drawing.Point(424, 0)
        Me.lblPrint.Name = "lblPrint"
        Me.lblPrint.Size = New System.Drawing.Size(70, 70)
        Me.lblPrint.TabIndex = 3
        Me.lblPrint.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttRecieptReports.SetToolTip(Me.lblPrint, "Print [Ctrl + P]")
        '
        'lblReturn
        '
        Me.lblReturn.BackColor = System.Drawing.Color.Transparent
        Me.lblReturn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblReturn.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblReturn.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblReturn.Image = My.Resources.Resources.ExitIcon
        Me.lblReturn.Location = New System.Drawing.Point(0, 0)
        Me.lblReturn.Name = "lblReturn"
        Me.lblReturn.Size = New System.Drawing.Size(69, 70)
        Me.lblReturn.TabIndex = 0
        Me.lblReturn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttRecieptReports.SetToolTip(Me.lblReturn, "Exit [Esc]")
        '
        'pnlReports
        '
        Me.pnlReports.Controls.Add(Me.rbPayMode)
        Me.pnlReports.Controls.Add(Me.rbRecieptHead)
        Me.pnlReports.Controls.Add(Me.rbReciepts)
        Me.pnlReports.Controls.Add(Me.rbPayModeSummary)
        Me.pnlReports.Controls.Add(Me.rbReciepHeadSummary)
        Me.pnlReports.Controls.Add(Me.cmbPayMode)
        Me.pnlReports.Controls.Add(Me.lblRemoveReference)
        Me.pnlReports.Controls.Add(Me.txtSearch)
        Me.pnlReports.Controls.Add(Me.lblReferenceName)
        Me.pnlReports.Controls.Add(Me.cmbRecieptHead)
        Me.pnlReports.Controls.Add(Me.lblToDate)
        Me.pnlReports.Controls.Add(Me.lblFromDate)
        Me.pnlReports.Location = New System.Drawing.Point(12, 70)
        Me.pnlReports.Name = "pnlReports"
        Me.pnlReports.Size = New System.Drawing.Size(468, 318)
        Me.pnlReports.TabIndex = 1
        '
        'rbPayMode
        '
        Me.rbPayMode.AutoSize = True
        Me.rbPayMode.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbPayMode.Location = New System.Drawing.Point(15, 185)
        Me.rbPayMode.Name = "rbPayMode"
        Me.rbPayMode.Size = New System.Drawing.Size(82, 24)
        Me.rbPayMode.TabIndex = 8
        Me.rbPayMode.TabStop = True
        Me.rbPayMode.Text = "&Pay Mode"
        Me.rbPayMode.UseVisualStyleBackColor = True
        '
        'rbRecieptHead
        '
        Me.rbRecieptHead.AutoSize = True
        Me.rbRecieptHead.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbRecieptHead.Location = New System.Drawing.Point(15, 152)
        Me.rbRecieptHead.Name = "rbRecieptHead"
        Me.rbRecieptHead.Size = New System.Drawing.Size(103, 24)
        Me.rbRecieptHead.TabIndex = 6
        Me.rbRecieptHead.TabStop = True
        Me.rbRecieptHead.Text = "Receipt &Head"
        Me.rbRecieptHead.UseVisualStyleBackColor = True
        '
        'rbReciepts
        '
        Me.rbReciepts.AutoSize = True
        Me.rbReciepts.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbReciepts.Location = New System.Drawing.Point(15, 119)
        Me.rbReciepts.Name = "rbReciepts"
        Me.rbReciepts.Size = New System.Drawing.Size(76, 24)
        Me.rbReciepts.TabIndex = 5
        Me.rbReciepts.TabStop = True
        Me.rbReciepts.Text = "&Receipts"
        Me.rbReciepts.UseVisualStyleBackColor = True
        '
        'rbPayModeSummary
        '
        Me.rbPayModeSummary.AutoSize = True
        Me.rbPayModeSummary.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbPayModeSummary.Location = New System.Drawing.Point(15, 276)
        Me.rbPayModeSummary.Name = "rbPayModeSummary"
        Me.rbPayModeSummary.Size = New System.Drawing.Size(138, 24)
        Me.rbPayModeSummary.TabIndex = 11
        Me.rbPayModeSummary.TabStop = True
        Me.rbPayModeSummary.Text = "Pay &Mode Summary"
        Me.rbPayModeSummary.UseVisualStyleBackColor = True
        '
        'rbReciepHeadSummary
        '
        Me.rbReciepHeadSummary.AutoSize = True
        Me.rbReciepHeadSummary.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbReciepHeadSummary.Location = New System.Drawing.Point(15, 243)
        Me.rbReciepHeadSummary.Name = "rbReciepHeadSummary"
        Me.rbReciepHeadSummary.Size = New System.Drawing.Size(159, 24)
        Me.rbReciepHeadSummary.TabIndex = 10
        Me.rbReciepHeadSummary.TabStop = True
        Me.rbReciepHeadSummary.Text = "Receipt Head &Summary"
        Me.rbReciepHeadSummary.UseVisualStyleBackColor = True
        '
        'cmbPayMode
        '
        Me.cmbPayMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPayMode.Enabled = False
        Me.cmbPayMode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbPayMode.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPayMode.FormattingEnabled = True
        Me.cmbPayMode.Location = New System.Drawing.Point(138, 183)
        Me.cmbPayMode.Name = "cmbPayMode"
        Me.cmbPayMode.Size = New System.Drawing.Size(240, 28)
        Me.cmbPayMode.TabIndex = 9
        '
        'lblRemoveReference
        '
        Me.lblRemoveReference.BackColor = System.Drawing.Color.White
        Me.lblRemoveReference.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRemoveReference.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblRemoveReference.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemoveReference.Location = New System.Drawing.Point(427, 71)
        Me.lblRemoveReference.Name = "lblRemoveReference"
        Me.lblRemoveReference.Size = New System.Drawing.Size(25, 25)
        Me.lblRemoveReference.TabIndex = 4
        Me.lblRemoveReference.Text = "X"
        Me.lblRemoveReference.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttRecieptReports.SetToolTip(Me.lblRemoveReference, "Remove Reference [Ctrl + X]")
        '
        'txtSearch
        '
        Me.txtSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSearch.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch.Location = New System.Drawing.Point(15, 71)
        Me.txtSearch.MaxLength = 50
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(68, 25)
        Me.txtSearch.TabIndex = 2
        Me.txtSearch.TabStop = False
        '
        'lblReferenceName
        '
        Me.lblReferenceName.BackColor = System.Drawing.Color.White
        Me.lblReferenceName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblReferenceName.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblReferenceName.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReferenceName.Location = New System.Drawing.Point(85, 71)
        Me.lblReferenceName.Name = "lblReferenceName"
        Me.lblReferenceName.Size = New System.Drawing.Size(340, 25)
        Me.lblReferenceName.TabIndex = 3
        Me.lblReferenceName.Text = "Select Reference [F6]"
        Me.ttRecieptReports.SetToolTip(Me.lblReferenceName, "Select Reference [F6]")
        '
        'cmbRecieptHead
        '
        Me.cmbRecieptHead.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRecieptHead.Enabled = False
        Me.cmbRecieptHead.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbRecieptHead.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRecieptHead.FormattingEnabled = True
        Me.cmbRecieptHead.Location = New System.Drawing.Point(138, 150)
        Me.cmbRecieptHead.Name = "cmbRecieptHead"
        Me.cmbRecieptHead.Size = New System.Drawing.Size(240, 28)
        Me.cmbRecieptHead.TabIndex = 7
        '
        'lblToDate
        '
        Me.lblToDate.BackColor = System.Drawing.Color.White
        Me.lblToDate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblToDate.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblToDate.Location = New System.Drawing.Point(302, 16)
        Me.lblToDate.Name = "lblToDate"
        Me.lblToDate.Size = New System.Drawing.Size(150, 30)
        Me.lblToDate.TabIndex = 1
        Me.lblToDate.Text = "..."
        Me.lblToDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttRecieptReports.SetToolTip(Me.lblToDate, "Modify Date [Ctrl + 2]")
        '
        'lblFromDate
        '
        Me.lblFromDate.BackColor = System.Drawing.Color.White
        Me.lblFromDate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblFromDate.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFromDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFromDate.Location = New System.Drawing.Point(15, 16)
        Me.lblFromDate.Name = "lblFromDate"
        Me.lblFromDate.Size = New System.Drawing.Size(150, 30)
        Me.lblFromDate.TabIndex = 0
        Me.lblFromDate.Text = "..."
        Me.lblFromDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttRecieptReports.SetToolTip(Me.lblFromDate, "Modify Date [Ctrl + 1]")
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.Black
        Me.lblTitle.Location = New System.Drawing.Point(12, 23)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(467, 23)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Receipt Reports"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ttRecieptReports
        '
        Me.ttRecieptReports.IsBalloon = True
        '
        'ReceiptReports
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(494, 472)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.pnlReports)
        Me.Controls.Add(Me.pnlFooter)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ReceiptReports"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Receipt Reports"
        Me.pnlFooter.ResumeLayout(False)
        Me.pnlReports.ResumeLayout(False)
        Me.pnlReports.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlFooter As System.Windows.Forms.Panel
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblExportToCSV As System.Windows.Forms.Label
    Friend WithEvents lblPrint As System.Windows.Forms.Label
    Friend WithEvents lblReturn As System.Windows.Forms.Label
    Friend WithEvents pnlReports As System.Windows.Forms.Panel
    Friend WithEvents lblToDate As System.Windows.Forms.Label
    Friend WithEvents lblFromDate As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents ttRecieptReports As System.Windows.Forms.ToolTip
    Friend WithEvents cmbRecieptHead As System.Windows.Forms.ComboBox
    Friend WithEvents lblReferenceName As System.Windows.Forms.Label
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents lblRemoveReference As System.Windows.Forms.Label
    Friend WithEvents cmbPayMode As System.Windows.Forms.ComboBox
    Friend WithEvents rbReciepHeadSummary As System.Windows.Forms.RadioButton
    Friend WithEvents rbPayModeSummary As System.Windows.Forms.RadioButton
    Friend WithEvents rbPayMode As System.Windows.Forms.RadioButton
    Friend WithEvents rbRecieptHead As System.Windows.Forms.RadioButton
    Friend WithEvents rbReciepts As System.Windows.Forms.RadioButton
End Class
