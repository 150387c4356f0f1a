<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SMSSetting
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SMSSetting))
        Me.pnlSMSSetting = New System.Windows.Forms.Panel
        Me.lblPriority = New System.Windows.Forms.Label
        Me.cmbPriority = New System.Windows.Forms.ComboBox
        Me.chkConfirmation = New System.Windows.Forms.CheckBox
        Me.chkAuto = New System.Windows.Forms.CheckBox
        Me.cmbCOMPort = New System.Windows.Forms.ComboBox
        Me.txtSMSString = New System.Windows.Forms.TextBox
        Me.lblSMSUrl = New System.Windows.Forms.Label
        Me.lblCOMPort = New System.Windows.Forms.Label
        Me.pnlFooter = New System.Windows.Forms.Panel
        Me.lblStatus = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me.lblUpdateSMSSetting = New System.Windows.Forms.Label
        Me.lblExit = New System.Windows.Forms.Label
        Me.pnlSMSSetting.SuspendLayout()
        Me.pnlFooter.SuspendLayout()
        Me.SuspendLayout()
        'pnlSMSSetting
        Me.pnlSMSSetting.Controls.Add(Me.lblPriority)
        Me.pnlSMSSetting.Controls.Add(Me.cmbPriority)
        Me.pnlSMSSetting.Controls.Add(Me.chkConfirmation)
        Me.pnlSMSSetting.Controls.Add(Me.chkAuto)
        Me.pnlSMSSetting.Controls.Add(Me.cmbCOMPort)
        Me.pnlSMSSetting.Controls.Add(Me.txtSMSString)
        Me.pnlSMSSetting.Controls.Add(Me.lblSMSUrl)
        Me.pnlSMSSetting.Controls.Add(Me.lblCOMPort)
        Me.pnlSMSSetting.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlSMSSetting.Location = New System.Drawing.Point(13, 70)
        Me.pnlSMSSetting.Name = "pnlSMSSetting"
        Me.pnlSMSSetting.Size = New System.Drawing.Size(459, 249)
        Me.pnlSMSSetting.TabIndex = 0
        'lblPriority
        Me.lblPriority.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPriority.Location = New System.Drawing.Point(38, 204)
        Me.lblPriority.Name = "lblPriority"
        Me.lblPriority.Size = New System.Drawing.Size(69, 23)
        Me.lblPriority.TabIndex = 6
        Me.lblPriority.Text = "&Priority"
        Me.lblPriority.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'cmbPriority
        Me.cmbPriority.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPriority.FormattingEnabled = True
        Me.cmbPriority.Items.AddRange(New Object() {"WEB", "MODEM"})
        Me.cmbPriority.Location = New System.Drawing.Point(113, 204)
        Me.cmbPriority.Name = "cmbPriority"
        Me.cmbPriority.Size = New System.Drawing.Size(165, 25)
        Me.cmbPriority.TabIndex = 7
        'chkConfirmation
        Me.chkConfirmation.Location = New System.Drawing.Point(113, 167)
        Me.chkConfirmation.Name = "chkConfirmation"
        Me.chkConfirmation.Size = New System.Drawing.Size(156, 21)
        Me.chkConfirmation.TabIndex = 5
        Me.chkConfirmation.Text = "Confi&rmation"
        Me.chkConfirmation.UseVisualStyleBackColor = True
        'chkAuto
        Me.chkAuto.Checked = True
        Me.chkAuto.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAuto.Location = New System.Drawing.Point(113, 17)
        Me.chkAuto.Name = "chkAuto"
        Me.chkAuto.Size = New System.Drawing.Size(165, 23)
        Me.chkAuto.TabIndex = 0
        Me.chkAuto.Text = "&Auto Detect Modem"
        Me.chkAuto.UseVisualStyleBackColor = True
        'cmbCOMPort
        Me.cmbCOMPort.Enabled = False
        Me.cmbCOMPort.FormattingEnabled = True
        Me.cmbCOMPort.Location = New System.Drawing.Point(113, 46)
        Me.cmbCOMPort.Name = "cmbCOMPort"
        Me.cmbCOMPort.Size = New System.Drawing.Size(165, 25)
        Me.cmbCOMPort.TabIndex = 2
        'txtSMSString
        Me.txtSMSString.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSMSString.Location = New System.Drawing.Point(113, 101)
        Me.txtSMSString.Multiline = True
        Me.txtSMSString.Name = "txtSMSString"
        Me.txtSMSString.Size = New System.Drawing.Size(309, 60)
        Me.txtSMSString.TabIndex = 4
        'lblSMSUrl
        Me.lblSMSUrl.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSMSUrl.Location = New System.Drawing.Point(38, 101)
        Me.lblSMSUrl.Name = "lblSMSUrl"
        Me.lblSMSUrl.Size = New System.Drawing.Size(69, 23)
        Me.lblSMSUrl.TabIndex = 3
        Me.lblSMSUrl.Text = "&SMS Url"
        Me.lblSMSUrl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblCOMPort
        Me.lblCOMPort.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCOMPort.Location = New System.Drawing.Point(38, 48)
        Me.lblCOMPort.Name = "lblCOMPort"
        Me.lblCOMPort.Size = New System.Drawing.Size(69, 23)
        Me.lblCOMPort.TabIndex = 1
        Me.lblCOMPort.Text = "&COM"
        Me.lblCOMPort.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'pnlFooter
        Me.pnlFooter.BackColor = System.Drawing.Color.Transparent
        Me.pnlFooter.Controls.Add(Me.lblStatus)
        Me.pnlFooter.Controls.Add(Me.lblUpdateSMSSetting)
        Me.pnlFooter.Controls.Add(Me.lblExit)
        Me.pnlFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlFooter.Location = New System.Drawing.Point(0, 325)
        Me.pnlFooter.Name = "pnlFooter"
        Me.pnlFooter.Size = New System.Drawing.Size(484, 70)
        Me.pnlFooter.TabIndex = 45
        'lblStatus
        Me.lblStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblStatus.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.Red
        Me.lblStatus.Location = New System.Drawing.Point(139, 0)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(345, 70)
        Me.lblStatus.TabIndex = 7
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lblTitle
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(12, 23)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(437, 23)
        Me.lblTitle.TabIndex = 46
        Me.lblTitle.Text = "SMS Setting"
        'lblUpdateSMSSetting
        Me.lblUpdateSMSSetting.BackColor = System.Drawing.Color.Transparent
        Me.lblUpdateSMSSetting.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblUpdateSMSSetting.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblUpdateSMSSetting.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblUpdateSMSSetting.Image = My.Resources.Resources.Update
        Me.lblUpdateSMSSetting.Location = New System.Drawing.Point(69, 0)
        Me.lblUpdateSMSSetting.Name = "lblUpdateSMSSetting"
        Me.lblUpdateSMSSetting.Size = New System.Drawing.Size(70, 70)
        Me.lblUpdateSMSSetting.TabIndex = 0
        Me.lblUpdateSMSSetting.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lblExit
        Me.lblExit.BackColor = System.Drawing.Color.Transparent
        Me.lblExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblExit.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblExit.Image = My.Resources.Resources.ExitIcon
        Me.lblExit.Location = New System.Drawing.Point(0, 0)
        Me.lblExit.Name = "lblExit"
        Me.lblExit.Size = New System.Drawing.Size(69, 70)
        Me.lblExit.TabIndex = 2
        Me.lblExit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'SMSSetting
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 395)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.pnlFooter)
        Me.Controls.Add(Me.pnlSMSSetting)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SMSSetting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SMS Setting"
        Me.pnlSMSSetting.ResumeLayout(False)
        Me.pnlSMSSetting.PerformLayout()
        Me.pnlFooter.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlSMSSetting As System.Windows.Forms.Panel
    Friend WithEvents txtSMSString As System.Windows.Forms.TextBox
    Friend WithEvents lblSMSUrl As System.Windows.Forms.Label
    Friend WithEvents lblCOMPort As System.Windows.Forms.Label
    Friend WithEvents pnlFooter As System.Windows.Forms.Panel
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblUpdateSMSSetting As System.Windows.Forms.Label
    Friend WithEvents lblExit As System.Windows.Forms.Label
    Friend WithEvents chkConfirmation As System.Windows.Forms.CheckBox
    Friend WithEvents chkAuto As System.Windows.Forms.CheckBox
    Friend WithEvents cmbCOMPort As System.Windows.Forms.ComboBox
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents cmbPriority As System.Windows.Forms.ComboBox
    Friend WithEvents lblPriority As System.Windows.Forms.Label
End Class
