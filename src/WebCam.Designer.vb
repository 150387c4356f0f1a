<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class WebCam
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WebCam))
        Me.pbWebCam = New System.Windows.Forms.PictureBox
        Me.cmdCapture = New System.Windows.Forms.Button
        Me.tmrClick = New System.Windows.Forms.Timer(Me.components)
        CType(Me.pbWebCam, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pbWebCam
        '
        Me.pbWebCam.Dock = System.Windows.Forms.DockStyle.Top
        Me.pbWebCam.Location = New System.Drawing.Point(0, 0)
        Me.pbWebCam.Name = "pbWebCam"
        Me.pbWebCam.Size = New System.Drawing.Size(320, 240)
        Me.pbWebCam.TabIndex = 0
        Me.pbWebCam.TabStop = False
        '
        'cmdCapture
        '
        Me.cmdCapture.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.cmdCapture.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.cmdCapture.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCapture.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmdCapture.ForeColor = System.Drawing.Color.White
        Me.cmdCapture.Location = New System.Drawing.Point(0, 241)
        Me.cmdCapture.Name = "cmdCapture"
        Me.cmdCapture.Size = New System.Drawing.Size(320, 50)
        Me.cmdCapture.TabIndex = 1
        Me.cmdCapture.Text = "&CAPTURE"
        Me.cmdCapture.UseVisualStyleBackColor = False
        '
        'tmrClick
        '
        Me.tmrClick.Interval = 1000
        '
        'WebCam
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(320, 291)
        Me.Controls.Add(Me.cmdCapture)
        Me.Controls.Add(Me.pbWebCam)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "WebCam"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Web Cam ::.."
        CType(Me.pbWebCam, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pbWebCam As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCapture As System.Windows.Forms.Button
    Friend WithEvents tmrClick As System.Windows.Forms.Timer
End Class
