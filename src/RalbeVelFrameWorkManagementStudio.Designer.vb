<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RalbeVelFrameWorkManagementStudio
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RalbeVelFrameWorkManagementStudio))
    Me.lblTitle = New System.Windows.Forms.Label
    Me.pnlFooter = New System.Windows.Forms.Panel
    Me.lblStatus = New System.Windows.Forms.Label
    Me.lblExit = New System.Windows.Forms.Label
    Me.pnlContents = New System.Windows.Forms.Panel
    Me.lblUserPortfolio = New System.Windows.Forms.Label
    Me.lblAccessRights = New System.Windows.Forms.Label
    Me.lblGenerateGUID = New System.Windows.Forms.Label
    Me.lblLoadSkin = New System.Windows.Forms.Label
    Me.lblApplication = New System.Windows.Forms.Label
    Me.Label4 = New System.Windows.Forms.Label
    Me.Label3 = New System.Windows.Forms.Label
    Me.Label2 = New System.Windows.Forms.Label
    Me.lblCodeGenerator = New System.Windows.Forms.Label
    Me.lblSAPassword = New System.Windows.Forms.Label
    Me.lblSerialNumber = New System.Windows.Forms.Label
    Me.lblReports = New System.Windows.Forms.Label
    Me.lblQuery = New System.Windows.Forms.Label
    Me.ttFrameworkManagementStudio = New System.Windows.Forms.ToolTip(Me.components)
    Me.pnlFooter.SuspendLayout()
    Me.pnlContents.SuspendLayout()
    Me.SuspendLayout()
    '
    'lblTitle
    '
    Me.lblTitle.BackColor = System.Drawing.Color.Transparent
    Me.lblTitle.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblTitle.Location = New System.Drawing.Point(12, 23)
    Me.lblTitle.Name = "lblTitle"
    Me.lblTitle.Size = New System.Drawing.Size(469, 23)
    Me.lblTitle.TabIndex = 0
    Me.lblTitle.Text = "RalbeVel 3X"
    '
    'pnlFooter
    '
    Me.pnlFooter.BackColor = System.Drawing.Color.Transparent
    Me.pnlFooter.Controls.Add(Me.lblStatus)
    Me.pnlFooter.Controls.Add(Me.lblExit)
    Me.pnlFooter.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.pnlFooter.Location = New System.Drawing.Point(0, 402)
    Me.pnlFooter.Name = "pnlFooter"
    Me.pnlFooter.Size = New System.Drawing.Size(494, 70)
    Me.pnlFooter.TabIndex = 12
    '
    'lblStatus
    '
    Me.lblStatus.BackColor = System.Drawing.Color.Transparent
    Me.lblStatus.Dock = System.Windows.Forms.DockStyle.Fill
    Me.lblStatus.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblStatus.ForeColor = System.Drawing.Color.Red
    Me.lblStatus.Location = New System.Drawing.Point(69, 0)
    Me.lblStatus.Name = "lblStatus"
    Me.lblStatus.Size = New System.Drawing.Size(425, 70)
    Me.lblStatus.TabIndex = 1
    Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'lblExit
    '
    Me.lblExit.BackColor = System.Drawing.Color.Transparent
    Me.lblExit.Cursor = System.Windows.Forms.Cursors.Hand
    Me.lblExit.Dock = System.Windows.Forms.DockStyle.Left
    Me.lblExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
    Me.lblExit.Image = Global.MelmeRia.My.Resources.Resources.ExitIcon
    Me.lblExit.Location = New System.Drawing.Point(0, 0)
    Me.lblExit.Name = "lblExit"
    Me.lblExit.Size = New System.Drawing.Size(69, 70)
    Me.lblExit.TabIndex = 0
    Me.lblExit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    Me.ttFrameworkManagementStudio.SetToolTip(Me.lblExit, "Exit [Esc]")
    '
    'pnlContents
    '
    Me.pnlContents.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(240, Byte), Integer))
    Me.pnlContents.Controls.Add(Me.lblUserPortfolio)
    Me.pnlContents.Controls.Add(Me.lblAccessRights)
    Me.pnlContents.Controls.Add(Me.lblGenerateGUID)
    Me.pnlContents.Controls.Add(Me.lblLoadSkin)
    Me.pnlContents.Controls.Add(Me.lblApplication)
    Me.pnlContents.Controls.Add(Me.Label4)
    Me.pnlContents.Controls.Add(Me.Label3)
    Me.pnlContents.Controls.Add(Me.Label2)
    Me.pnlContents.Controls.Add(Me.lblCodeGenerator)
    Me.pnlContents.Controls.Add(Me.lblSAPassword)
    Me.pnlContents.Controls.Add(Me.lblSerialNumber)
    Me.pnlContents.Controls.Add(Me.lblReports)
    Me.pnlContents.Controls.Add(Me.lblQuery)
    Me.pnlContents.Location = New System.Drawing.Point(13, 79)
    Me.pnlContents.Name = "pnlContents"
    Me.pnlContents.Size = New System.Drawing.Size(468, 314)
    Me.pnlContents.TabIndex = 1
    '
    'lblUserPortfolio
    '
    Me.lblUserPortfolio.BackColor = System.Drawing.Color.Transparent
    Me.lblUserPortfolio.Cursor = System.Windows.Forms.Cursors.Hand
    Me.lblUserPortfolio.Image = Global.MelmeRia.My.Resources.Resources.UserAdd
    Me.lblUserPortfolio.Location = New System.Drawing.Point(204, 37)
    Me.lblUserPortfolio.Name = "lblUserPortfolio"
    Me.lblUserPortfolio.Size = New System.Drawing.Size(60, 60)
    Me.lblUserPortfolio.TabIndex = 2
    Me.ttFrameworkManagementStudio.SetToolTip(Me.lblUserPortfolio, "User Info")
    '
    'lblAccessRights
    '
    Me.lblAccessRights.BackColor = System.Drawing.Color.Transparent
    Me.lblAccessRights.Cursor = System.Windows.Forms.Cursors.Hand
    Me.lblAccessRights.Image = Global.MelmeRia.My.Resources.Resources.AccessRights
    Me.lblAccessRights.Location = New System.Drawing.Point(114, 37)
    Me.lblAccessRights.Name = "lblAccessRights"
    Me.lblAccessRights.Size = New System.Drawing.Size(60, 60)
    Me.lblAccessRights.TabIndex = 1
    Me.ttFrameworkManagementStudio.SetToolTip(Me.lblAccessRights, "Access Rights")
    '
    'lblGenerateGUID
    '
    Me.lblGenerateGUID.BackColor = System.Drawing.Color.Transparent
    Me.lblGenerateGUID.Cursor = System.Windows.Forms.Cursors.Hand
    Me.lblGenerateGUID.Image = Global.MelmeRia.My.Resources.Resources.GUIDs
    Me.lblGenerateGUID.Location = New System.Drawing.Point(294, 127)
    Me.lblGenerateGUID.Name = "lblGenerateGUID"
    Me.lblGenerateGUID.Size = New System.Drawing.Size(60, 60)
    Me.lblGenerateGUID.TabIndex = 8
    Me.ttFrameworkManagementStudio.SetToolTip(Me.lblGenerateGUID, "Generate GUIDs")
    '
    'lblLoadSkin
    '
    Me.lblLoadSkin.BackColor = System.Drawing.Color.Transparent
    Me.lblLoadSkin.Cursor = System.Windows.Forms.Cursors.Hand
    Me.lblLoadSkin.Image = Global.MelmeRia.My.Resources.Resources.Skin02
    Me.lblLoadSkin.Location = New System.Drawing.Point(294, 37)
    Me.lblLoadSkin.Name = "lblLoadSkin"
    Me.lblLoadSkin.Size = New System.Drawing.Size(60, 60)
    Me.lblLoadSkin.TabIndex = 3
    Me.ttFrameworkManagementStudio.SetToolTip(Me.lblLoadSkin, "Skin Designer")
    '
    'lblApplication
    '
    Me.lblApplication.BackColor = System.Drawing.Color.Transparent
    Me.lblApplication.Cursor = System.Windows.Forms.Cursors.Hand
    Me.lblApplication.Image = Global.MelmeRia.My.Resources.Resources.Application
    Me.lblApplication.Location = New System.Drawing.Point(24, 37)
    Me.lblApplication.Name = "lblApplication"
    Me.lblApplication.Size = New System.Drawing.Size(60, 60)
    Me.lblApplication.TabIndex = 0
    Me.ttFrameworkManagementStudio.SetToolTip(Me.lblApplication, "Application Info")
    '
    'Label4
    '
    Me.Label4.BackColor = System.Drawing.Color.Transparent
    Me.Label4.Cursor = System.Windows.Forms.Cursors.Hand
    Me.Label4.Image = Global.MelmeRia.My.Resources.Resources.CSVExport
    Me.Label4.Location = New System.Drawing.Point(114, 218)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(60, 60)
    Me.Label4.TabIndex = 11
    Me.Label4.Visible = False
    '
    'Label3
    '
    Me.Label3.BackColor = System.Drawing.Color.Transparent
    Me.Label3.Cursor = System.Windows.Forms.Cursors.Hand
    Me.Label3.Image = Global.MelmeRia.My.Resources.Resources.DatabaseScript
    Me.Label3.Location = New System.Drawing.Point(204, 218)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(60, 60)
    Me.Label3.TabIndex = 12
    Me.Label3.Visible = False
    '
    'Label2
    '
    Me.Label2.BackColor = System.Drawing.Color.Transparent
    Me.Label2.Cursor = System.Windows.Forms.Cursors.Hand
    Me.Label2.Image = Global.MelmeRia.My.Resources.Resources.VisualStudio
    Me.Label2.Location = New System.Drawing.Point(24, 218)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(60, 60)
    Me.Label2.TabIndex = 10
    Me.Label2.Visible = False
    '
    'lblCodeGenerator
    '
    Me.lblCodeGenerator.BackColor = System.Drawing.Color.Transparent
    Me.lblCodeGenerator.Cursor = System.Windows.Forms.Cursors.Hand
    Me.lblCodeGenerator.Image = Global.MelmeRia.My.Resources.Resources.ClassCode
    Me.lblCodeGenerator.Location = New System.Drawing.Point(204, 127)
    Me.lblCodeGenerator.Name = "lblCodeGenerator"
    Me.lblCodeGenerator.Size = New System.Drawing.Size(60, 60)
    Me.lblCodeGenerator.TabIndex = 7
    Me.ttFrameworkManagementStudio.SetToolTip(Me.lblCodeGenerator, "Generate Code")
    '
    'lblSAPassword
    '
    Me.lblSAPassword.BackColor = System.Drawing.Color.Transparent
    Me.lblSAPassword.Cursor = System.Windows.Forms.Cursors.Hand
    Me.lblSAPassword.Image = Global.MelmeRia.My.Resources.Resources.UserRights
    Me.lblSAPassword.Location = New System.Drawing.Point(384, 127)
    Me.lblSAPassword.Name = "lblSAPassword"
    Me.lblSAPassword.Size = New System.Drawing.Size(60, 60)
    Me.lblSAPassword.TabIndex = 9
    Me.ttFrameworkManagementStudio.SetToolTip(Me.lblSAPassword, "Show SA Password")
    '
    'lblSerialNumber
    '
    Me.lblSerialNumber.BackColor = System.Drawing.Color.Transparent
    Me.lblSerialNumber.Cursor = System.Windows.Forms.Cursors.Hand
    Me.lblSerialNumber.Image = Global.MelmeRia.My.Resources.Resources.SerialNumber
    Me.lblSerialNumber.Location = New System.Drawing.Point(384, 37)
    Me.lblSerialNumber.Name = "lblSerialNumber"
    Me.lblSerialNumber.Size = New System.Drawing.Size(60, 60)
    Me.lblSerialNumber.TabIndex = 4
    Me.ttFrameworkManagementStudio.SetToolTip(Me.lblSerialNumber, "Serial Number")
    '
    'lblReports
    '
    Me.lblReports.BackColor = System.Drawing.Color.Transparent
    Me.lblReports.Cursor = System.Windows.Forms.Cursors.Hand
    Me.lblReports.Image = Global.MelmeRia.My.Resources.Resources.ReportDesigner
    Me.lblReports.Location = New System.Drawing.Point(114, 127)
    Me.lblReports.Name = "lblReports"
    Me.lblReports.Size = New System.Drawing.Size(60, 60)
    Me.lblReports.TabIndex = 6
    Me.ttFrameworkManagementStudio.SetToolTip(Me.lblReports, "Manage Reports")
    '
    'lblQuery
    '
    Me.lblQuery.BackColor = System.Drawing.Color.Transparent
    Me.lblQuery.Cursor = System.Windows.Forms.Cursors.Hand
    Me.lblQuery.Image = Global.MelmeRia.My.Resources.Resources.Query
    Me.lblQuery.Location = New System.Drawing.Point(24, 127)
    Me.lblQuery.Name = "lblQuery"
    Me.lblQuery.Size = New System.Drawing.Size(60, 60)
    Me.lblQuery.TabIndex = 5
    Me.ttFrameworkManagementStudio.SetToolTip(Me.lblQuery, "Manage SQL Query")
    '
    'ttFrameworkManagementStudio
    '
    Me.ttFrameworkManagementStudio.IsBalloon = True
    '
    'RalbeVelFrameWorkManagementStudio
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(494, 472)
    Me.Controls.Add(Me.pnlContents)
    Me.Controls.Add(Me.pnlFooter)
    Me.Controls.Add(Me.lblTitle)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "RalbeVelFrameWorkManagementStudio"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Welcome to Ralbevel Framework Management Studio ::.."
    Me.pnlFooter.ResumeLayout(False)
    Me.pnlContents.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents lblTitle As System.Windows.Forms.Label
  Friend WithEvents pnlFooter As System.Windows.Forms.Panel
  Friend WithEvents lblStatus As System.Windows.Forms.Label
  Friend WithEvents lblExit As System.Windows.Forms.Label
  Friend WithEvents pnlContents As System.Windows.Forms.Panel
  Friend WithEvents lblSAPassword As System.Windows.Forms.Label
  Friend WithEvents lblSerialNumber As System.Windows.Forms.Label
  Friend WithEvents lblReports As System.Windows.Forms.Label
  Friend WithEvents lblQuery As System.Windows.Forms.Label
  Friend WithEvents lblCodeGenerator As System.Windows.Forms.Label
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents Label4 As System.Windows.Forms.Label
  Friend WithEvents lblApplication As System.Windows.Forms.Label
  Friend WithEvents ttFrameworkManagementStudio As System.Windows.Forms.ToolTip
  Friend WithEvents lblLoadSkin As System.Windows.Forms.Label
  Friend WithEvents lblGenerateGUID As System.Windows.Forms.Label
  Friend WithEvents lblAccessRights As System.Windows.Forms.Label
  Friend WithEvents lblUserPortfolio As System.Windows.Forms.Label
End Class
