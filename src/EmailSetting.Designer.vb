<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EmailSetting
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EmailSetting))
        Me.lblSenderTitle = New System.Windows.Forms.Label
        Me.lblPassword = New System.Windows.Forms.Label
        Me.lblSender = New System.Windows.Forms.Label
        Me.lblSMTPHost = New System.Windows.Forms.Label
        Me.lblSMTPPort = New System.Windows.Forms.Label
        Me.lblReplyTo = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me.pnlEmailSetting = New System.Windows.Forms.Panel
        Me.lblCC = New System.Windows.Forms.Label
        Me.txtCC = New System.Windows.Forms.TextBox
        Me.txtSMTPPort = New System.Windows.Forms.TextBox
        Me.txtSMTPHost = New System.Windows.Forms.TextBox
        Me.txtReplyEmail = New System.Windows.Forms.TextBox
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.txtSenderEmail = New System.Windows.Forms.TextBox
        Me.txtSenderTitle = New System.Windows.Forms.TextBox
        Me.pnlFooter = New System.Windows.Forms.Panel
        Me.lblStatus = New System.Windows.Forms.Label
        Me.lblUpdateEmailSetting = New System.Windows.Forms.Label
        Me.lblExit = New System.Windows.Forms.Label
        Me.pnlEmailSetting.SuspendLayout()
        Me.pnlFooter.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblSenderTitle
        '
        Me.lblSenderTitle.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSenderTitle.Location = New System.Drawing.Point(13, 13)
        Me.lblSenderTitle.Name = "lblSenderTitle"
        Me.lblSenderTitle.Size = New System.Drawing.Size(92, 23)
        Me.lblSenderTitle.TabIndex = 0
        Me.lblSenderTitle.Text = "Sender &Title"
        Me.lblSenderTitle.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPassword
        '
        Me.lblPassword.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPassword.Location = New System.Drawing.Point(13, 77)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(92, 23)
        Me.lblPassword.TabIndex = 4
        Me.lblPassword.Text = "Pass&word"
        Me.lblPassword.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSender
        '
        Me.lblSender.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSender.Location = New System.Drawing.Point(3, 44)
        Me.lblSender.Name = "lblSender"
        Me.lblSender.Size = New System.Drawing.Size(102, 23)
        Me.lblSender.TabIndex = 2
        Me.lblSender.Text = "Sender &Email"
        Me.lblSender.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSMTPHost
        '
        Me.lblSMTPHost.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSMTPHost.Location = New System.Drawing.Point(13, 139)
        Me.lblSMTPHost.Name = "lblSMTPHost"
        Me.lblSMTPHost.Size = New System.Drawing.Size(92, 23)
        Me.lblSMTPHost.TabIndex = 8
        Me.lblSMTPHost.Text = "SMTP &Host"
        Me.lblSMTPHost.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSMTPPort
        '
        Me.lblSMTPPort.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSMTPPort.Location = New System.Drawing.Point(13, 170)
        Me.lblSMTPPort.Name = "lblSMTPPort"
        Me.lblSMTPPort.Size = New System.Drawing.Size(92, 23)
        Me.lblSMTPPort.TabIndex = 10
        Me.lblSMTPPort.Text = "SMTP &Port"
        Me.lblSMTPPort.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblReplyTo
        '
        Me.lblReplyTo.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReplyTo.Location = New System.Drawing.Point(13, 108)
        Me.lblReplyTo.Name = "lblReplyTo"
        Me.lblReplyTo.Size = New System.Drawing.Size(92, 23)
        Me.lblReplyTo.TabIndex = 6
        Me.lblReplyTo.Text = "&Reply To"
        Me.lblReplyTo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(12, 23)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(437, 23)
        Me.lblTitle.TabIndex = 42
        Me.lblTitle.Text = "Email Setting"
        '
        'pnlEmailSetting
        '
        Me.pnlEmailSetting.Controls.Add(Me.lblCC)
        Me.pnlEmailSetting.Controls.Add(Me.txtCC)
        Me.pnlEmailSetting.Controls.Add(Me.txtSMTPPort)
        Me.pnlEmailSetting.Controls.Add(Me.txtSMTPHost)
        Me.pnlEmailSetting.Controls.Add(Me.txtReplyEmail)
        Me.pnlEmailSetting.Controls.Add(Me.txtPassword)
        Me.pnlEmailSetting.Controls.Add(Me.txtSenderEmail)
        Me.pnlEmailSetting.Controls.Add(Me.txtSenderTitle)
        Me.pnlEmailSetting.Controls.Add(Me.lblSenderTitle)
        Me.pnlEmailSetting.Controls.Add(Me.lblPassword)
        Me.pnlEmailSetting.Controls.Add(Me.lblSMTPHost)
        Me.pnlEmailSetting.Controls.Add(Me.lblSender)
        Me.pnlEmailSetting.Controls.Add(Me.lblSMTPPort)
        Me.pnlEmailSetting.Controls.Add(Me.lblReplyTo)
        Me.pnlEmailSetting.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlEmailSetting.Location = New System.Drawing.Point(13, 70)
        Me.pnlEmailSetting.Name = "pnlEmailSetting"
        Me.pnlEmailSetting.Size = New System.Drawing.Size(459, 249)
        Me.pnlEmailSetting.TabIndex = 0
        '
        'lblCC
        '
        Me.lblCC.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCC.Location = New System.Drawing.Point(13, 199)
        Me.lblCC.Name = "lblCC"
        Me.lblCC.Size = New System.Drawing.Size(92, 23)
        Me.lblCC.TabIndex = 12
        Me.lblCC.Text = "&CC"
        Me.lblCC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCC
        '
        Me.txtCC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCC.Location = New System.Drawing.Point(111, 199)
        Me.txtCC.Name = "txtCC"
        Me.txtCC.Size = New System.Drawing.Size(309, 25)
        Me.txtCC.TabIndex = 13
        '
        'txtSMTPPort
        '
        Me.txtSMTPPort.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSMTPPort.Location = New System.Drawing.Point(111, 168)
        Me.txtSMTPPort.Name = "txtSMTPPort"
        Me.txtSMTPPort.Size = New System.Drawing.Size(61, 25)
        Me.txtSMTPPort.TabIndex = 11
        Me.txtSMTPPort.Text = "25"
        '
        'txtSMTPHost
        '
        Me.txtSMTPHost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSMTPHost.Location = New System.Drawing.Point(111, 137)
        Me.txtSMTPHost.Name = "txtSMTPHost"
        Me.txtSMTPHost.Size = New System.Drawing.Size(309, 25)
        Me.txtSMTPHost.TabIndex = 9
        '
        'txtReplyEmail
        '
        Me.txtReplyEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtReplyEmail.Location = New System.Drawing.Point(111, 106)
        Me.txtReplyEmail.Name = "txtReplyEmail"
        Me.txtReplyEmail.Size = New System.Drawing.Size(309, 25)
        Me.txtReplyEmail.TabIndex = 7
        '
        'txtPassword
        '
        Me.txtPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPassword.Location = New System.Drawing.Point(111, 75)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(309, 25)
        Me.txtPassword.TabIndex = 5
        '
        'txtSenderEmail
        '
        Me.txtSenderEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSenderEmail.Location = New System.Drawing.Point(111, 44)
        Me.txtSenderEmail.Name = "txtSenderEmail"
        Me.txtSenderEmail.Size = New System.Drawing.Size(309, 25)
        Me.txtSenderEmail.TabIndex = 3
        '
        'txtSenderTitle
        '
        Me.txtSenderTitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSenderTitle.Location = New System.Drawing.Point(111, 13)
        Me.txtSenderTitle.Name = "txtSenderTitle"
        Me.txtSenderTitle.Size = New System.Drawing.Size(309, 25)
        Me.txtSenderTitle.TabIndex = 1
        '
        'pnlFooter
        '
        Me.pnlFooter.BackColor = System.Drawing.Color.Transparent
        Me.pnlFooter.Controls.Add(Me.lblStatus)
        Me.pnlFooter.Controls.Add(Me.lblUpdateEmailSetting)
        Me.pnlFooter.Controls.Add(Me.lblExit)
        Me.pnlFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlFooter.Location = New System.Drawing.Point(0, 325)
        Me.pnlFooter.Name = "pnlFooter"
        Me.pnlFooter.Size = New System.Drawing.Size(484, 70)
        Me.pnlFooter.TabIndex = 44
        '
        'lblStatus
        '
        Me.lblStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblStatus.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.Red
        Me.lblStatus.Location = New System.Drawing.Point(140, 0)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(344, 70)
        Me.lblStatus.TabIndex = 7
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUpdateEmailSetting
        '
        Me.lblUpdateEmailSetting.BackColor = System.Drawing.Color.Transparent
        Me.lblUpdateEmailSetting.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblUpdateEmailSetting.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblUpdateEmailSetting.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblUpdateEmailSetting.Image = My.Resources.Resources.Update
        Me.lblUpdateEmailSetting.Location = New System.Drawing.Point(70, 0)
        Me.lblUpdateEmailSetting.Name = "lblUpdateEmailSetting"
        Me.lblUpdateEmailSetting.Size = New System.Drawing.Size(70, 70)
        Me.lblUpdateEmailSetting.TabIndex = 0
        Me.lblUpdateEmailSetting.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.lblExit.TabIndex = 1
        Me.lblExit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmEmailSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 395)
        Me.Controls.Add(Me.pnlFooter)
        Me.Controls.Add(Me.pnlEmailSetting)
        Me.Controls.Add(Me.lblTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEmailSetting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Email Setting"
        Me.pnlEmailSetting.ResumeLayout(False)
        Me.pnlEmailSetting.PerformLayout()
        Me.pnlFooter.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblSenderTitle As System.Windows.Forms.Label
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents lblSender As System.Windows.Forms.Label
    Friend WithEvents lblSMTPHost As System.Windows.Forms.Label
    Friend WithEvents lblSMTPPort As System.Windows.Forms.Label
    Friend WithEvents lblReplyTo As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents pnlEmailSetting As System.Windows.Forms.Panel
    Friend WithEvents pnlFooter As System.Windows.Forms.Panel
    Friend WithEvents lblUpdateEmailSetting As System.Windows.Forms.Label
    Friend WithEvents lblExit As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents txtSMTPPort As System.Windows.Forms.TextBox
    Friend WithEvents txtSMTPHost As System.Windows.Forms.TextBox
    Friend WithEvents txtReplyEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtSenderEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtSenderTitle As System.Windows.Forms.TextBox
    Friend WithEvents txtCC As System.Windows.Forms.TextBox
    Friend WithEvents lblCC As System.Windows.Forms.Label
End Class
