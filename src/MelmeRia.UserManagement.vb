''' <summary>
''' Manages user accounts and the access rights each user holds for the current application. AddNew
''' resets the form to a blank record, and FindUser loads an existing one through SetDataToControls.
''' UpdateData validates the inputs, encodes the weekday and time window into strings, and passes
''' them to SetDataToObject, which writes the UserInfo20 object. LoadAccessRights lists the
''' application's rights in the grid, and SetUserAccessRightsToGrid paints a row green when the
''' loaded user holds that right and red when not. The grant, remove and copy paths keep those
''' colours, iGrantedRightsCount and the count label in step. Most steps share _UserInfo and the
''' _MySql buffer, so a user must be saved or loaded before rights can change.
''' </summary>
Public Class UserManagement
    ''' <summary>
    ''' The user being edited: a blank record after AddNew, or the record loaded by
    ''' SetDataToControls. Every rights query filters on its UserInfoAutoID.
    ''' </summary>
    Dim _UserInfo As UserInfo20
    Dim _UP_UserAccessRights As UP_UserAccessRights
    ''' <summary>
    ''' Scratch buffer for SQL text, reused by every query in the form. Each method builds its own
    ''' statement here before running it.
    ''' </summary>
    Dim _MySql As String = Nothing
    ''' <summary>
    ''' Seven character string of 1s and 0s built by CaculateAccessDays. SetDataToObject copies it
    ''' onto the user, so that method must run first.
    ''' </summary>
    Dim _AccessDays As String = Nothing
    ''' <summary>
    ''' Eight digit from-and-to time string built by CalculateAccessTime, for SetDataToObject to
    ''' copy onto the user.
    ''' </summary>
    Dim _AccessTime As String = Nothing
    ''' <summary>
    ''' Date and time read from the database on load. It serves as the creation and modification
    ''' date and as the default date for the time pickers.
    ''' </summary>
    Dim MyDate As DateTime
    ''' <summary>
    ''' Active users, refreshed after each save so that FindUser also searches new or renamed users.
    ''' </summary>
    Dim _UsersData As DataTable
    ''' <summary>
    ''' The company and location tables start out empty. With the parameterless constructor,
    ''' SelectLocation and SelectCompany then stop at their Rows.Count check.
    ''' </summary>
    Dim _LocationData As New DataTable
    Dim _CompanyData As New DataTable
    ''' <summary>
    ''' Rights currently bound to the grid. SetAccessRightstoAdmin grants exactly these rows, so a
    ''' filtered list grants only the filtered rights.
    ''' </summary>
    Dim _AccessRights As DataTable
    ''' <summary>
    ''' Number of rights held by the loaded user among those listed. Grant adds one and remove
    ''' subtracts one, so it matches the green rows without another query.
    ''' </summary>
    Dim iGrantedRightsCount As Integer = Nothing
    ''' <summary>
    ''' Row colours also act as state. Green marks a granted right and red an ungranted one, and
    ''' RemoveUserRights checks for MyRed before acting.
    ''' </summary>
    Public MyGreen As Color = Color.FromArgb(255, 230, 250, 230)
    Public MyRed As Color = Color.FromArgb(255, 250, 225, 220)

#Region " UserManagement Overloaded New Function"

    Sub New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ApplySkin()

    End Sub

    ''' <summary>
    ''' Takes the location and company tables that feed the SelectLocation and SelectCompany pick
    ''' lists.
    ''' </summary>
    Sub New(ByVal Location As DataTable, ByVal Company As DataTable)

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ApplySkin()

        _LocationData = Location
        _CompanyData = Company

    End Sub

#End Region

    ''' <summary>
    ''' Styles the form through the shared skin helpers. A failure here is shown to the user and
    ''' does not stop the form from opening.
    ''' </summary>
    Private Sub ApplySkin()
        Try
            DLLObjects.Skin.SkinForm(Me)
            DLLObjects.Skin.SkinLogo(picLogo)
            DLLObjects.Skin.SkinPanel(pnlLeft, Nothing)
            DLLObjects.Skin.SkinTitle(lblTitle, Nothing)
            DLLObjects.Skin.SkinGrid(dgvUserAccessRights, Nothing)
            DLLObjects.Skin.SkinCellHeader(lbldgvAccessRights, Nothing)
            txtSearch.BackColor = DLLObjects.Skin.NarrationColor
        Catch Ex As Exception
            Call RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub

#Region " FormLoad Event , KeyOperations Event "

    Private Sub FormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The server clock supplies the dates, not the local machine.
            MyDate = DLLObjects.DB.GetDateTime
            ' Moves back to the first day of the month. For 17 Mar, AddDays(-17 + 1) gives 1 Mar,
            ' so the default range runs from the 1st to today.
            lblFromDate.Text = Format(MyDate.AddDays(MyDate.Day * -1 + 1), "dd MMM yyyy")
            lblToDate.Text = Format(MyDate, "dd MMM yyyy")
            Call LoadUsers()
            ' Starts the form in blank new-user state, with the rights grid disabled.
            Call AddNew(Nothing, Nothing)
        Catch ex As Exception
            Call RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Form-wide keyboard handling. Escape closes the form, and F3, F2 and F4 move focus to the
    ''' user search box, the rights search box and the grid.
    ''' </summary>
    Private Sub KeyOperations(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyClass.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Escape
                    Me.Close()
                Case (Keys.S) And e.Modifiers = Keys.Control
                    Call UpdateData(Nothing, Nothing)
                Case (Keys.N) And e.Modifiers = Keys.Control
                    Call AddNew(Nothing, Nothing)
                Case (Keys.F) And e.Modifiers = Keys.Control
                    Call FindUser(Nothing, Nothing)
                Case (Keys.O) And e.Modifiers = Keys.Control
                    Call SelectCompany(Nothing, Nothing)
                Case (Keys.L) And e.Modifiers = Keys.Control
                    Call SelectLocation(Nothing, Nothing)
                Case (Keys.K) And e.Modifiers = Keys.Control
                    Call CopyKeyID(Nothing, Nothing)
                Case (Keys.I) And e.Modifiers = Keys.Control
                    Call ShowAccessIDManagement(Nothing, Nothing)
                Case (Keys.D) And e.Modifiers = Keys.Control
                    Call CopyAccessRights(Nothing, Nothing)
                Case (Keys.E) And e.Modifiers = Keys.Control
                    Call ExportToExcel(Nothing, Nothing)
                Case (Keys.NumPad1) And e.Modifiers = Keys.Control, (Keys.D1) And e.Modifiers = Keys.Control
                    Call ShowDate(lblFromDate, Nothing)
                Case (Keys.NumPad2) And e.Modifiers = Keys.Control, (Keys.D2) And e.Modifiers = Keys.Control
                    Call ShowDate(lblToDate, Nothing)
                Case (Keys.Enter)
                    ' Enter in the user search box runs FindUser. In the rights search box this
                    ' handler does nothing, because txtSearchRights_KeyDown runs that search.
                    ' Anywhere else Enter moves to the next control.
                    If txtSearch.Focused = True Then
                        Call FindUser(Nothing, Nothing)
                    ElseIf txtSearchRights.Focused = True Then

                    Else
                        SendKeys.Send("{TAB}")
                    End If
                Case Keys.F3
                    txtSearch.Focus()
                Case Keys.F2
                    txtSearchRights.Focus()
                Case Keys.F4
                    dgvUserAccessRights.Focus()
                Case Keys.Up, Keys.Down
                    ' Up and Down are left to the time pickers so they can step their values. From
                    ' any other control the keys jump to the rights grid.
                    If dtpFromTime.Focused = True Then

                    ElseIf dtpToTime.Focused = True Then

                    Else
                        dgvUserAccessRights.Focus()
                    End If
            End Select
        Catch ex As Exception
            Call RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub

#End Region

#Region " LoadUsers, LoadAccessRights Sub "

    Private Sub LoadUsers()
        Try
            ' Loads only users not marked deleted, sorted by title, into the cache that FindUser
            ' filters and that its pick list shows.
            _MySql = "SELECT UserInfoAutoID,UserTitle,UserID,UserMobileNumber FROM ST_UP_UserInfo20 WHERE IsDeleted=0 ORDER BY UserTitle"
            _UsersData = DLLObjects.DB.ExecuteQuery(_MySql)
        Catch ex As Exception
            Call RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Binds every active right of the current application to the grid, all painted red until
    ''' SetUserAccessRightsToGrid marks the granted ones.
    ''' </summary>
    Private Sub LoadAccessRights(Optional ByVal sSearchCondition As String = Nothing)
        Try
            _MySql = "SELECT AccessRightAutoID,AccessRightID,AccessRightTitle FROM ST_UP_AccessRights " & _
                     "WHERE ApplicationAutoID='" & DLLObjects.ApplicationInfo.ApplicationAutoID & "' AND IsDeleted=0 varCondition ORDER BY AccessRightID"
            ' varCondition is a placeholder for an extra clause that starts with AND. With no
            ' search condition the Replace call removes it, leaving the query unfiltered.
            _MySql = _MySql.Replace("varCondition", sSearchCondition)
            _AccessRights = DLLObjects.DB.ExecuteQuery(_MySql)
            dgvUserAccessRights.DataSource = _AccessRights
            dgvUserAccessRights.DefaultCellStyle.SelectionForeColor = Color.Black
            dgvUserAccessRights.DefaultCellStyle.SelectionBackColor = MyRed
            dgvUserAccessRights.DefaultCellStyle.BackColor = MyRed
            ' Shows 0 granted out of the rows listed. The first figure is corrected once
            ' SetUserAccessRightsToGrid runs.
            lblResultCount.Text = "0 / " & dgvUserAccessRights.RowCount & ""
        Catch ex As Exception
            Call RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub

#End Region

#Region " AddNew, UpdateData Sub "

    ''' <summary>
    ''' Clears the form for a new user. The rights grid and the copy-rights link stay disabled until
    ''' the user is saved or loaded, because rights are stored against the user's ID.
    ''' </summary>
    Private Sub AddNew(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblAddNew.Click
        Try
            ' An empty key gives a user object with no UserInfoAutoID, which SetDataToObject
            ' treats as a new record.
            _UserInfo = New UserInfo20("")
            lblCopyAccessRights.Enabled = False
            dgvUserAccessRights.Enabled = False
            ' Rebinds the grid to the same three columns but filters on AccessRightAutoID 'XYZ',
            ' so the grid keeps its layout while listing only rows that match that literal.
            _MySql = "SELECT AccessRightAutoID,AccessRightID,AccessRightTitle FROM ST_UP_AccessRights WHERE ApplicationAutoID='" & DLLObjects.ApplicationInfo.ApplicationAutoID & _
                     "' AND IsDeleted=0 AND AccessRightAutoID='XYZ' ORDER BY AccessRightID"
            dgvUserAccessRights.DataSource = DLLObjects.DB.ExecuteQuery(_MySql)
            lblResultCount.Text = "00"
            lblStatus.Text = Nothing
            txtUserTitle.Text = Nothing
            txtUserID.Text = Nothing
            txtUserPassword.Text = Nothing
            txtEmailAddress.Text = Nothing
            txtMobileNumber.Text = Nothing
            ' Company and location default to "0", so the required-field checks in UpdateData pass
            ' unless the user clears them.
            txtCompany.Text = "0"
            txtLocation.Text = "0"
            chkIsAdmin.Checked = False
            chkIsSuspended.Checked = False
            ' New users may sign in on all seven days by default.
            chkSunday.Checked = True
            chkMonday.Checked = True
            chkTuesday.Checked = True
            chkWednesday.Checked = True
            chkThursday.Checked = True
            chkFriday.Checked = True
            chkSaturday.Checked = True
            iGrantedRightsCount = Nothing
            ' Both pickers start at midnight on the server date, so the stored window is 0000 to
            ' 0000 unless it is changed.
            dtpFromTime.Value = CDate(Format(MyDate, "dd MMM yyyy") & " 00:00")
            dtpToTime.Value = CDate(Format(MyDate, "dd MMM yyyy") & " 00:00")
            txtUserTitle.Focus()
        Catch ex As Exception
            Call RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the form. The required fields are checked in screen order and the first empty one
    ''' stops the save with its message in lblStatus. The user ID must then pass the uniqueness
    ''' check before the days, times and record are written.
    ''' </summary>
    Private Sub UpdateData(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblUpdate.Click
        Try
            If RalbeVel20Functions.ValidateTextInput(txtUserTitle, "Please Enter User Title", lblStatus, _
              RalbeVel20Functions.InputType.TEXT) = False Then Exit Sub
            If RalbeVel20Functions.ValidateTextInput(txtUserID, "Please Enter User ID", lblStatus, _
             RalbeVel20Functions.InputType.TEXT) = False Then Exit Sub
            If RalbeVel20Functions.ValidateTextInput(txtUserPassword, "Please Enter Password", lblStatus, _
              RalbeVel20Functions.InputType.TEXT) = False Then Exit Sub
            If RalbeVel20Functions.ValidateTextInput(txtCompany, "Please Enter Company ID", lblStatus, _
               RalbeVel20Functions.InputType.TEXT) = False Then Exit Sub
            If RalbeVel20Functions.ValidateTextInput(txtLocation, "Please Enter Location ID", lblStatus, _
             RalbeVel20Functions.InputType.TEXT) = False Then Exit Sub
            ' CheckUnique is given the current record's key together with the typed ID. A True
            ' result is treated as a clash with another user, and the save stops with focus on the
            ' ID box.
            If DLLObjects.DB.CheckUnique("ST_UP_UserInfo20", "UserInfoAutoID", _UserInfo.UserInfoAutoID, "UserID", txtUserID.Text.Trim, Nothing) Then
                Call RalbeVel20Functions.DisplayStatusMessage(txtUserID.Text.Trim & " User ID already exist", lblStatus, Color.Red, True)
                txtUserID.Focus()
                Exit Sub
            End If
            ' An ID of 999 always gets the title Administrator and the admin flag, whatever was
            ' typed.
            If txtUserID.Text.Trim = "999" Then
                txtUserTitle.Text = "Administrator"
                chkIsAdmin.Checked = True
            End If
            ' Both strings must be built before SetDataToObject, which copies _AccessDays and
            ' _AccessTime onto the user object.
            Call CaculateAccessDays()
            Call CalculateAccessTime()
            Call SetDataToObject()
            ' Reloads the user cache so the record just saved can be found straight away.
            Call LoadUsers()
            ' The user now has an ID, so rights can be granted and copied.
            dgvUserAccessRights.Enabled = True
            lblCopyAccessRights.Enabled = True
            Call RalbeVel20Functions.DisplayStatusMessage(txtUserTitle.Text.Trim & " Updated Successfully", lblStatus, Color.Green, True)
        Catch ex As Exception
            Call RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the form onto _UserInfo and stores it. A new record gets its creation date, and the
    ''' grid is filled with all rights so that it is ready to edit.
    ''' </summary>
    Private Sub SetDataToObject()
        Try
            If _UserInfo.UserInfoAutoID = Nothing Then
                _UserInfo.UserCreationDate = MyDate
                Call LoadAccessRights(Nothing)
            End If
            _UserInfo.UserTitle = txtUserTitle.Text.Trim
            ' The password is stored encrypted with the user's own key. SetDataToControls decrypts
            ' it with the same key to show it again.
            _UserInfo.UserPassword = RalbeVel20Functions.Encrypt(txtUserPassword.Text.Trim, _UserInfo.UserKey)
            _UserInfo.UserEmailAddress = txtEmailAddress.Text.Trim.ToLower
            _UserInfo.UserMobileNumber = txtMobileNumber.Text.Trim
            _UserInfo.UserModificationDate = MyDate
            ' When the stored user already has ID 999, its ID, flags, access window, company and
            ' location are left unchanged. Only the title, password, e-mail and mobile number are
            ' updated.
            If _UserInfo.UserID <> "999" Then
                _UserInfo.UserID = txtUserID.Text.Trim
                _UserInfo.IsAdmin = chkIsAdmin.Checked
                _UserInfo.IsSuspended = chkIsSuspended.Checked
                _UserInfo.UserAccessDay = _AccessDays
                _UserInfo.UserAccessTime = _AccessTime
                _UserInfo.OrganizationID = txtCompany.Text.Trim
                _UserInfo.LocationID = txtLocation.Text.Trim
            End If
            _UserInfo.Update(Nothing)
            ' After saving, a user whose ID is 999 is granted every right listed in the grid.
            If _UserInfo.UserID = "999" Then
                Call SetAccessRightstoAdmin()
            End If
        Catch ex As Exception
            Call RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub

#End Region

#Region " FindUser Sub,  SetDataToControls "

    ''' <summary>
    ''' Filters the cached users on the search text against title, user ID and mobile number.
    ''' Exactly one match loads that user directly, and zero or several matches open a pick list of
    ''' all cached users.
    ''' </summary>
    Private Sub FindUser(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblFind.Click
        Try
            lblStatus.Text = Nothing
            Dim foundRows() As DataRow
            foundRows = _UsersData.Select("UserTitle LIKE '*" & EscapeFilterText(txtSearch.Text.Trim) & "*' OR UserID LIKE '*" & EscapeFilterText(txtSearch.Text.Trim) & "%' OR UserMobileNumber LIKE '*" & EscapeFilterText(txtSearch.Text.Trim) & "*'")
            Dim sKeyID As String = Nothing
            If foundRows.Length = 1 Then
                sKeyID = foundRows(0)("UserInfoAutoID")
                dgvUserAccessRights.Enabled = True
                lblCopyAccessRights.Enabled = True
                Call SetDataToControls(sKeyID)
                Call SetUserAccessRightsToGrid(Nothing)
            Else
                Dim MyForm As ShowChoice
                MyForm = New ShowChoice("User(s)", ShowChoice.FORM_MODE.SELECT_MODE, _UsersData, "UserInfoAutoID", "UserTitle", False, True, Nothing, False)
                MyForm.ShowDialog()
                ' Only a confirmed choice loads a user. Closing the list any other way leaves the
                ' current form as it was.
                If MyForm.GetResults.ReturnType = DLLObjects.MyReturnType.SELECT_CLOSE Then
                    sKeyID = MyForm.GetResults.ReturnValue
                    Call SetDataToControls(sKeyID)
                    Call SetUserAccessRightsToGrid(Nothing)
                    dgvUserAccessRights.Enabled = True
                    lblCopyAccessRights.Enabled = True
                End If
            End If
        Catch ex As Exception
            Call RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Loads a user by key. The rights list is bound before the fields are filled, so the grid is
    ''' ready for SetUserAccessRightsToGrid, which the callers run next.
    ''' </summary>
    Private Sub SetDataToControls(ByVal UserInfoAutoID As String)
        Try
            _UserInfo = New UserInfo20(UserInfoAutoID)
            Call LoadAccessRights(Nothing)

            txtUserTitle.Text = _UserInfo.UserTitle
            txtUserID.Text = _UserInfo.UserID
            ' Shows the password decrypted with the key stored on the same record.
            txtUserPassword.Text = RalbeVel20Functions.Decrypt(_UserInfo.UserPassword, _UserInfo.UserKey)
            txtEmailAddress.Text = _UserInfo.UserEmailAddress
            txtMobileNumber.Text = _UserInfo.UserMobileNumber

            txtCompany.Text = _UserInfo.OrganizationID
            txtLocation.Text = _UserInfo.LocationID
            chkIsAdmin.Checked = _UserInfo.IsAdmin
            chkIsSuspended.Checked = _UserInfo.IsSuspended
            ' Both decoders skip a stored value of the wrong length, which leaves those controls
            ' as they were.
            Call SetAccessTimes()
            Call SetAccessDays()
            txtUserTitle.Focus()
        Catch ex As Exception
            Call RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub

#End Region

#Region " CaculateAccessDays, CalculateAccessTime, SetAccessTimes , SetAccessDays, SetAccessRightstoAdmin Sub "

    ''' <summary>
    ''' Encodes the weekday boxes as seven characters, Sunday first, 1 for allowed and 0 for
    ''' blocked. Monday to Friday only gives "0111110".
    ''' </summary>
    Private Sub CaculateAccessDays()
        Try
            _AccessDays = Nothing

            If chkSunday.Checked = True Then
                _AccessDays = _AccessDays & "1"
            Else
                _AccessDays = _AccessDays & "0"
            End If
            If chkMonday.Checked = True Then
                _AccessDays = _AccessDays & "1"
            Else
                _AccessDays = _AccessDays & "0"
            End If
            If chkTuesday.Checked = True Then
                _AccessDays = _AccessDays & "1"
            Else
                _AccessDays = _AccessDays & "0"
            End If
            If chkWednesday.Checked = True Then
                _AccessDays = _AccessDays & "1"
            Else
                _AccessDays = _AccessDays & "0"
            End If
            If chkThursday.Checked = True Then
                _AccessDays = _AccessDays & "1"
            Else
                _AccessDays = _AccessDays & "0"
            End If
            If chkFriday.Checked = True Then
                _AccessDays = _AccessDays & "1"
            Else
                _AccessDays = _AccessDays & "0"
            End If
            If chkSaturday.Checked = True Then
                _AccessDays = _AccessDays & "1"
            Else
                _AccessDays = _AccessDays & "0"
            End If
        Catch ex As Exception
            Call RalbeVel20Functions.ShowError(Err)

        End Try
    End Sub

    ''' <summary>
    ''' Takes four digits from each picker by removing the character at index 2, the separator in an
    ''' HH:mm text. From 09:30 and 17:45 the result is "09301745".
    ''' </summary>
    Private Sub CalculateAccessTime()
        Try
            _AccessTime = Nothing
            ' The result is only 8 characters long when both picker texts are 5 characters in the
            ' HH:mm form. SetAccessTimes reads nothing back otherwise.
            _AccessTime = dtpFromTime.Text.Remove(2, 1)
            _AccessTime = _AccessTime & dtpToTime.Text.Remove(2, 1)
        Catch ex As Exception
            Call RalbeVel20Functions.ShowError(Err)

        End Try
    End Sub

    ''' <summary>
    ''' Reverses CalculateAccessTime. "09301745" is split into 0930 and 1745, and a colon is put
    ''' back at index 2 of each, giving 09:30 and 17:45 for the pickers.
    ''' </summary>
    Private Sub SetAccessTimes()
        Try
            Dim _AccessTime As String = _UserInfo.UserAccessTime
            ' Any stored value that is not exactly 8 characters long, including an empty one,
            ' leaves the pickers unchanged.
            If _AccessTime.Length <> 8 Then Exit Sub
            Dim t1 As String = Nothing
            Dim t2 As String = Nothing
            t1 = _AccessTime.Substring(0, 4)
            dtpFromTime.Text = t1.Insert(2, ":")
            t2 = _AccessTime.Substring(4, 4)
            dtpToTime.Text = t2.Insert(2, ":")
        Catch ex As Exception
            Call RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Reverses CaculateAccessDays. Each character, Sunday first, is converted to Boolean, so "1"
    ''' ticks a box and "0" clears it.
    ''' </summary>
    Private Sub SetAccessDays()
        Try
            Dim _AccessDays As String = _UserInfo.UserAccessDay
            ' A value that is not exactly 7 characters long leaves the day boxes as they were.
            If _AccessDays.Length <> 7 Then Exit Sub
            chkSunday.Checked = _AccessDays.Substring(0, 1)
            chkMonday.Checked = _AccessDays.Substring(1, 1)
            chkTuesday.Checked = _AccessDays.Substring(2, 1)
            chkWednesday.Checked = _AccessDays.Substring(3, 1)
            chkThursday.Checked = _AccessDays.Substring(4, 1)
            chkFriday.Checked = _AccessDays.Substring(5, 1)
            chkSaturday.Checked = _AccessDays.Substring(6, 1)
        Catch ex As Exception
            Call RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Gives the current user every right in _AccessRights that it does not yet hold. It first
    ''' reads the rights the user has, then inserts a new link row with a fresh GUID key for each
    ''' missing one.
    ''' </summary>
    Private Sub SetAccessRightstoAdmin()
        Try
            _MySql = "SELECT AccessRightAutoID FROM ST_UP_UserAccessRights WHERE UserAutoID='" & _UserInfo.UserInfoAutoID & "' AND ApplicationAutoID='" & DLLObjects.ApplicationInfo.ApplicationAutoID & "' AND IsDeleted=0"
            Dim AdminAccessRights As DataTable = DLLObjects.DB.ExecuteQuery(_MySql)
            Dim Row() As DataRow
            For Each MyRow As DataRow In _AccessRights.Rows
                ' Rights the user already holds are skipped, so running this again adds no
                ' duplicate rows.
                Row = AdminAccessRights.Select("AccessRightAutoID='" & MyRow("AccessRightAutoID") & "'")
                If Row.Length = 0 Then
                    _MySql = "INSERT INTO [ST_UP_UserAccessRights](UserAccessRightsAutoID,ApplicationAutoID,AccessRightAutoID,AccessRightID,UserAutoID,IsDeleted) VALUES('" & _
                    System.Guid.NewGuid.ToString & "','" & DLLObjects.ApplicationInfo.ApplicationAutoID & "','" & MyRow("AccessRightAutoID") & "'," & MyRow("AccessRightID") & ",'" & _
                    _UserInfo.UserInfoAutoID & "',0)"
                    DLLObjects.DB.ExecuteQuery(_MySql)
                End If
            Next
            ' Repaints the grid so the rights just added show green and the count is updated.
            Call SetUserAccessRightsToGrid(Nothing)
        Catch ex As Exception
            Call RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub
#End Region

#Region " Validation Functions "
    ''' <summary>
    ''' Highlights the focused input box through the skin helper. LostFocusForTextBoxes restores the
    ''' normal look.
    ''' </summary>
    Private Sub GotFocusForTextBoxes(ByVal sender As Object, ByVal e As EventArgs) Handles txtUserID.GotFocus, txtCompany.GotFocus, txtLocation.GotFocus, _
    txtUserTitle.GotFocus, txtUserPassword.GotFocus, txtEmailAddress.GotFocus, txtMobileNumber.GotFocus, txtSearchRights.GotFocus
        DLLObjects.Skin.SetHoverColor(sender, Skin20.FocusType.GotFocus)
    End Sub

    Private Sub LostFocusForTextBoxes(ByVal sender As Object, ByVal e As EventArgs) Handles txtLocation.LostFocus, txtCompany.LostFocus, txtUserID.LostFocus, txtEmailAddress.LostFocus, _
    txtUserTitle.LostFocus, txtMobileNumber.LostFocus, txtUserPassword.LostFocus, txtSearchRights.LostFocus
        DLLObjects.Skin.SetHoverColor(sender, Skin20.FocusType.LostFocus)
    End Sub
#End Region

#Region " SelectCompany, SelectLocation Sub "

    ''' <summary>
    ''' Picks an organisation from the table passed to the constructor and puts its OrganizationID
    ''' into the company box. It does nothing when that table is empty.
    ''' </summary>
    Private Sub SelectCompany(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSelectCompany.Click
        Try
            If _CompanyData.Rows.Count = 0 Then Exit Sub
            Dim MyForm As ShowChoice
            MyForm = New ShowChoice("Organizations", ShowChoice.FORM_MODE.SELECT_MODE, _CompanyData, "OrganizationID", "OrganizationTitle", False, True, Nothing, False)
            MyForm.ShowDialog()
            If MyForm.GetResults.ReturnType = DLLObjects.MyReturnType.SELECT_CLOSE Then
                txtCompany.Text = MyForm.GetResults.ReturnValue
            End If
        Catch ex As Exception
            Call RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Picks a location from the table passed to the constructor and puts its LocationID into the
    ''' location box. It does nothing when that table is empty.
    ''' </summary>
    Private Sub SelectLocation(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSelectLocation.Click
        Try
            If _LocationData.Rows.Count = 0 Then Exit Sub
            Dim MyForm As ShowChoice
            MyForm = New ShowChoice("Locations", ShowChoice.FORM_MODE.SELECT_MODE, _LocationData, "LocationID", "LocationTitle", False, True, Nothing, False)
            MyForm.ShowDialog()
            If MyForm.GetResults.ReturnType = DLLObjects.MyReturnType.SELECT_CLOSE Then
                txtLocation.Text = MyForm.GetResults.ReturnValue
            End If
        Catch ex As Exception
            Call RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub

#End Region

#Region " SetUserAccessRightsToGrid Sub "

    ''' <summary>
    ''' Reads the rights the current user holds, filtered by the same optional search clause as the
    ''' grid. Each grid row is painted green if its AccessRightAutoID is among them and red if not.
    ''' </summary>
    Private Sub SetUserAccessRightsToGrid(Optional ByVal sSearchCondition As String = Nothing)
        Try
            _MySql = "SELECT UserAccessRightsAutoID,ST_UP_UserAccessRights.AccessRightAutoID,ST_UP_UserAccessRights.AccessRightID,AccessRightTitle FROM ST_UP_UserAccessRights " & _
                     "INNER JOIN ST_UP_AccessRights ON ST_UP_UserAccessRights.AccessRightAutoID=ST_UP_AccessRights.AccessRightAutoID " & _
                     "WHERE " & _
                     " ST_UP_UserAccessRights.IsDeleted=0 AND ST_UP_AccessRights.IsDeleted=0 AND ST_UP_UserAccessRights.ApplicationAutoID='" & _
                     DLLObjects.ApplicationInfo.ApplicationAutoID & "' AND UserAutoID='" & _UserInfo.UserInfoAutoID & _
                     "' varCondition ORDER BY ST_UP_UserAccessRights.AccessRightID"
            ' The search clause is applied here as well as in LoadAccessRights, so the granted
            ' count covers the same filtered set as the grid's row count.
            _MySql = _MySql.Replace("varCondition", sSearchCondition)
            Dim AdminAccessRights As DataTable = DLLObjects.DB.ExecuteQuery(_MySql)
            Dim Row() As DataRow
            For Each Ugrow As DataGridViewRow In dgvUserAccessRights.Rows
                Row = AdminAccessRights.Select("AccessRightAutoID='" & Ugrow.Cells("colAccessRightAutoID").Value & "'")
                If Row.Length = 0 Then
                    Ugrow.DefaultCellStyle.BackColor = MyRed
                    Ugrow.DefaultCellStyle.SelectionBackColor = MyRed
                Else
                    Ugrow.DefaultCellStyle.BackColor = MyGreen
                    Ugrow.DefaultCellStyle.SelectionBackColor = MyGreen
                End If
            Next
            ' Sets the running count that grant and remove adjust afterwards. With 12 rights
            ' listed and 5 held, the label reads "5 / 12".
            iGrantedRightsCount = AdminAccessRights.Rows.Count
            lblResultCount.Text = iGrantedRightsCount & " / " & dgvUserAccessRights.RowCount
        Catch ex As Exception
            Call RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub
#End Region

#Region " ShowDate Sub "

    ''' <summary>
    ''' Both date labels share this handler. The sender says which label's date is edited.
    ''' </summary>
    Private Sub ShowDate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblToDate.Click, lblFromDate.Click
        Call RalbeVel20Functions.ModifyDate(CType(sender, Label))
    End Sub
#End Region

#Region " RemoveUserRights Sub "
    ''' <summary>
    ''' Removes the current row's right from the loaded user after confirmation. A red row is not
    ''' held, so it is ignored. The link row's key is looked up first and then deleted through
    ''' UP_UserAccessRights.
    ''' </summary>
    Private Sub RemoveUserRights()
        Try
            lblStatus.Text = Nothing
            If dgvUserAccessRights.RowCount = 0 Then Exit Sub
            If dgvUserAccessRights.CurrentRow.DefaultCellStyle.BackColor = MyRed Then Exit Sub
            Dim MessageBox As MessageBox2 = New MessageBox2("Do You Want to Remove Access Right " & Chr(13) & Chr(10) & dgvUserAccessRights.Item("colAccessRightTitle", _
            dgvUserAccessRights.CurrentRow.Index).Value & " ?", "Remove Access Rights", MessageBox2.MessageIcons.Question, True, 5, Nothing, False)

            MessageBox.ShowDialog()
            If MessageBox.GetResults = DLLObjects.MyReturnType.SELECT_CLOSE Then
                Dim AccessRightAutoID As String = dgvUserAccessRights.Item("colAccessRightAutoID", dgvUserAccessRights.CurrentRow.Index).Value
                ' Both the auto ID and the numeric ID of the right are matched, together with the
                ' application and the user, to find the one active link row.
                Dim AccessRightID As Integer = dgvUserAccessRights.Item("colAccessRightID", dgvUserAccessRights.CurrentRow.Index).Value
                _MySql = "SELECT UserAccessRightsAutoID FROM ST_UP_UserAccessRights " & _
                "WHERE ApplicationAutoID='" & DLLObjects.ApplicationInfo.ApplicationAutoID & _
                "' AND UserAutoID='" & _UserInfo.UserInfoAutoID & "' AND AccessRightAutoID='" & AccessRightAutoID & _
                "' AND AccessRightID=" & AccessRightID & " AND IsDeleted=0"
                Dim dr As OleDb.OleDbDataReader = DLLObjects.DB.LoadDataReader(_MySql)
                Dim UserAccessRightsAutoID As String = Nothing
                If dr.Read Then
                    UserAccessRightsAutoID = dr("UserAccessRightsAutoID")
                End If
                ' The reader is closed before the delete runs, so its connection is released
                ' first.
                dr.Close()
                _UP_UserAccessRights = New UP_UserAccessRights(UserAccessRightsAutoID)
                _UP_UserAccessRights.Delete(UserAccessRightsAutoID)
                ' The grid is updated in place, without reloading, so the counter is lowered by
                ' hand to match the row that now turns red.
                iGrantedRightsCount = iGrantedRightsCount - 1
                dgvUserAccessRights.CurrentRow.DefaultCellStyle.BackColor = MyRed
                dgvUserAccessRights.CurrentRow.DefaultCellStyle.SelectionBackColor = MyRed
                lblResultCount.Text = iGrantedRightsCount & " / " & dgvUserAccessRights.RowCount
            End If
        Catch ex As Exception
            Call RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub

#End Region

#Region " CopyKeyID, ShowAccessIDManagement Sub "

    ''' <summary>
    ''' Copies the loaded user's key to the clipboard. It does nothing while the form holds an
    ''' unsaved user.
    ''' </summary>
    Private Sub CopyKeyID(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCopyKeyID.Click
        If _UserInfo.UserInfoAutoID = Nothing Then Exit Sub
        Clipboard.SetText(_UserInfo.UserInfoAutoID)
    End Sub

    ''' <summary>
    ''' Opens the access ID form, for the loaded user when one has an ID and in its default state
    ''' otherwise.
    ''' </summary>
    Private Sub ShowAccessIDManagement(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblAccessID.Click
        Dim MyAccess As AccessIDManagement
        If _UserInfo.UserInfoAutoID = Nothing Then
            MyAccess = New AccessIDManagement
        Else
            MyAccess = New AccessIDManagement(_UserInfo.UserInfoAutoID)
        End If
        MyAccess.ShowDialog()

    End Sub

    ''' <summary>
    ''' Delete removes the current right only while the grid itself has focus.
    ''' </summary>
    Private Sub dgvUserAccessRights_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvUserAccessRights.KeyDown
        Try
            If e.KeyCode = Keys.Delete And dgvUserAccessRights.Focused = True Then
                Call RemoveUserRights()
            End If
        Catch ex As Exception
            Call RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub
#End Region

#Region "  ExportToExcel Sub "

    ''' <summary>
    ''' Exports the access log between the two date labels to AccessLog.CSV. It joins the log with
    ''' applications and users and keeps only rows not marked deleted in any of the three tables.
    ''' </summary>
    Private Sub ExportToExcel(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblExportToExcel.Click
        Try
            ' The # marks wrap the label dates as date literals. The end date has 23:59:59 added
            ' so that logins on the last day are included.
            _MySql = "SELECT ApplicationTitle AS [Application Title],UserTitle AS [User Title],MachineName AS [Machine Name]," & _
                     "MachineIPAddress AS [Machine IP],FORMAT(LoginDateTime,'MMM dd yyyy hh:mm') AS [Login DateTime],FORMAT(LogoutDateTime,'MMM d yyyy hh:mm') AS [Logout DateTime]" & _
                     " FROM ((ST_UP_AccessLog INNER JOIN ST_UP_Application ON ST_UP_AccessLog.ApplicationAutoID=ST_UP_Application.ApplicationAutoID) " & _
                     "INNER JOIN ST_UP_UserInfo20 ON  ST_UP_AccessLog.UserAutoID=ST_UP_UserInfo20.UserInfoAutoID) " & _
                     "WHERE ST_UP_AccessLog.IsDeleted=0 AND ST_UP_Application.IsDeleted=0 AND LoginDateTime BETWEEN " & _
                     "#" & lblFromDate.Text & "# AND #" & lblToDate.Text & " 23:59:59# AND ST_UP_UserInfo20.IsDeleted=0 "
            Dim LogData As DataTable = DLLObjects.DB.ExecuteQuery(_MySql)
            ' An empty result shows a warning instead of writing an empty file.
            If LogData.Rows.Count = 0 Then
                Dim MessageBox As MessageBox2 = New MessageBox2("No results were found for specified criteria." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & _
                "Revise dates or other filters applicable and try again.", "No results were found", MessageBox2.MessageIcons.Warning, False, 5, Nothing, False)
                MessageBox.ShowDialog()
                Exit Sub
            End If
            DLLObjects.DB.ExportCSV(LogData, "AccessLog.CSV", "Access Log", "Between " & lblFromDate.Text & " and " & lblToDate.Text & Chr(13) & Chr(10), _
            True, True, True)
        Catch ex As Exception
            Call RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub

#End Region

#Region " CopyAccessRights Sub "

    ''' <summary>
    ''' Offers a list of other users who hold at least one active right. After confirmation, that
    ''' user's rights are copied onto the loaded user and the grid is repainted.
    ''' </summary>
    Private Sub CopyAccessRights(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCopyAccessRights.Click
        Try
            Dim dt As DataTable
            ' Checked again because the Ctrl shortcut can reach this handler while the link is
            ' disabled.
            If lblCopyAccessRights.Enabled = False Then Exit Sub
            ' DISTINCT collapses the one-row-per-right join into one row per user, and the current
            ' user is left out so it cannot be copied onto itself.
            _MySql = "SELECT DISTINCT UserInfoAutoID,UserTitle FROM ST_UP_UserInfo20 " & _
                     "INNER JOIN ST_UP_UserAccessRights ON ST_UP_UserInfo20.UserInfoAutoID=ST_UP_UserAccessRights.UserAutoID WHERE ST_UP_UserAccessRights.IsDeleted=0 AND ST_UP_UserInfo20.IsDeleted=0 AND " & _
                     " UserInfoAutoID<>'" & _UserInfo.UserInfoAutoID & "'"
            dt = DLLObjects.DB.ExecuteQuery(_MySql)
            Dim MyForm As ShowChoice
            MyForm = New ShowChoice("User(s)", ShowChoice.FORM_MODE.SELECT_MODE, dt, "UserInfoAutoID", "UserTitle", False, True, Nothing, False)
            MyForm.ShowDialog()
            If MyForm.GetResults.ReturnType = DLLObjects.MyReturnType.SELECT_CLOSE Then
                Dim MessageBox As MessageBox2 = New MessageBox2("Do You Want to Copy Access Rights of " & MyForm.GetResults.ReturnTitle & "?", "Access Rights", MessageBox2.MessageIcons.Question, False, 5, Nothing, False)
                MessageBox.ShowDialog()
                If MessageBox.GetResults = DLLObjects.MyReturnType.SELECT_CLOSE Then
                    Dim CopyKeyID As String = MyForm.GetResults.ReturnValue
                    Dim MyAccess As UP_UserAccessRights = New UP_UserAccessRights
                    ' The grid is repainted only when the copy reports success.
                    If MyAccess.CopyAccessRight(CopyKeyID, _UserInfo.UserInfoAutoID) = True Then
                        Call SetUserAccessRightsToGrid(Nothing)
                    End If
                End If
            End If
        Catch ex As Exception
            Call RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub
#End Region

#Region " Search Textbox of Rights "

    ''' <summary>
    ''' Enter reloads the rights grid filtered by title. Single quotes are doubled so that they stay
    ''' inside the SQL string literal.
    ''' </summary>
    Private Sub txtSearchRights_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearchRights.KeyDown
        Try
            ' Enter key was pressed 
            If e.KeyCode = Keys.Enter Then

                Me.txtSearchRights.Focus()

                ' With no saved user there are no rights to mark, so the search is skipped.
                If _UserInfo.UserInfoAutoID = Nothing Then Exit Sub
                Dim sSearchCondition As String = " AND AccessRightTitle LIKE '%" & txtSearchRights.Text.Trim.Replace("'", "''") & "%'"
                ' LoadAccessRights rebinds the grid with every row red, and
                ' SetUserAccessRightsToGrid then paints the granted rows green. The order matters
                ' because the repaint walks the rows that the first call bound.
                Call LoadAccessRights(sSearchCondition)
                Call SetUserAccessRightsToGrid(sSearchCondition)
            End If
        Catch ex As Exception
            Call RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub
#End Region

#Region " GranAccessRightsToUser Sub "

    ''' <summary>
    ''' A double-click toggles the current right. If the user already has an active link for it, the
    ''' link is removed, except for user 999. Otherwise a new link row is stored and the row turns
    ''' green.
    ''' </summary>
    Private Sub GranAccessRightsToUser(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvUserAccessRights.DoubleClick
        Try
            Dim AccessRightAutoID As String = dgvUserAccessRights.Item("colAccessRightAutoID", dgvUserAccessRights.CurrentRow.Index).Value
            Dim AccessRightID As Integer = dgvUserAccessRights.Item("colAccessRightID", dgvUserAccessRights.CurrentRow.Index).Value
            ' A True result is read as meaning an active link for this right, application and user
            ' already exists.
            If DLLObjects.DB.CheckUnique("ST_UP_UserAccessRights", "UserAccessRightsAutoID", "", "AccessRightAutoID", AccessRightAutoID, "AccessRightID=" & _
                AccessRightID & " AND ApplicationAutoID='" & DLLObjects.ApplicationInfo.ApplicationAutoID & "' AND UserAutoID='" & _UserInfo.UserInfoAutoID & "' AND IsDeleted=0 ") = True Then
                ' User 999 keeps every right, so double-clicking a granted row does nothing for
                ' that user.
                If _UserInfo.UserID = "999" Then Exit Sub
                Call RemoveUserRights()
                Exit Sub
            Else
                lblStatus.Text = Nothing
                ' An empty key creates a new link record, which Update then stores.
                _UP_UserAccessRights = New UP_UserAccessRights("")

                _UP_UserAccessRights.AccessRightAutoID = AccessRightAutoID
                _UP_UserAccessRights.AccessRightID = AccessRightID
                _UP_UserAccessRights.ApplicationAutoID = DLLObjects.ApplicationInfo.ApplicationAutoID
                _UP_UserAccessRights.UserAutoID = _UserInfo.UserInfoAutoID

                _UP_UserAccessRights.Update()

                ' The counter and row colour are updated in place, matching the removal path, so
                ' the label stays right without a reload.
                iGrantedRightsCount = iGrantedRightsCount + 1
                dgvUserAccessRights.CurrentRow.DefaultCellStyle.BackColor = MyGreen
                dgvUserAccessRights.CurrentRow.DefaultCellStyle.SelectionBackColor = MyGreen
                lblResultCount.Text = iGrantedRightsCount & " / " & dgvUserAccessRights.RowCount
            End If
        Catch ex As Exception
            Call RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub
#End Region

    Private Sub CloseForm(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblExit.Click
        Me.Close()
    End Sub

End Class
