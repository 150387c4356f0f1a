<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SkinSettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SkinSettings))
        Me.pnlPanelBackgroudColor = New System.Windows.Forms.Panel()
        Me.pnlSplash = New System.Windows.Forms.Panel()
        Me.picSplash = New System.Windows.Forms.Panel()
        Me.lblSetSplashImage = New System.Windows.Forms.Label()
        Me.lblNarrationBackColor = New System.Windows.Forms.Label()
        Me.lblButtonForeColor = New System.Windows.Forms.Label()
        Me.lblGridHeaderForeColor = New System.Windows.Forms.Label()
        Me.lblGridForeColor = New System.Windows.Forms.Label()
        Me.lblGridSelectedCellForeColor = New System.Windows.Forms.Label()
        Me.lblGridSelectedCellBackgroundColor = New System.Windows.Forms.Label()
        Me.lblGridBackColor = New System.Windows.Forms.Label()
        Me.lblTextBoxLostFocus = New System.Windows.Forms.Label()
        Me.lblTextboxGotFocus = New System.Windows.Forms.Label()
        Me.lblSetGotFocus = New System.Windows.Forms.Label()
        Me.lblSetPanelColor = New System.Windows.Forms.Label()
        Me.cmdSetButtonForeColor = New System.Windows.Forms.Button()
        Me.lblCellHeaderImage = New System.Windows.Forms.Label()
        Me.dgvSearchResult = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblMainSubTitle = New System.Windows.Forms.Label()
        Me.MyColor = New System.Windows.Forms.ColorDialog()
        Me.lblFormBackgroundImage = New System.Windows.Forms.Label()
        Me.lblSetLogoImage = New System.Windows.Forms.Label()
        Me.OpenImage = New System.Windows.Forms.OpenFileDialog()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.pnlFooter = New System.Windows.Forms.Panel()
        Me.lblUpdate = New System.Windows.Forms.Label()
        Me.lblExit = New System.Windows.Forms.Label()
        Me.pnlPanelBackgroudColor.SuspendLayout()
        Me.pnlSplash.SuspendLayout()
        Me.picSplash.SuspendLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFooter.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlPanelBackgroudColor
        '
        Me.pnlPanelBackgroudColor.Controls.Add(Me.pnlSplash)
        Me.pnlPanelBackgroudColor.Controls.Add(Me.lblNarrationBackColor)
        Me.pnlPanelBackgroudColor.Controls.Add(Me.lblButtonForeColor)
        Me.pnlPanelBackgroudColor.Controls.Add(Me.lblGridHeaderForeColor)
        Me.pnlPanelBackgroudColor.Controls.Add(Me.lblGridForeColor)
        Me.pnlPanelBackgroudColor.Controls.Add(Me.lblGridSelectedCellForeColor)
        Me.pnlPanelBackgroudColor.Controls.Add(Me.lblGridSelectedCellBackgroundColor)
        Me.pnlPanelBackgroudColor.Controls.Add(Me.lblGridBackColor)
        Me.pnlPanelBackgroudColor.Controls.Add(Me.lblTextBoxLostFocus)
        Me.pnlPanelBackgroudColor.Controls.Add(Me.lblTextboxGotFocus)
        Me.pnlPanelBackgroudColor.Controls.Add(Me.lblSetGotFocus)
        Me.pnlPanelBackgroudColor.Controls.Add(Me.lblSetPanelColor)
        Me.pnlPanelBackgroudColor.Controls.Add(Me.cmdSetButtonForeColor)
        Me.pnlPanelBackgroudColor.Controls.Add(Me.lblCellHeaderImage)
        Me.pnlPanelBackgroudColor.Controls.Add(Me.dgvSearchResult)
        Me.pnlPanelBackgroudColor.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnlPanelBackgroudColor.Location = New System.Drawing.Point(34, 111)
        Me.pnlPanelBackgroudColor.Name = "pnlPanelBackgroudColor"
        Me.pnlPanelBackgroudColor.Size = New System.Drawing.Size(960, 476)
        Me.pnlPanelBackgroudColor.TabIndex = 47
        '
        'pnlSplash
        '
        Me.pnlSplash.Controls.Add(Me.picSplash)
        Me.pnlSplash.Location = New System.Drawing.Point(21, 121)
        Me.pnlSplash.Name = "pnlSplash"
        Me.pnlSplash.Size = New System.Drawing.Size(403, 335)
        Me.pnlSplash.TabIndex = 58
        '
        'picSplash
        '
        Me.picSplash.BackColor = System.Drawing.Color.Transparent
        Me.picSplash.Controls.Add(Me.lblSetSplashImage)
        Me.picSplash.Location = New System.Drawing.Point(26, 12)
        Me.picSplash.Name = "picSplash"
        Me.picSplash.Size = New System.Drawing.Size(350, 250)
        Me.picSplash.TabIndex = 56
        '
        'lblSetSplashImage
        '
        Me.lblSetSplashImage.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblSetSplashImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSetSplashImage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSetSplashImage.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSetSplashImage.ForeColor = System.Drawing.Color.Black
        Me.lblSetSplashImage.Location = New System.Drawing.Point(132, 14)
        Me.lblSetSplashImage.Name = "lblSetSplashImage"
        Me.lblSetSplashImage.Size = New System.Drawing.Size(201, 23)
        Me.lblSetSplashImage.TabIndex = 49
        Me.lblSetSplashImage.Text = "Set Splash Image [350 x 250]"
        Me.lblSetSplashImage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNarrationBackColor
        '
        Me.lblNarrationBackColor.BackColor = System.Drawing.Color.White
        Me.lblNarrationBackColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNarrationBackColor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblNarrationBackColor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblNarrationBackColor.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNarrationBackColor.Location = New System.Drawing.Point(477, 369)
        Me.lblNarrationBackColor.Name = "lblNarrationBackColor"
        Me.lblNarrationBackColor.Size = New System.Drawing.Size(239, 85)
        Me.lblNarrationBackColor.TabIndex = 55
        Me.lblNarrationBackColor.Text = "Narration Back Color"
        Me.lblNarrationBackColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblButtonForeColor
        '
        Me.lblButtonForeColor.BackColor = System.Drawing.Color.LightGray
        Me.lblButtonForeColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblButtonForeColor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblButtonForeColor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblButtonForeColor.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblButtonForeColor.ForeColor = System.Drawing.Color.Black
        Me.lblButtonForeColor.Location = New System.Drawing.Point(462, 286)
        Me.lblButtonForeColor.Name = "lblButtonForeColor"
        Me.lblButtonForeColor.Size = New System.Drawing.Size(101, 23)
        Me.lblButtonForeColor.TabIndex = 54
        Me.lblButtonForeColor.Text = "Fore Color"
        Me.lblButtonForeColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGridHeaderForeColor
        '
        Me.lblGridHeaderForeColor.BackColor = System.Drawing.Color.LightGray
        Me.lblGridHeaderForeColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGridHeaderForeColor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblGridHeaderForeColor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblGridHeaderForeColor.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGridHeaderForeColor.ForeColor = System.Drawing.Color.Black
        Me.lblGridHeaderForeColor.Location = New System.Drawing.Point(462, 44)
        Me.lblGridHeaderForeColor.Name = "lblGridHeaderForeColor"
        Me.lblGridHeaderForeColor.Size = New System.Drawing.Size(101, 23)
        Me.lblGridHeaderForeColor.TabIndex = 53
        Me.lblGridHeaderForeColor.Text = "Fore Color"
        Me.lblGridHeaderForeColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGridForeColor
        '
        Me.lblGridForeColor.BackColor = System.Drawing.Color.LightGray
        Me.lblGridForeColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGridForeColor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblGridForeColor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblGridForeColor.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGridForeColor.ForeColor = System.Drawing.Color.Black
        Me.lblGridForeColor.Location = New System.Drawing.Point(679, 82)
        Me.lblGridForeColor.Name = "lblGridForeColor"
        Me.lblGridForeColor.Size = New System.Drawing.Size(101, 23)
        Me.lblGridForeColor.TabIndex = 52
        Me.lblGridForeColor.Text = "Fore Color"
        Me.lblGridForeColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGridSelectedCellForeColor
        '
        Me.lblGridSelectedCellForeColor.BackColor = System.Drawing.Color.LightGray
        Me.lblGridSelectedCellForeColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGridSelectedCellForeColor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblGridSelectedCellForeColor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblGridSelectedCellForeColor.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGridSelectedCellForeColor.ForeColor = System.Drawing.Color.Black
        Me.lblGridSelectedCellForeColor.Location = New System.Drawing.Point(462, 134)
        Me.lblGridSelectedCellForeColor.Name = "lblGridSelectedCellForeColor"
        Me.lblGridSelectedCellForeColor.Size = New System.Drawing.Size(101, 23)
        Me.lblGridSelectedCellForeColor.TabIndex = 51
        Me.lblGridSelectedCellForeColor.Text = "Fore Color"
        Me.lblGridSelectedCellForeColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGridSelectedCellBackgroundColor
        '
        Me.lblGridSelectedCellBackgroundColor.BackColor = System.Drawing.Color.White
        Me.lblGridSelectedCellBackgroundColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGridSelectedCellBackgroundColor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblGridSelectedCellBackgroundColor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblGridSelectedCellBackgroundColor.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGridSelectedCellBackgroundColor.Location = New System.Drawing.Point(449, 121)
        Me.lblGridSelectedCellBackgroundColor.Name = "lblGridSelectedCellBackgroundColor"
        Me.lblGridSelectedCellBackgroundColor.Size = New System.Drawing.Size(481, 23)
        Me.lblGridSelectedCellBackgroundColor.TabIndex = 32
        Me.lblGridSelectedCellBackgroundColor.Text = "Grid Selected Cell Background Color"
        Me.lblGridSelectedCellBackgroundColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGridBackColor
        '
        Me.lblGridBackColor.BackColor = System.Drawing.Color.White
        Me.lblGridBackColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGridBackColor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblGridBackColor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblGridBackColor.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGridBackColor.Location = New System.Drawing.Point(729, 69)
        Me.lblGridBackColor.Name = "lblGridBackColor"
        Me.lblGridBackColor.Size = New System.Drawing.Size(201, 23)
        Me.lblGridBackColor.TabIndex = 31
        Me.lblGridBackColor.Text = "Grid Back Color"
        Me.lblGridBackColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTextBoxLostFocus
        '
        Me.lblTextBoxLostFocus.BackColor = System.Drawing.Color.White
        Me.lblTextBoxLostFocus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTextBoxLostFocus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblTextBoxLostFocus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblTextBoxLostFocus.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTextBoxLostFocus.Location = New System.Drawing.Point(262, 69)
        Me.lblTextBoxLostFocus.Name = "lblTextBoxLostFocus"
        Me.lblTextBoxLostFocus.Size = New System.Drawing.Size(118, 23)
        Me.lblTextBoxLostFocus.TabIndex = 30
        Me.lblTextBoxLostFocus.Text = "Lost Focus"
        Me.lblTextBoxLostFocus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTextboxGotFocus
        '
        Me.lblTextboxGotFocus.BackColor = System.Drawing.Color.White
        Me.lblTextboxGotFocus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTextboxGotFocus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblTextboxGotFocus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblTextboxGotFocus.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTextboxGotFocus.Location = New System.Drawing.Point(138, 69)
        Me.lblTextboxGotFocus.Name = "lblTextboxGotFocus"
        Me.lblTextboxGotFocus.Size = New System.Drawing.Size(118, 23)
        Me.lblTextboxGotFocus.TabIndex = 29
        Me.lblTextboxGotFocus.Text = "Got Focus"
        Me.lblTextboxGotFocus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSetGotFocus
        '
        Me.lblSetGotFocus.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSetGotFocus.Location = New System.Drawing.Point(63, 69)
        Me.lblSetGotFocus.Name = "lblSetGotFocus"
        Me.lblSetGotFocus.Size = New System.Drawing.Size(63, 23)
        Me.lblSetGotFocus.TabIndex = 25
        Me.lblSetGotFocus.Text = "Text"
        Me.lblSetGotFocus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSetPanelColor
        '
        Me.lblSetPanelColor.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblSetPanelColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSetPanelColor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSetPanelColor.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSetPanelColor.ForeColor = System.Drawing.Color.Black
        Me.lblSetPanelColor.Location = New System.Drawing.Point(21, 15)
        Me.lblSetPanelColor.Name = "lblSetPanelColor"
        Me.lblSetPanelColor.Size = New System.Drawing.Size(201, 23)
        Me.lblSetPanelColor.TabIndex = 24
        Me.lblSetPanelColor.Text = "Set Panel Back Color"
        Me.lblSetPanelColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdSetButtonForeColor
        '
        Me.cmdSetButtonForeColor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdSetButtonForeColor.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdSetButtonForeColor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSetButtonForeColor.Location = New System.Drawing.Point(477, 238)
        Me.cmdSetButtonForeColor.Name = "cmdSetButtonForeColor"
        Me.cmdSetButtonForeColor.Size = New System.Drawing.Size(453, 58)
        Me.cmdSetButtonForeColor.TabIndex = 23
        Me.cmdSetButtonForeColor.Text = "Button Background Image"
        Me.cmdSetButtonForeColor.UseVisualStyleBackColor = True
        '
        'lblCellHeaderImage
        '
        Me.lblCellHeaderImage.BackColor = System.Drawing.Color.Maroon
        Me.lblCellHeaderImage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCellHeaderImage.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCellHeaderImage.ForeColor = System.Drawing.Color.White
        Me.lblCellHeaderImage.Location = New System.Drawing.Point(477, 30)
        Me.lblCellHeaderImage.Name = "lblCellHeaderImage"
        Me.lblCellHeaderImage.Size = New System.Drawing.Size(453, 24)
        Me.lblCellHeaderImage.TabIndex = 22
        Me.lblCellHeaderImage.Tag = ""
        Me.lblCellHeaderImage.Text = "Set Grid Header Background Image"
        Me.lblCellHeaderImage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgvSearchResult
        '
        Me.dgvSearchResult.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dgvSearchResult.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dgvSearchResult.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgvSearchResult.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.dgvSearchResult.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvSearchResult.ForeColor = System.Drawing.Color.Black
        Me.dgvSearchResult.Location = New System.Drawing.Point(477, 55)
        Me.dgvSearchResult.Name = "dgvSearchResult"
        Me.dgvSearchResult.Size = New System.Drawing.Size(453, 163)
        Me.dgvSearchResult.TabIndex = 57
        Me.dgvSearchResult.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.Black
        Me.lblTitle.Location = New System.Drawing.Point(31, 25)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(380, 23)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Set Title Color"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMainSubTitle
        '
        Me.lblMainSubTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblMainSubTitle.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblMainSubTitle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMainSubTitle.ForeColor = System.Drawing.Color.Black
        Me.lblMainSubTitle.Location = New System.Drawing.Point(32, 48)
        Me.lblMainSubTitle.Name = "lblMainSubTitle"
        Me.lblMainSubTitle.Size = New System.Drawing.Size(380, 23)
        Me.lblMainSubTitle.TabIndex = 1
        Me.lblMainSubTitle.Text = "Set Sub Title Color"
        Me.lblMainSubTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFormBackgroundImage
        '
        Me.lblFormBackgroundImage.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblFormBackgroundImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFormBackgroundImage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblFormBackgroundImage.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormBackgroundImage.ForeColor = System.Drawing.Color.Black
        Me.lblFormBackgroundImage.Location = New System.Drawing.Point(454, 44)
        Me.lblFormBackgroundImage.Name = "lblFormBackgroundImage"
        Me.lblFormBackgroundImage.Size = New System.Drawing.Size(201, 23)
        Me.lblFormBackgroundImage.TabIndex = 48
        Me.lblFormBackgroundImage.Text = "Set Form Background Image"
        Me.lblFormBackgroundImage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSetLogoImage
        '
        Me.lblSetLogoImage.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblSetLogoImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSetLogoImage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSetLogoImage.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSetLogoImage.ForeColor = System.Drawing.Color.Black
        Me.lblSetLogoImage.Location = New System.Drawing.Point(697, 44)
        Me.lblSetLogoImage.Name = "lblSetLogoImage"
        Me.lblSetLogoImage.Size = New System.Drawing.Size(201, 23)
        Me.lblSetLogoImage.TabIndex = 51
        Me.lblSetLogoImage.Text = "Set Logo Image [90 X 60]"
        Me.lblSetLogoImage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'OpenImage
        '
        Me.OpenImage.FileName = "OpenFileDialog1"
        '
        'picLogo
        '
        Me.picLogo.BackColor = System.Drawing.Color.Transparent
        Me.picLogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picLogo.Location = New System.Drawing.Point(904, 25)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(90, 60)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picLogo.TabIndex = 50
        Me.picLogo.TabStop = False
        '
        'pnlFooter
        '
        Me.pnlFooter.BackColor = System.Drawing.Color.Transparent
        Me.pnlFooter.Controls.Add(Me.lblUpdate)
        Me.pnlFooter.Controls.Add(Me.lblExit)
        Me.pnlFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlFooter.Location = New System.Drawing.Point(0, 660)
        Me.pnlFooter.Name = "pnlFooter"
        Me.pnlFooter.Size = New System.Drawing.Size(1038, 70)
        Me.pnlFooter.TabIndex = 45
        '
        'lblUpdate
        '
        Me.lblUpdate.BackColor = System.Drawing.Color.Transparent
        Me.lblUpdate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblUpdate.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblUpdate.Image = My.Resources.Resources.Update
        Me.lblUpdate.Location = New System.Drawing.Point(69, 0)
        Me.lblUpdate.Name = "lblUpdate"
        Me.lblUpdate.Size = New System.Drawing.Size(69, 70)
        Me.lblUpdate.TabIndex = 45
        Me.lblUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.lblExit.Size = New System.Drawing.Size(69, 70)
        Me.lblExit.TabIndex = 0
        Me.lblExit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SkinSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1038, 730)
        Me.Controls.Add(Me.picLogo)
        Me.Controls.Add(Me.lblSetLogoImage)
        Me.Controls.Add(Me.lblFormBackgroundImage)
        Me.Controls.Add(Me.lblMainSubTitle)
        Me.Controls.Add(Me.pnlFooter)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.pnlPanelBackgroudColor)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "SkinSettings"
        Me.Text = "Skin Designer"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlPanelBackgroudColor.ResumeLayout(False)
        Me.pnlSplash.ResumeLayout(False)
        Me.picSplash.ResumeLayout(False)
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFooter.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlFooter As System.Windows.Forms.Panel
    Friend WithEvents lblExit As System.Windows.Forms.Label
    Friend WithEvents pnlPanelBackgroudColor As System.Windows.Forms.Panel
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblMainSubTitle As System.Windows.Forms.Label
    Friend WithEvents MyColor As System.Windows.Forms.ColorDialog
    Friend WithEvents lblCellHeaderImage As System.Windows.Forms.Label
    Friend WithEvents cmdSetButtonForeColor As System.Windows.Forms.Button
    Friend WithEvents lblSetPanelColor As System.Windows.Forms.Label
    Friend WithEvents lblSetGotFocus As System.Windows.Forms.Label
    Friend WithEvents lblUpdate As System.Windows.Forms.Label
    Friend WithEvents lblTextBoxLostFocus As System.Windows.Forms.Label
    Friend WithEvents lblTextboxGotFocus As System.Windows.Forms.Label
    Friend WithEvents lblGridSelectedCellBackgroundColor As System.Windows.Forms.Label
    Friend WithEvents lblGridBackColor As System.Windows.Forms.Label
    Friend WithEvents lblFormBackgroundImage As System.Windows.Forms.Label
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents lblSetLogoImage As System.Windows.Forms.Label
    Friend WithEvents lblSetSplashImage As System.Windows.Forms.Label
    Friend WithEvents OpenImage As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lblGridSelectedCellForeColor As System.Windows.Forms.Label
    Friend WithEvents lblGridForeColor As System.Windows.Forms.Label
    Friend WithEvents lblGridHeaderForeColor As System.Windows.Forms.Label
    Friend WithEvents lblButtonForeColor As System.Windows.Forms.Label
    Friend WithEvents lblNarrationBackColor As System.Windows.Forms.Label
    Friend WithEvents picSplash As System.Windows.Forms.Panel
    Friend WithEvents dgvSearchResult As System.Windows.Forms.Label
    Friend WithEvents pnlSplash As System.Windows.Forms.Panel
End Class
