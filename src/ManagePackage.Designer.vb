<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ManagePackage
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ManagePackage))
        Me.pnlFooter = New System.Windows.Forms.Panel()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.lblRemove = New System.Windows.Forms.Label()
        Me.lblNoteID = New System.Windows.Forms.Label()
        Me.lblUpdate = New System.Windows.Forms.Label()
        Me.lblNew = New System.Windows.Forms.Label()
        Me.lblExit = New System.Windows.Forms.Label()
        Me.pnlSearch = New System.Windows.Forms.Panel()
        Me.txtSearchPackage = New System.Windows.Forms.TextBox()
        Me.lblSearchPackage = New System.Windows.Forms.Label()
        Me.pnlPackageM = New System.Windows.Forms.Panel()
        Me.cmbValidityUnit = New System.Windows.Forms.ComboBox()
        Me.lblNetAmount = New System.Windows.Forms.Label()
        Me.lblPackageAmount = New System.Windows.Forms.Label()
        Me.lblSCPercent = New System.Windows.Forms.Label()
        Me.lblSTPercent = New System.Windows.Forms.Label()
        Me.lblVATPercent = New System.Windows.Forms.Label()
        Me.txtSCApplicaliblePercentAmount = New System.Windows.Forms.TextBox()
        Me.txtServiceCharges = New System.Windows.Forms.TextBox()
        Me.lblServiceCharges = New System.Windows.Forms.Label()
        Me.txtSTApplicaliblePercentAmount = New System.Windows.Forms.TextBox()
        Me.txtServiceTax = New System.Windows.Forms.TextBox()
        Me.lblServiceTax = New System.Windows.Forms.Label()
        Me.txtVATApplicaliblePercentAmount = New System.Windows.Forms.TextBox()
        Me.txtVat = New System.Windows.Forms.TextBox()
        Me.lblVAT = New System.Windows.Forms.Label()
        Me.chkAvailable = New System.Windows.Forms.CheckBox()
        Me.txtPoints = New System.Windows.Forms.TextBox()
        Me.lblPoints = New System.Windows.Forms.Label()
        Me.txtValidityDays = New System.Windows.Forms.TextBox()
        Me.lblValidityMonth = New System.Windows.Forms.Label()
        Me.txtUnitPrice = New System.Windows.Forms.TextBox()
        Me.lblUnitPrice = New System.Windows.Forms.Label()
        Me.txtPackageTitle = New System.Windows.Forms.TextBox()
        Me.lblPackageTitle = New System.Windows.Forms.Label()
        Me.ttPackages = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlTop = New System.Windows.Forms.Panel()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.pnlFooter.SuspendLayout()
        Me.pnlSearch.SuspendLayout()
        Me.pnlPackageM.SuspendLayout()
        Me.pnlTop.SuspendLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlFooter
        '
        Me.pnlFooter.BackColor = System.Drawing.Color.Transparent
        Me.pnlFooter.Controls.Add(Me.lblStatus)
        Me.pnlFooter.Controls.Add(Me.lblRemove)
        Me.pnlFooter.Controls.Add(Me.lblNoteID)
        Me.pnlFooter.Controls.Add(Me.lblUpdate)
        Me.pnlFooter.Controls.Add(Me.lblNew)
        Me.pnlFooter.Controls.Add(Me.lblExit)
        Me.pnlFooter.Controls.Add(Me.pnlSearch)
        Me.pnlFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlFooter.Location = New System.Drawing.Point(0, 670)
        Me.pnlFooter.Name = "pnlFooter"
        Me.pnlFooter.Size = New System.Drawing.Size(1018, 70)
        Me.pnlFooter.TabIndex = 3
        '
        'lblStatus
        '
        Me.lblStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblStatus.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.Location = New System.Drawing.Point(350, 0)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(512, 70)
        Me.lblStatus.TabIndex = 5
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRemove
        '
        Me.lblRemove.BackColor = System.Drawing.Color.Transparent
        Me.lblRemove.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblRemove.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblRemove.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblRemove.Image = My.Resources.Resources.Delete
        Me.lblRemove.Location = New System.Drawing.Point(280, 0)
        Me.lblRemove.Name = "lblRemove"
        Me.lblRemove.Size = New System.Drawing.Size(70, 70)
        Me.lblRemove.TabIndex = 4
        Me.lblRemove.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttPackages.SetToolTip(Me.lblRemove, "Remove [Ctrl + Delete]")
        '
        'lblNoteID
        '
        Me.lblNoteID.BackColor = System.Drawing.Color.Transparent
        Me.lblNoteID.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblNoteID.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblNoteID.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblNoteID.Image = My.Resources.Resources.note
        Me.lblNoteID.Location = New System.Drawing.Point(210, 0)
        Me.lblNoteID.Name = "lblNoteID"
        Me.lblNoteID.Size = New System.Drawing.Size(70, 70)
        Me.lblNoteID.TabIndex = 3
        Me.lblNoteID.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttPackages.SetToolTip(Me.lblNoteID, "Add Note [Ctrl + T]")
        '
        'lblUpdate
        '
        Me.lblUpdate.BackColor = System.Drawing.Color.Transparent
        Me.lblUpdate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblUpdate.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblUpdate.Image = My.Resources.Resources.Update
        Me.lblUpdate.Location = New System.Drawing.Point(140, 0)
        Me.lblUpdate.Name = "lblUpdate"
        Me.lblUpdate.Size = New System.Drawing.Size(70, 70)
        Me.lblUpdate.TabIndex = 2
        Me.lblUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttPackages.SetToolTip(Me.lblUpdate, "Update [Ctrl + S]")
        '
        'lblNew
        '
        Me.lblNew.BackColor = System.Drawing.Color.Transparent
        Me.lblNew.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblNew.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblNew.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblNew.Image = My.Resources.Resources.AddNew
        Me.lblNew.Location = New System.Drawing.Point(70, 0)
        Me.lblNew.Name = "lblNew"
        Me.lblNew.Size = New System.Drawing.Size(70, 70)
        Me.lblNew.TabIndex = 1
        Me.lblNew.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttPackages.SetToolTip(Me.lblNew, "Add New [Ctrl + N]")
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
        Me.ttPackages.SetToolTip(Me.lblExit, "Exit [Esc]")
        '
        'pnlSearch
        '
        Me.pnlSearch.Controls.Add(Me.txtSearchPackage)
        Me.pnlSearch.Controls.Add(Me.lblSearchPackage)
        Me.pnlSearch.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlSearch.Location = New System.Drawing.Point(862, 0)
        Me.pnlSearch.Name = "pnlSearch"
        Me.pnlSearch.Size = New System.Drawing.Size(156, 70)
        Me.pnlSearch.TabIndex = 6
        '
        'txtSearchPackage
        '
        Me.txtSearchPackage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSearchPackage.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearchPackage.Location = New System.Drawing.Point(7, 23)
        Me.txtSearchPackage.MaxLength = 50
        Me.txtSearchPackage.Name = "txtSearchPackage"
        Me.txtSearchPackage.Size = New System.Drawing.Size(73, 25)
        Me.txtSearchPackage.TabIndex = 0
        '
        'lblSearchPackage
        '
        Me.lblSearchPackage.BackColor = System.Drawing.Color.Transparent
        Me.lblSearchPackage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSearchPackage.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblSearchPackage.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblSearchPackage.Image = My.Resources.Resources.Find
        Me.lblSearchPackage.Location = New System.Drawing.Point(86, 0)
        Me.lblSearchPackage.Name = "lblSearchPackage"
        Me.lblSearchPackage.Size = New System.Drawing.Size(70, 70)
        Me.lblSearchPackage.TabIndex = 1
        Me.lblSearchPackage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttPackages.SetToolTip(Me.lblSearchPackage, "Find [Ctrl + F]")
        '
        'pnlPackageM
        '
        Me.pnlPackageM.Controls.Add(Me.cmbValidityUnit)
        Me.pnlPackageM.Controls.Add(Me.lblNetAmount)
        Me.pnlPackageM.Controls.Add(Me.lblPackageAmount)
        Me.pnlPackageM.Controls.Add(Me.lblSCPercent)
        Me.pnlPackageM.Controls.Add(Me.lblSTPercent)
        Me.pnlPackageM.Controls.Add(Me.lblVATPercent)
        Me.pnlPackageM.Controls.Add(Me.txtSCApplicaliblePercentAmount)
        Me.pnlPackageM.Controls.Add(Me.txtServiceCharges)
        Me.pnlPackageM.Controls.Add(Me.lblServiceCharges)
        Me.pnlPackageM.Controls.Add(Me.txtSTApplicaliblePercentAmount)
        Me.pnlPackageM.Controls.Add(Me.txtServiceTax)
        Me.pnlPackageM.Controls.Add(Me.lblServiceTax)
        Me.pnlPackageM.Controls.Add(Me.txtVATApplicaliblePercentAmount)
        Me.pnlPackageM.Controls.Add(Me.txtVat)
        Me.pnlPackageM.Controls.Add(Me.lblVAT)
        Me.pnlPackageM.Controls.Add(Me.chkAvailable)
        Me.pnlPackageM.Controls.Add(Me.txtPoints)
        Me.pnlPackageM.Controls.Add(Me.lblPoints)
        Me.pnlPackageM.Controls.Add(Me.txtValidityDays)
        Me.pnlPackageM.Controls.Add(Me.lblValidityMonth)
        Me.pnlPackageM.Controls.Add(Me.txtUnitPrice)
        Me.pnlPackageM.Controls.Add(Me.lblUnitPrice)
        Me.pnlPackageM.Controls.Add(Me.txtPackageTitle)
        Me.pnlPackageM.Controls.Add(Me.lblPackageTitle)
        Me.pnlPackageM.Location = New System.Drawing.Point(16, 90)
        Me.pnlPackageM.Name = "pnlPackageM"
        Me.pnlPackageM.Size = New System.Drawing.Size(986, 178)
        Me.pnlPackageM.TabIndex = 1
        '
        'cmbValidityUnit
        '
        Me.cmbValidityUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbValidityUnit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmbValidityUnit.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbValidityUnit.FormattingEnabled = True
        Me.cmbValidityUnit.Location = New System.Drawing.Point(256, 97)
        Me.cmbValidityUnit.Name = "cmbValidityUnit"
        Me.cmbValidityUnit.Size = New System.Drawing.Size(123, 28)
        Me.cmbValidityUnit.TabIndex = 6
        '
        'lblNetAmount
        '
        Me.lblNetAmount.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNetAmount.Location = New System.Drawing.Point(767, 62)
        Me.lblNetAmount.Name = "lblNetAmount"
        Me.lblNetAmount.Size = New System.Drawing.Size(162, 23)
        Me.lblNetAmount.TabIndex = 22
        Me.lblNetAmount.Text = "Net Amount "
        Me.lblNetAmount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPackageAmount
        '
        Me.lblPackageAmount.BackColor = System.Drawing.Color.White
        Me.lblPackageAmount.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPackageAmount.Location = New System.Drawing.Point(767, 88)
        Me.lblPackageAmount.Name = "lblPackageAmount"
        Me.lblPackageAmount.Size = New System.Drawing.Size(162, 33)
        Me.lblPackageAmount.TabIndex = 23
        Me.lblPackageAmount.Text = "0.00"
        Me.lblPackageAmount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSCPercent
        '
        Me.lblSCPercent.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSCPercent.Location = New System.Drawing.Point(685, 101)
        Me.lblSCPercent.Name = "lblSCPercent"
        Me.lblSCPercent.Size = New System.Drawing.Size(48, 20)
        Me.lblSCPercent.TabIndex = 19
        Me.lblSCPercent.Text = "(%)"
        Me.lblSCPercent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSTPercent
        '
        Me.lblSTPercent.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPercent.Location = New System.Drawing.Point(685, 60)
        Me.lblSTPercent.Name = "lblSTPercent"
        Me.lblSTPercent.Size = New System.Drawing.Size(48, 20)
        Me.lblSTPercent.TabIndex = 15
        Me.lblSTPercent.Text = "(%)"
        Me.lblSTPercent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblVATPercent
        '
        Me.lblVATPercent.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVATPercent.Location = New System.Drawing.Point(685, 19)
        Me.lblVATPercent.Name = "lblVATPercent"
        Me.lblVATPercent.Size = New System.Drawing.Size(48, 20)
        Me.lblVATPercent.TabIndex = 11
        Me.lblVATPercent.Text = "(%)"
        Me.lblVATPercent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSCApplicaliblePercentAmount
        '
        Me.txtSCApplicaliblePercentAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSCApplicaliblePercentAmount.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSCApplicaliblePercentAmount.Location = New System.Drawing.Point(535, 99)
        Me.txtSCApplicaliblePercentAmount.MaxLength = 3
        Me.txtSCApplicaliblePercentAmount.Name = "txtSCApplicaliblePercentAmount"
        Me.txtSCApplicaliblePercentAmount.Size = New System.Drawing.Size(42, 25)
        Me.txtSCApplicaliblePercentAmount.TabIndex = 17
        Me.txtSCApplicaliblePercentAmount.Text = "100"
        Me.txtSCApplicaliblePercentAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ttPackages.SetToolTip(Me.txtSCApplicaliblePercentAmount, "Percent of Amount on which Service Charge will be Calculated")
        '
        'txtServiceCharges
        '
        Me.txtServiceCharges.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtServiceCharges.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtServiceCharges.Location = New System.Drawing.Point(583, 99)
        Me.txtServiceCharges.MaxLength = 6
        Me.txtServiceCharges.Name = "txtServiceCharges"
        Me.txtServiceCharges.Size = New System.Drawing.Size(96, 25)
        Me.txtServiceCharges.TabIndex = 18
        Me.txtServiceCharges.Text = "0"
        Me.txtServiceCharges.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblServiceCharges
        '
        Me.lblServiceCharges.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServiceCharges.Location = New System.Drawing.Point(414, 101)
        Me.lblServiceCharges.Name = "lblServiceCharges"
        Me.lblServiceCharges.Size = New System.Drawing.Size(118, 20)
        Me.lblServiceCharges.TabIndex = 16
        Me.lblServiceCharges.Text = "Service &Charges"
        Me.lblServiceCharges.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSTApplicaliblePercentAmount
        '
        Me.txtSTApplicaliblePercentAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSTApplicaliblePercentAmount.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSTApplicaliblePercentAmount.Location = New System.Drawing.Point(535, 58)
        Me.txtSTApplicaliblePercentAmount.MaxLength = 3
        Me.txtSTApplicaliblePercentAmount.Name = "txtSTApplicaliblePercentAmount"
        Me.txtSTApplicaliblePercentAmount.Size = New System.Drawing.Size(42, 25)
        Me.txtSTApplicaliblePercentAmount.TabIndex = 13
        Me.txtSTApplicaliblePercentAmount.Text = "100"
        Me.txtSTApplicaliblePercentAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ttPackages.SetToolTip(Me.txtSTApplicaliblePercentAmount, "Percent of Amount on which Service Tax will be Calculated")
        '
        'txtServiceTax
        '
        Me.txtServiceTax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtServiceTax.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtServiceTax.Location = New System.Drawing.Point(583, 58)
        Me.txtServiceTax.MaxLength = 6
        Me.txtServiceTax.Name = "txtServiceTax"
        Me.txtServiceTax.Size = New System.Drawing.Size(96, 25)
        Me.txtServiceTax.TabIndex = 14
        Me.txtServiceTax.Text = "0"
        Me.txtServiceTax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblServiceTax
        '
        Me.lblServiceTax.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServiceTax.Location = New System.Drawing.Point(414, 60)
        Me.lblServiceTax.Name = "lblServiceTax"
        Me.lblServiceTax.Size = New System.Drawing.Size(118, 20)
        Me.lblServiceTax.TabIndex = 12
        Me.lblServiceTax.Text = "S&ervice Tax"
        Me.lblServiceTax.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtVATApplicaliblePercentAmount
        '
        Me.txtVATApplicaliblePercentAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVATApplicaliblePercentAmount.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVATApplicaliblePercentAmount.Location = New System.Drawing.Point(535, 17)
        Me.txtVATApplicaliblePercentAmount.MaxLength = 3
        Me.txtVATApplicaliblePercentAmount.Name = "txtVATApplicaliblePercentAmount"
        Me.txtVATApplicaliblePercentAmount.Size = New System.Drawing.Size(42, 25)
        Me.txtVATApplicaliblePercentAmount.TabIndex = 9
        Me.txtVATApplicaliblePercentAmount.Text = "100"
        Me.txtVATApplicaliblePercentAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ttPackages.SetToolTip(Me.txtVATApplicaliblePercentAmount, "Percent of Amount on which VAT will be Calculated")
        '
        'txtVat
        '
        Me.txtVat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVat.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVat.Location = New System.Drawing.Point(583, 17)
        Me.txtVat.MaxLength = 6
        Me.txtVat.Name = "txtVat"
        Me.txtVat.Size = New System.Drawing.Size(96, 25)
        Me.txtVat.TabIndex = 10
        Me.txtVat.Text = "0"
        Me.txtVat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblVAT
        '
        Me.lblVAT.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVAT.Location = New System.Drawing.Point(414, 19)
        Me.lblVAT.Name = "lblVAT"
        Me.lblVAT.Size = New System.Drawing.Size(118, 20)
        Me.lblVAT.TabIndex = 8
        Me.lblVAT.Text = "&VAT"
        Me.lblVAT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkAvailable
        '
        Me.chkAvailable.Checked = True
        Me.chkAvailable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAvailable.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkAvailable.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAvailable.Location = New System.Drawing.Point(154, 141)
        Me.chkAvailable.Name = "chkAvailable"
        Me.chkAvailable.Size = New System.Drawing.Size(223, 22)
        Me.chkAvailable.TabIndex = 7
        Me.chkAvailable.Text = "&Available"
        Me.chkAvailable.UseVisualStyleBackColor = True
        '
        'txtPoints
        '
        Me.txtPoints.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPoints.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPoints.Location = New System.Drawing.Point(535, 138)
        Me.txtPoints.MaxLength = 3
        Me.txtPoints.Name = "txtPoints"
        Me.txtPoints.Size = New System.Drawing.Size(42, 25)
        Me.txtPoints.TabIndex = 21
        Me.txtPoints.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPoints
        '
        Me.lblPoints.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPoints.Location = New System.Drawing.Point(438, 140)
        Me.lblPoints.Name = "lblPoints"
        Me.lblPoints.Size = New System.Drawing.Size(91, 20)
        Me.lblPoints.TabIndex = 20
        Me.lblPoints.Text = "&Points"
        Me.lblPoints.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtValidityDays
        '
        Me.txtValidityDays.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtValidityDays.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValidityDays.Location = New System.Drawing.Point(154, 99)
        Me.txtValidityDays.MaxLength = 3
        Me.txtValidityDays.Name = "txtValidityDays"
        Me.txtValidityDays.Size = New System.Drawing.Size(96, 25)
        Me.txtValidityDays.TabIndex = 5
        Me.txtValidityDays.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblValidityMonth
        '
        Me.lblValidityMonth.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValidityMonth.Location = New System.Drawing.Point(57, 101)
        Me.lblValidityMonth.Name = "lblValidityMonth"
        Me.lblValidityMonth.Size = New System.Drawing.Size(91, 20)
        Me.lblValidityMonth.TabIndex = 4
        Me.lblValidityMonth.Text = "Va&lidity"
        Me.lblValidityMonth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUnitPrice
        '
        Me.txtUnitPrice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUnitPrice.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnitPrice.Location = New System.Drawing.Point(154, 58)
        Me.txtUnitPrice.MaxLength = 9
        Me.txtUnitPrice.Name = "txtUnitPrice"
        Me.txtUnitPrice.Size = New System.Drawing.Size(96, 25)
        Me.txtUnitPrice.TabIndex = 3
        Me.txtUnitPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblUnitPrice
        '
        Me.lblUnitPrice.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnitPrice.Location = New System.Drawing.Point(57, 60)
        Me.lblUnitPrice.Name = "lblUnitPrice"
        Me.lblUnitPrice.Size = New System.Drawing.Size(91, 20)
        Me.lblUnitPrice.TabIndex = 2
        Me.lblUnitPrice.Text = "&Unit Price"
        Me.lblUnitPrice.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPackageTitle
        '
        Me.txtPackageTitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPackageTitle.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPackageTitle.Location = New System.Drawing.Point(154, 17)
        Me.txtPackageTitle.MaxLength = 50
        Me.txtPackageTitle.Name = "txtPackageTitle"
        Me.txtPackageTitle.Size = New System.Drawing.Size(225, 25)
        Me.txtPackageTitle.TabIndex = 1
        '
        'lblPackageTitle
        '
        Me.lblPackageTitle.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPackageTitle.Location = New System.Drawing.Point(57, 19)
        Me.lblPackageTitle.Name = "lblPackageTitle"
        Me.lblPackageTitle.Size = New System.Drawing.Size(91, 20)
        Me.lblPackageTitle.TabIndex = 0
        Me.lblPackageTitle.Text = "&Title"
        Me.lblPackageTitle.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ttPackages
        '
        Me.ttPackages.IsBalloon = True
        '
        'pnlTop
        '
        Me.pnlTop.BackColor = System.Drawing.Color.Transparent
        Me.pnlTop.Controls.Add(Me.picLogo)
        Me.pnlTop.Controls.Add(Me.lblTitle)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(1018, 80)
        Me.pnlTop.TabIndex = 0
        '
        'picLogo
        '
        Me.picLogo.Dock = System.Windows.Forms.DockStyle.Right
        Me.picLogo.Location = New System.Drawing.Point(918, 0)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(100, 80)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picLogo.TabIndex = 103
        Me.picLogo.TabStop = False
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.Black
        Me.lblTitle.Location = New System.Drawing.Point(12, 29)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(576, 23)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Manage Package"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ManagePackage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1018, 740)
        Me.Controls.Add(Me.pnlTop)
        Me.Controls.Add(Me.pnlPackageM)
        Me.Controls.Add(Me.pnlFooter)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "ManagePackage"
        Me.Text = "Manage Package"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlFooter.ResumeLayout(False)
        Me.pnlSearch.ResumeLayout(False)
        Me.pnlSearch.PerformLayout()
        Me.pnlPackageM.ResumeLayout(False)
        Me.pnlPackageM.PerformLayout()
        Me.pnlTop.ResumeLayout(False)
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlFooter As System.Windows.Forms.Panel
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblExit As System.Windows.Forms.Label
    Friend WithEvents pnlPackageM As System.Windows.Forms.Panel
    Friend WithEvents txtPackageTitle As System.Windows.Forms.TextBox
    Friend WithEvents lblPackageTitle As System.Windows.Forms.Label
    Friend WithEvents txtUnitPrice As System.Windows.Forms.TextBox
    Friend WithEvents lblUnitPrice As System.Windows.Forms.Label
    Friend WithEvents txtValidityDays As System.Windows.Forms.TextBox
    Friend WithEvents lblValidityMonth As System.Windows.Forms.Label
    Friend WithEvents chkAvailable As System.Windows.Forms.CheckBox
    Friend WithEvents txtServiceCharges As System.Windows.Forms.TextBox
    Friend WithEvents lblServiceCharges As System.Windows.Forms.Label
    Friend WithEvents txtServiceTax As System.Windows.Forms.TextBox
    Friend WithEvents lblServiceTax As System.Windows.Forms.Label
    Friend WithEvents txtVat As System.Windows.Forms.TextBox
    Friend WithEvents lblVAT As System.Windows.Forms.Label
    Friend WithEvents lblUpdate As System.Windows.Forms.Label
    Friend WithEvents lblNew As System.Windows.Forms.Label
    Friend WithEvents ttPackages As System.Windows.Forms.ToolTip
    Friend WithEvents lblSCPercent As System.Windows.Forms.Label
    Friend WithEvents lblSTPercent As System.Windows.Forms.Label
    Friend WithEvents lblVATPercent As System.Windows.Forms.Label
    Friend WithEvents lblPackageAmount As System.Windows.Forms.Label
    Friend WithEvents lblNetAmount As System.Windows.Forms.Label
    Friend WithEvents cmbValidityUnit As System.Windows.Forms.ComboBox
    Friend WithEvents txtSCApplicaliblePercentAmount As System.Windows.Forms.TextBox
    Friend WithEvents txtSTApplicaliblePercentAmount As System.Windows.Forms.TextBox
    Friend WithEvents txtVATApplicaliblePercentAmount As System.Windows.Forms.TextBox
    Friend WithEvents txtPoints As System.Windows.Forms.TextBox
    Friend WithEvents lblPoints As System.Windows.Forms.Label
    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents pnlSearch As System.Windows.Forms.Panel
    Friend WithEvents lblSearchPackage As System.Windows.Forms.Label
    Friend WithEvents txtSearchPackage As System.Windows.Forms.TextBox
    Friend WithEvents lblRemove As System.Windows.Forms.Label
    Friend WithEvents lblNoteID As System.Windows.Forms.Label
End Class
