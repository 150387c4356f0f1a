''' <summary>
''' A Windows form for creating, editing, searching and removing packages, and for working out each
''' package's total price after VAT, service tax and service charges. The fields hold two pieces of
''' state. _Packages is the package being edited; it is replaced by AddNew, SetDataToControls and
''' the remove flow. _PackageDatatable is the package list that the Enter-key search and the chooser
''' dialog read. On load the form starts a blank package, binds the duration units, caches the list
''' and, if an id was passed in, opens that package. Typing in any price or percentage box reruns
''' CaluculateNetAmount, and saving or removing reloads the cached list.
''' </summary>
Public Class ManagePackage
    ''' <summary>
    ''' The package object that UpdateData, RemovePackage and AddNote act on. It must be set before
    ''' any of them runs, so FormLoad calls AddNew first.
    ''' </summary>
    Private _Packages As Packages
    ''' <summary>
    ''' A cached snapshot of packages that are not deleted. It only changes when LoadPackages runs,
    ''' so it is reloaded after every save or removal to keep search results current.
    ''' </summary>
    Private _PackageDatatable As DataTable
    Private _PackageAutoID As String = Nothing ' Holds Curently Editing Package

    'Constructor
    Public Sub New(Optional ByVal PackageAutoID As String = Nothing)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        ApplySkin()
        ' The id is only stored here and is acted on in FormLoad, once the controls and the
        ' package list are ready.
        _PackageAutoID = PackageAutoID

    End Sub

#Region "Apply Skin"
    ''' ****************************************************************************************************
    ''' Procedure:      ApplySkin 
    ''' Purpose:        Apply Skin to all Controls and Form
    ''' Maintenance
    ''' Date:           15/06/2013
    ''' ****************************************************************************************************
    Private Sub ApplySkin()
        Try
            DLLObjects.Skin.SkinForm(Me)
            DLLObjects.Skin.SkinTitle(lblTitle, Nothing)
            DLLObjects.Skin.SkinPanel(pnlPackageM, Nothing)
            DLLObjects.Skin.SkinLogo(picLogo)
            ' The search box gets the skin's narration colour directly, since none of the skin
            ' calls above covers it.
            txtSearchPackage.BackColor = DLLObjects.Skin.NarrationColor

        Catch ex As Exception
            ' ShowError is given the VB Err object rather than ex, so the error details come from
            ' the runtime's current error state.
            ShowError(Err)
        End Try
    End Sub
#End Region

#Region "Form Load"
    ''' ****************************************************************************************************
    ''' Procedure:      FormLoad 
    ''' Purpose:        On Load Of Form 
    ''' Maintenance:    29/09/2013				
    ''' ****************************************************************************************************
    Private Sub FormLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try

            AddNew(Nothing, Nothing)
            cmbValidityUnit.DataSource = _Packages.DurationUnit
            cmbValidityUnit.ValueMember = "ValueColumn"
            cmbValidityUnit.DisplayMember = "DisplayColumn"
            ' The package list must be cached before the user can press Enter in the search box or
            ' open the chooser, because both read _PackageDatatable.
            LoadPackages()
            txtSearchPackage.Focus()

            'Load Data to Update
            If _PackageAutoID <> Nothing Then
                ' VB compares a string with Nothing as if it were an empty string, so an empty id
                ' is treated the same as no id. A real id replaces the blank entry prepared by
                ' AddNew with the stored package.
                SetDataToControls(_PackageAutoID)
                txtPackageTitle.Focus()
            End If

        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

#End Region

#Region "Key Operations"
    ''' ****************************************************************************************************
    ''' Procedure:      KeyOperations 
    ''' Purpose:        Keyboad Operations
    ''' 
    ''' Maintenance
    ''' Date:           15/06/2013
    ''' ****************************************************************************************************
    Private Sub KeyOperations(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Escape, e.Modifiers = Keys.Control And Keys.Q
                    Me.Close()
                    Exit Sub
                Case e.Modifiers = Keys.Control And Keys.S
                    UpdateData(Nothing, Nothing)
                    Exit Sub
                Case e.Modifiers = Keys.Control And Keys.N
                    AddNew(Nothing, Nothing)
                    Exit Sub
                Case e.Modifiers = Keys.Control And Keys.F
                    SearchPackages(Nothing, Nothing)
                    Exit Sub
                Case e.Modifiers = Keys.Control And Keys.Delete
                    RemovePackage(Nothing, Nothing)
                    Exit Sub
                Case e.Modifiers = Keys.Control And Keys.T
                    AddNote(Nothing, Nothing)
                    Exit Sub
                ' Enter has two jobs: it runs the search from the search box, and in any other
                ' control it moves on like Tab.
                Case Keys.Enter
                    lblStatus.Text = Nothing
                    If txtSearchPackage.Focused = True Then
                        ' The search text is matched anywhere in the title. Wildcards, brackets
                        ' and single quotes are escaped so they match as typed.
                        Dim FilteredRows() As DataRow = _PackageDatatable.Select("PackageTitle LIKE '*" & EscapeFilterText(txtSearchPackage.Text.Trim) & "*'")
                        ' With exactly one match the package opens straight away. With no match or
                        ' several matches the chooser dialog opens on the full list instead; for
                        ' example, typing "gold" when two titles contain it opens the chooser.
                        If FilteredRows.Length = 1 Then
                            SetDataToControls(FilteredRows(0).Item("PackageAutoID").ToString)
                            Exit Sub
                        Else
                            SearchPackages(Nothing, Nothing)
                        End If
                    Else
                        ' SendKeys sends Tab, so pressing Enter in a data field moves to the next
                        ' field in tab order.
                        SendKeys.Send("{TAB}")
                    End If
                    Exit Sub
                ' F3 and F2 only move focus, to the search box and to the title box.
                Case Keys.F3
                    txtSearchPackage.Focus()
                Case Keys.F2
                    txtPackageTitle.Focus()
            End Select
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

#End Region

#Region "Add New Package"
    ''' ****************************************************************************************************
    ''' Procedure:      AddNew 
    ''' Purpose:        Initializes Buttons
    ''' Maintenance:    29/09/2013
    ''' 
    ''' ****************************************************************************************************
    Private Sub AddNew(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblNew.Click
        Try
            ' Replaces the loaded package object with one built from Nothing, so later saves,
            ' removals and notes no longer act on the package that was shown before.
            _Packages = New Packages(Nothing)
            lblStatus.Text = Nothing
            txtPackageTitle.Text = Nothing
            txtValidityDays.Text = Nothing
            ' Setting these boxes raises TextChanged, which reruns CaluculateNetAmount several
            ' times during the reset. The total is then set to "0.00" directly at the end.
            txtUnitPrice.Text = "0.00"
            txtVat.Text = "0"
            txtServiceTax.Text = "0"
            txtServiceCharges.Text = "0"
            chkAvailable.Checked = True
            lblPackageAmount.Text = "0.00"
            txtPoints.Text = "0"
            ' An applicable percentage of 100 means the tax is charged on the whole unit price.
            ' Lower values tax only that share of the price.
            txtVATApplicaliblePercentAmount.Text = "100"
            txtSTApplicaliblePercentAmount.Text = "100"
            txtSCApplicaliblePercentAmount.Text = "100"
            txtPackageTitle.Focus()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

#End Region

#Region "Update"
    ''' ****************************************************************************************************
    ''' Procedure:      UpdateData 
    ''' Purpose:        Updates Data
    ''' Maintenance
    ''' Date:           08/04/2013
    ''' ****************************************************************************************************
    Private Sub UpdateData(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblUpdate.Click
        Try
            lblStatus.Text = Nothing

            ' Check Null

            If Not ValidateTextInput(txtPackageTitle, "Please Enter Package Title", lblStatus, InputType.TEXT) Then
                Exit Sub
            End If
            If Not ValidateTextInput(txtUnitPrice, "Please Enter Unit Price", lblStatus, InputType.TEXT) Then
                Exit Sub
            End If
            If Not ValidateTextInput(txtValidityDays, "Please Enter Package Validity", lblStatus, InputType.TEXT) Then
                Exit Sub
            End If
            ' Limit Percentages to 100

            If Val(txtVATApplicaliblePercentAmount.Text.Trim) > 100 Then txtVATApplicaliblePercentAmount.Text = 100
            If Val(txtSTApplicaliblePercentAmount.Text.Trim) > 100 Then txtSTApplicaliblePercentAmount.Text = 100
            If Val(txtSCApplicaliblePercentAmount.Text.Trim) > 100 Then txtSCApplicaliblePercentAmount.Text = 100
            If Val(txtVat.Text.Trim) > 100 Then txtVat.Text = 100
            If Val(txtServiceTax.Text.Trim) > 100 Then txtServiceTax.Text = 100
            If Val(txtServiceCharges.Text.Trim) > 100 Then txtServiceCharges.Text = 100


            ' Check Duplicate Package Title
            If DB.CheckUnique("ST_Packages", "PackageAutoID", _Packages.PackageAutoID, "PackageTitle", txtPackageTitle.Text.Trim, Nothing) = True Then
                Dim MsgBoxDuplicateName As New MessageBox2("Package Title '" & txtPackageTitle.Text.Trim & "' Already Exist.", "Package Title", MessageBox2.MessageIcons.ShowError, True, 5, Nothing, False)
                MsgBoxDuplicateName.ShowDialog()
                txtPackageTitle.Focus()
                Exit Sub
            End If

            _Packages.PackageTitle = txtPackageTitle.Text.Trim
            _Packages.UnitPrice = Val(txtUnitPrice.Text.Trim)
            _Packages.Validity = Val(txtValidityDays.Text.Trim)
            ' This holds the ValueColumn value of the selected duration unit, because the combo
            ' was bound that way in FormLoad.
            _Packages.DurationUnitID = cmbValidityUnit.SelectedValue
            _Packages.VATPercentage = Val(txtVat.Text.Trim)
            _Packages.ServiceTaxPrecentage = Val(txtServiceTax.Text.Trim)
            _Packages.ServiceChargesPercentage = Val(txtServiceCharges.Text.Trim)
            _Packages.VATApplicableAmountPercentage = Val(txtVATApplicaliblePercentAmount.Text.Trim)
            _Packages.STApplicableAmountPercentage = Val(txtSTApplicaliblePercentAmount.Text.Trim)
            _Packages.SCApplicableAmountPercentage = Val(txtSCApplicaliblePercentAmount.Text.Trim)
            _Packages.PointsEarned = Val(txtPoints.Text.Trim)
            _Packages.IsAvailable = chkAvailable.Checked
            ' After the update the list is reloaded, so both search paths can find the new or
            ' renamed title.
            _Packages.Update()
            DisplayStatusMessage("Updated Successfully.", lblStatus, Color.Green, True)
            LoadPackages()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

#End Region

#Region "Set Package Data To Controls"
    ''' ****************************************************************************************************
    ''' Procedure:      SetDataToControls 
    ''' Purpose:        Sets Selected Package data into Controls
    ''' Maintenance
    ''' Date:           
    ''' ****************************************************************************************************
    Private Sub SetDataToControls(ByVal PackageAutoID As String)
        Try
            ' Builds the package object from the given id, and it becomes the target of later
            ' saves, removals and notes.
            _Packages = New Packages(PackageAutoID)
            txtPackageTitle.Text = _Packages.PackageTitle
            ' Each assignment to a price or percentage box raises TextChanged, so the total is
            ' recalculated while only some fields are filled in.
            txtUnitPrice.Text = _Packages.UnitPrice
            txtValidityDays.Text = _Packages.Validity
            txtVat.Text = _Packages.VATPercentage
            txtServiceTax.Text = _Packages.ServiceTaxPrecentage
            txtServiceCharges.Text = _Packages.ServiceChargesPercentage
            chkAvailable.Checked = _Packages.IsAvailable
            cmbValidityUnit.SelectedValue = _Packages.DurationUnitID
            txtVATApplicaliblePercentAmount.Text = _Packages.VATApplicableAmountPercentage
            txtSTApplicaliblePercentAmount.Text = _Packages.STApplicableAmountPercentage
            txtSCApplicaliblePercentAmount.Text = _Packages.SCApplicableAmountPercentage
            txtPoints.Text = _Packages.PointsEarned
            ' Runs once more after every field is loaded, so the total shown reflects the complete
            ' package.
            CaluculateNetAmount(Nothing, Nothing)
            txtPackageTitle.Focus()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

#End Region

#Region "Lost Focus"
    ''' ****************************************************************************************************
    ''' Procedure:     LostFocusForTextBox 
    ''' Purpose:        Textbox Lost Focus
    ''' 
    ''' Maintenance
    ''' Date:           10/04/2011
    ''' Maintenance
    ''' 
    ''' ****************************************************************************************************
    Private Sub LostFocusForTextBox(ByVal sender As Object, ByVal e As EventArgs) Handles txtPackageTitle.LostFocus, txtUnitPrice.LostFocus, txtValidityDays.LostFocus,
        txtVat.LostFocus, txtServiceTax.LostFocus, txtServiceCharges.LostFocus, txtVATApplicaliblePercentAmount.LostFocus, txtSTApplicaliblePercentAmount.LostFocus, txtSCApplicaliblePercentAmount.LostFocus, txtPoints.LostFocus
        ' Resets the skin colour of the control that has just lost focus. It pairs with
        ' GotFocusForTextBox below.
        DLLObjects.Skin.SetHoverColor(sender, Skin20.FocusType.LostFocus)
    End Sub
#End Region

#Region "Enter Textbox"
    ''' ****************************************************************************************************
    ''' Procedure:      GotFocusForTextBox
    ''' Purpose:        Texboxes Got Focus
    ''' 
    ''' Maintenance
    ''' Date:           04/05/2011
    ''' Maintenance
    ''' 
    ''' ****************************************************************************************************
    Private Sub GotFocusForTextBox(ByVal sender As Object, ByVal e As EventArgs) Handles txtPackageTitle.GotFocus, txtUnitPrice.GotFocus, txtValidityDays.GotFocus, txtVat.GotFocus, txtServiceTax.GotFocus, txtServiceCharges.GotFocus,
        txtVATApplicaliblePercentAmount.GotFocus, txtSTApplicaliblePercentAmount.GotFocus, txtSCApplicaliblePercentAmount.GotFocus, txtPoints.GotFocus
        ' Highlights the control that has just gained focus, using the skin's hover colour.
        DLLObjects.Skin.SetHoverColor(sender, Skin20.FocusType.GotFocus)
    End Sub
#End Region

#Region "Caluculate Package Amount"
    ''' ****************************************************************************************************
    ''' Procedure:      CaluculateNetAmount 
    ''' Purpose:        Calculates Net Package Amount 
    ''' 
    ''' Maintenance
    ''' Date:           1/10/2013				
    ''' ****************************************************************************************************
    Private Sub CaluculateNetAmount(ByVal sender As Object, ByVal e As EventArgs) Handles txtVat.TextChanged, txtUnitPrice.TextChanged, txtServiceTax.TextChanged, txtServiceCharges.TextChanged, _
    txtVATApplicaliblePercentAmount.TextChanged, txtSTApplicaliblePercentAmount.TextChanged, txtSCApplicaliblePercentAmount.TextChanged
        ' Each tax is charged on a share of the unit price, not on the price plus other taxes.
        ' Example: price 1000 with VAT applicable 100 and VAT 5 gives 1000 * 0.01 * 100 = 1000,
        ' then 1000 * 0.01 * 5 = 50. ST applicable 50 with service tax 10 gives 500, then 50.
        ' Service charge 0 adds nothing. The total is 1000 + 50 + 50 = 1,100.00.
        Try
            Dim VATApplicableAmount As Double = 0
            Dim STApplicableAmount As Double = 0
            Dim SCApplicableAmount As Double = 0
            Dim VATAmount As Double = 0
            Dim ServiceTaxAmount As Double = 0
            Dim ServiceChargesAmount As Double = 0
            ' An applicable percentage of zero or less leaves that base at 0, so the matching tax
            ' adds nothing whatever its rate.
            If Val(txtVATApplicaliblePercentAmount.Text.Trim) > 0 Then VATApplicableAmount = Val(txtUnitPrice.Text.Trim) * 0.01 * Val(txtVATApplicaliblePercentAmount.Text.Trim)
            If Val(txtSTApplicaliblePercentAmount.Text.Trim) > 0 Then STApplicableAmount = Val(txtUnitPrice.Text.Trim) * 0.01 * Val(txtSTApplicaliblePercentAmount.Text.Trim)
            If Val(txtSCApplicaliblePercentAmount.Text.Trim) > 0 Then SCApplicableAmount = Val(txtUnitPrice.Text.Trim) * 0.01 * Val(txtSCApplicaliblePercentAmount.Text.Trim)
            If Val(txtVat.Text.Trim) > 0 Then VATAmount = VATApplicableAmount * 0.01 * Val(txtVat.Text.Trim)
            If Val(txtServiceTax.Text.Trim) > 0 Then ServiceTaxAmount = STApplicableAmount * 0.01 * Val(txtServiceTax.Text.Trim)
            If Val(txtServiceCharges.Text.Trim) > 0 Then ServiceChargesAmount = SCApplicableAmount * 0.01 * Val(txtServiceCharges.Text.Trim)
            ' The total is the unit price plus the three tax amounts, formatted as an amount with
            ' two decimals. Validity and points are not among the handled events because they do
            ' not affect the price.
            lblPackageAmount.Text = FormatText((Val(txtUnitPrice.Text.Trim) + VATAmount + ServiceTaxAmount + ServiceChargesAmount), FormatType.NUMBER_AMOUNT, 2)
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

#End Region

#Region "Remove Package"
    ''' ****************************************************************************************************
    ''' Procedure:      RemovePackage 
    ''' Purpose:        Removes Package 
    ''' 
    ''' Maintenance
    ''' Date:           28/09/2013				
    ''' ****************************************************************************************************
    Private Sub RemovePackage(ByVal sender As Object, ByVal e As EventArgs) Handles lblRemove.Click
        Try
            lblStatus.Text = Nothing
            ' Without an id there is nothing to look up or delete, so the method returns quietly.
            If _Packages.PackageAutoID Is Nothing Then Exit Sub


            ' Single quotes in the id are doubled before it goes into the filter text. Any
            ' ST_Membership row that references the package blocks its removal.
            If DB.GetRowCount("ST_Membership", "PackageAutoID='" & _Packages.PackageAutoID.Replace("'", "''") & "'") > 0 Then
                Dim MsgBoxDuplicateName As New MessageBox2("Cannot Remove '" & txtPackageTitle.Text.Trim & "' " & vbNewLine & " Package is in use.", "Remove Package", MessageBox2.MessageIcons.Warning, False, 5, Nothing, False)
                MsgBoxDuplicateName.ShowDialog()
                Exit Sub
            End If

            Dim MsgBoxRemove As New MessageBox2("You are about to Remove '" & txtPackageTitle.Text.Trim & "' " & vbNewLine & " Continue?", "Remove Package", MessageBox2.MessageIcons.Question, False, 5, Nothing, False)
            MsgBoxRemove.ShowDialog()
            ' The package is deleted only when the confirmation dialog returns SELECT_CLOSE. Any
            ' other result leaves everything unchanged.
            If MsgBoxRemove.GetResults = DLLObjects.MyReturnType.SELECT_CLOSE Then
                _Packages.Delete(_Packages.PackageAutoID)
                MsgBoxRemove = New MessageBox2("' " & txtPackageTitle.Text.Trim & "' Removed Successfully.", "Remove Package", MessageBox2.MessageIcons.Warning, False, 5, Nothing, False)
                MsgBoxRemove.ShowDialog()
                ' The list is reloaded before the form is reset, so the removed package no longer
                ' appears in search results.
                LoadPackages()
                AddNew(Nothing, Nothing)
            End If
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
#End Region

#Region "Load Packages"
    ''' ****************************************************************************************************
    ''' Procedure:      LoadPackages 
    ''' Purpose:        Loads Packages 
    ''' 
    ''' Maintenance
    ''' Date:           10/04/2011				
    ''' ****************************************************************************************************
    Private Sub LoadPackages()
        Try
            ' Only rows with IsDeleted=0 are cached. If the query fails, ShowError runs and the
            ' previous table stays in place.
            _PackageDatatable = DB.ExecuteQuery("SELECT * FROM ST_Packages WHERE IsDeleted=0 ")
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

#End Region

#Region "Search Package"
    ''' ****************************************************************************************************
    ''' Procedure:      SearchPackages 
    ''' Purpose:        Selects Package 
    ''' 
    ''' Maintenance
    ''' Date:           28/09/2013				
    ''' ****************************************************************************************************
    Private Sub SearchPackages(ByVal sender As Object, ByVal e As EventArgs) Handles lblSearchPackage.Click
        Try
            lblStatus.Text = Nothing
            ' Load Packages
            Dim MyShowChoice As New ShowChoice("Select Package", ShowChoice.FORM_MODE.SELECT_MODE, _PackageDatatable, "PackageAutoID", "PackageTitle", True, True, Nothing, False)
            MyShowChoice.ShowDialog()
            If MyShowChoice.GetResults.ReturnType = DLLObjects.MyReturnType.SELECT_CLOSE Then
                Dim PackageAutoID As String = MyShowChoice.GetResults.ReturnValue
                ' Loading the chosen package replaces _Packages, so unsaved edits to the previous
                ' package are dropped.
                SetDataToControls(PackageAutoID)
            End If
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
#End Region

#Region "Add Note"
    ''' ****************************************************************************************************
    ''' Name:       AddNote
    ''' Purpose:    Add Note
    ''' ****************************************************************************************************
    Private Sub AddNote(ByVal sender As Object, ByVal e As EventArgs) Handles lblNoteID.Click
        Try
            ' The note dialog is given the current package's id. On a blank form this is the id of
            ' the package object that AddNew built.
            Dim msg As New NoteID(_Packages.PackageAutoID, "Note", Nothing)
            msg.ShowDialog()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

#End Region

#Region "Close Form"

    ''' ****************************************************************************************************
    ''' Procedure:      CloseForm 
    ''' Purpose:        Close Form 
    ''' 
    ''' Maintenance
    ''' Date:           30/08/2013				
    ''' ****************************************************************************************************
    Private Sub CloseForm(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblExit.Click
        ' The Exit label closes the form without saving, just like Escape in KeyOperations.
        Me.Close()
    End Sub
#End Region
End Class
