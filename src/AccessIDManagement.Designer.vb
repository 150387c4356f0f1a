<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AccessIDManagement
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AccessIDManagement))
        Me.ttpAccessID = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblRemove = New System.Windows.Forms.Label
        Me.lblSave = New System.Windows.Forms.Label
        Me.lblExit = New System.Windows.Forms.Label
        Me.pnlTop = New System.Windows.Forms.Panel
        Me.picLogo = New System.Windows.Forms.PictureBox
        Me.lblTitle = New System.Windows.Forms.Label
        Me.pnlMain = New System.Windows.Forms.Panel
        Me.lblRFIDH = New System.Windows.Forms.Label
        Me.txtRFIDH = New System.Windows.Forms.TextBox
        Me.lblRFIDD = New System.Windows.Forms.Label
        Me.txtRFIDD = New System.Windows.Forms.TextBox
        Me.lblBarcode = New System.Windows.Forms.Label
        Me.txtBarcode = New System.Windows.Forms.TextBox
        Me.lblReferenceNumber = New System.Windows.Forms.Label
        Me.txtReferenceNumber = New System.Windows.Forms.TextBox
        Me.pnlFooter = New System.Windows.Forms.Panel
        Me.lblStatus = New System.Windows.Forms.Label
        Me.pnlTop.SuspendLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMain.SuspendLayout()
        Me.pnlFooter.SuspendLayout()
        Me.SuspendLayout()
        '
        'ttpAccessID
        '
        Me.ttpAccessID.IsBalloon = True
        '
        'lblRemove
        '
        Me.lblRemove.BackColor = System.Drawing.Color.Transparent
        Me.lblRemove.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblRemove.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblRemove.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblRemove.Image = My.Resources.Resources.Remove
        Me.lblRemove.Location = New System.Drawing.Point(140, 0)
        Me.lblRemove.Name = "lblRemove"
        Me.lblRemove.Size = New System.Drawing.Size(70, 70)
        Me.lblRemove.TabIndex = 2
        Me.lblRemove.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttpAccessID.SetToolTip(Me.lblRemove, "Remove [Ctrl + Delete]")
        '
        'lblSave
        '
        Me.lblSave.BackColor = System.Drawing.Color.Transparent
        Me.lblSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSave.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblSave.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblSave.Image = My.Resources.Resources.WZSAVE
        Me.lblSave.Location = New System.Drawing.Point(70, 0)
        Me.lblSave.Name = "lblSave"
        Me.lblSave.Size = New System.Drawing.Size(70, 70)
        Me.lblSave.TabIndex = 1
        Me.lblSave.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttpAccessID.SetToolTip(Me.lblSave, "Save [Ctrl + S]")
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
        Me.ttpAccessID.SetToolTip(Me.lblExit, "Exit [Esc]")
        '
        'pnlTop
        '
        Me.pnlTop.BackColor = System.Drawing.Color.Transparent
        Me.pnlTop.Controls.Add(Me.picLogo)
        Me.pnlTop.Controls.Add(Me.lblTitle)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(520, 60)
        Me.pnlTop.TabIndex = 0
        '
        'picLogo
        '
        Me.picLogo.Dock = System.Windows.Forms.DockStyle.Right
        Me.picLogo.Location = New System.Drawing.Point(420, 0)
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
        Me.lblTitle.Size = New System.Drawing.Size(396, 23)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Access ID"
        '
        'pnlMain
        '
        Me.pnlMain.BackColor = System.Drawing.Color.Silver
        Me.pnlMain.Controls.Add(Me.lblRFIDH)
        Me.pnlMain.Controls.Add(Me.txtRFIDH)
        Me.pnlMain.Controls.Add(Me.lblRFIDD)
        Me.pnlMain.Controls.Add(Me.txtRFIDD)
        Me.pnlMain.Controls.Add(Me.lblBarcode)
        Me.pnlMain.Controls.Add(Me.txtBarcode)
        Me.pnlMain.Controls.Add(Me.lblReferenceNumber)
        Me.pnlMain.Controls.Add(Me.txtReferenceNumber)
        Me.pnlMain.Location = New System.Drawing.Point(12, 66)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(496, 157)
        Me.pnlMain.TabIndex = 1
        '
        'lblRFIDH
        '
        Me.lblRFIDH.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRFIDH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRFIDH.Location = New System.Drawing.Point(10, 17)
        Me.lblRFIDH.Name = "lblRFIDH"
        Me.lblRFIDH.Size = New System.Drawing.Size(160, 20)
        Me.lblRFIDH.TabIndex = 0
        Me.lblRFIDH.Text = "&RFID (Hex)"
        Me.lblRFIDH.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRFIDH
        '
        Me.txtRFIDH.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRFIDH.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRFIDH.Location = New System.Drawing.Point(175, 15)
        Me.txtRFIDH.MaxLength = 50
        Me.txtRFIDH.Name = "txtRFIDH"
        Me.txtRFIDH.Size = New System.Drawing.Size(306, 25)
        Me.txtRFIDH.TabIndex = 1
        '
        'lblRFIDD
        '
        Me.lblRFIDD.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRFIDD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRFIDD.Location = New System.Drawing.Point(10, 51)
        Me.lblRFIDD.Name = "lblRFIDD"
        Me.lblRFIDD.Size = New System.Drawing.Size(160, 20)
        Me.lblRFIDD.TabIndex = 2
        Me.lblRFIDD.Text = "RFID (Decimal)"
        Me.lblRFIDD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRFIDD
        '
        Me.txtRFIDD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRFIDD.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRFIDD.Location = New System.Drawing.Point(175, 49)
        Me.txtRFIDD.Name = "txtRFIDD"
        Me.txtRFIDD.ReadOnly = True
        Me.txtRFIDD.Size = New System.Drawing.Size(306, 25)
        Me.txtRFIDD.TabIndex = 3
        Me.txtRFIDD.TabStop = False
        '
        'lblBarcode
        '
        Me.lblBarcode.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBarcode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBarcode.Location = New System.Drawing.Point(10, 85)
        Me.lblBarcode.Name = "lblBarcode"
        Me.lblBarcode.Size = New System.Drawing.Size(160, 20)
        Me.lblBarcode.TabIndex = 4
        Me.lblBarcode.Text = "&Barcode"
        Me.lblBarcode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBarcode
        '
        Me.txtBarcode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBarcode.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBarcode.Location = New System.Drawing.Point(175, 83)
        Me.txtBarcode.MaxLength = 50
        Me.txtBarcode.Name = "txtBarcode"
        Me.txtBarcode.Size = New System.Drawing.Size(306, 25)
        Me.txtBarcode.TabIndex = 5
        '
        'lblReferenceNumber
        '
        Me.lblReferenceNumber.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReferenceNumber.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblReferenceNumber.Location = New System.Drawing.Point(10, 119)
        Me.lblReferenceNumber.Name = "lblReferenceNumber"
        Me.lblReferenceNumber.Size = New System.Drawing.Size(160, 20)
        Me.lblReferenceNumber.TabIndex = 6
        Me.lblReferenceNumber.Text = "Reference &Number"
        Me.lblReferenceNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtReferenceNumber
        '
        Me.txtReferenceNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtReferenceNumber.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReferenceNumber.Location = New System.Drawing.Point(175, 117)
        Me.txtReferenceNumber.MaxLength = 50
        Me.txtReferenceNumber.Name = "txtReferenceNumber"
        Me.txtReferenceNumber.Size = New System.Drawing.Size(306, 25)
        Me.txtReferenceNumber.TabIndex = 7
        '
        'pnlFooter
        '
        Me.pnlFooter.BackColor = System.Drawing.Color.Transparent
        Me.pnlFooter.Controls.Add(Me.lblStatus)
        Me.pnlFooter.Controls.Add(Me.lblRemove)
        Me.pnlFooter.Controls.Add(Me.lblSave)
        Me.pnlFooter.Controls.Add(Me.lblExit)
        Me.pnlFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlFooter.Location = New System.Drawing.Point(0, 233)
        Me.pnlFooter.Name = "pnlFooter"
        Me.pnlFooter.Size = New System.Drawing.Size(520, 70)
        Me.pnlFooter.TabIndex = 2
        '
        'lblStatus
        '
        Me.lblStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblStatus.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.Red
        Me.lblStatus.Location = New System.Drawing.Point(210, 0)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(310, 70)
        Me.lblStatus.TabIndex = 3
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'AccessIDManagement
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(520, 303)
        Me.Controls.Add(Me.pnlTop)
        Me.Controls.Add(Me.pnlFooter)
        Me.Controls.Add(Me.pnlMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AccessIDManagement"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Access ID"
        Me.pnlTop.ResumeLayout(False)
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMain.PerformLayout()
        Me.pnlFooter.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ttpAccessID As System.Windows.Forms.ToolTip
    Friend WithEvents lblRemove As System.Windows.Forms.Label
    Friend WithEvents lblSave As System.Windows.Forms.Label
    Friend WithEvents lblExit As System.Windows.Forms.Label
    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents lblRFIDH As System.Windows.Forms.Label
    Friend WithEvents txtRFIDH As System.Windows.Forms.TextBox
    Friend WithEvents lblRFIDD As System.Windows.Forms.Label
    Friend WithEvents txtRFIDD As System.Windows.Forms.TextBox
    Friend WithEvents lblBarcode As System.Windows.Forms.Label
    Friend WithEvents txtBarcode As System.Windows.Forms.TextBox
    Friend WithEvents lblReferenceNumber As System.Windows.Forms.Label
    Friend WithEvents txtReferenceNumber As System.Windows.Forms.TextBox
    Friend WithEvents pnlFooter As System.Windows.Forms.Panel
    Friend WithEvents lblStatus As System.Windows.Forms.Label
End Class
