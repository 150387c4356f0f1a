<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CashDrawer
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CashDrawer))
        Me.pnlFooter = New System.Windows.Forms.Panel
        Me.lblExit = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me.pnlMain = New System.Windows.Forms.Panel
        Me.lblR1 = New System.Windows.Forms.Label
        Me.lblR2 = New System.Windows.Forms.Label
        Me.lblR50 = New System.Windows.Forms.Label
        Me.lblR5 = New System.Windows.Forms.Label
        Me.lblR100 = New System.Windows.Forms.Label
        Me.lblR10 = New System.Windows.Forms.Label
        Me.lblR500 = New System.Windows.Forms.Label
        Me.lblR20 = New System.Windows.Forms.Label
        Me.lblR1000 = New System.Windows.Forms.Label
        Me.lblReturn = New System.Windows.Forms.Label
        Me.lblTender = New System.Windows.Forms.Label
        Me.txtCashTender = New System.Windows.Forms.TextBox
        Me.lblReturnAmount = New System.Windows.Forms.Label
        Me.pnlFooter.SuspendLayout()
        Me.pnlMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlFooter
        '
        Me.pnlFooter.BackColor = System.Drawing.Color.Transparent
        Me.pnlFooter.Controls.Add(Me.lblExit)
        Me.pnlFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlFooter.Location = New System.Drawing.Point(0, 404)
        Me.pnlFooter.Name = "pnlFooter"
        Me.pnlFooter.Size = New System.Drawing.Size(494, 68)
        Me.pnlFooter.TabIndex = 32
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
        Me.lblExit.Size = New System.Drawing.Size(69, 68)
        Me.lblExit.TabIndex = 0
        Me.lblExit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(13, 23)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(268, 23)
        Me.lblTitle.TabIndex = 33
        Me.lblTitle.Text = "Cash Tendered"
        '
        'pnlMain
        '
        Me.pnlMain.BackColor = System.Drawing.Color.Transparent
        Me.pnlMain.Controls.Add(Me.lblR1)
        Me.pnlMain.Controls.Add(Me.lblR2)
        Me.pnlMain.Controls.Add(Me.lblR50)
        Me.pnlMain.Controls.Add(Me.lblR5)
        Me.pnlMain.Controls.Add(Me.lblR100)
        Me.pnlMain.Controls.Add(Me.lblR10)
        Me.pnlMain.Controls.Add(Me.lblR500)
        Me.pnlMain.Controls.Add(Me.lblR20)
        Me.pnlMain.Controls.Add(Me.lblR1000)
        Me.pnlMain.Controls.Add(Me.lblReturn)
        Me.pnlMain.Controls.Add(Me.lblTender)
        Me.pnlMain.Controls.Add(Me.txtCashTender)
        Me.pnlMain.Controls.Add(Me.lblReturnAmount)
        Me.pnlMain.Location = New System.Drawing.Point(13, 79)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(468, 314)
        Me.pnlMain.TabIndex = 34
        '
        'lblR1
        '
        Me.lblR1.BackColor = System.Drawing.Color.IndianRed
        Me.lblR1.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR1.ForeColor = System.Drawing.Color.White
        Me.lblR1.Location = New System.Drawing.Point(253, 269)
        Me.lblR1.Name = "lblR1"
        Me.lblR1.Size = New System.Drawing.Size(175, 28)
        Me.lblR1.TabIndex = 11
        Me.lblR1.Text = "1 X 0"
        Me.lblR1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblR2
        '
        Me.lblR2.BackColor = System.Drawing.Color.IndianRed
        Me.lblR2.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR2.ForeColor = System.Drawing.Color.White
        Me.lblR2.Location = New System.Drawing.Point(253, 236)
        Me.lblR2.Name = "lblR2"
        Me.lblR2.Size = New System.Drawing.Size(175, 28)
        Me.lblR2.TabIndex = 10
        Me.lblR2.Text = "2 X 0"
        Me.lblR2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblR50
        '
        Me.lblR50.BackColor = System.Drawing.Color.IndianRed
        Me.lblR50.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR50.ForeColor = System.Drawing.Color.White
        Me.lblR50.Location = New System.Drawing.Point(41, 236)
        Me.lblR50.Name = "lblR50"
        Me.lblR50.Size = New System.Drawing.Size(175, 28)
        Me.lblR50.TabIndex = 9
        Me.lblR50.Text = "50 X 0"
        Me.lblR50.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblR5
        '
        Me.lblR5.BackColor = System.Drawing.Color.IndianRed
        Me.lblR5.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR5.ForeColor = System.Drawing.Color.White
        Me.lblR5.Location = New System.Drawing.Point(253, 203)
        Me.lblR5.Name = "lblR5"
        Me.lblR5.Size = New System.Drawing.Size(175, 28)
        Me.lblR5.TabIndex = 10
        Me.lblR5.Text = "5 X 0"
        Me.lblR5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblR100
        '
        Me.lblR100.BackColor = System.Drawing.Color.IndianRed
        Me.lblR100.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR100.ForeColor = System.Drawing.Color.White
        Me.lblR100.Location = New System.Drawing.Point(41, 203)
        Me.lblR100.Name = "lblR100"
        Me.lblR100.Size = New System.Drawing.Size(175, 28)
        Me.lblR100.TabIndex = 9
        Me.lblR100.Text = "100 X 0"
        Me.lblR100.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblR10
        '
        Me.lblR10.BackColor = System.Drawing.Color.IndianRed
        Me.lblR10.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR10.ForeColor = System.Drawing.Color.White
        Me.lblR10.Location = New System.Drawing.Point(253, 170)
        Me.lblR10.Name = "lblR10"
        Me.lblR10.Size = New System.Drawing.Size(175, 28)
        Me.lblR10.TabIndex = 8
        Me.lblR10.Text = "10 X 0"
        Me.lblR10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblR500
        '
        Me.lblR500.BackColor = System.Drawing.Color.IndianRed
        Me.lblR500.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR500.ForeColor = System.Drawing.Color.White
        Me.lblR500.Location = New System.Drawing.Point(41, 170)
        Me.lblR500.Name = "lblR500"
        Me.lblR500.Size = New System.Drawing.Size(175, 28)
        Me.lblR500.TabIndex = 7
        Me.lblR500.Text = "500 X 0"
        Me.lblR500.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblR20
        '
        Me.lblR20.BackColor = System.Drawing.Color.IndianRed
        Me.lblR20.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR20.ForeColor = System.Drawing.Color.White
        Me.lblR20.Location = New System.Drawing.Point(253, 137)
        Me.lblR20.Name = "lblR20"
        Me.lblR20.Size = New System.Drawing.Size(175, 28)
        Me.lblR20.TabIndex = 6
        Me.lblR20.Text = "20 X 0"
        Me.lblR20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblR1000
        '
        Me.lblR1000.BackColor = System.Drawing.Color.IndianRed
        Me.lblR1000.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR1000.ForeColor = System.Drawing.Color.White
        Me.lblR1000.Location = New System.Drawing.Point(41, 137)
        Me.lblR1000.Name = "lblR1000"
        Me.lblR1000.Size = New System.Drawing.Size(175, 28)
        Me.lblR1000.TabIndex = 6
        Me.lblR1000.Text = "1,000 X 0"
        Me.lblR1000.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblReturn
        '
        Me.lblReturn.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReturn.Location = New System.Drawing.Point(97, 70)
        Me.lblReturn.Name = "lblReturn"
        Me.lblReturn.Size = New System.Drawing.Size(150, 23)
        Me.lblReturn.TabIndex = 5
        Me.lblReturn.Text = "Return / Change Due"
        Me.lblReturn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTender
        '
        Me.lblTender.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTender.Location = New System.Drawing.Point(100, 24)
        Me.lblTender.Name = "lblTender"
        Me.lblTender.Size = New System.Drawing.Size(147, 23)
        Me.lblTender.TabIndex = 4
        Me.lblTender.Text = "Cash Tendered"
        Me.lblTender.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCashTender
        '
        Me.txtCashTender.BackColor = System.Drawing.SystemColors.Window
        Me.txtCashTender.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCashTender.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCashTender.Location = New System.Drawing.Point(253, 18)
        Me.txtCashTender.MaxLength = 2000
        Me.txtCashTender.Multiline = True
        Me.txtCashTender.Name = "txtCashTender"
        Me.txtCashTender.Size = New System.Drawing.Size(175, 34)
        Me.txtCashTender.TabIndex = 2
        Me.txtCashTender.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblReturnAmount
        '
        Me.lblReturnAmount.BackColor = System.Drawing.Color.IndianRed
        Me.lblReturnAmount.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReturnAmount.ForeColor = System.Drawing.Color.White
        Me.lblReturnAmount.Location = New System.Drawing.Point(253, 64)
        Me.lblReturnAmount.Name = "lblReturnAmount"
        Me.lblReturnAmount.Size = New System.Drawing.Size(175, 34)
        Me.lblReturnAmount.TabIndex = 1
        Me.lblReturnAmount.Text = "0.00"
        Me.lblReturnAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CashDrawer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(494, 472)
        Me.Controls.Add(Me.pnlFooter)
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.lblTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CashDrawer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cash Drawer"
        Me.pnlFooter.ResumeLayout(False)
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlFooter As System.Windows.Forms.Panel
    Friend WithEvents lblExit As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents lblReturnAmount As System.Windows.Forms.Label
    Friend WithEvents txtCashTender As System.Windows.Forms.TextBox
    Friend WithEvents lblReturn As System.Windows.Forms.Label
    Friend WithEvents lblTender As System.Windows.Forms.Label
    Friend WithEvents lblR20 As System.Windows.Forms.Label
    Friend WithEvents lblR1000 As System.Windows.Forms.Label
    Friend WithEvents lblR2 As System.Windows.Forms.Label
    Friend WithEvents lblR50 As System.Windows.Forms.Label
    Friend WithEvents lblR5 As System.Windows.Forms.Label
    Friend WithEvents lblR100 As System.Windows.Forms.Label
    Friend WithEvents lblR10 As System.Windows.Forms.Label
    Friend WithEvents lblR500 As System.Windows.Forms.Label
    Friend WithEvents lblR1 As System.Windows.Forms.Label

End Class
