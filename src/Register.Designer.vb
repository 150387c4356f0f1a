<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Register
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
    Private Sub InitializeComponent()
        Me.cmdSkip = New System.Windows.Forms.Button
        Me.lblMessage1 = New System.Windows.Forms.Label
        Me.cmdRegister = New System.Windows.Forms.Button
        Me.lblMessage2 = New System.Windows.Forms.Label
        Me.pnlHeader = New System.Windows.Forms.Panel
        Me.pnlFooter = New System.Windows.Forms.Panel
        Me.lblStatusText = New System.Windows.Forms.Label
        Me.lblProgressBar = New System.Windows.Forms.Label
        Me.lblProgressBarBG = New System.Windows.Forms.Label
        Me.txtProductKey = New System.Windows.Forms.TextBox
        Me.lblCustomerName = New System.Windows.Forms.Label
        Me.txtCustomerName = New System.Windows.Forms.TextBox
        Me.lblMobileNumber = New System.Windows.Forms.Label
        Me.txtMobileNumber = New System.Windows.Forms.TextBox
        Me.lblActivationPIN = New System.Windows.Forms.Label
        Me.txtActivationPIN = New System.Windows.Forms.TextBox
        Me.pnlHeader.SuspendLayout()
        Me.pnlFooter.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdSkip
        '
        Me.cmdSkip.BackColor = System.Drawing.Color.Transparent
        Me.cmdSkip.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdSkip.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdSkip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSkip.ForeColor = System.Drawing.Color.Black
        Me.cmdSkip.Location = New System.Drawing.Point(249, 284)
        Me.cmdSkip.Name = "cmdSkip"
        Me.cmdSkip.Size = New System.Drawing.Size(209, 49)
        Me.cmdSkip.TabIndex = 0
        Me.cmdSkip.Text = "Remind me Later"
        Me.cmdSkip.UseVisualStyleBackColor = False
        '
        'lblMessage1
        '
        Me.lblMessage1.BackColor = System.Drawing.Color.Transparent
        Me.lblMessage1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMessage1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage1.ForeColor = System.Drawing.Color.White
        Me.lblMessage1.Location = New System.Drawing.Point(0, 0)
        Me.lblMessage1.Name = "lblMessage1"
        Me.lblMessage1.Size = New System.Drawing.Size(494, 60)
        Me.lblMessage1.TabIndex = 0
        Me.lblMessage1.Text = "You are using unregistered version" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Kindly register the product."
        Me.lblMessage1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdRegister
        '
        Me.cmdRegister.BackColor = System.Drawing.Color.Transparent
        Me.cmdRegister.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdRegister.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdRegister.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRegister.ForeColor = System.Drawing.Color.Black
        Me.cmdRegister.Location = New System.Drawing.Point(34, 284)
        Me.cmdRegister.Name = "cmdRegister"
        Me.cmdRegister.Size = New System.Drawing.Size(209, 49)
        Me.cmdRegister.TabIndex = 7
        Me.cmdRegister.Text = "&Register Now"
        Me.cmdRegister.UseVisualStyleBackColor = False
        '
        'lblMessage2
        '
        Me.lblMessage2.BackColor = System.Drawing.Color.Transparent
        Me.lblMessage2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMessage2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage2.ForeColor = System.Drawing.Color.White
        Me.lblMessage2.Location = New System.Drawing.Point(0, 0)
        Me.lblMessage2.Name = "lblMessage2"
        Me.lblMessage2.Size = New System.Drawing.Size(494, 60)
        Me.lblMessage2.TabIndex = 0
        Me.lblMessage2.Text = "Contact your vender for registration key." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Thank you for using th" & _
            "is product."
        Me.lblMessage2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlHeader
        '
        Me.pnlHeader.BackColor = System.Drawing.Color.Gray
        Me.pnlHeader.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlHeader.Controls.Add(Me.lblMessage1)
        Me.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHeader.Location = New System.Drawing.Point(0, 0)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(494, 60)
        Me.pnlHeader.TabIndex = 8
        '
        'pnlFooter
        '
        Me.pnlFooter.BackColor = System.Drawing.Color.Gray
        Me.pnlFooter.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlFooter.Controls.Add(Me.lblMessage2)
        Me.pnlFooter.Controls.Add(Me.txtProductKey)
        Me.pnlFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlFooter.Location = New System.Drawing.Point(0, 434)
        Me.pnlFooter.Name = "pnlFooter"
        Me.pnlFooter.Size = New System.Drawing.Size(494, 60)
        Me.pnlFooter.TabIndex = 9
        '
        'lblStatusText
        '
        Me.lblStatusText.BackColor = System.Drawing.Color.Transparent
        Me.lblStatusText.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblStatusText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatusText.Location = New System.Drawing.Point(0, 396)
        Me.lblStatusText.Name = "lblStatusText"
        Me.lblStatusText.Size = New System.Drawing.Size(494, 38)
        Me.lblStatusText.TabIndex = 6
        Me.lblStatusText.Text = "..."
        Me.lblStatusText.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblProgressBar
        '
        Me.lblProgressBar.BackColor = System.Drawing.Color.Red
        Me.lblProgressBar.Location = New System.Drawing.Point(34, 350)
        Me.lblProgressBar.Name = "lblProgressBar"
        Me.lblProgressBar.Size = New System.Drawing.Size(165, 28)
        Me.lblProgressBar.TabIndex = 4
        '
        'lblProgressBarBG
        '
        Me.lblProgressBarBG.BackColor = System.Drawing.Color.Green
        Me.lblProgressBarBG.Location = New System.Drawing.Point(34, 350)
        Me.lblProgressBarBG.Name = "lblProgressBarBG"
        Me.lblProgressBarBG.Size = New System.Drawing.Size(426, 28)
        Me.lblProgressBarBG.TabIndex = 5
        '
        'txtProductKey
        '
        Me.txtProductKey.BackColor = System.Drawing.Color.White
        Me.txtProductKey.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtProductKey.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProductKey.ForeColor = System.Drawing.Color.Black
        Me.txtProductKey.Location = New System.Drawing.Point(15, 17)
        Me.txtProductKey.MaxLength = 50
        Me.txtProductKey.Name = "txtProductKey"
        Me.txtProductKey.ReadOnly = True
        Me.txtProductKey.ShortcutsEnabled = False
        Me.txtProductKey.Size = New System.Drawing.Size(426, 31)
        Me.txtProductKey.TabIndex = 1
        Me.txtProductKey.TabStop = False
        Me.txtProductKey.Visible = False
        '
        'lblCustomerName
        '
        Me.lblCustomerName.BackColor = System.Drawing.Color.Transparent
        Me.lblCustomerName.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomerName.ForeColor = System.Drawing.Color.Black
        Me.lblCustomerName.Location = New System.Drawing.Point(34, 137)
        Me.lblCustomerName.Name = "lblCustomerName"
        Me.lblCustomerName.Size = New System.Drawing.Size(142, 23)
        Me.lblCustomerName.TabIndex = 3
        Me.lblCustomerName.Text = "Name"
        Me.lblCustomerName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCustomerName
        '
        Me.txtCustomerName.BackColor = System.Drawing.Color.White
        Me.txtCustomerName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustomerName.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustomerName.ForeColor = System.Drawing.Color.Black
        Me.txtCustomerName.Location = New System.Drawing.Point(34, 160)
        Me.txtCustomerName.MaxLength = 50
        Me.txtCustomerName.Name = "txtCustomerName"
        Me.txtCustomerName.Size = New System.Drawing.Size(426, 31)
        Me.txtCustomerName.TabIndex = 4
        '
        'lblMobileNumber
        '
        Me.lblMobileNumber.BackColor = System.Drawing.Color.Transparent
        Me.lblMobileNumber.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMobileNumber.ForeColor = System.Drawing.Color.Black
        Me.lblMobileNumber.Location = New System.Drawing.Point(34, 201)
        Me.lblMobileNumber.Name = "lblMobileNumber"
        Me.lblMobileNumber.Size = New System.Drawing.Size(142, 23)
        Me.lblMobileNumber.TabIndex = 5
        Me.lblMobileNumber.Text = "Mobile Number"
        Me.lblMobileNumber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMobileNumber
        '
        Me.txtMobileNumber.BackColor = System.Drawing.Color.White
        Me.txtMobileNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMobileNumber.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMobileNumber.ForeColor = System.Drawing.Color.Black
        Me.txtMobileNumber.Location = New System.Drawing.Point(34, 224)
        Me.txtMobileNumber.MaxLength = 15
        Me.txtMobileNumber.Name = "txtMobileNumber"
        Me.txtMobileNumber.Size = New System.Drawing.Size(426, 31)
        Me.txtMobileNumber.TabIndex = 6
        '
        'lblActivationPIN
        '
        Me.lblActivationPIN.BackColor = System.Drawing.Color.Transparent
        Me.lblActivationPIN.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblActivationPIN.ForeColor = System.Drawing.Color.Black
        Me.lblActivationPIN.Location = New System.Drawing.Point(34, 73)
        Me.lblActivationPIN.Name = "lblActivationPIN"
        Me.lblActivationPIN.Size = New System.Drawing.Size(142, 23)
        Me.lblActivationPIN.TabIndex = 1
        Me.lblActivationPIN.Text = "Activation PIN"
        Me.lblActivationPIN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtActivationPIN
        '
        Me.txtActivationPIN.BackColor = System.Drawing.Color.White
        Me.txtActivationPIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtActivationPIN.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtActivationPIN.ForeColor = System.Drawing.Color.Black
        Me.txtActivationPIN.Location = New System.Drawing.Point(34, 96)
        Me.txtActivationPIN.MaxLength = 50
        Me.txtActivationPIN.Name = "txtActivationPIN"
        Me.txtActivationPIN.Size = New System.Drawing.Size(426, 31)
        Me.txtActivationPIN.TabIndex = 2
        '
        'Register
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(494, 494)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblActivationPIN)
        Me.Controls.Add(Me.txtActivationPIN)
        Me.Controls.Add(Me.lblMobileNumber)
        Me.Controls.Add(Me.txtMobileNumber)
        Me.Controls.Add(Me.lblCustomerName)
        Me.Controls.Add(Me.txtCustomerName)
        Me.Controls.Add(Me.lblProgressBar)
        Me.Controls.Add(Me.lblStatusText)
        Me.Controls.Add(Me.lblProgressBarBG)
        Me.Controls.Add(Me.cmdRegister)
        Me.Controls.Add(Me.cmdSkip)
        Me.Controls.Add(Me.pnlHeader)
        Me.Controls.Add(Me.pnlFooter)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Register"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.pnlHeader.ResumeLayout(False)
        Me.pnlFooter.ResumeLayout(False)
        Me.pnlFooter.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdSkip As System.Windows.Forms.Button
    Friend WithEvents lblMessage1 As System.Windows.Forms.Label
    Friend WithEvents cmdRegister As System.Windows.Forms.Button
    Friend WithEvents lblMessage2 As System.Windows.Forms.Label
    Friend WithEvents pnlHeader As System.Windows.Forms.Panel
    Friend WithEvents pnlFooter As System.Windows.Forms.Panel
    Friend WithEvents lblStatusText As System.Windows.Forms.Label
    Friend WithEvents lblProgressBar As System.Windows.Forms.Label
    Friend WithEvents lblProgressBarBG As System.Windows.Forms.Label
    Friend WithEvents txtProductKey As System.Windows.Forms.TextBox
    Friend WithEvents lblCustomerName As System.Windows.Forms.Label
    Friend WithEvents txtCustomerName As System.Windows.Forms.TextBox
    Friend WithEvents lblMobileNumber As System.Windows.Forms.Label
    Friend WithEvents txtMobileNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblActivationPIN As System.Windows.Forms.Label
    Friend WithEvents txtActivationPIN As System.Windows.Forms.TextBox
End Class
