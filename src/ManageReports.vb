''' <summary>
''' Manage Reports
''' </summary>
Public Class ManageReports

#Region "Variables"

    ''' <summary>
    ''' _ReportsM30 is the report header row being edited; AddNew, SetDataToControls and
    ''' AddReportOrderIn replace it. _ReportsR30 is rebuilt for each save, load or delete of a
    ''' single report variable row.
    ''' </summary>
    Private _ReportsM30 As ReportsM30, _ReportsR30 As ReportsR30
    ''' <summary>
    ''' MySQL is a shared query buffer that several methods overwrite in turn. _ReportsRAutoID is
    ''' the key of the variable row loaded from the grid. It is passed to the ReportsR30 constructor
    ''' on save, and ClearReportVariableControls resets it to Nothing.
    ''' </summary>
    Private MySQL As String = Nothing, _ReportsRAutoID As String
    ''' <summary>
    ''' The two lookup tables feed the alignment and data type combos, and BindDataToGrid reads them
    ''' to turn stored codes into titles. _ReportData caches the report list used by Find and
    ''' GenerateEnum. _ReportID is -1 until SetDataToObject assigns a generated ID.
    ''' </summary>
    Private _ReportTextAlignment As New DataTable(), _ReportVariablesDataType As New DataTable, _ReportData As New DataTable(), _ReportID As Integer = -1

#End Region

#Region "Constructors"

    ''' <summary>
    ''' Manage Reports
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Must run after InitializeComponent, because every skinned control has to exist first.
        ApplySkin()

    End Sub

#End Region

#Region "Methods"

    ''' <summary>
    ''' Apply Skins
    ''' </summary>
    Private Sub ApplySkin()
        ' The calls run in sequence, so the first exception skips the remaining controls and is
        ' shown through ShowError.
        Try
            DLLObjects.Skin.SkinForm(Me)
            DLLObjects.Skin.SkinLogo(picLogo)
            DLLObjects.Skin.SkinTitle(lblTitle, Nothing)
            DLLObjects.Skin.SkinPanel(pnlTop, Nothing)
            DLLObjects.Skin.SkinPanel(pnlBottom, Nothing)
            DLLObjects.Skin.SkinGrid(dgvReportVariables, Nothing)
            DLLObjects.Skin.SkinCellHeader(lbldgvLoopID, Nothing)
            DLLObjects.Skin.SkinCellHeader(lbldgvReplaceDataType, Nothing)
            DLLObjects.Skin.SkinCellHeader(lbldgvReplaceFLD, Nothing)
            DLLObjects.Skin.SkinCellHeader(lbldgvReplaceFormat, Nothing)
            DLLObjects.Skin.SkinCellHeader(lbldgvReplacePAD, Nothing)
            DLLObjects.Skin.SkinCellHeader(lbldgvReplaceVAR, Nothing)
            DLLObjects.Skin.SkinCellHeader(lbldgvTextAlign, Nothing)
            txtSearch.BackColor = DLLObjects.Skin.NarrationColor
        Catch ex As Exception
            ' Passes the VB Err object rather than ex; every handler in this form reports errors
            ' this way.
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Form Load
    ''' </summary>
    Private Sub FormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Order matters. The alignment and data type tables must be filled before AddNew, which
        ' reaches BindDataToGrid, and BindDataToGrid looks codes up in them. LoadReportData fills
        ' the cache that Find uses.
        Try
            LoadReportMode()
            LoadReportTextAlignment()
            LoadDataType()
            LoadReportData()
            ' Starts the form in the blank new-report state with ReportID -1.
            AddNew(Nothing, Nothing)
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Manage key Operations
    ''' </summary>
    Private Sub KeyOperations(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            ' Each Ctrl case value is worked out when it is tested. (e.Modifiers = Keys.Control)
            ' is True (-1) or False (0), so with Ctrl held, -1 And Keys.N gives Keys.N (78).
            ' Without Ctrl the value is 0, which never equals a pressed key.
            Select Case e.KeyCode
                Case Keys.Escape
                    Me.Close()
                ' Enter is routed by focus: in the search box it searches, in the grid it loads
                ' the current variable, and in the data type combo it saves the variable.
                Case Keys.Enter
                    If txtSearch.Focused = True Then
                        Call Find(lblFind, Nothing)
                    ElseIf dgvReportVariables.Focused = True Then
                        Call SetReportVariablesToControls(dgvReportVariables, Nothing)
                    ElseIf cmbReplaceDataType.Focused = True Then
                        Call SaveReportVariables(cmdSave, Nothing)
                    End If

                Case ((e.Modifiers = Keys.Control) And Keys.N)
                    Call AddNew(lblAddNew, Nothing)
                Case ((e.Modifiers = Keys.Control) And Keys.S)
                    Call UpdateData(lblUpdate, Nothing)
                Case ((e.Modifiers = Keys.Control) And Keys.F)
                    Call Find(lblFind, Nothing)
                Case ((e.Modifiers = Keys.Control) And Keys.E)
                    Call GenerateEnum(lblGenerateEnum, Nothing)
                ' Ctrl+Delete is tested before the plain Delete case below. With Ctrl held this
                ' case matches first and removes the whole report. Without Ctrl its value is 0, so
                ' plain Delete falls through to removing a variable.
                Case ((e.Modifiers = Keys.Control) And Keys.Delete)
                    Call RemoveReport(lblRemove, Nothing)
                Case ((e.Modifiers = Keys.Control) And Keys.D)
                    Call AddReportOrderIn(lblAddReportOrderIn, Nothing)
                Case ((e.Modifiers = Keys.Control) And Keys.A)
                    ' Ctrl+A selects all only in the report text box; elsewhere the key does
                    ' nothing here.
                    If txtReportText.Focused = True Then
                        txtReportText.SelectAll()
                    End If

                Case Keys.Delete
                    If dgvReportVariables.Focused = True Then
                        Call RemoveReportVariables(Nothing, Nothing)
                    End If

                Case Keys.F3
                    txtSearch.Focus()
                Case Keys.F2
                    txtReplaceVAR.Focus()
                Case Keys.F4
                    dgvReportVariables.Focus()
                ' The empty branches leave arrow keys to the three combos so they can change their
                ' selection. From any other control the arrows move focus into the grid.
                Case Keys.Up, Keys.Down
                    If cmbReportMode.Focused = True Then

                    ElseIf cmbTextAlign.Focused = True Then

                    ElseIf cmbReplaceDataType.Focused = True Then

                    Else
                        dgvReportVariables.Focus()
                    End If

            End Select
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Load Report Modes
    ''' </summary>
    Private Sub LoadReportMode()
        Try
            ' The ID column is typed Int32, so cmbReportMode.SelectedValue is an Integer.
            ' UpdateData compares it with the stored ReportModeID, and SetDataToObject saves it.
            Dim myTable As New DataTable, myRow As DataRow
            myTable.Columns.Add("ReportModeTypeID", Type.GetType("System.Int32"))
            myTable.Columns.Add("ReportModeType")

            Dim modeValuesTitle As New ArrayList

            modeValuesTitle.Add("HTML")
            modeValuesTitle.Add("ASCII")

            Dim Count As Integer
            ' The mode ID is the position in the list: HTML is 0 and ASCII is 1. This is the
            ' ReportModeID written to and read from ST_ReportsM30.
            For Count = 0 To modeValuesTitle.Count - 1
                myRow = myTable.NewRow()
                myRow("ReportModeTypeID") = Count
                myRow("ReportModeType") = modeValuesTitle(Count)
                myTable.Rows.Add(myRow)
            Next

            cmbReportMode.DataSource = myTable
            cmbReportMode.DisplayMember = "ReportModeType"
            cmbReportMode.ValueMember = "ReportModeTypeID"

        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Load TextAlignment
    ''' </summary>
    Private Sub LoadReportTextAlignment()
        ' Adds columns to a field-level table, so this must run only once per form. A second call
        ' would try to add the same column names again.
        Try

            _ReportTextAlignment.Columns.Add("TextAlignTitle")
            _ReportTextAlignment.Columns.Add("TextAlignValue")
            Dim myRow As DataRow, collection As New Specialized.NameValueCollection

            collection.Add("Center", "C")
            collection.Add("Left", "L")
            collection.Add("Right", "R")

            Dim mykey As String, myValue() As String
            ' Keys come back in the order they were added, giving the rows Center/C, Left/L,
            ' Right/R. GetValues returns an array, and only its first element is used. The
            ' one-letter code is what gets stored in TextAlign.
            For Each mykey In collection.Keys
                myValue = collection.GetValues(mykey)
                myRow = _ReportTextAlignment.NewRow()
                myRow("TextAlignTitle") = mykey
                myRow("TextAlignValue") = myValue(0)
                _ReportTextAlignment.Rows.Add(myRow)
            Next

            'Set table as Combobox datasource
            cmbTextAlign.DataSource = _ReportTextAlignment
            cmbTextAlign.DisplayMember = "TextAlignTitle"
            cmbTextAlign.ValueMember = "TextAlignValue"
            ' Clearing the collection does not affect the table, because the rows were already
            ' copied out of it.
            collection.Clear()

        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Load DataType
    ''' </summary>
    Private Sub LoadDataType()
        Try

            ' These columns are untyped, so DataTypeValue holds strings "0", "1" and "2".
            ' SetReportVariablesToControls therefore sets the combo with ReplaceDataType.ToString.
            _ReportVariablesDataType.Columns.Add("DataType")
            _ReportVariablesDataType.Columns.Add("DataTypeValue")

            Dim modeValuesTitle As New ArrayList, myRow As DataRow

            modeValuesTitle.Add("Numeric")
            modeValuesTitle.Add("Text")
            modeValuesTitle.Add("Date")

            Dim Count As Integer
            ' Numeric maps to 0, Text to 1 and Date to 2, which are the ReplaceDataType values
            ' saved for a variable.
            For Count = 0 To modeValuesTitle.Count - 1
                myRow = _ReportVariablesDataType.NewRow()
                myRow("DataType") = modeValuesTitle(Count)
                myRow("DataTypeValue") = Count
                _ReportVariablesDataType.Rows.Add(myRow)
            Next

            cmbReplaceDataType.DataSource = _ReportVariablesDataType
            cmbReplaceDataType.DisplayMember = "DataType"
            cmbReplaceDataType.ValueMember = "DataTypeValue"
            modeValuesTitle.Clear()

        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Load Report Data
    ''' </summary>
    Private Sub LoadReportData()
        Try
            ' Lists non-deleted headers for the current application, company and location, ordered
            ' by ReportID. The list includes extra order rows that share a ReportID with their
            ' main report.
            MySQL = "SELECT ReportMAutoID,ReportID,ReportTitle FROM ST_ReportsM30 WHERE IsDeleted=0 AND ApplicationAutoID='" & DLLObjects.ApplicationInfo.ApplicationAutoID & "' AND CompanyID='" & DLLObjects.CurrentUser.LoginInfo.CompanyID & "' AND LocationID='" & DLLObjects.CurrentUser.LoginInfo.LocationID & "' ORDER BY ReportID"
            ' Replaces the cache outright. Find and GenerateEnum see the new list only after this
            ' runs, which is why SetDataToObject and RemoveReport call it again.
            _ReportData = DLLObjects.DB.ExecuteQuery(MySQL)
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Add New Report
    ''' </summary>
    Private Sub AddNew(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblAddNew.Click
        Try
            ' An empty-key header object means the next UpdateData saves a new row.
            _ReportsM30 = New ReportsM30("")
            ' -1 makes SetDataToObject generate a fresh ReportID. BindDataToGrid also queries
            ' variables for ReportID -1 while this state lasts.
            _ReportID = -1
            txtReportTitle.Text = Nothing
            txtReportText.Text = Nothing
            txtCompanyID.Text = 0
            txtLocationID.Text = 0
            ' Order 0 marks the main entry of a report. AddReportOrderIn sets higher orders.
            lblDisplayReportOrder.Text = 0
            Call ClearReportVariableControls()
            ' Variables cannot be saved until the header has been updated and has a ReportID.
            ' UpdateData and SetDataToControls enable the button again.
            cmdSave.Enabled = False
            txtReportTitle.Focus()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Update Report
    ''' </summary>
    Private Sub UpdateData(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblUpdate.Click
        Try
            ' Checks run in order, and the first empty field stops the update with a status
            ' message.
            If Not ValidateTextInput(txtReportTitle, "Enter Report Title", lblStatus, InputType.TEXT) Then Exit Sub
            If Not ValidateTextInput(txtCompanyID, "Enter Company ID", lblStatus, InputType.TEXT) Then Exit Sub
            If Not ValidateTextInput(txtLocationID, "Enter Location ID", lblStatus, InputType.TEXT) Then Exit Sub
            If Not ValidateTextInput(txtReportText, "Enter Report String", lblStatus, InputType.TEXT) Then Exit Sub

            ' A main entry (order 0) must have a title that CheckUnique accepts among order-0 rows
            ' of this application. The current ReportMAutoID is passed in alongside the title.
            If (CDbl(lblDisplayReportOrder.Text) = 0) AndAlso (DLLObjects.DB.CheckUnique("ST_ReportsM30", "ReportMAutoID", _ReportsM30.ReportMAutoID, "ReportTitle", txtReportTitle.Text.Trim, "ApplicationAutoID='" & DLLObjects.ApplicationInfo.ApplicationAutoID & "' AND ReportOrder=0")) Then
                Call DisplayStatusMessage("'" & txtReportTitle.Text.Trim & "' Already Present", lblStatus, Color.Red, True)
                txtReportTitle.Focus()
                Exit Sub
            ElseIf CDbl(lblDisplayReportOrder.Text) > 0 Then
                'Verify the Report Title,Mode with Database
                Dim myDataReader As OleDb.OleDbDataReader = DLLObjects.DB.LoadDataReader("SELECT ReportTitle,ReportModeID,CompanyID,LocationID FROM ST_ReportsM30 WHERE ReportID=" & _ReportID & " AND IsDeleted=0 AND ApplicationAutoID='" & DLLObjects.ApplicationInfo.ApplicationAutoID & "' AND CompanyID='" & DLLObjects.CurrentUser.LoginInfo.CompanyID & "' AND LocationID='" & DLLObjects.CurrentUser.LoginInfo.LocationID & "'")
                If myDataReader.Read Then
                    If myDataReader("ReportTitle").ToString <> txtReportTitle.Text.Trim Then
                        myDataReader.Close() : Call DisplayStatusMessage("Report Title not Matched", lblStatus, Color.Red, True) : txtReportTitle.Focus() : Exit Sub
                    ElseIf myDataReader("ReportModeID") <> cmbReportMode.SelectedValue Then
                        myDataReader.Close() : Call DisplayStatusMessage("Report Mode not Matched", lblStatus, Color.Red, True) : cmbReportMode.Focus() : Exit Sub
                    ElseIf myDataReader("CompanyID").ToString <> txtCompanyID.Text.Trim Then
                        myDataReader.Close() : Call DisplayStatusMessage("Company ID not Matched", lblStatus, Color.Red, True) : txtCompanyID.Focus() : Exit Sub
                    ElseIf myDataReader("LocationID").ToString <> txtLocationID.Text.Trim Then
                        myDataReader.Close() : Call DisplayStatusMessage("LocationID ID not Matched", lblStatus, Color.Red, True) : txtLocationID.Focus() : Exit Sub
                    End If
                End If
                ' The reader is closed on every path, including each early exit above, before the
                ' next query runs.
                myDataReader.Close()
            End If

            ' SetDataToObject rethrows its errors. A failed save lands in the Catch below, so the
            ' button stays disabled and no success message appears.
            SetDataToObject()
            cmdSave.Enabled = True
            Call DisplayStatusMessage("'" & txtReportTitle.Text.Trim & "' Updated Successfully", lblStatus, Color.Green, True)
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Set Data to Obj
    ''' </summary>
    Private Sub SetDataToObject()
        Try
            ' An ID is generated only on the first update of a new report. Later updates and added
            ' orders reuse _ReportID.
            If _ReportID = -1 Then _ReportID = GenerateReportID()
            _ReportsM30.ReportID = _ReportID
            _ReportsM30.ReportTitle = txtReportTitle.Text.Trim.ToString
            _ReportsM30.ReportModeID = CInt(cmbReportMode.SelectedValue)
            _ReportsM30.ReportOrder = CInt(lblDisplayReportOrder.Text)
            _ReportsM30.CompanyID = txtCompanyID.Text.Trim
            _ReportsM30.LocationID = txtLocationID.Text.Trim
            _ReportsM30.ApplicationAutoID = DLLObjects.ApplicationInfo.ApplicationAutoID
            _ReportsM30.ReportText = txtReportText.Text.Trim
            ' After the save, the cache is reloaded so Find and GenerateEnum include the saved
            ' header.
            _ReportsM30.Update()
            Call LoadReportData()
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Generate New ReportID
    ''' </summary>
    Public Function GenerateReportID() As Integer
        GenerateReportID = 0
        Try
            Dim myDataReader As OleDb.OleDbDataReader
            ' Takes the highest non-deleted ReportID for this company and location. The
            ' application is not part of this filter.
            MySQL = "SELECT MAX(ReportID)As ReportID FROM ST_ReportsM30 WHERE IsDeleted=0 AND CompanyID='" & DLLObjects.CurrentUser.LoginInfo.CompanyID & "' AND LocationID='" & DLLObjects.CurrentUser.LoginInfo.LocationID & "'"
            myDataReader = DLLObjects.DB.LoadDataReader(MySQL)
            ' The result starts at 101. With no rows MAX is NULL, giving 101. A maximum of 57 is
            ' raised to 100 and then gives 101. A maximum of 140 gives 141. If Read returns False,
            ' the result stays 0.
            If myDataReader.Read() Then
                If IsDBNull(myDataReader("ReportID")) Then
                    GenerateReportID = 101
                Else
                    If myDataReader("ReportID") <= 100 Then GenerateReportID = 100 Else GenerateReportID = CInt(myDataReader("ReportID"))
                    GenerateReportID += 1
                End If
            End If
            myDataReader.Close()
        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Find the Report
    ''' </summary>
    Private Sub Find(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblFind.Click
        Try
            lblStatus.Text = Nothing
            Dim foundRows() As System.Data.DataRow, SearchForm As ShowSearch

            'Searching Report Based on ReportID
            foundRows = _ReportData.Select("ReportID=" & Val(txtSearch.Text.Trim) & "")

            'Find the report title based on contains search
            If (foundRows.Length <> 1) Then foundRows = _ReportData.Select("ReportTitle LIKE '*" & EscapeFilterText(txtSearch.Text.Trim) & "*'")

            ' One match loads directly. No match or several matches open a picker over the whole
            ' cached list, not just the matches.
            If foundRows.Length = 1 Then 'If Single Record Found
                Call SetDataToControls(foundRows(0)("ReportMAutoID"))
            Else
                SearchForm = New ShowSearch("Reports", _ReportData, "ID", "Title", "ReportMAutoID", _
                                              "ReportID", "ReportTitle", False, Nothing)
                SearchForm.ShowDialog()
                ' Loads a report only when the picker returns a selection, using the ReportMAutoID
                ' it hands back.
                If SearchForm.GetResults.ReturnType = DLLObjects.MyReturnType.SELECT_CLOSE Then
                    SetDataToControls(SearchForm.GetResults.ReturnColumnID)
                End If
            End If
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Set Data to Controls
    ''' </summary>
    Private Sub SetDataToControls(ByVal ReportMAutoID As String)
        Try
            ' The header is reloaded from its key, not from the cached row. _ReportID must be set
            ' before ClearReportVariableControls so the grid shows this report's variables.
            _ReportsM30 = New ReportsM30(ReportMAutoID)
            _ReportID = _ReportsM30.ReportID
            txtReportTitle.Text = _ReportsM30.ReportTitle
            cmbReportMode.SelectedValue = _ReportsM30.ReportModeID
            txtCompanyID.Text = _ReportsM30.CompanyID
            txtLocationID.Text = _ReportsM30.LocationID
            txtReportText.Text = _ReportsM30.ReportText
            lblDisplayReportOrder.Text = _ReportsM30.ReportOrder
            ' An existing report already has a ReportID, so variables may be saved at once.
            cmdSave.Enabled = True
            Call ClearReportVariableControls()
            txtReportTitle.Focus()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Generate ENUM
    ''' </summary>
    Private Sub GenerateEnum(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblGenerateEnum.Click
        Try
            Dim clipboardValue As String, myRow As DataRow
            lblStatus.Text = Nothing
            ' With an empty cache the clipboard is left untouched.
            If _ReportData.Rows.Count = 0 Then Exit Sub

            clipboardValue = Nothing
            clipboardValue = "Enum Report" & Chr(13) & Chr(10)

            For Each myRow In _ReportData.Rows
                ' Each cached row becomes an enum member: a title of "Sales Summary" with ID 105
                ' gives "SALES_SUMMARY = 105". Lines end with CR LF.
                clipboardValue += myRow("ReportTitle").ToString.ToUpper.Replace(" ", "_") & " = " & myRow("ReportID").ToString & Chr(13) & Chr(10)
            Next

            clipboardValue += "End Enum"
            Clipboard.SetText(clipboardValue)

        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Clear Report Variable Controls
    ''' </summary>
    Private Sub ClearReportVariableControls()
        Try
            ' Rebinding first refreshes the grid for the current _ReportID after any save or
            ' delete.
            Call BindDataToGrid()
            txtReplaceVAR.Text = Nothing
            txtReplaceFLD.Text = Nothing
            txtLoopID.Text = Nothing
            txtReplacePAD.Text = 0
            txtReplaceFormat.Text = Nothing
            ' With no row key held, the next SaveReportVariables starts from a ReportsR30 built
            ' with Nothing rather than a loaded row.
            _ReportsRAutoID = Nothing
            lblStatus.Text = Nothing
            txtReplaceVAR.Focus()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Bind Data To Grid
    ''' </summary>
    Private Sub BindDataToGrid()
        Try
            ' The two empty placeholder columns exist only to be filled below with display titles.
            ' The query depends on _ReportID being set beforehand.
            MySQL = "SELECT ReportsRAutoID,TextAlign,ReplaceDataType,ReplaceVAR,ReplaceFLD,LoopID,ReplacePAD,'' AS DisplayTextAlign,ReplaceFormat,'' AS DisplayReplaceDataType FROM ST_ReportsR30 WHERE ReportID=" & _ReportID & " AND IsDeleted=0"
            dgvReportVariables.DataSource = DLLObjects.DB.ExecuteQuery(MySQL)
            Dim items As DataGridViewRow
            For Each items In dgvReportVariables.Rows
                ' Stored codes are translated through the lookup tables: TextAlign "L" shows as
                ' "Left", and ReplaceDataType 2 shows as "Date". Every stored code needs a lookup
                ' row. Otherwise Select returns no rows, indexing it throws, and the remaining
                ' rows are left unfilled.
                items.Cells("colDisplayTextAlign").Value = _ReportTextAlignment.Select("TextAlignValue='" & items.Cells("colTextAlign").Value & "'")(0)("TextAlignTitle")
                items.Cells("colDisplayReplaceDataType").Value = _ReportVariablesDataType.Select("DataTypeValue=" & items.Cells("colReplaceDataType").Value & "")(0)("DataType")
            Next
            ' Counts the variables shown for this report.
            lblResultCount.Text = dgvReportVariables.RowCount
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Save Report Variables
    ''' </summary>
    Private Sub SaveReportVariables(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            ' The Enter shortcut calls this handler directly, so the disabled state is checked
            ' here as well as on the button.
            If cmdSave.Enabled = False Then Exit Sub
            If Not ValidateTextInput(txtReplaceVAR, "Enter Replace VAR", lblStatus, InputType.TEXT) Then Exit Sub
            If Not ValidateTextInput(txtReplaceFLD, "Enter Replace FLD", lblStatus, InputType.TEXT) Then Exit Sub
            If Not ValidateTextInput(txtLoopID, "Enter Loop ID", lblStatus, InputType.TEXT) Then Exit Sub
            If Not ValidateTextInput(txtReplacePAD, "Enter Replace PAD", lblStatus, InputType.TEXT) Then Exit Sub

            ' Stops when no data type item is selected.
            If cmbReplaceDataType.SelectedValue = Nothing Then
                DisplayStatusMessage("Enter Replace Data Type", lblStatus, Color.Red, True)
                cmbReplaceDataType.Focus()
                Exit Sub
            End If

            _ReportsR30 = New ReportsR30(_ReportsRAutoID)
            _ReportsR30.ReportID = _ReportID
            _ReportsR30.ReplaceVAR = txtReplaceVAR.Text.Trim
            _ReportsR30.ReplaceFLD = txtReplaceFLD.Text.Trim
            ' Val keeps only a leading number, so "3x" saves as 3 and plain text saves as 0.
            _ReportsR30.LoopID = Val(txtLoopID.Text.Trim)
            _ReportsR30.ReplacePAD = Val(txtReplacePAD.Text.Trim)
            _ReportsR30.TextAlign = cmbTextAlign.SelectedValue
            _ReportsR30.ReplaceFormat = txtReplaceFormat.Text.Trim
            _ReportsR30.ReplaceDataType = cmbReplaceDataType.SelectedValue
            ' Clearing afterwards drops _ReportsRAutoID and refreshes the grid, so the next save
            ' starts a new variable.
            _ReportsR30.Update()
            Call ClearReportVariableControls()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Remove Report
    ''' </summary>
    Private Sub RemoveReport(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblRemove.Click
        Try
            lblStatus.Text = Nothing
            ' Nothing is removed while the header has no key, for example after AddNew or
            ' AddReportOrderIn.
            If _ReportsM30.ReportMAutoID = Nothing Then Exit Sub
            Dim msgBoxRemove As New MessageBox2("Do you really want to remove Report " & vbNewLine & "'" & _ReportsM30.ReportTitle & "'?", "Remove", MessageBox2.MessageIcons.Question, False, 5, Nothing, False)
            msgBoxRemove.ShowDialog()

            ' A SELECT_CLOSE result from the dialog counts as confirmation.
            If msgBoxRemove.GetResults = DLLObjects.MyReturnType.SELECT_CLOSE Then
                _ReportsM30.Delete(_ReportsM30.ReportMAutoID)
                ' Deleting the main entry also soft-deletes the report's other entries for that
                ' company and location. The variables are soft-deleted only when no live header
                ' remains for the ReportID. The NOT EXISTS test runs after the first UPDATE in the
                ' batch, so the statement order matters.
                If _ReportsM30.ReportOrder = 0 Then
                    MySQL = "UPDATE ST_ReportsM30 SET IsDeleted=1 WHERE ReportID=" & _ReportsM30.ReportID & " AND CompanyID='" & _ReportsM30.CompanyID & "' AND LocationID='" & _ReportsM30.LocationID & "' AND IsDeleted=0;"
                    MySQL += "UPDATE ST_ReportsR30 SET IsDeleted=1 WHERE ReportID=" & _ReportsM30.ReportID & " AND IsDeleted=0 AND NOT EXISTS (SELECT 1 FROM ST_ReportsM30 WHERE ReportID=" & _ReportsM30.ReportID & " AND IsDeleted=0)"
                    DLLObjects.DB.Execute(MySQL)
                End If
                ' The cache is refreshed and the form reset, because the loaded header no longer
                ' exists.
                Call LoadReportData()
                Call AddNew(Nothing, Nothing)
            End If
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Add Report Order In
    ''' </summary>
    Private Sub AddReportOrderIn(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblAddReportOrderIn.Click
        Try
            lblStatus.Text = Nothing
            ' Requires a loaded report, since the new order row reuses its _ReportID.
            If _ReportsM30.ReportMAutoID = Nothing Then Exit Sub
            ' A fresh header with an empty key makes the next UpdateData insert a row. Title,
            ' mode, company and location stay in the controls, and UpdateData checks them against
            ' the existing report.
            _ReportsM30 = New ReportsM30("")
            ' The new order equals the count of rows with this ReportID, company, location,
            ' application and mode. A main entry plus one added HTML order gives 2.
            Dim ReportOrder As Double = DLLObjects.DB.GetRowCount("ST_ReportsM30", "ReportID=" & _ReportID & " AND CompanyID='" & DLLObjects.CurrentUser.LoginInfo.CompanyID & "' AND LocationID='" & DLLObjects.CurrentUser.LoginInfo.LocationID & "' AND ApplicationAutoID='" & DLLObjects.ApplicationInfo.ApplicationAutoID & "' AND ReportModeID=" & cmbReportMode.SelectedValue & "")
            lblDisplayReportOrder.Text = ReportOrder
            txtReportText.Text = Nothing
            Call ClearReportVariableControls()
            txtReportText.Focus()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' context menu strip opening
    ''' </summary>
    Private Sub cmsRemove_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmsRemove.Opening
        Try
            ' The remove item is hidden when the grid has no rows.
            If dgvReportVariables.RowCount = 0 Then
                tsmRemove.Visible = False
            Else
                tsmRemove.Visible = True
            End If
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Remove Report Variables
    ''' </summary>
    Private Sub RemoveReportVariables(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmRemove.Click
        Try
            ' Exits on an empty grid, because CurrentRow is read below.
            If dgvReportVariables.RowCount = 0 Then Exit Sub
            Dim msgBoxRemove As New MessageBox2("Do you really want to remove Report Variable?", "Remove", MessageBox2.MessageIcons.Question, False, 5, Nothing, False)
            msgBoxRemove.ShowDialog()

            If msgBoxRemove.GetResults = DLLObjects.MyReturnType.SELECT_CLOSE Then
                ' Takes the key of the highlighted row from the grid's key column.
                _ReportsRAutoID = dgvReportVariables("colReportsRAutoID", dgvReportVariables.CurrentRow.Index).Value
                _ReportsR30 = New ReportsR30(_ReportsRAutoID)
                _ReportsR30.Delete(_ReportsRAutoID)
                ' Rebinding removes the deleted variable from the grid and clears any half-edited
                ' values.
                Call ClearReportVariableControls()
            End If
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' set report variables to controls
    ''' </summary>
    Private Sub SetReportVariablesToControls(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvReportVariables.DoubleClick
        Try
            If dgvReportVariables.RowCount = 0 Then Exit Sub
            ' Holding this key makes the next SaveReportVariables build its ReportsR30 from this
            ' row rather than a new one.
            _ReportsRAutoID = dgvReportVariables("colReportsRAutoID", dgvReportVariables.CurrentRow.Index).Value
            _ReportsR30 = New ReportsR30(_ReportsRAutoID)
            txtReplaceVAR.Text = _ReportsR30.ReplaceVAR
            txtReplaceFLD.Text = _ReportsR30.ReplaceFLD
            txtLoopID.Text = _ReportsR30.LoopID
            txtReplacePAD.Text = _ReportsR30.ReplacePAD
            txtReplaceFormat.Text = _ReportsR30.ReplaceFormat
            ' ToString matches the combos' value types: alignment codes are strings, and the data
            ' type column holds strings.
            cmbTextAlign.SelectedValue = _ReportsR30.TextAlign.ToString
            cmbReplaceDataType.SelectedValue = _ReportsR30.ReplaceDataType.ToString
            txtReplaceVAR.Focus()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Lost Focus for text box
    ''' </summary>
    Private Sub LostFocusForTextBox(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReportTitle.LostFocus, txtReportText.LostFocus, txtCompanyID.LostFocus, txtLocationID.LostFocus, txtReplaceVAR.LostFocus, txtReplaceFLD.LostFocus, txtLoopID.LostFocus, txtReplacePAD.LostFocus, txtReplaceFormat.LostFocus
        ' Restores the normal look when one of the nine listed text boxes loses focus.
        DLLObjects.Skin.SetHoverColor(sender, Skin20.FocusType.LostFocus)
    End Sub

    ''' <summary>
    ''' Got focus for text box
    ''' </summary>
    Private Sub GotFocusForTextBox(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReportTitle.GotFocus, txtReportText.GotFocus, txtCompanyID.GotFocus, txtLocationID.GotFocus, txtReplaceVAR.GotFocus, txtReplaceFLD.GotFocus, txtLoopID.GotFocus, txtReplacePAD.GotFocus, txtReplaceFormat.GotFocus
        ' Applies the focus look when one of the same nine text boxes gains focus.
        DLLObjects.Skin.SetHoverColor(sender, Skin20.FocusType.GotFocus)
    End Sub

    ''' <summary>
    ''' Close Form
    ''' </summary>
    Private Sub CloseForm(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblExit.Click
        ' Esc does the same through KeyOperations.
        Me.Close()
    End Sub

#End Region

End Class
