' Maintains the package memberships of one member, which is either picked from a caller-supplied
' reference table or fixed by the caller. A package is chosen by search text or a chooser dialog.
' The package's price and tax settings then fill the amount labels, and its validity fills the
' start and expiry dates. Saving builds a Membership.MembershipDetails from those labels, stores
' it through Membership and posts a matching debit voucher through AccountsLib, linked by the
' membership's ID. The package and associate tables load on form load and are read by every later
' lookup, while _Package must be set before any calculation or expiry step runs.
Imports System.Data.OleDb
Public Class ManageMembership

    ''' <summary>
    ''' Source of selectable members, read through the three column-name fields below; it stays
    ''' Nothing when the form is built with the fixed-member constructor, and ExploreReports and
    ''' ShowReciept test for that.
    ''' </summary>
    Private _ReferenceDatatable As DataTable
    ''' <summary>
    ''' Filled by LoadPackages on load and again after each package dialog; LoadForms and
    ''' PackageKeyOperation search it by PackageTitle and read PackageAutoID.
    ''' </summary>
    Private _PackageDatatable As DataTable
    ''' <summary>
    ''' Filled by LoadAssociates with only the ContactManagerAutoID and ContactTitle columns, which
    ''' are the two columns the associate lookups read.
    ''' </summary>
    Private _ContactsDatatable As DataTable
    Private _ReferenceAutoIDColumn As String = Nothing
    Private _ReferenceDisplayColumn As String = Nothing
    Private _ReferenceValueColumn As String = Nothing
    Private _AccountsLib As AccountsLib
    ''' <summary>
    ''' Captured once when the form is created and reused as the voucher date and the year lookup
    ''' date for every save and removal made while the form stays open.
    ''' </summary>
    Private _TodaysDate As DateTime = DB.GetDateTime(0)
    ''' <summary>
    ''' The package currently on screen; CalculateMembershipTotal, GetExpiryDate and UpdateData all
    ''' read it, so SetDataToControls or PackageKeyOperation must assign it first.
    ''' </summary>
    Private _Package As Packages
    Private _Membership As Membership
    Private _MembershipDetails As Membership.MembershipDetails
    Private _DurationUnit As Packages.DurationUnits
    ''' <summary>
    ''' Keeps this default when the second constructor is used, because only the first constructor
    ''' assigns it; LoadAssociates filters contacts by it.
    ''' </summary>
    Private _ContactSubType As clsContactManager.ContactSubType = clsContactManager.ContactSubType.STAFF
    Private MyStartDate As DateTime

#Region "Constructors"
    ''' <summary>
    ''' Member-search mode: the caller supplies a table of members plus the names of its ID, display
    ''' and value columns, and may preselect one member by ReferenceAutoID.
    ''' </summary>
    Public Sub New(ByVal RefernceDatatable As DataTable, ByVal ReferenceAutoIDColumn As String, ByVal ReferenceDisplayColumn As String, ByVal ReferenceValueColumn As String, ByVal ContactSubType As clsContactManager.ContactSubType, Optional ByVal ReferenceAutoID As String = Nothing, Optional ByVal FormTitle As String = Nothing)
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ApplySkin()

        If FormTitle <> Nothing Then
            Me.Text = FormTitle
            lblTitle.Text = FormTitle
        End If

        Me._ReferenceDatatable = RefernceDatatable
        Me._ReferenceAutoIDColumn = ReferenceAutoIDColumn
        Me._ReferenceDisplayColumn = ReferenceDisplayColumn
        Me._ReferenceValueColumn = ReferenceValueColumn

        Me._ContactSubType = ContactSubType

        _Membership = New Membership(ReferenceAutoID)
        ' The caption is filled only when the preselected ID matches exactly one row; zero or
        ' several matches leave the designer caption in place.
        If _Membership.ReferenceAutoID <> Nothing Then
            Dim rowReference As DataRow() = _ReferenceDatatable.Select("" & _ReferenceAutoIDColumn & "='" & _Membership.ReferenceAutoID & "'")
            If rowReference.Length = 1 Then
                lblMemberSearch.Text = rowReference(0)(_ReferenceDisplayColumn).ToString
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fixed-member mode: the member cannot be changed, so the search box is disabled, and
    ''' ShowMembers and MemberKeyOperation both exit early on that flag.
    ''' </summary>
    Public Sub New(ByVal ReferenceAutoID As String, ByVal ReferenceTitle As String)
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ApplySkin()

        _Membership = New Membership(ReferenceAutoID)
        lblMemberSearch.Text = ReferenceTitle.ToString
        txtSearchMember.Enabled = False
        lblMemberSearch.Cursor = Cursors.Default
    End Sub
#End Region

    Private Sub ApplySkin()
        ' Any skinning failure is reported through ShowError rather than thrown, so it cannot stop
        ' the constructor that calls this.
        Try
            Skin.SkinForm(Me)
            Skin.SkinTitle(lblTitle, Nothing)
            Skin.SkinLogo(Me.picLogo)
            Skin.SkinPanel(pnlSearch, Nothing)
            Skin.SkinPanel(pnlMembership, Nothing)
            Skin.SkinGrid(dgvMembership, Nothing)
            Skin.SkinCellHeader(lblVATAmountCaption, Nothing)
            Skin.SkinCellHeader(lblStartDateCaption, Nothing)
            Skin.SkinCellHeader(lblExpiryDateCaption, Nothing)
            Skin.SkinCellHeader(lblPackageTitleCaption, Nothing)
            Skin.SkinCellHeader(lblPointsCaption, Nothing)
            Skin.SkinCellHeader(lblPackageAmountCaption, Nothing)
            Skin.SkinCellHeader(lblVATAmountCaption, Nothing)
            Skin.SkinCellHeader(lblSTAmountCaption, Nothing)
            Skin.SkinCellHeader(lblSCAmountCaption, Nothing)
            Skin.SkinCellHeader(lblMembershipAmountCaption, Nothing)

            Me.txtSearchMember.BackColor = Skin.MySkin.TextNarrationColor
            Me.txtPackage.BackColor = Skin.MySkin.TextNarrationColor
            Me.txtSearchAssociate.BackColor = Skin.MySkin.TextNarrationColor
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub FormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Both lookup tables must be loaded before any key or click handler searches them;
        ' SetDataToGrid exits on its own when no member is selected yet.
        Try
            LoadPackages()
            LoadAssociates()
            SetDataToGrid()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub KeyOperations(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Escape, Keys.Q And e.Modifiers = Keys.Control
                    Me.Close()
                Case Keys.N And e.Modifiers = Keys.Control
                    AddNew()
                Case Keys.S And e.Modifiers = Keys.Control
                    UpdateData(Nothing, Nothing)
                Case Keys.R And e.Modifiers = Keys.Control
                    ExploreReports(Nothing, Nothing)
                Case Keys.Delete And e.Modifiers = Keys.Control
                    RemoveMembership(Nothing, Nothing)
                Case Keys.NumPad1 And e.Modifiers = Keys.Control, Keys.D1 And e.Modifiers = Keys.Control
                    ShowDate(lblStartDate, Nothing)
                Case Keys.F6 And e.Modifiers = Keys.Control
                    ShowPackge(lblShowDetails, Nothing)
                Case Keys.I And e.Modifiers = Keys.Control
                    ShowReciept(Nothing, Nothing)
                Case Keys.F10 And e.Modifiers = Keys.Control
                    ShowAccounts(Nothing, Nothing)
                Case Keys.F And e.Modifiers = Keys.Control
                    ShowMembers(Nothing, Nothing)
                Case Keys.E And e.Modifiers = Keys.Control
                    ChangeUnitPrice(Nothing, Nothing)

                ' The plain function keys move focus or open choosers: F6 opens the package
                ' chooser, F7 the associate chooser and F8 the package manager.
                Case Keys.F3
                    txtSearchMember.Focus()
                Case Keys.F2
                    txtPackage.Focus()
                Case Keys.F4, Keys.Up, Keys.Down
                    dgvMembership.Focus()
                Case Keys.F6
                    LoadForms(lblPackageSearch, Nothing)
                Case Keys.F7
                    LoadForms(lblAssociatesName, Nothing)
                Case Keys.F8
                    ShowPackge(lblPackages, Nothing)
                ' Enter is routed by whichever search box has focus, and each route either takes a
                ' single match directly or falls back to a chooser dialog.
                Case Keys.Enter
                    If txtSearchMember.Focused Then
                        MemberKeyOperation()
                    ElseIf txtPackage.Focused Then
                        PackageKeyOperation()
                    ElseIf txtSearchAssociate.Focused Then
                        AssociateKeyOperations()
                    End If
            End Select
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Clears the package, associate, expiry and amount fields for the next entry but keeps the
    ''' selected member, the grid and lblStartDate. Clearing the package Tag makes UpdateData send
    ''' the user back to package selection.
    ''' </summary>
    Private Sub AddNew()
        Try
            Me._MembershipDetails = Nothing
            lblPackageSearch.Tag = Nothing
            lblPackageSearch.Text = "Select Package [F6]"
            lblAssociatesName.Tag = Nothing
            lblAssociatesName.Text = "Select Associates Name [F7]"
            lblExpiryDate.Text = "--"
            lblUnitPrice.Text = "0.00"
            lblVATAmount.Text = "0.00"
            lblSTAmount.Text = "0.00"
            lblSCAmount.Text = "0.00"
            lblMembershipAmount.Text = "0.00"
            txtSearchAssociate.Text = Nothing
            MyStartDate = DB.GetDateTime(0)
            txtSearchMember.Focus()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Saves a membership after three guards, each of which opens the matching picker and stops: a
    ''' member must be selected, a package must be selected, and the expiry must not fall before the
    ''' start date.
    ''' </summary>
    Private Sub UpdateData(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        Try
            If _Membership.ReferenceAutoID = Nothing Then
                ShowMembers(Nothing, Nothing)
                Exit Sub
            End If

            If lblPackageSearch.Tag = Nothing Then
                LoadForms(lblPackageSearch, Nothing)
                Exit Sub
            End If

            ' DateDiff counts whole days from start to expiry, so a negative result means the
            ' expiry date lies before the start date.
            If DateDiff(DateInterval.Day, CDate(lblStartDate.Text), CDate(lblExpiryDate.Text)) < 0 Then
                DisplayStatusMessage("Membership Start Date should be after '" & Format(CDate(lblExpiryDate.Text), "dd MMM yyyy"), lblStatus, Color.Red, True)
                ' Reopens the start-date editor, which also recomputes the expiry date from the
                ' new start; the status text is cleared after that editor returns.
                ShowDate(Nothing, Nothing)
                lblStatus.Text = Nothing
                Exit Sub
            End If

            ' The record is built entirely from the displayed labels and tags, so whatever the
            ' labels show at this point is what gets stored. The percentages come from _Package,
            ' and every saved membership starts with OPEN status.
            Me._MembershipDetails.ContactManagerAutoID = lblAssociatesName.Tag
            Me._MembershipDetails.ReferenceAutoID = _Membership.ReferenceAutoID
            Me._MembershipDetails.PackageAutoID = lblPackageSearch.Tag
            Me._MembershipDetails.StartDateTime = CDate(lblStartDate.Text)
            Me._MembershipDetails.ExpiryDateTime = CDate(lblExpiryDate.Text)
            Me._MembershipDetails.UnitPrice = lblUnitPrice.Text
            Me._MembershipDetails.VATAmount = lblVATAmount.Text
            Me._MembershipDetails.ServiceTaxAmount = lblSTAmount.Text
            Me._MembershipDetails.ServiceChargeAmount = lblSCAmount.Text
            Me._MembershipDetails.MembershipAmount = lblMembershipAmount.Text
            Me._MembershipDetails.VATPercentValue = _Package.VATPercentage
            Me._MembershipDetails.ServiceTaxPercentValue = _Package.ServiceTaxPrecentage
            Me._MembershipDetails.ServiceChargePercentValue = _Package.ServiceChargesPercentage
            Me._MembershipDetails.MembershipStatusID = Membership.MemberShipStatus.OPEN
            Me._Membership.AddMembership(_MembershipDetails)
            ' A new AccountsLib is created for the member and the year derived from _TodaysDate
            ' each time a save runs.
            Me._AccountsLib = New AccountsLib(_Membership.ReferenceAutoID, GetYearID(_TodaysDate, 4))
            ' The same MembershipAutoID goes to DeleteUsingControlReferenceID and as the last
            ' argument of AddVoucher, so the accounting entry is tied to the membership by that
            ' ID. RemoveMembership uses the same ID for its deletion. The delete runs only when
            ' the ID has a value after AddMembership.
            If _MembershipDetails.MembershipAutoID <> Nothing Then
                Me._AccountsLib.DeleteUsingControlReferenceID(_MembershipDetails.MembershipAutoID)
            End If
            Me._AccountsLib.AddVoucher(_Membership.ReferenceAutoID, AccountsLib.VoucherType.DEBIT_VOUCHER, _TodaysDate, _MembershipDetails.MembershipAmount, lblPackageSearch.Text, 0, AccountsLib.VoucherTag.FULL, AccountsLib.PayMode.CASH, True, _MembershipDetails.MembershipAutoID)

            ' The next start date is recomputed after the save for the same package. AddNew,
            ' called next, does not touch lblStartDate, so this value survives the reset.
            Dim NextPackageDate As DateTime = GetPackageNextDate(lblPackageSearch.Tag, _Membership.ReferenceAutoID)
            lblStartDate.Text = Format(NextPackageDate.AddDays(1), "dd MMM yyyy")
            MyStartDate = NextPackageDate
            AddNew()
            SetDataToGrid()
            Dim NewMessageBox As New MessageBox2("Updated Successfully.", "Membership", MessageBox2.MessageIcons.Warning, False, 5, Nothing, False)
            NewMessageBox.ShowDialog()
            txtPackage.Focus()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Rebinds the grid to the member's memberships and colours each row by its status: red for
    ''' EXPIRED, green for IN_USE and blue for any other value. The colouring loop must run after
    ''' the DataSource assignment because it walks the rows just created.
    ''' </summary>
    Private Sub SetDataToGrid()
        Try
            If _Membership.ReferenceAutoID = Nothing Then
                Exit Sub
            End If

            dgvMembership.DataSource = _Membership.GetMemberships(Membership.MemberShipStatus.OPEN)
            For Each row As DataGridViewRow In dgvMembership.Rows
                If row.Cells("colMembershipStatusID").Value = Membership.MemberShipStatus.EXPIRED Then
                    row.DefaultCellStyle.ForeColor = Color.Red
                ElseIf row.Cells("colMembershipStatusID").Value = Membership.MemberShipStatus.IN_USE Then
                    row.DefaultCellStyle.ForeColor = Color.Green
                Else
                    row.DefaultCellStyle.ForeColor = Color.Blue
                End If
            Next
            ' RowCount is read after binding, so the label shows the number of rows loaded for the
            ' current member.
            lblResultFound.Text = dgvMembership.RowCount.ToString()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the package and shows its title, ID and raw unit price. The totals are then calculated
    ''' from that price, so callers get the amount labels filled in one call.
    ''' </summary>
    Private Sub SetDataToControls(ByVal PackageAutoID As String)
        Try
            Me._Package = New Packages(PackageAutoID)
            lblPackageSearch.Text = _Package.PackageTitle
            lblPackageSearch.Tag = _Package.PackageAutoID
            lblUnitPrice.Text = _Package.UnitPrice
            CalculateMembershipTotal()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Each charge is worked out on its own share of the unit price. The share is the
    ''' applicable-amount percentage, rounded with UPPER at 2 places, and the tax percentage is then
    ''' applied to it. For example, with a UnitPrice of 1000, a VAT applicable share of 50 and a
    ''' VATPercentage of 10, AmountVAT is 500 and VAT is 500*0.01*10 = 50. The three charges are
    ''' added to the unit price for the total.
    ''' </summary>
    Private Sub CalculateMembershipTotal()
        Try
            ' Val reads digits only up to the first character it cannot parse, so this relies on
            ' the label holding a plain number, as set by SetDataToControls or ChangeUnitPrice.
            Dim UnitPrice As Double = Val(lblUnitPrice.Text)
            Dim Amount As Double
            Dim ServiceCharge As Double
            Dim ServiceTax As Double
            Dim VAT As Double
            Dim AmountVAT As Double = UnitPrice * 0.01 * _Package.VATApplicableAmountPercentage
            Dim AmountST As Double = UnitPrice * 0.01 * _Package.STApplicableAmountPercentage
            Dim AmountSC As Double = UnitPrice * 0.01 * _Package.SCApplicableAmountPercentage

            VAT = Round(AmountVAT, RoundType.UPPER, 2) * 0.01 * _Package.VATPercentage
            ServiceTax = Round(AmountST, RoundType.UPPER, 2) * 0.01 * _Package.ServiceTaxPrecentage
            ServiceCharge = Round(AmountSC, RoundType.UPPER, 2) * 0.01 * _Package.ServiceChargesPercentage

            lblVATAmount.Text = FormatText(VAT, FormatType.NUMBER_AMOUNT, 2)
            lblSTAmount.Text = FormatText(ServiceTax, FormatType.NUMBER_AMOUNT, 2)
            lblSCAmount.Text = FormatText(ServiceCharge, FormatType.NUMBER_AMOUNT, 2)

            ' The charges are shown at 2 decimals, but the unit price is rewritten at 0 decimals,
            ' and the total is rounded with LOWER at 0 places before display.
            Amount = UnitPrice + VAT + ServiceTax + ServiceCharge
            lblUnitPrice.Text = FormatText(UnitPrice, FormatType.NUMBER_AMOUNT, 0)
            lblMembershipAmount.Text = FormatText(Round(Amount, RoundType.LOWER, 0), FormatType.NUMBER_AMOUNT, 0)
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the member search over the reference table. A confirmed pick replaces _Membership with
    ''' a new Membership for the chosen ID and reloads the grid. It exits at once in fixed-member
    ''' mode.
    ''' </summary>
    Private Sub ShowMembers(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMemberSearch.Click
        Try
            lblStatus.Text = Nothing
            If txtSearchMember.Enabled = False Then Exit Sub

            Dim DisplayText As String = "Select Member"
            Dim ItemNumber As String = "Number"
            Dim ItemTitle As String = "Name"
            Dim NewShowSearch As New ShowSearch(DisplayText, _ReferenceDatatable, ItemNumber, ItemTitle, Me._ReferenceAutoIDColumn, Me._ReferenceValueColumn, Me._ReferenceDisplayColumn, True, Nothing)
            NewShowSearch.ShowDialog()

            If NewShowSearch.GetResults.ReturnType = MyReturnType.SELECT_CLOSE Then
                Dim AutoID As String = NewShowSearch.GetResults.ReturnColumnID
                _Membership = New Membership(AutoID)
                ' ReturnColumnValue2 is taken as the member's caption; the dialog received the
                ' auto ID, value and display column names in that order.
                lblMemberSearch.Text = NewShowSearch.GetResults.ReturnColumnValue2
                SetDataToGrid()
                txtSearchMember.Text = Nothing
                txtPackage.Focus()
            End If
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Dispatches on the sender label's Name string, so renaming the package or associate labels in
    ''' the designer silently disables their branch. A click on lblMemberSearch reaches here too,
    ''' but it matches no case.
    ''' </summary>
    Private Sub LoadForms(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblPackageSearch.Click, lblAssociatesName.Click, lblMemberSearch.Click
        Try
            lblStatus.Text = Nothing
            Dim lbl As Label = sender
            Select Case lbl.Name
                Case "lblPackageSearch"
                    ' With no available packages the package manager opens instead of an empty
                    ' chooser, so the user can create one.
                    If _PackageDatatable.Rows.Count = 0 Then
                        ShowPackge(lblPackages, Nothing)
                        Exit Sub
                    End If

                    If _PackageDatatable.Rows.Count = 0 Then Exit Sub

                    Dim NewShowChoice As New ShowChoice("Select Package", ShowChoice.FORM_MODE.SELECT_MODE, _PackageDatatable, "PackageAutoID", "PackageTitle", True, True, Nothing, False)
                    NewShowChoice.ShowDialog()
                    If NewShowChoice.GetResults.ReturnType = MyReturnType.SELECT_CLOSE Then
                        lblPackageSearch.Text = NewShowChoice.GetResults.ReturnTitle
                        lblPackageSearch.Tag = NewShowChoice.GetResults.ReturnValue
                        ' The order matters: SetDataToControls sets _Package and the amounts, the
                        ' start date is then taken from the member's latest expiry for this
                        ' package, and GetExpiryDate reads both _Package and that start date.
                        SetDataToControls(lblPackageSearch.Tag)
                        Dim NextPackageDate As DateTime = GetPackageNextDate(lblPackageSearch.Tag, _Membership.ReferenceAutoID)
                        lblStartDate.Text = Format(NextPackageDate, "dd MMM yyyy")
                        MyStartDate = NextPackageDate
                        GetExpiryDate()
                        txtSearchAssociate.Focus()
                    End If
                Case "lblAssociatesName"
                    Dim NewShowChoice As New ShowChoice("Select Associate", ShowChoice.FORM_MODE.SELECT_MODE, _ContactsDatatable, "ContactManagerAutoID", "ContactTitle", True, True, Nothing, False)
                    NewShowChoice.ShowDialog()
                    If NewShowChoice.GetResults.ReturnType = MyReturnType.SELECT_CLOSE Then
                        lblAssociatesName.Tag = NewShowChoice.GetResults.ReturnValue
                        lblAssociatesName.Text = NewShowChoice.GetResults.ReturnTitle
                    End If
                    ' Focus moves to the update button whether or not an associate was picked.
                    cmdUpdate.Focus()
            End Select
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Adds the package's Validity in its duration unit to the displayed start date and subtracts
    ''' one day, so the last day of the period is inclusive. For example, a one-month package
    ''' starting on the 1st expires on the last day of that month.
    ''' </summary>
    Private Sub GetExpiryDate()
        Try
            Dim Duration As Integer = _Package.Validity
            Dim ExpiryDate As DateTime
            _DurationUnit = _Package.DurationUnitID
            Select Case _DurationUnit
                Case Packages.DurationUnits.DAY
                    ExpiryDate = CDate(lblStartDate.Text).AddDays(Duration)
                Case Packages.DurationUnits.MONTH
                    ExpiryDate = CDate(lblStartDate.Text).AddMonths(Duration)
                Case Packages.DurationUnits.YEAR
                    ExpiryDate = CDate(lblStartDate.Text).AddYears(Duration)
            End Select
            lblExpiryDate.Text = FormatText(ExpiryDate.AddDays(-1), FormatType.DATE_STRING, 0)
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the day after the latest non-deleted expiry for this package and member, so a
    ''' renewal continues without a gap. When there is no member or no prior membership, it returns
    ''' the DB.GetDateTime(0) value as it stands, without the extra day.
    ''' </summary>
    Private Function GetPackageNextDate(ByVal PackageAutoID As String, ByVal ReferenceAutoID As String) As DateTime
        Dim NextDate As DateTime = DB.GetDateTime(0)
        Try
            If ReferenceAutoID = Nothing Then
                Return NextDate
            End If

            Dim Reader As OleDbDataReader
            ' Single quotes in both IDs are doubled so they stay inside their SQL string literals.
            Dim Query As String = "SELECT MAX(ExpiryDateTime) AS StartDate FROM ST_Membership WHERE PackageAutoID='" & Replace(PackageAutoID, "'", "''") & "' AND ReferenceAutoID='" & Replace(ReferenceAutoID, "'", "''") & "' AND IsDeleted=0"
            Reader = DB.LoadDataReader(Query)
            If Reader.Read Then
                ' MAX over no matching rows yields one row holding NULL, which is handled here as
                ' the case of no earlier membership.
                If Reader("StartDate") Is DBNull.Value Then
                    Reader.Close()
                    Return NextDate
                Else
                    NextDate = CDate(Reader("StartDate"))
                End If
            End If
            Reader.Close()
        Catch ex As Exception
            ShowError(Err)
        End Try

        ' If the query fails, the Catch reports it and execution continues to this line, so the
        ' result is the initial date plus one day.
        Return NextDate.AddDays(1)
    End Function

    ''' <summary>
    ''' Removes the membership in the current grid row, but only after confirmation and only when
    ''' its status is neither EXPIRED nor IN_USE. Its accounting entries are then deleted by the
    ''' same MembershipAutoID and the grid is reloaded.
    ''' </summary>
    Private Sub RemoveMembership(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblRemoveMembership.Click, tsmRemove.Click
        Try
            lblStatus.Text = Nothing
            If dgvMembership.Rows.Count = 0 Then Exit Sub
            ' All three values come from the current row, so the row the user has highlighted is
            ' the one checked and removed.
            Dim PackageTitle As String = dgvMembership("colPackageTitle", dgvMembership.CurrentRow.Index).Value.ToString()
            Dim MembershipAutoID As String = dgvMembership("colMembershipAutoID", dgvMembership.CurrentRow.Index).Value.ToString()
            Dim MembershipStatusID As Membership.MemberShipStatus = CType(dgvMembership("colMembershipStatusID", dgvMembership.CurrentRow.Index).Value, Membership.MemberShipStatus)
            If MembershipStatusID = Membership.MemberShipStatus.EXPIRED Or MembershipStatusID = Membership.MemberShipStatus.IN_USE Then
                Dim NewMessageBox As New MessageBox2("Cannot Remove '" & PackageTitle & "' " & vbNewLine & "Membership is either in use or expired.", "Remove Membership", MessageBox2.MessageIcons.Warning, False, 5, Nothing, False)
                NewMessageBox.ShowDialog()
            Else
                Dim NewMessageBox As New MessageBox2("You are about to Remove '" & PackageTitle & "' " & vbNewLine & "Continue?", "Remove Membership", MessageBox2.MessageIcons.Question, False, 5, Nothing, False)
                NewMessageBox.ShowDialog()
                If NewMessageBox.GetResults = MyReturnType.SELECT_CLOSE Then
                    _Membership.RemoveMembership(MembershipAutoID)
                    _AccountsLib = New AccountsLib(_Membership.ReferenceAutoID, GetYearID(_TodaysDate, 4))
                    _AccountsLib.DeleteUsingControlReferenceID(MembershipAutoID)
                    SetDataToGrid()
                    NewMessageBox = New MessageBox2("Removed Successfully.", "Remove Membership", MessageBox2.MessageIcons.Warning, False, 5, Nothing, False)
                    NewMessageBox.ShowDialog()
                End If
            End If
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' A contains-match is run on both the display and value columns. Exactly one hit selects that
    ''' member directly; no hits or several hits open the full member search instead.
    ''' </summary>
    Private Sub MemberKeyOperation()
        Try
            If txtSearchMember.Enabled = False Then Exit Sub
            ' The typed text is passed through EscapeFilterText before being embedded between the
            ' '*' wildcards of the DataTable filter.
            Dim SearchText As String = EscapeFilterText(txtSearchMember.Text.Trim)
            Dim _ResultRows As DataRow() = _ReferenceDatatable.Select("" & _ReferenceDisplayColumn & " LIKE '*" & SearchText & "*' OR " & _ReferenceValueColumn & " LIKE '*" & SearchText & "*'")
            If _ResultRows.Length = 1 Then
                Dim AutoID As String = _ResultRows(0)(_ReferenceAutoIDColumn).ToString
                _Membership = New Membership(AutoID)
                lblMemberSearch.Text = _ResultRows(0)(_ReferenceDisplayColumn).ToString
                SetDataToGrid()
                txtPackage.Focus()
            Else
                ShowMembers(Nothing, Nothing)
            End If
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Exactly one title containing the typed text selects that package and runs the same sequence
    ''' as a chooser pick in LoadForms. Otherwise the package chooser opens.
    ''' </summary>
    Private Sub PackageKeyOperation()
        Try
            Dim _ResultRows As DataRow() = _PackageDatatable.Select("PackageTitle LIKE '*" & EscapeFilterText(txtPackage.Text.Trim) & "*'")
            If _ResultRows.Length = 1 Then
                _Package = New Packages(_ResultRows(0)("PackageAutoID").ToString)
                lblPackageSearch.Text = _Package.PackageTitle
                lblPackageSearch.Tag = _Package.PackageAutoID
                SetDataToControls(_Package.PackageAutoID)
                Dim NextPackageDate As DateTime = GetPackageNextDate(lblPackageSearch.Tag, _Membership.ReferenceAutoID)
                lblStartDate.Text = Format(NextPackageDate, "dd MMM yyyy")
                MyStartDate = NextPackageDate
                GetExpiryDate()
                txtSearchAssociate.Focus()
            Else
                LoadForms(lblPackageSearch, Nothing)
            End If
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' One contains-match on ContactTitle sets the associate directly; anything else opens the
    ''' associate chooser. Focus goes to the update button in both cases.
    ''' </summary>
    Private Sub AssociateKeyOperations()
        Try
            Dim _ResultRows As DataRow() = _ContactsDatatable.Select("ContactTitle LIKE '*" & EscapeFilterText(txtSearchAssociate.Text.Trim) & "*'")
            If _ResultRows.Length = 1 Then
                lblAssociatesName.Tag = _ResultRows(0)("ContactManagerAutoID")
                lblAssociatesName.Text = _ResultRows(0)("ContactTitle")
            Else
                LoadForms(lblAssociatesName, Nothing)
            End If
            cmdUpdate.Focus()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub LoadPackages()
        ' Only non-deleted packages marked available can be offered or searched.
        Dim Query As String = "SELECT * FROM ST_Packages WHERE IsDeleted=0 AND IsAvailable=1"
        _PackageDatatable = DB.ExecuteQuery(Query)
    End Sub

    Private Sub LoadAssociates()
        ' The contact subtype enum is concatenated as its numeric value, so only associates of
        ' that subtype load.
        Dim Query As String = "SELECT ContactManagerAutoID,ContactTitle FROM ST_ContactManager WHERE IsDeleted=0 AND ContactSubTypeID=" & Me._ContactSubType & ""
        _ContactsDatatable = DB.ExecuteQuery(Query)
    End Sub

    ''' <summary>
    ''' Lets the user override the package price once a package is chosen. Commas from the formatted
    ''' label are stripped before the value is offered for editing, and a zero or negative price
    ''' needs confirmation before the totals are recalculated.
    ''' </summary>
    Private Sub ChangeUnitPrice(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblUnitPrice.Click
        Try
            If lblPackageSearch.Tag Is Nothing Then Exit Sub
            Dim NewNumericInputBox As New NumericInputBox("Package Cost", lblUnitPrice.Text.Replace(",", ""), Nothing)
            NewNumericInputBox.ShowDialog()
            If NewNumericInputBox.GetResults.ReturnType = MyReturnType.SELECT_CLOSE Then
                ' Val turns the dialog's result into a number, so non-numeric input becomes 0 and
                ' then reaches the zero-price confirmation.
                lblUnitPrice.Text = Val(NewNumericInputBox.GetResults.ReturnValue)
                If Val(lblUnitPrice.Text.ToString) <= 0 Then
                    Dim NewMessageBox As MessageBox2 = New MessageBox2("Item Unit Price is specified as '0' (Zero)" & vbNewLine & vbNewLine & "are you sure to add item without unit price?", "Item Unit Price", MessageBox2.MessageIcons.Question, True, 5, Nothing, False)
                    NewMessageBox.ShowDialog()
                    If NewMessageBox.GetResults <> MyReturnType.SELECT_CLOSE Then
                        Exit Sub
                    End If
                End If
                CalculateMembershipTotal()
            End If
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' The report form is opened with the same constructor shape as this form, so it keeps either
    ''' member search or the fixed member.
    ''' </summary>
    Private Sub ExploreReports(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblExportToExcel.Click
        Try
            Dim NewMembershipReports As MembershipReports
            If Me._ReferenceDatatable IsNot Nothing Then
                NewMembershipReports = New MembershipReports(Me._ReferenceDatatable, Me._ReferenceAutoIDColumn, Me._ReferenceDisplayColumn, _ReferenceValueColumn, _Membership.ReferenceAutoID)
            Else
                NewMembershipReports = New MembershipReports(_Membership.ReferenceAutoID, lblMemberSearch.Text)
            End If
            NewMembershipReports.ShowDialog()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub ShowAccounts(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblAccounts.Click
        Try
            If _Membership.ReferenceAutoID = Nothing Then Exit Sub
            Dim NewAccounts As New Accounts(_Membership.ReferenceAutoID, lblMemberSearch.Text, AccountsLib.VoucherType.ALL)
            NewAccounts.ShowDialog()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' The date can only be edited after a package is chosen, because GetExpiryDate reads _Package
    ''' to recompute the expiry from the new start.
    ''' </summary>
    Private Sub ShowDate(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStartDate.Click
        Try
            If lblPackageSearch.Tag Is Nothing Then Exit Sub
            ModifyDate(lblStartDate)
            GetExpiryDate()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub ShowReciept(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblReciept.Click
        Try
            ' Receipts need a selected member. The receipts form is built the same way as in
            ' ExploreReports, depending on whether a reference table exists.
            If _Membership.ReferenceAutoID = Nothing Then Exit Sub

            Dim NewManageReciepts As ManageReceipts
            If Me._ReferenceDatatable IsNot Nothing Then
                NewManageReciepts = New ManageReceipts(Me._ReferenceDatatable, Me._ReferenceAutoIDColumn, Me._ReferenceDisplayColumn, _ReferenceValueColumn, _Membership.ReferenceAutoID)
            Else
                NewManageReciepts = New ManageReceipts(_Membership.ReferenceAutoID, lblMemberSearch.Text)
            End If

            NewManageReciepts.ShowDialog()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' The caption and packages labels open the package manager with no package, while the details
    ''' label opens it for the selected package. Packages are reloaded after the dialog closes, so
    ''' additions and edits become searchable at once.
    ''' </summary>
    Private Sub ShowPackge(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblPackages.Click, lblPackageTitleCaption.Click, lblShowDetails.Click
        Try
            Dim lbl As Label = sender
            Dim NewForm As New Form
            Select Case lbl.Name
                Case "lblPackageTitleCaption"
                    NewForm = New ManagePackage(Nothing)
                Case "lblPackages"
                    NewForm = New ManagePackage(Nothing)
                Case "lblShowDetails"
                    ' Details require a selected package; without one the method returns before
                    ' any dialog is shown or packages are reloaded.
                    If lblPackageSearch.Tag = Nothing Then Exit Sub
                    NewForm = New ManagePackage(lblPackageSearch.Tag)
            End Select
            NewForm.ShowDialog()
            LoadPackages()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub FormClose(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblExit.Click
        Me.Close()
    End Sub

End Class
