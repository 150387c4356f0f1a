' Form for maintaining the saved SQL query records of the current application: it keeps their list
' in a cached DataTable, lets the user create, edit, find and remove one record at a time, and
' copies an Enum listing of them to the clipboard. LoadQueryData fills the cache on load and
' refills it after each save and each delete, so Find and GenerateEnum work from memory. The
' record being edited lives in _Query, which AddNew replaces with an empty one and
' SetDataToControls with a loaded one. The label reading "New" marks a record that has not yet
' been saved.
Option Explicit On
Imports System
Imports System.Data
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports System.Management

Public Class ManageSqlQuery

#Region "Local Variables"

    ''' <summary>
    ''' Record bound to the editor; AddNew sets it during load, and UpdateData and RemoveQuery act
    ''' on it.
    ''' </summary>
    Private _Query As Query
    ''' <summary>
    ''' Cached non-deleted rows for this application, ordered by QueryID; Find searches it in memory
    ''' and GenerateEnum walks it.
    ''' </summary>
    Private _QueryDataTable As DataTable = New DataTable
    ''' <summary>
    ''' SQL text buffer; LoadQueryData and GenerateQueryID each overwrite it before use.
    ''' </summary>
    Private MySQL As String = Nothing

#End Region

#Region "Constructor"

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Runs after InitializeComponent so the controls it styles already exist.
        ApplySkin()

    End Sub


    Private Sub ApplySkin()
        Skin.SkinForm(Me)
        Skin.SkinLogo(picLogo)
        Skin.SkinTitle(lblTitle)
        Skin.SkinPanel(pnlQuery)

        txtSearch.BackColor = Skin.NarrationColor
    End Sub

#End Region

    Private Sub FormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            LoadQueryData()
            ' Puts the form in new-record state so _Query is set before a save or remove is
            ' attempted.
            AddNew(Nothing, Nothing)

        Catch ex As Exception
            ShowError(Err())
        End Try

    End Sub

    Private Sub KeyOperations(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Try

            Select Case (e.KeyCode)


                'Exit from form
                Case Keys.Escape
                    Me.Close()
                    Exit Sub

                    'Search
                Case Keys.Enter
                    ' Enter counts as a search only when typed in the search box; elsewhere
                    ' nothing is done here.
                    If txtSearch.Focused() = True Then
                        Find(Nothing, Nothing)
                        Exit Sub
                    End If

                    'Add New Query
                Case e.Modifiers = Keys.Control And Keys.N
                    AddNew(lblAddNew, Nothing)
                    Exit Sub
                    'update/save query detaiils
                Case e.Modifiers = Keys.Control And Keys.S
                    UpdateData(lblUpdate, Nothing)
                    Exit Sub

                    'Search
                Case e.Modifiers = Keys.Control And Keys.F
                    Find(lblFind, Nothing)
                    Exit Sub

                Case e.Modifiers = Keys.Control And Keys.E
                    GenerateEnum(lblGenerateEnum, Nothing)
                    Exit Sub

                    'Remove Query
                Case e.Modifiers = Keys.Control And Keys.Delete
                    RemoveQuery(lblRemove, Nothing)
                    Exit Sub

                Case e.Modifiers = Keys.Control And Keys.A
                    If txtQueryText.Focused() = True Then
                        txtQueryText.SelectAll()
                        Exit Sub
                    End If

                    'Search query
                Case Keys.F3
                    'Move cursor to search box
                    txtSearch.Focus()
            End Select

        Catch ex As Exception
            ShowError(Err())
        End Try
    End Sub


    Private Sub LoadQueryData()

        Try

            ' The ID ordering carries through to the order of the members that GenerateEnum
            ' writes.
            MySQL = "SELECT QueryAutoID,QueryID,QueryTitle,QueryString,Description FROM " & _
            "ST_Query WHERE IsDeleted=0 AND ApplicationAutoID='" & ApplicationInfo.ApplicationAutoID & "'" & _
            " ORDER BY QueryID"

            ' Replaces the whole cache, so a change shows up in Find and GenerateEnum only after
            ' this runs again.
            _QueryDataTable = DB.ExecuteQuery(MySQL)

        Catch ex As Exception
            ShowError(Err())
        End Try

    End Sub


#Region "Button-->Click Events"

    Private Sub AddNew(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblAddNew.Click

        Try

            ' Fresh Query from an empty key; the "New" label set below is what SetDataToObject
            ' checks to assign an ID on first save.
            _Query = New Query("")

            txtQueryTitle.Text = Nothing
            txtQueryText.Text = Nothing
            txtQueryDescription.Text = Nothing
            txtSearch.Text = Nothing
            lblDispalyQueryID.Text = "New"

            'Clear status
            lblStatus.Text = Nothing

            'SetFocus
            txtQueryTitle.Focus()

        Catch ex As Exception
            ShowError(Err())
        End Try

    End Sub

    ''' <summary>
    ''' Stops at the first empty required field, with its message in lblStatus; a failure inside the
    ''' save comes back through SetDataToObject's rethrow to ShowError, so the success message is
    ''' skipped.
    ''' </summary>
    Private Sub UpdateData(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblUpdate.Click

        Try

            'Validating inputs
            If Not ValidateTextInput(txtQueryTitle, "Please Enter Title", lblStatus) Then
                Exit Sub
            End If

            If Not ValidateTextInput(txtQueryText, "Please Enter Query String", lblStatus) Then
                Exit Sub
            End If

            SetDataToObject()

            'If everything went successfully then show status message
            DisplayStatusMessage("'" & txtQueryTitle.Text & "' Query Updated Successfully", lblStatus, Color.Green)

            Exit Sub

        Catch ex As Exception
            ShowError(Err())
        End Try


    End Sub


#End Region


#Region "Update Data Related Operation on object & db level"

    Private Sub SetDataToObject()

        Try

            ' Only an unsaved record gets a new ID; an existing one keeps the ID already shown.
            If lblDispalyQueryID.Text = "New" Then
                lblDispalyQueryID.Text = GenerateQueryID()
            End If

            _Query.QueryID = lblDispalyQueryID.Text
            _Query.QueryTitle = txtQueryTitle.Text.Trim
            _Query.QueryString = txtQueryText.Text.Trim
            _Query.Description = txtQueryDescription.Text.Trim
            _Query.ApplicationAutoID = ApplicationInfo.ApplicationAutoID
            _Query.IsIgnored = False

            _Query.Update()

            ' Refreshes the cache so a new or renamed title can be found and enumerated at once.
            LoadQueryData()

        Catch ex As Exception
            Throw
        End Try

    End Sub


    ''' <summary>
    ''' Returns one more than the highest QueryID among non-deleted rows of every application, not
    ''' only the current one: a maximum of 7 gives 8, and a table with no such rows, where MAX
    ''' yields NULL, gives 1.
    ''' </summary>
    Private Function GenerateQueryID() As Integer
        ' If the lookup fails, the error is passed to the caller.
        GenerateQueryID = 0
        Try

            MySQL = "SELECT MAX(QueryID) AS QueryID FROM ST_Query WHERE IsDeleted=0"

            Dim objDataReader As OleDbDataReader = DB.LoadDataReader(MySQL)

            If objDataReader.Read() Then
                If IsDBNull(objDataReader("QueryID")) Then
                    GenerateQueryID = 1
                Else
                    GenerateQueryID = objDataReader("QueryID") + 1
                End If
            Else
                GenerateQueryID = 1
            End If

            objDataReader.Close()

        Catch ex As Exception
            Throw
        End Try

    End Function

#End Region


#Region "Find, Clear Find, Date Setup"
    Private Sub Find(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblFind.Click

        Try

            'Clear Status
            lblStatus.Text = Nothing

            'Try to search query by ID
            Dim result As DataRow() = _QueryDataTable.Select("QueryID=" & Val(txtSearch.Text.Trim) & "")

            'search query by title if nothing found via search by ID
            If result.Length <> 1 Then
                ' The wildcards on both sides make this a contains match: "Cust" finds "Get
                ' Customers".
                result = _QueryDataTable.Select("QueryTitle LIKE '*" & EscapeFilterText(txtSearch.Text.Trim) & "*'")
            End If


            'if one result found then load data to controls
            If result.Length = 1 Then
                ' Exactly one match is loaded at once by its QueryAutoID.
                SetDataToControls(result(0)("QueryAutoID"))
            Else

                'if we have multiple result then show them in a smart search
                Dim ss As New ShowSearch("Query", _QueryDataTable, "ID", "Title", "QueryAutoID", "QueryID", "QueryTitle")
                ' Zero or several matches open the picker over the whole cached table, not just
                ' the matches.
                ss.ShowDialog()

                ' Only a selection closes with SELECT_CLOSE; any other close leaves the editor
                ' unchanged.
                If ss.GetResults.ReturnType = MyReturnType.SELECT_CLOSE Then
                    SetDataToControls(ss.GetResults.ReturnColumnID)
                End If
            End If

        Catch ex As Exception
            ShowError(Err())
        End Try

    End Sub

    ''' <summary>
    ''' Builds a new Query from the key instead of reading the cached row, so the editor shows what
    ''' the Query object loads.
    ''' </summary>
    Private Sub SetDataToControls(ByVal QueryAutoID As String)

        Try
            'Clear Status
            lblStatus.Text = Nothing

            'Get query data into Query object
            _Query = New Query(QueryAutoID)

            'Set query id
            lblDispalyQueryID.Text = _Query.QueryID

            'Show query data to controls
            txtQueryTitle.Text = _Query.QueryTitle
            txtQueryText.Text = _Query.QueryString
            txtQueryDescription.Text = _Query.Description


            'SetFocus
            txtQueryTitle.Focus()

        Catch ex As Exception
            ShowError(Err())
        End Try


    End Sub

#End Region

#Region "Generate Enum"

    ''' <summary>
    ''' Writes one Enum member per cached row, named by upper-casing the title and turning spaces
    ''' into underscores: "Get Customers" with ID 4 gives "GET_CUSTOMERS = 4". Other characters in
    ''' the title are kept as they are.
    ''' </summary>
    Private Sub GenerateEnum(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblGenerateEnum.Click
        Try
            'Clear Status
            lblStatus.Text = Nothing

            ' With no rows nothing is copied, and the clipboard keeps its previous content.
            If _QueryDataTable.Rows.Count = 0 Then
                Exit Sub
            End If

            Dim enumText As String = Nothing
            Dim row As DataRow

            enumText = "Enum Query" & vbNewLine

            For Each row In _QueryDataTable.Rows

                enumText &= row.Item("QueryTitle").ToString().ToUpper().Replace(" ", "_") & " = " & row.Item("QueryID").ToString() & vbNewLine

            Next row


            enumText &= "End Enum"

            'Write to clipboard
            Clipboard.SetText(enumText)

        Catch ex As Exception
            ShowError(Err())
        End Try
    End Sub

#End Region

    Private Sub RemoveQuery(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblRemove.Click

        Try

            'clear status
            lblStatus.Text = Nothing

            'If no query is loaded then exit
            If _Query.QueryAutoID = Nothing Then Exit Sub

            ' Removal needs the dialog to close with SELECT_CLOSE; any other result leaves the
            ' record in place.
            Dim msg As New MessageBox2("Do you really want to remove Query " & vbNewLine & "'" & _Query.QueryTitle & "'?", "Remove", MessageBox2.MessageIcons.Question)
            msg.ShowDialog()


            'if user clicks yes to delete the query
            If msg.GetResults = MyReturnType.SELECT_CLOSE Then
                ' The cache reload and AddNew that follow drop the removed row from searches and
                ' replace _Query, so a later save starts a new record.
                _Query.Delete(_Query.QueryAutoID)

                'Reload data table
                LoadQueryData()


                'After delete prepare a new query
                AddNew(Nothing, Nothing)
            End If

        Catch ex As Exception
            ShowError(Err())
        End Try


    End Sub


#Region "Handling Focus Effect"

    ''' <summary>
    ''' Shared handler for the three editing boxes; the search box keeps its own fixed colour from
    ''' ApplySkin.
    ''' </summary>
    Private Sub LostFocusForTextBox(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQueryTitle.LostFocus, txtQueryDescription.LostFocus, _
    txtQueryText.LostFocus

        Skin.SetHoverColor(sender, Skin20.FocusType.LostFocus)

    End Sub

    Private Sub GotFocusForTextBox(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQueryTitle.GotFocus, txtQueryDescription.GotFocus, _
     txtQueryText.GotFocus

        Skin.SetHoverColor(sender, Skin20.FocusType.GotFocus)

    End Sub

#End Region

    ''' <summary>
    ''' Closes the form, as Escape does in KeyOperations.
    ''' </summary>
    Private Sub CloseForm(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblExit.Click
        Me.Close()
    End Sub


End Class
