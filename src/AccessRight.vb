''' <summary>
''' Maintains the list of access rights for the current application in a Windows form: a searchable
''' grid on one side and an edit panel for title, ID and description on the other. Data flows from
''' the grid into the edit controls on double-click or Enter, then back through SetDataToObject and
''' the held UP_AccessRights object when saved, after which the grid is reloaded and the panel is
''' reset for a new entry. The _AccessRight field is the shared state that links loading, saving and
''' removing. Every handler catches its own exceptions and passes them to ShowError, so a failure is
''' reported without closing the form.
''' </summary>
Public Class AccessRight

#Region "Declarations"
    ''' <summary>
    ''' The record being edited: AddNew replaces it with a fresh object, and SetDataToControls
    ''' replaces it with the row picked in the grid. Update and Delete are called on whichever
    ''' object it holds at that moment.
    ''' </summary>
    Dim _AccessRight As UP_AccessRights
#End Region

#Region "Constructors"
    ''' <summary>
    ''' Skinning runs after InitializeComponent because it restyles controls that only exist once
    ''' the designer code has created them.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ApplySkin()
    End Sub
#End Region

#Region "Functions And Subroutines"
    'Purpose   : To Skin the Form
    'Arguments : None
    Private Sub ApplySkin()
        ' The header labels are skinned separately from the grid because they sit above it and
        ' also act as sort buttons in SortData.
        Try
            DLLObjects.Skin.SkinForm(Me)
            DLLObjects.Skin.SkinLogo(picLogo)
            DLLObjects.Skin.SkinTitle(lblTitle, Nothing)
            DLLObjects.Skin.SkinPanel(Me.pnlAccessRight, Nothing)
            DLLObjects.Skin.SkinGrid(dgvAccessRight, Nothing)
            DLLObjects.Skin.SkinCellHeader(lbldgvID, Nothing)
            DLLObjects.Skin.SkinCellHeader(lbldgvTitle, Nothing)
            DLLObjects.Skin.SkinCellHeader(lbldgvDescription, Nothing)
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    'Purpose   : To Initialize the Form Data
    'Arguments : None
    Private Sub FormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The grid is loaded before AddNew so the edit panel starts empty. Focus then goes to the
        ' search box, overriding the focus set inside both calls.
        Try
            SetDataToGrid()
            AddNew()
            Me.txtSearch.Focus()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
#Region "Keyboard Operations"
    Private Sub KeyOperations(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Escape
                    Me.Close()

                Case e.Modifiers = Keys.Control And Keys.S
                    UpdateData()

                Case e.Modifiers = Keys.Control And Keys.F
                    SetDataToGrid()

                Case e.Modifiers = Keys.Control And Keys.N
                    AddNew()

                Case e.Modifiers = Keys.Control And Keys.E
                    GenerateEnum()

                Case Keys.F4, Keys.Up, Keys.Down
                    dgvAccessRight.Focus()

                Case Keys.F3
                    txtSearch.Focus()

                Case Keys.Enter
                    ' Enter means different things depending on focus: save from the last edit
                    ' box, load the current grid row, or run the search. From any other control it
                    ' moves to the next field.
                    If txtDescription.Focused Then
                        UpdateData()
                    ElseIf dgvAccessRight.Focused Then
                        SetDataToControls()
                    ElseIf txtSearch.Focused Then
                        SetDataToGrid()
                    Else
                        SendKeys.Send("{TAB}")
                    End If

            End Select
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
#End Region

#Region "Update Data"
    'Purpose   : To Update the records in the table
    'Arguments : None
    Private Sub UpdateData(Optional ByVal sender As Object = Nothing, Optional ByVal e As EventArgs = Nothing) Handles cmdUpdate.Click
        Try
            lblStatus.Text = Nothing


            ' Each check writes its message to lblStatus and stops the save at the first empty
            ' field, so the title is checked before the description.
            If Not ValidateTextInput(txtAccessRightTitle, "Please Enter the Access Right Title", lblStatus, InputType.TEXT) Then Exit Sub
            If Not ValidateTextInput(txtDescription, "Please Enter the Description", lblStatus, InputType.TEXT) Then Exit Sub

            ' The current record's auto ID is passed along with the title. A True result is
            ' treated as a duplicate title and stops the save before anything is written.
            If DLLObjects.DB.CheckUnique("ST_UP_AccessRights", "AccessRightAutoID", _AccessRight.AccessRightAutoID, "AccessRightTitle", txtAccessRightTitle.Text.Trim, Nothing) Then
                DisplayStatusMessage("Access Right '" & txtAccessRightTitle.Text.Trim & "' Already Exist", lblStatus, Color.Red, True)
                Exit Sub
            End If



            ' A new ID is generated only for unsaved entries. An edited record keeps the ID that
            ' SetDataToControls placed in the label.
            If lblAccessRightID.Text = "NEW" Then GenerateAccessRightID()
            SetDataToObject()
            ' The grid is reloaded after saving so the new or changed row is visible before it is
            ' searched for below.
            SetDataToGrid()

            For Each row As DataGridViewRow In dgvAccessRight.Rows
                ' Reselects the saved row by matching its trimmed title, so the user can see where
                ' the record landed. The loop stops at the first match.
                If (row.Cells("colAccessRightTitle").Value = txtAccessRightTitle.Text.Trim) Then
                    dgvAccessRight.CurrentCell = dgvAccessRight("colAccessRightTitle", row.Index)
                    dgvAccessRight.CurrentRow.Selected = True
                    Exit For
                End If
            Next

            AddNew()

        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    'Purpose   : To Clear the Controls for entering New Data
    'Arguments : None
    Private Sub AddNew()
        Try

            ' The "NEW" marker is what UpdateData checks to decide whether to generate an ID.
            lblAccessRightID.Text = "NEW"
            txtAccessRightTitle.Text = Nothing
            txtDescription.Text = Nothing
            ' Swapping in a fresh object means a later save no longer writes over the record that
            ' was loaded previously.
            _AccessRight = New UP_AccessRights("")
            txtAccessRightTitle.Focus()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    'Purpose   : To set the data to the object
    'Arguments : None
    Private Sub SetDataToObject()
        Try
            ' The record is tied to the running application, matching the ApplicationAutoID filter
            ' used in every query on this form.
            _AccessRight.ApplicationAutoID = DLLObjects.ApplicationInfo.ApplicationAutoID
            _AccessRight.AccessRightTitle = txtAccessRightTitle.Text
            _AccessRight.AccessRightID = lblAccessRightID.Text
            _AccessRight.AccessRightDescription = txtDescription.Text
            _AccessRight.Update()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    'Purpose   : To Display the selected row data in the controls     
    'Arguments : None
    Private Sub SetDataToControls(Optional ByVal sender As Object = Nothing, Optional ByVal e As EventArgs = Nothing) Handles dgvAccessRight.DoubleClick
        Try
            lblStatus.Text = Nothing
            If dgvAccessRight.Rows.Count = 0 Then Exit Sub

            Dim MyID As String
            ' The hidden auto ID of the current row identifies which record to load. Titles and
            ' IDs shown in the grid are not used for this.
            MyID = Me.dgvAccessRight("colAccessRightAutoID", dgvAccessRight.CurrentRow.Index).Value.ToString
            _AccessRight = New UP_AccessRights(MyID)
            txtAccessRightTitle.Text = _AccessRight.AccessRightTitle
            ' Val turns the stored ID into a number for display; for example, "7" shows as 7.
            ' Because the label is no longer "NEW", the next save keeps this ID.
            lblAccessRightID.Text = Val(_AccessRight.AccessRightID.ToString)
            txtDescription.Text = _AccessRight.AccessRightDescription
            txtAccessRightTitle.Focus()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    'Purpose   : To Get the AccessRights from the table and display on the grid
    'Arguments : None
    Private Sub SetDataToGrid(Optional ByVal sender As Object = Nothing, Optional ByVal e As EventArgs = Nothing) Handles lblSearch.Click
        Try
            lblStatus.Text = Nothing
            Dim strQuery As String
            ' Only undeleted rows of this application are listed, matched on title or ID
            ' containing the search text. Single quotes are doubled so they stay inside the SQL
            ' literals. An empty search box gives '%%', which lists every row.
            strQuery = "SELECT * FROM ST_UP_AccessRights WHERE IsDeleted=0 AND ApplicationAutoID='" & Replace(DLLObjects.ApplicationInfo.ApplicationAutoID, "'", "''") & "' AND (AccessRightTitle LIKE '%" & Replace(txtSearch.Text.Trim, "'", "''") & "%' OR AccessRightID LIKE '%" & Replace(txtSearch.Text.Trim, "'", "''") & "%') ORDER BY AccessRightID"
            Dim dtbAccessRight As DataTable = DLLObjects.DB.ExecuteQuery(strQuery)
            ' With exactly one match, focus goes to the grid so Enter loads it at once; otherwise
            ' the user stays in the search box to refine the search.
            If dtbAccessRight.Rows.Count = 1 Then
                dgvAccessRight.Focus()
            Else
                txtSearch.Focus()
            End If
            dgvAccessRight.DataSource = dtbAccessRight
            lblResultCount.Text = dgvAccessRight.Rows.Count.ToString

        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

#End Region

#Region "Hover Color For TextBoxes"
    Private Sub LostFocusForTextBox(ByVal sender As Object, ByVal e As EventArgs) Handles txtSearch.LostFocus, txtAccessRightTitle.LostFocus, txtDescription.LostFocus
        ' Call the common functions to set the color of the control
        DLLObjects.Skin.SetHoverColor(sender, Skin20.FocusType.LostFocus)
    End Sub

    Private Sub GotFocusForTextBox(ByVal sender As Object, ByVal e As EventArgs) Handles txtSearch.GotFocus, txtAccessRightTitle.GotFocus, txtDescription.GotFocus
        ' Call the common functions to set the color of the control
        DLLObjects.Skin.SetHoverColor(sender, Skin20.FocusType.GotFocus)
    End Sub
#End Region
#Region "Generate AccessRightID"
    'Purpose   : To Generate the Access Right in Serial Order 
    'Arguments : None
    Private Sub GenerateAccessRightID()
        Try
            Dim strQuery As String
            ' The highest ID for this application is taken without an IsDeleted filter, so IDs of
            ' removed rights are not handed out again. With no rows the query yields 0.
            strQuery = "SELECT IIF(ISNULL(MAX(AccessRightID)),0,(MAX(AccessRightID))) AS MyAccessRightID FROM ST_UP_AccessRights WHERE ApplicationAutoID='" & Replace(DLLObjects.ApplicationInfo.ApplicationAutoID, "'", "''") & "'"
            Dim DTB As DataTable
            DTB = DLLObjects.DB.ExecuteQuery(strQuery)

            ' The next ID is the maximum plus one; a maximum of 12 gives 13, and an empty table
            ' gives 1.
            lblAccessRightID.Text = Val(DTB.Rows(0).Item("MyAccessRightID")) + 1
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
#End Region

#Region "Generate Enum"
    Private Sub GenerateEnum(Optional ByVal sender As Object = Nothing, Optional ByVal e As EventArgs = Nothing) Handles lblGenerateEnum.Click
        Try
            lblStatus.Text = Nothing
            Dim strQuery As String
            Dim strEnumText As String
            strEnumText = Nothing

            strQuery = "SELECT DISTINCT AccessRightID,AccessRightTitle FROM ST_UP_AccessRights WHERE IsDeleted=0 AND ApplicationAutoID='" & Replace(DLLObjects.ApplicationInfo.ApplicationAutoID, "'", "''") & "'"
            Dim DTB As DataTable
            DTB = DLLObjects.DB.ExecuteQuery(strQuery)
            ' With no rows the clipboard is left unchanged.
            If DTB.Rows.Count = 0 Then Exit Sub

            strEnumText = "Enum AccessRights" & vbNewLine
            For Each row As DataRow In DTB.Rows
                ' Each title becomes an upper-case member name with spaces replaced by
                ' underscores; for example, "View Reports" with ID 3 becomes VIEW_REPORTS = 3.
                strEnumText &= row("AccessRightTitle").ToString().ToUpper().Replace(" ", "_") & " = " & row("AccessRightID").ToString() & vbNewLine
            Next

            strEnumText &= "End Enum"
            ' The generated Enum block is placed on the clipboard so it can be pasted into code.
            Clipboard.SetText(strEnumText)

        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

#End Region

#Region " Context Menu Operation"
    Private Sub RemoveAccessRight(ByVal sender As Object, ByVal e As EventArgs) Handles tsmRemove.Click
        Try
            lblStatus.Text = Nothing

            If dgvAccessRight.Rows.Count = 0 Then Exit Sub
            Dim MyTitle As String
            Dim MyID As String
            MyTitle = dgvAccessRight("colAccessRightTitle", dgvAccessRight.CurrentRow.Index).Value
            MyID = dgvAccessRight("colAccessRightAutoID", dgvAccessRight.CurrentRow.Index).Value

            ' A right still referenced in ST_UP_UserAccessRights is refused before the
            ' confirmation is shown, so assigned rights cannot be removed.
            If DLLObjects.DB.GetRowCount("ST_UP_UserAccessRights", "AccessRightAutoID='" & Replace(MyID, "'", "''") & "'") > 0 Then
                DisplayStatusMessage("Access Right '" & MyTitle & "' cannot be removed", lblStatus, Color.Red, True)
                Exit Sub
            End If

            Dim Message As New MessageBox2("Do you want to Remove Access Right '" & MyTitle & "' ?", "Remove Access Right", MessageBox2.MessageIcons.Question, False, 5, Nothing, False)
            Message.ShowDialog()


            ' Only the SELECT_CLOSE result counts as confirmation; any other result leaves the
            ' record in place.
            If Message.GetResults = DLLObjects.MyReturnType.SELECT_CLOSE Then
                _AccessRight.Delete(MyID)
                DisplayStatusMessage(MyTitle & " Removed Successfully", lblStatus, Color.Green, True)
                ' The grid is reloaded and the panel reset so the removed row is not shown and is
                ' not left loaded for editing.
                SetDataToGrid()
                AddNew()

            End If
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
#End Region
    Private Sub SortData(ByVal sender As Object, ByVal e As EventArgs) Handles lbldgvID.Click, lbldgvTitle.Click
        lblStatus.Text = Nothing
        ' The clicked header label's Tag names the grid column to sort by. The sort is always
        ' ascending.
        dgvAccessRight.Sort(dgvAccessRight.Columns.Item(DirectCast(sender, Label).Tag), System.ComponentModel.ListSortDirection.Ascending)
    End Sub

    Private Sub CloseForm(ByVal sender As Object, ByVal e As EventArgs) Handles lblExit.Click
        ' This does the same as the Escape key in KeyOperations.
        Me.Close()
    End Sub
#End Region

End Class
