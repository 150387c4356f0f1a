Public Class ContactsManager

#Region "MEMBER VARIABLES"
    Private _ContactManager As clsContactManager
    ''' <summary>
    ''' This holds the cached rows used by both the search box and the search picker.
    ''' </summary>
    Private _ContactDataTable As DataTable
    ''' <summary>
    ''' This is assigned only in the constructors, so the subtype stays fixed for the life of the
    ''' form.
    ''' </summary>
    Private _ContactSubTypeID As clsContactManager.ContactSubType
#End Region

#Region "CONSTRUCTORS"
    ''' <summary>
    ''' This opens the form on an existing contact found by its ID.
    ''' </summary>
    Public Sub New(ByVal ContactManagerAutoID As String)
        Me.InitializeComponent()
        Me.ApplySkin()
        _ContactManager = New clsContactManager(ContactManagerAutoID)
        ' The subtype comes from the loaded record, so the captions and the search cache follow
        ' that record.
        _ContactSubTypeID = _ContactManager.ContactSubTypeID
        SetCaptions(_ContactSubTypeID)
        SetDataToControls()
    End Sub

    ''' <summary>
    ''' This opens the form on a blank contact of the given subtype.
    ''' </summary>
    Public Sub New(ByVal ContactSubType As clsContactManager.ContactSubType)
        Me.InitializeComponent()
        Me.ApplySkin()
        _ContactSubTypeID = ContactSubType
        SetCaptions(_ContactSubTypeID)
        AddNew(Nothing, Nothing)
    End Sub
#End Region

    ''' <summary>
    ''' This function is used to set captions in the form accoring to the type of form
    ''' </summary>
    ''' <param name="ContactSubTypeID"></param>
    ''' <remarks></remarks>
    Private Sub SetCaptions(ByVal ContactSubTypeID As clsContactManager.ContactSubType)
        Dim strFormText As String = Nothing
        Dim strLabelText As String = Nothing

        ' This reads the field rather than the parameter. Both constructors assign the field
        ' before calling, so the two hold the same value.
        Select Case _ContactSubTypeID
            Case clsContactManager.ContactSubType.CUSTOMER
                strFormText = "Manage Members"
                strLabelText = "&Number"
                PopulateContaints(3)

            Case clsContactManager.ContactSubType.SUPPLIER
                strFormText = "Manage Suppliers"
                strLabelText = "&Vendor Code"
                PopulateContaints(2)

            Case clsContactManager.ContactSubType.STAFF
                strFormText = "Manage Staff Members"
                strLabelText = "&Number"
                PopulateContaints(1)

            Case clsContactManager.ContactSubType.AGENCY
                strFormText = "Manage Agencies"
                strLabelText = "&Vendor Code"
                PopulateContaints(3)

            Case clsContactManager.ContactSubType.TRANSPORT_UNIT
                strFormText = "Manage Transport Unit"
                strLabelText = "&Vendor Code"
                PopulateContaints(2)

            Case Else
                strFormText = "Contacts Manager"
                PopulateContaints(3)
        End Select
        ' Case Else leaves strLabelText as Nothing, so the number caption is cleared for an
        ' unknown subtype.
        lblNumber.Text = strLabelText
        Me.lblTitle.Text = strFormText
        Me.Text = strFormText
    End Sub

    ''' <summary>Populates the contact type and gender combos</summary>
    ''' <remarks></remarks>
    Private Sub PopulateContaints(ByVal ID As Integer)
        Dim dtCompanyTypes As New DataTable
        dtCompanyTypes.Columns.Add("DisplayCol")
        dtCompanyTypes.Columns.Add("ValueCol", Type.GetType("System.Int32"))
        Dim drow As DataRow = dtCompanyTypes.NewRow

        ' 1 lists only INDIVIDUAL, 2 lists only BUSINESS, and any other value lists both types.
        Select Case ID
            Case 1
                drow = dtCompanyTypes.NewRow()
                drow("DisplayCol") = "INDIVIDUAL"
                drow("ValueCol") = clsContactManager.ContactType.INDIVIDUAL
                dtCompanyTypes.Rows.Add(drow)
            Case 2
                drow = dtCompanyTypes.NewRow()
                drow("DisplayCol") = "BUSINESS"
                drow("ValueCol") = clsContactManager.ContactType.CORPORATE
                dtCompanyTypes.Rows.Add(drow)
            Case Else
                drow = dtCompanyTypes.NewRow()
                drow("DisplayCol") = "INDIVIDUAL"
                drow("ValueCol") = clsContactManager.ContactType.INDIVIDUAL
                dtCompanyTypes.Rows.Add(drow)
                drow = dtCompanyTypes.NewRow()
                drow("DisplayCol") = "BUSINESS"
                drow("ValueCol") = clsContactManager.ContactType.CORPORATE
                dtCompanyTypes.Rows.Add(drow)
        End Select

        Me.cmbContactType.DataSource = dtCompanyTypes
        Me.cmbContactType.DisplayMember = "DisplayCol"
        Me.cmbContactType.ValueMember = "ValueCol"

        'populates gender
        DLLObjects.Prompts.PopulateCombo(Me.cmbGender, LLPROMPTTITLES.GENDER, Nothing, False, False)

    End Sub

    ''' <summary>This function is used to set skin to the form.</summary>
    ''' <remarks></remarks>
    Private Sub ApplySkin()
        DLLObjects.Skin.SkinForm(Me)
        DLLObjects.Skin.SkinLogo(Me.picLogo)
        DLLObjects.Skin.SkinTitle(Me.lblTitle, Nothing)

        Me.txtSearch.BackColor = DLLObjects.Skin.NarrationColor

        DLLObjects.Skin.SkinPanel(pnlContactHeader, Nothing)
        DLLObjects.Skin.SkinPanel(pnlContactDetails, Nothing)
        DLLObjects.Skin.SkinPanel(pnl1, Nothing)
        DLLObjects.Skin.SkinPanel(pnl2, Nothing)
    End Sub

    ''' <summary>This event handler is fired when loading the form</summary>
    ''' <remarks></remarks>
    Private Sub FormLoad(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Try
            ' This cache feeds both searches and holds only this subtype's non-deleted rows. It is
            ' refreshed only here and after a save, so search sees rows as of then.
            Dim strCurrencyQuery As String = "SELECT * FROM ST_ContactManager WHERE IsDeleted=0 AND ContactSubTypeID=" & _ContactSubTypeID & ""
            _ContactDataTable = DLLObjects.DB.ExecuteQuery(strCurrencyQuery)

            'this event handler takes the values from the combo and then
            'changes the captions and also the visibility of
            'the controls which depend on the contact type ...
            AddHandler Me.cmbContactType.SelectedIndexChanged, AddressOf ContactTypeIndexChanged
            ContactTypeIndexChanged(Me.cmbContactType, Nothing)

            ' With a single contact type there is nothing to choose, so the selector and its label
            ' are hidden.
            If Me.cmbContactType.Items.Count = 1 Then
                Me.lblContactType.Visible = False
                Me.cmbContactType.Visible = False
            End If
            'adds a new contact, unless one was loaded
            If _ContactManager Is Nothing OrElse _ContactManager.ContactManagerAutoID = Nothing Then AddNew(Me.lblNew, Nothing)
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub

    ''' <summary>This function is used to set captions and visibility of the controls depending on 
    ''' the type of contact being used.</summary>
    ''' <remarks></remarks>
    Private Sub ContactTypeIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        Try
            ' Only individuals show the gender combo. A selection that matches neither type
            ' leaves the captions as they were.
            Select Case Me.cmbContactType.SelectedValue
                Case clsContactManager.ContactType.CORPORATE
                    Me.cmbGender.Visible = False
                    Me.lblContactTitle.Text = "Company"
                    lblCOTitle.Text = "&C/P"

                Case clsContactManager.ContactType.INDIVIDUAL
                    Me.cmbGender.Visible = True
                    Me.lblContactTitle.Text = "Contact Title"
                    Me.lblCOTitle.Text = "&C/O"
            End Select
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub

    ''' <summary>This function is used to handle all shortcut operations in the form</summary>
    ''' <remarks></remarks>
    Private Sub KeyOperations(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        ' KeyPreview is on for the form, so these shortcuts fire even while a text box has focus.
        Try
            Dim strKey As Keys
            Dim bCtrl As Boolean = e.Control
            Dim bShift As Boolean = e.Shift
            Dim bCtrlShift As Boolean = False
            If bCtrl And bShift Then
                bCtrlShift = True
            End If

            strKey = e.KeyCode
            Select Case strKey
                Case Keys.Escape
                    Me.Close()

                ' The comparison binds tighter than And, so this case value is Keys.N only when
                ' Ctrl is the sole modifier and 0 otherwise. A plain N, or Ctrl+Shift+N, therefore
                ' matches nothing here. The S, F and M cases below follow the same rule.
                Case Keys.N And e.Modifiers = Keys.Control
                    AddNew(Nothing, Nothing)

                Case Keys.S And e.Modifiers = Keys.Control
                    UpdateData(Nothing, Nothing)

                Case Keys.F And e.Modifiers = Keys.Control
                    ShowSearchContacts(Nothing, Nothing)

                Case Keys.M And e.Modifiers = Keys.Control
                    ShowMessenger(Nothing, Nothing)

                ' The case value is F12 only while both Ctrl and Shift are held. Alt may be held
                ' as well, unlike the Ctrl-only cases above.
                Case Keys.F12 And bCtrlShift
                    ' Comparing a String with Nothing is also true for an empty string. So a
                    ' contact with a missing or empty ID never opens the access log.
                    If _ContactManager.ContactManagerAutoID = Nothing Then Exit Sub
                    Dim frmAccessLog As New AccessLog(_ContactManager.ContactManagerAutoID)
                    frmAccessLog.ShowDialog()

                Case Keys.F2
                    Me.txtName.Focus()

                Case Keys.F3
                    Me.txtSearch.Focus()
            End Select
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub

    ''' <summary>This function is used to show all the contacts present in the form.</summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ShowSearchContacts(ByVal sender As Object, ByVal e As EventArgs) Handles lblSearch.Click
        Try
            Dim frmShowChoice As New ShowChoice("Search Member", ShowChoice.FORM_MODE.SELECT_MODE, Me._ContactDataTable, "ContactManagerAutoID", "ContactTitle", False, True, Nothing, False)
            frmShowChoice.ShowDialog()

            ' Any result other than a select-and-close keeps the current contact on screen.
            If frmShowChoice.GetResults.ReturnType = DLLObjects.MyReturnType.SELECT_CLOSE Then
                Dim _strContactManagerAutoID As String = frmShowChoice.GetResults.ReturnValue
                _ContactManager = New clsContactManager(_strContactManagerAutoID)
                SetDataToControls()
            End If
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub

    ''' <summary>This function is used to add a new contact to the system and
    ''' also create all the table links on the contact manager</summary>
    ''' <remarks></remarks>
    Private Sub AddNew(ByVal sender As Object, ByVal e As EventArgs) Handles lblNew.Click
        _ContactManager = New clsContactManager("")
        'Creating a new contact manager implies that we are not going to
        'copy the data from the older contact manager

        Me.txtName.Text = Nothing
        Me.txtNumber.Text = Nothing
        Me.txtCompany.Text = Nothing
        Me.cmbGender.SelectedValue = 0

        Me.txtResidenceAddress.Text = Nothing
        Me.txtResidenceCity.Text = Nothing
        Me.txtResidenceZip.Text = Nothing
        Me.txtResidenceState.Text = Nothing
        Me.txtResidenceCountry.Text = Nothing
        Me.txtResidencePhone.Text = Nothing
        Me.txtResidenceMobile.Text = Nothing
        Me.txtResidenceMobile.Text = Nothing
        Me.txtResidenceEmail.Text = Nothing
        ' This sets the text to "0", which Val reads back as a zero discount on save.
        Me.txtDiscount.Text = 0

        Me.lblStatus.Text = Nothing
        Me.cmbContactType.Focus()
    End Sub

    ''' <summary>This function is called when we need to update the contact manager</summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub UpdateData(ByVal sender As Object, ByVal e As EventArgs) Handles lblUpdate.Click
        Try
            If RalbeVel20Functions.ValidateTextInput(Me.txtName, "Please Enter Name", lblStatus, RalbeVel20Functions.InputType.TEXT) = False Then Exit Sub

            'chekcing for uniqueness of the customer code .. here in case of membership number
            If Me.txtNumber.Text.Trim() <> Nothing Then
                ' A True result is treated as a clash, and the save is abandoned before any field
                ' is copied. A blank number skips this check, so any number of contacts may have
                ' no number.
                If DLLObjects.DB.CheckUnique("ST_ContactManager", "ContactManagerAutoID", Me._ContactManager.ContactManagerAutoID, "MembershipNumber", Me.txtNumber.Text.Trim(), "ContactSubTypeID=" & _ContactSubTypeID & "") Then
                    RalbeVel20Functions.DisplayStatusMessage("'" + Me.txtNumber.Text.Trim & "' Already Present", Me.lblStatus, Color.Red, True)
                    Me.txtNumber.Focus()
                    Exit Sub
                End If
            End If

            SetDataToObject()

            ' The name is shown upper-cased in the status message.
            RalbeVel20Functions.DisplayStatusMessage("Contact Details of '" & _ContactManager.ContactTitle.ToString().ToUpper & "' Updated Successfully.", Me.lblStatus, Color.Green, True)
            Me.txtName.Focus()

            ' The cache is reloaded so a contact just added or renamed can be found by search.
            Dim strCurrencyQuery As String = "SELECT * FROM ST_ContactManager WHERE IsDeleted=0 AND ContactSubTypeID=" & _ContactSubTypeID & ""
            _ContactDataTable = DLLObjects.DB.ExecuteQuery(strCurrencyQuery)
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub

    ''' <summary>This function is used to set data from controls to data object</summary>
    ''' <remarks></remarks>
    Private Sub SetDataToObject()
        Try
            _ContactManager.ContactTitle = Me.txtName.Text.Trim()
            _ContactManager.MembershipNumber = Me.txtNumber.Text.Trim()
            _ContactManager.CareOfTitle = Me.txtCompany.Text.Trim()
            _ContactManager.ContactSubTypeID = _ContactSubTypeID

            ' The combo is bound to the Int32 ValueCol column, so SelectedValue holds a contact
            ' type number.
            _ContactManager.ContactTypeID = CInt(Me.cmbContactType.SelectedValue)
            ' Gender is written only for individuals. For a business the object keeps whatever
            ' GenderID it already held.
            If _ContactManager.ContactTypeID = clsContactManager.ContactType.INDIVIDUAL Then
                _ContactManager.GenderID = CInt(Me.cmbGender.SelectedValue)
            End If

            _ContactManager.Address = Me.txtResidenceAddress.Text.Trim()
            _ContactManager.City = Me.txtResidenceCity.Text.Trim()
            _ContactManager.Zip = Me.txtResidenceZip.Text.Trim()
            _ContactManager.State = Me.txtResidenceState.Text.Trim()
            _ContactManager.Country = Me.txtResidenceCountry.Text.Trim()
            _ContactManager.Phone = Me.txtResidencePhone.Text.Trim()
            _ContactManager.Mobile = Me.txtResidenceMobile.Text.Trim()
            _ContactManager.EMailAddress = Me.txtResidenceEmail.Text.Trim()
            ' Val reads only the leading number. For example "12.5%" gives 12.5, "12,5" gives 12,
            ' and "" or "abc" gives 0.
            _ContactManager.DefaultDiscount = Val(Me.txtDiscount.Text.Trim)

            ' The access log is written only if Update did not throw, because an exception jumps
            ' straight to the Catch, which passes it on to UpdateData.
            _ContactManager.Update()
            RalbeVel20Functions.UpdateAccessLog(_ContactManager.ContactManagerAutoID, DLLObjects.CurrentUser.UserInfoAutoID, DLLObjects.CurrentUser.LoginInfo.AuthenticationSignature)

        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>This Function tranfers information from Data Objects to Controls</summary>
    ''' <remarks></remarks>
    Private Sub SetDataToControls()
        Try
            Me.txtName.Text = _ContactManager.ContactTitle
            Me.txtNumber.Text = _ContactManager.MembershipNumber
            Me.txtCompany.Text = _ContactManager.CareOfTitle
            ' Gender is set from the record even when the combo is hidden.
            Me.cmbGender.SelectedValue = _ContactManager.GenderID


            ' After load this raises the handler attached in FormLoad, so the captions follow the
            ' loaded contact type. When called from a constructor the handler is not attached yet.
            Me.cmbContactType.SelectedValue = CInt(_ContactManager.ContactTypeID)

            Me.txtResidenceAddress.Text = _ContactManager.Address
            Me.txtResidenceCity.Text = _ContactManager.City
            Me.txtResidenceZip.Text = _ContactManager.Zip
            Me.txtResidenceCountry.Text = _ContactManager.Country
            Me.txtResidenceState.Text = _ContactManager.State
            Me.txtResidencePhone.Text = _ContactManager.Phone
            Me.txtResidenceMobile.Text = _ContactManager.Mobile
            Me.txtResidenceEmail.Text = _ContactManager.EMailAddress
            Me.txtDiscount.Text = _ContactManager.DefaultDiscount

        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub

    ''' <summary>This function is used to search for a title in th especific data table.</summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txtSearch_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtSearch.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Enter
                    'Try to find the code ...
                    Dim filterRows As DataRow() = _ContactDataTable.Select("ContactTitle" + " LIKE '*" & EscapeFilterText(Me.txtSearch.Text.Trim()) & "*'")

                    ' Only a single match is loaded directly. Zero or several matches open the
                    ' picker, which is given the whole cached table rather than these filtered
                    ' rows.
                    If filterRows.Length = 1 Then
                        Dim _strContactManagerAutoID As String = filterRows(0)("ContactManagerAutoID").ToString
                        _ContactManager = New clsContactManager(_strContactManagerAutoID)
                        SetDataToControls()
                        Me.txtSearch.Focus()
                    Else
                        ShowSearchContacts(Nothing, Nothing)
                    End If
            End Select
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub

    ''' <summary>This function is ised to display messanegre form</summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ShowMessenger(ByVal sender As Object, ByVal e As EventArgs) Handles lblMessenger.Click
        Try
            'Note, the Rowname to emailaddress has set to email, if you change the rowname "emailaddress" you have to change the messanger form
            Dim _strQuery As String = "SELECT '' AS RecipientNumber,ContactTitle AS RecipientName,Mobile AS MobileNumber,EMailAddress AS EmailAddress FROM ST_ContactManager WHERE IsDeleted=0 ORDER BY ContactTitle"
            Dim _dtbl As DataTable = DLLObjects.DB.ExecuteQuery(_strQuery)

            Dim _objMessenger As New Messenger
            _objMessenger.SetParameters = _dtbl
            _objMessenger.ShowDialog()
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub

    ''' <summary>When a Textbox Loses Focus, the color of the foreground and background is changed</summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub LostFocusForTextBox(ByVal sender As Object, ByVal e As EventArgs) Handles txtCompany.LostFocus, txtName.LostFocus, txtDiscount.LostFocus, txtResidenceAddress.LostFocus, txtResidenceCity.LostFocus, txtResidenceCountry.LostFocus, txtResidenceEmail.LostFocus, txtResidenceMobile.LostFocus, txtResidencePhone.LostFocus, txtResidenceState.LostFocus, txtResidenceZip.LostFocus, txtNumber.LostFocus
        DLLObjects.Skin.SetHoverColor(sender, Skin20.FocusType.LostFocus)
    End Sub

    ''' <summary>When it gets Focus, it changes the color back</summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub GotFocusForTextBox(ByVal sender As Object, ByVal e As EventArgs) Handles txtCompany.GotFocus, txtName.GotFocus, txtDiscount.GotFocus, txtResidenceAddress.GotFocus, txtResidenceCity.GotFocus, txtResidenceCountry.GotFocus, txtResidenceEmail.GotFocus, txtResidenceMobile.GotFocus, txtResidencePhone.GotFocus, txtResidenceState.GotFocus, txtResidenceZip.GotFocus, txtNumber.GotFocus
        DLLObjects.Skin.SetHoverColor(sender, Skin20.FocusType.GotFocus)
    End Sub

    ''' <summary>This function is called when we need to close the form.</summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CloseFormEvent(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        Try
            _ContactManager = Nothing
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub

    ''' <summary>This function is called when we need to close the form.</summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CloseForm(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblExit.Click
        Me.Close()
    End Sub
End Class
