<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LicenseKey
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LicenseKey))
        Me.pnlMain = New System.Windows.Forms.Panel
        Me.cmbValidity = New System.Windows.Forms.ComboBox
        Me.cmbApplication = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblValidity = New System.Windows.Forms.Label
        Me.lblGenratedKey = New System.Windows.Forms.Label
        Me.txtKey = New System.Windows.Forms.TextBox
        Me.lblModules = New System.Windows.Forms.Label
        Me.lblContactNumber = New System.Windows.Forms.Label
        Me.lblClientName = New System.Windows.Forms.Label
        Me.txtModules = New System.Windows.Forms.TextBox
        Me.txtClientName = New System.Windows.Forms.TextBox
        Me.txtContactNumber = New System.Windows.Forms.TextBox
        Me.lblTitle = New System.Windows.Forms.Label
        Me.pnlFooter = New System.Windows.Forms.Panel
        Me.lblStatus = New System.Windows.Forms.Label
        Me.lblSelect = New System.Windows.Forms.Label
        Me.lblReturn = New System.Windows.Forms.Label
        Me.pnlMain.SuspendLayout()
        Me.pnlFooter.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.Controls.Add(Me.cmbValidity)
        Me.pnlMain.Controls.Add(Me.cmbApplication)
        Me.pnlMain.Controls.Add(Me.Label5)
        Me.pnlMain.Controls.Add(Me.lblValidity)
        Me.pnlMain.Controls.Add(Me.lblGenratedKey)
        Me.pnlMain.Controls.Add(Me.txtKey)
        Me.pnlMain.Controls.Add(Me.lblModules)
        Me.pnlMain.Controls.Add(Me.lblContactNumber)
        Me.pnlMain.Controls.Add(Me.lblClientName)
        Me.pnlMain.Controls.Add(Me.txtModules)
        Me.pnlMain.Controls.Add(Me.txtClientName)
        Me.pnlMain.Controls.Add(Me.txtContactNumber)
        Me.pnlMain.Location = New System.Drawing.Point(12, 59)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(457, 300)
        Me.pnlMain.TabIndex = 0
        '
        'cmbValidity
        '
        Me.cmbValidity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbValidity.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbValidity.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.cmbValidity.FormattingEnabled = True
        Me.cmbValidity.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36"})
        Me.cmbValidity.Location = New System.Drawing.Point(98, 96)
        Me.cmbValidity.Name = "cmbValidity"
        Me.cmbValidity.Size = New System.Drawing.Size(121, 24)
        Me.cmbValidity.TabIndex = 13
        '
        'cmbApplication
        '
        Me.cmbApplication.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbApplication.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbApplication.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.cmbApplication.FormattingEnabled = True
        Me.cmbApplication.Location = New System.Drawing.Point(98, 177)
        Me.cmbApplication.Name = "cmbApplication"
        Me.cmbApplication.Size = New System.Drawing.Size(176, 24)
        Me.cmbApplication.TabIndex = 13
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DimGray
        Me.Label5.Location = New System.Drawing.Point(14, 178)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(78, 23)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Application"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValidity
        '
        Me.lblValidity.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValidity.ForeColor = System.Drawing.Color.DimGray
        Me.lblValidity.Location = New System.Drawing.Point(14, 97)
        Me.lblValidity.Name = "lblValidity"
        Me.lblValidity.Size = New System.Drawing.Size(78, 23)
        Me.lblValidity.TabIndex = 11
        Me.lblValidity.Text = "&Validity"
        Me.lblValidity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGenratedKey
        '
        Me.lblGenratedKey.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGenratedKey.ForeColor = System.Drawing.Color.DimGray
        Me.lblGenratedKey.Location = New System.Drawing.Point(22, 221)
        Me.lblGenratedKey.Name = "lblGenratedKey"
        Me.lblGenratedKey.Size = New System.Drawing.Size(41, 23)
        Me.lblGenratedKey.TabIndex = 7
        Me.lblGenratedKey.Text = "Key"
        Me.lblGenratedKey.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKey
        '
        Me.txtKey.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKey.Font = New System.Drawing.Font("Verdana", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKey.Location = New System.Drawing.Point(22, 247)
        Me.txtKey.Name = "txtKey"
        Me.txtKey.Size = New System.Drawing.Size(415, 40)
        Me.txtKey.TabIndex = 12
        '
        'lblModules
        '
        Me.lblModules.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModules.ForeColor = System.Drawing.Color.DimGray
        Me.lblModules.Location = New System.Drawing.Point(14, 137)
        Me.lblModules.Name = "lblModules"
        Me.lblModules.Size = New System.Drawing.Size(78, 23)
        Me.lblModules.TabIndex = 7
        Me.lblModules.Text = "Modules"
        Me.lblModules.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblContactNumber
        '
        Me.lblContactNumber.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContactNumber.ForeColor = System.Drawing.Color.DimGray
        Me.lblContactNumber.Location = New System.Drawing.Point(14, 59)
        Me.lblContactNumber.Name = "lblContactNumber"
        Me.lblContactNumber.Size = New System.Drawing.Size(78, 23)
        Me.lblContactNumber.TabIndex = 9
        Me.lblContactNumber.Text = "&Contact"
        Me.lblContactNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblClientName
        '
        Me.lblClientName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClientName.ForeColor = System.Drawing.Color.DimGray
        Me.lblClientName.Location = New System.Drawing.Point(14, 20)
        Me.lblClientName.Name = "lblClientName"
        Me.lblClientName.Size = New System.Drawing.Size(78, 23)
        Me.lblClientName.TabIndex = 7
        Me.lblClientName.Text = "&Client Name"
        Me.lblClientName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtModules
        '
        Me.txtModules.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtModules.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtModules.Location = New System.Drawing.Point(98, 137)
        Me.txtModules.Name = "txtModules"
        Me.txtModules.Size = New System.Drawing.Size(121, 23)
        Me.txtModules.TabIndex = 8
        Me.txtModules.Text = "10000000"
        '
        'txtClientName
        '
        Me.txtClientName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtClientName.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClientName.Location = New System.Drawing.Point(98, 20)
        Me.txtClientName.Name = "txtClientName"
        Me.txtClientName.Size = New System.Drawing.Size(334, 23)
        Me.txtClientName.TabIndex = 8
        '
        'txtContactNumber
        '
        Me.txtContactNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtContactNumber.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContactNumber.Location = New System.Drawing.Point(98, 59)
        Me.txtContactNumber.Name = "txtContactNumber"
        Me.txtContactNumber.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtContactNumber.Size = New System.Drawing.Size(121, 23)
        Me.txtContactNumber.TabIndex = 10
        '
        'lblTitle
        '
        Me.lblTitle.Location = New System.Drawing.Point(19, 21)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(414, 23)
        Me.lblTitle.TabIndex = 1
        Me.lblTitle.Text = "Generate License Key"
        '
        'pnlFooter
        '
        Me.pnlFooter.BackColor = System.Drawing.Color.Transparent
        Me.pnlFooter.Controls.Add(Me.lblStatus)
        Me.pnlFooter.Controls.Add(Me.lblSelect)
        Me.pnlFooter.Controls.Add(Me.lblReturn)
        Me.pnlFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlFooter.Location = New System.Drawing.Point(0, 399)
        Me.pnlFooter.Name = "pnlFooter"
        Me.pnlFooter.Size = New System.Drawing.Size(481, 68)
        Me.pnlFooter.TabIndex = 33
        '
        'lblStatus
        '
        Me.lblStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblStatus.Location = New System.Drawing.Point(69, 0)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(342, 68)
        Me.lblStatus.TabIndex = 6
        '
        'lblSelect
        '
        Me.lblSelect.BackColor = System.Drawing.Color.Transparent
        Me.lblSelect.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSelect.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblSelect.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblSelect.Image = My.Resources.Resources.SelectIcon
        Me.lblSelect.Location = New System.Drawing.Point(411, 0)
        Me.lblSelect.Name = "lblSelect"
        Me.lblSelect.Size = New System.Drawing.Size(70, 68)
        Me.lblSelect.TabIndex = 5
        Me.lblSelect.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        '
        'LicenseKey
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(481, 467)
        Me.Controls.Add(Me.pnlFooter)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.pnlMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "LicenseKey"
        Me.Text = "Generate License Key"
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMain.PerformLayout()
        Me.pnlFooter.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblValidity As System.Windows.Forms.Label
    Friend WithEvents lblContactNumber As System.Windows.Forms.Label
    Friend WithEvents lblClientName As System.Windows.Forms.Label
    Friend WithEvents txtClientName As System.Windows.Forms.TextBox
    Friend WithEvents txtContactNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblGenratedKey As System.Windows.Forms.Label
    Friend WithEvents lblModules As System.Windows.Forms.Label
    Friend WithEvents txtKey As System.Windows.Forms.TextBox
    Friend WithEvents txtModules As System.Windows.Forms.TextBox
    Friend WithEvents cmbValidity As System.Windows.Forms.ComboBox
    Friend WithEvents cmbApplication As System.Windows.Forms.ComboBox
    Friend WithEvents pnlFooter As System.Windows.Forms.Panel
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblSelect As System.Windows.Forms.Label
    Friend WithEvents lblReturn As System.Windows.Forms.Label
End Class
