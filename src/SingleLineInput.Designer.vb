<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SingleLineInput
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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SingleLineInput))
		Me.lblTitle = New System.Windows.Forms.Label
		Me.cmdOK = New System.Windows.Forms.Button
		Me.txtInput = New System.Windows.Forms.TextBox
		Me.pnlMain = New System.Windows.Forms.Panel
		Me.pnlMain.SuspendLayout()
		Me.SuspendLayout()
		'
		'lblTitle
		'
		Me.lblTitle.BackColor = System.Drawing.Color.Transparent
		Me.lblTitle.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTitle.Location = New System.Drawing.Point(8, 11)
		Me.lblTitle.Name = "lblTitle"
		Me.lblTitle.Size = New System.Drawing.Size(353, 23)
		Me.lblTitle.TabIndex = 0
		Me.lblTitle.Text = "Single Line Input"
		'
		'cmdOK
		'
		Me.cmdOK.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdOK.Location = New System.Drawing.Point(335, 20)
		Me.cmdOK.Name = "cmdOK"
		Me.cmdOK.Size = New System.Drawing.Size(75, 31)
		Me.cmdOK.TabIndex = 1
		Me.cmdOK.Text = "OK"
		Me.cmdOK.UseVisualStyleBackColor = True
		'
		'txtInput
		'
		Me.txtInput.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.txtInput.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtInput.Location = New System.Drawing.Point(8, 23)
		Me.txtInput.MaxLength = 100
		Me.txtInput.Name = "txtInput"
		Me.txtInput.Size = New System.Drawing.Size(319, 24)
		Me.txtInput.TabIndex = 0
		'
		'pnlMain
		'
		Me.pnlMain.Controls.Add(Me.txtInput)
		Me.pnlMain.Controls.Add(Me.cmdOK)
		Me.pnlMain.Location = New System.Drawing.Point(10, 49)
		Me.pnlMain.Name = "pnlMain"
		Me.pnlMain.Size = New System.Drawing.Size(418, 70)
		Me.pnlMain.TabIndex = 1
		'
		'SingleLineInput
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(439, 139)
		Me.Controls.Add(Me.pnlMain)
		Me.Controls.Add(Me.lblTitle)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.KeyPreview = True
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "SingleLineInput"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Single Line Input"
		Me.TopMost = True
		Me.pnlMain.ResumeLayout(False)
		Me.pnlMain.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents lblTitle As System.Windows.Forms.Label
	Friend WithEvents cmdOK As System.Windows.Forms.Button
	Friend WithEvents txtInput As System.Windows.Forms.TextBox
	Friend WithEvents pnlMain As System.Windows.Forms.Panel
End Class
