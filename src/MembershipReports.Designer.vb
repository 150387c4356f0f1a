<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MembershipReports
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MembershipReports))
        Me.pnlFooter = New System.Windows.Forms.Panel()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.lblExportToCSV = New System.Windows.Forms.Label()
        Me.lblPrint = New System.Windows.Forms.Label()
        Me.lblReturn = New System.Windows.Forms.Label()
        Me.pnlReports = New System.Windows.Forms.Panel()
        Me.chkExpiryIn = New System.Windows.Forms.CheckBox()
        Me.chkAssociate = New System.Windows.Forms.CheckBox()
        Me.chkStatus = New System.Windows.Forms.CheckBox()
        Me.chkShowClosingBalance = New System.Windows.Forms.CheckBox()
        Me.chkPackage = New System.Windows.Forms.CheckBox()
        Me.rbTaxAndServiceCharges = New System.Windows.Forms.RadioButton()
        Me.rbMembershipList = New System.Windows.Forms.RadioButton()
        Me.cmbAssociate = New System.Windows.Forms.ComboBox()
        Me.cmbStatus = New System.Windows.Forms.ComboBox()
        Me.lblRemoveReference = New System.Windows.Forms.Label()
        Me.txtExpiryDays = New System.Windows.Forms.TextBox()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.lblReferenceName = New System.Windows.Forms.Label()
        Me.cmbPackage = New System.Windows.Forms.ComboBox()
        Me.lblFromExpiryDate = New System.Windows.Forms.Label()
        Me.lblDays = New System.Windows.Forms.Label()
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
        Me.lblStatus.Cursor = System.Windows.Forms.Cursors.Default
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
        Me.pnlReports.Controls.Add(Me.chkExpiryIn)
        Me.pnlReports.Controls.Add(Me.chkAssociate)
        Me.pnlReports.Controls.Add(Me.chkStatus)
        Me.pnlReports.Controls.Add(Me.chkShowClosingBalance)
        Me.pnlReports.Controls.Add(Me.chkPackage)
        Me.pnlReports.Controls.Add(Me.rbTaxAndServiceCharges)
        Me.pnlReports.Controls.Add(Me.rbMembershipList)
        Me.pnlReports.Controls.Add(Me.cmbAssociate)
        Me.pnlReports.Controls.Add(Me.cmbStatus)
        Me.pnlReports.Controls.Add(Me.lblRemoveReference)
        Me.pnlReports.Controls.Add(Me.txtExpiryDays)
        Me.pnlReports.Controls.Add(Me.txtSearch)
        Me.pnlReports.Controls.Add(Me.lblReferenceName)
        Me.pnlReports.Controls.Add(Me.cmbPackage)
        Me.pnlReports.Controls.Add(Me.lblFromExpiryDate)
        Me.pnlReports.Controls.Add(Me.lblDays)
        Me.pnlReports.Controls.Add(Me.lblToDate)
        Me.pnlReports.Controls.Add(Me.lblFromDate)
        Me.pnlReports.Location = New System.Drawing.Point(13, 66)
        Me.pnlReports.Name = "pnlReports"
        Me.pnlReports.Size = New System.Drawing.Size(468, 328)
        Me.pnlReports.TabIndex = 1
        '
        'chkExpiryIn
        '
        Me.chkExpiryIn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkExpiryIn.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkExpiryIn.Location = New System.Drawing.Point(70, 240)
        Me.chkExpiryIn.Name = "chkExpiryIn"
        Me.chkExpiryIn.Size = New System.Drawing.Size(91, 24)
        Me.chkExpiryIn.TabIndex = 10
        Me.chkExpiryIn.Text = "&Expiring In"
        Me.chkExpiryIn.UseVisualStyleBackColor = True
        '
        'chkAssociate
        '
        Me.chkAssociate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkAssociate.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAssociate.Location = New System.Drawing.Point(70, 205)
        Me.chkAssociate.Name = "chkAssociate"
        Me.chkAssociate.Size = New System.Drawing.Size(91, 24)
        Me.chkAssociate.TabIndex = 10
        Me.chkAssociate.Text = "&Associate"
        Me.chkAssociate.UseVisualStyleBackColor = True
        '
        'chkStatus
        '
        Me.chkStatus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkStatus.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkStatus.Location = New System.Drawing.Point(70, 169)
        Me.chkStatus.Name = "chkStatus"
        Me.chkStatus.Size = New System.Drawing.Size(91, 24)
        Me.chkStatus.TabIndex = 8
        Me.chkStatus.Text = "&Status"
        Me.chkStatus.UseVisualStyleBackColor = True
        '
        'chkShowClosingBalance
        '
        Me.chkShowClosingBalance.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkShowClosingBalance.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkShowClosingBalance.Location = New System.Drawing.Point(167, 101)
        Me.chkShowClosingBalance.Name = "chkShowClosingBalance"
        Me.chkShowClosingBalance.Size = New System.Drawing.Size(164, 24)
        Me.chkShowClosingBalance.TabIndex = 17
        Me.chkShowClosingBalance.Text = "Show &Closing Balance"
        Me.chkShowClosingBalance.UseVisualStyleBackColor = True
        '
        'chkPackage
        '
        Me.chkPackage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkPackage.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPackage.Location = New System.Drawing.Point(70, 133)
        Me.chkPackage.Name = "chkPackage"
        Me.chkPackage.Size = New System.Drawing.Size(91, 24)
        Me.chkPackage.TabIndex = 6
        Me.chkPackage.Text = "&Package"
        Me.chkPackage.UseVisualStyleBackColor = True
        '
        'rbTaxAndServiceCharges
        '
        Me.rbTaxAndServiceCharges.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbTaxAndServiceCharges.Location = New System.Drawing.Point(15, 284)
        Me.rbTaxAndServiceCharges.Name = "rbTaxAndServiceCharges"
        Me.rbTaxAndServiceCharges.Size = New System.Drawing.Size(194, 24)
        Me.rbTaxAndServiceCharges.TabIndex = 16
        Me.rbTaxAndServiceCharges.Text = "&Tax and Service Charges"
        Me.rbTaxAndServiceCharges.UseVisualStyleBackColor = True
        '
        'rbMembershipList
        '
        Me.rbMembershipList.Checked = True
        Me.rbMembershipList.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbMembershipList.Location = New System.Drawing.Point(15, 101)
        Me.rbMembershipList.Name = "rbMembershipList"
        Me.rbMembershipList.Size = New System.Drawing.Size(146, 24)
        Me.rbMembershipList.TabIndex = 5
        Me.rbMembershipList.TabStop = True
        Me.rbMembershipList.Text = "&Membership List"
        Me.rbMembershipList.UseVisualStyleBackColor = True
        '
        'cmbAssociate
        '
        Me.cmbAssociate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAssociate.Enabled = False
        Me.cmbAssociate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbAssociate.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAssociate.FormattingEnabled = True
        Me.cmbAssociate.Location = New System.Drawing.Point(167, 204)
        Me.cmbAssociate.Name = "cmbAssociate"
        Me.cmbAssociate.Size = New System.Drawing.Size(240, 28)
        Me.cmbAssociate.TabIndex = 11
        '
        'cmbStatus
        '
        Me.cmbStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStatus.Enabled = False
        Me.cmbStatus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbStatus.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbStatus.FormattingEnabled = True
        Me.cmbStatus.Items.AddRange(New Object() {"ALL", "Open"})
        Me.cmbStatus.Location = New System.Drawing.Point(167, 168)
        Me.cmbStatus.Name = "cmbStatus"
        Me.cmbStatus.Size = New System.Drawing.Size(240, 28)
        Me.cmbStatus.TabIndex = 9
        '
        'lblRemoveReference
        '
        Me.lblRemoveReference.BackColor = System.Drawing.Color.White
        Me.lblRemoveReference.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRemoveReference.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblRemoveReference.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemoveReference.Location = New System.Drawing.Point(427, 59)
        Me.lblRemoveReference.Name = "lblRemoveReference"
        Me.lblRemoveReference.Size = New System.Drawing.Size(25, 25)
        Me.lblRemoveReference.TabIndex = 4
        Me.lblRemoveReference.Text = " X"
        Me.lblRemoveReference.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttRecieptReports.SetToolTip(Me.lblRemoveReference, "Remove Reference [Ctrl + X]")
        '
        'txtExpiryDays
        '
        Me.txtExpiryDays.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtExpiryDays.Enabled = False
        Me.txtExpiryDays.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExpiryDays.Location = New System.Drawing.Point(167, 240)
        Me.txtExpiryDays.MaxLength = 50
        Me.txtExpiryDays.Name = "txtExpiryDays"
        Me.txtExpiryDays.Size = New System.Drawing.Size(42, 25)
        Me.txtExpiryDays.TabIndex = 13
        Me.txtExpiryDays.TabStop = False
        '
        'txtSearch
        '
        Me.txtSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSearch.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch.Location = New System.Drawing.Point(15, 59)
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
        Me.lblReferenceName.Location = New System.Drawing.Point(85, 59)
        Me.lblReferenceName.Name = "lblReferenceName"
        Me.lblReferenceName.Size = New System.Drawing.Size(340, 25)
        Me.lblReferenceName.TabIndex = 3
        Me.lblReferenceName.Text = "Select Reference [F6]"
        Me.ttRecieptReports.SetToolTip(Me.lblReferenceName, "Select Reference [F6]")
        '
        'cmbPackage
        '
        Me.cmbPackage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPackage.Enabled = False
        Me.cmbPackage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbPackage.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPackage.FormattingEnabled = True
        Me.cmbPackage.Location = New System.Drawing.Point(167, 132)
        Me.cmbPackage.Name = "cmbPackage"
        Me.cmbPackage.Size = New System.Drawing.Size(240, 28)
        Me.cmbPackage.TabIndex = 7
        '
        'lblFromExpiryDate
        '
        Me.lblFromExpiryDate.AutoSize = True
        Me.lblFromExpiryDate.BackColor = System.Drawing.Color.Transparent
        Me.lblFromExpiryDate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblFromExpiryDate.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFromExpiryDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFromExpiryDate.Location = New System.Drawing.Point(287, 242)
        Me.lblFromExpiryDate.Name = "lblFromExpiryDate"
        Me.lblFromExpiryDate.Size = New System.Drawing.Size(18, 20)
        Me.lblFromExpiryDate.TabIndex = 14
        Me.lblFromExpiryDate.Text = "..."
        Me.lblFromExpiryDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDays
        '
        Me.lblDays.AutoSize = True
        Me.lblDays.BackColor = System.Drawing.Color.Transparent
        Me.lblDays.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDays.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDays.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDays.Location = New System.Drawing.Point(215, 242)
        Me.lblDays.Name = "lblDays"
        Me.lblDays.Size = New System.Drawing.Size(72, 20)
        Me.lblDays.TabIndex = 14
        Me.lblDays.Text = "Day(s) from"
        Me.lblDays.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.lblTitle.Text = "Membership Reports"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ttRecieptReports
        '
        Me.ttRecieptReports.IsBalloon = True
        '
        'MembershipReports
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
        Me.Name = "MembershipReports"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Membership Reports"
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
    Friend WithEvents cmbPackage As System.Windows.Forms.ComboBox
    Friend WithEvents lblReferenceName As System.Windows.Forms.Label
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents lblRemoveReference As System.Windows.Forms.Label
    Friend WithEvents cmbStatus As System.Windows.Forms.ComboBox
    Friend WithEvents rbTaxAndServiceCharges As System.Windows.Forms.RadioButton
    Friend WithEvents rbMembershipList As System.Windows.Forms.RadioButton
    Friend WithEvents chkPackage As System.Windows.Forms.CheckBox
    Friend WithEvents chkAssociate As System.Windows.Forms.CheckBox
    Friend WithEvents chkStatus As System.Windows.Forms.CheckBox
    Friend WithEvents cmbAssociate As System.Windows.Forms.ComboBox
    Friend WithEvents txtExpiryDays As System.Windows.Forms.TextBox
    Friend WithEvents lblDays As System.Windows.Forms.Label
    Friend WithEvents chkShowClosingBalance As System.Windows.Forms.CheckBox
    Friend WithEvents chkExpiryIn As System.Windows.Forms.CheckBox
    Friend WithEvents lblFromExpiryDate As System.Windows.Forms.Label
End Class
