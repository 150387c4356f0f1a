''' <summary>
''' Windows form for searching, creating and editing invoice groups held in ST_InvoiceGroup. On load
''' it reads the database date, fills the template and reset-policy combo boxes, lists every
''' matching group in the grid and enters add-new mode. The group being edited lives in
''' _InvoiceGroup. AddNew replaces it with an empty object, and SetDataToControls reloads it from
''' the selected grid row's auto ID. UpdateData checks the title, copies the controls onto the
''' object through SetDataToObject and calls its Update, then refreshes the grid and reselects the
''' saved row. The date picker is shown only for the particular-date reset policy, and 1 Jan 1800
''' serves as its "no date" marker.
''' </summary>
Public Class ManageInvoiceGroup
    ''' <summary>
    ''' UpdateData reads this object's auto ID for the uniqueness check and saves through it. It
    ''' must therefore hold a group, which FormLoad ensures by calling AddNew.
    ''' </summary>
    Private _InvoiceGroup As clsInvoiceGroup
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Skinning runs after InitializeComponent because it styles controls that only exist once
        ' the designer code has built them.
        ApplySkin()
    End Sub

    Private Sub ApplySkin()
        Try
            Skin.SkinForm(Me)
            Skin.SkinLogo(picLogo)
            Skin.SkinPanel(pnlRight)
            Skin.SkinPanel(pnlLeft)
            Skin.SkinTitle(lblTitle)
            Skin.SkinGrid(Me.dgvSearchResult)
            Skin.SkinCellHeader(lblSearchTitle)
            Skin.SkinCellHeader(lblSearchType)
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

#Region " Enums "
    ''' <summary>
    ''' The numbers are stored as the reset combo's ResetValue and as InvoiceResetTypeID, and they
    ''' match the leading digit of each display title. Reordering the members would change the
    ''' meaning of saved IDs.
    ''' </summary>
    Public Enum INVOICE_RESET_POLICY
        NEVER = 0
        DAILY
        MONTHLY
        YEARLY
        AS_ON_PERTICULAR_DATE
    End Enum
#End Region 'End Enums

#Region " Form Related Events & Function "
    ''' <summary>
    ''' Filled once at load from the database, not the local clock. It is used only to work out the
    ''' default start date for the particular-date policy.
    ''' </summary>
    Private MyTodaysDate As Date
    Private Sub FormLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The database date must be read before PopulateContains, because selecting the default
        ' reset value there can raise the reset handler, which reads MyTodaysDate.
        Try
            'Get Todays Date From DataBase
            MyTodaysDate = DB.GetDateTime

            ' Fill ComboBox
            PopulateContains()

            'Calling All Search Results
            SetDataToGrid(Nothing, Nothing)

            'Start Add New Mode 
            AddNew(Nothing, Nothing)

            'Set Focus on Search TextBoxs
            txtSearch.Focus()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub KeyOperations(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Escape : Me.Close() 'Close Form

                Case Keys.S And (e.Modifiers = Keys.Control)
                    UpdateData(Nothing, Nothing)

                Case Keys.N And (e.Modifiers = Keys.Control)
                    AddNew(Nothing, Nothing)

                Case Keys.F And (e.Modifiers = Keys.Control)
                    SetDataToGrid(Nothing, Nothing) ' Update Records

                ' Enter refreshes the search only while the search box has focus, so pressing
                ' Enter elsewhere on the form does not reload the grid.
                Case Keys.Enter 'If Focus is on Search Then Go for New Fill
                    If txtSearch.Focused Then SetDataToGrid(Nothing, Nothing)

                Case Keys.F3 : txtSearch.Focus() 'Focus On Search TextBox 
                Case Keys.F4 : dgvSearchResult.Focus() 'Focus On Search Result Grid
            End Select
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub dgvSearchResult_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvSearchResult.KeyDown
        Try
            ' Enter in the grid loads the current row into the edit controls, the same as a
            ' double-click.
            If e.KeyCode = Keys.Enter Then Me.SetDataToControls(Nothing, Nothing)
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub


#End Region 'End Form Related Events & Function

#Region " Populate Fixed Values Comboboxes "
    'Popluate comboboxex which are'nt dynamic , With Some static values
    Private Sub PopulateContains()
        Try
            'Template
            DB.PopulateCombo(Me.cmbTemplet, "ST_ReportsM30", "ReportTitle", "ReportID", "", _
            "SELECT ReportTitle,ReportID FROM ST_ReportsM30 WHERE ReportID < 10 ORDER BY ReportTitle")

            'Reset
            Dim dr As DataRow
            ' The reset options are built in memory, not queried. ResetValue is typed Int32 so
            ' that SelectedValue compares directly with the enum values.
            Dim DT As New DataTable
            DT.Columns.Add("ResetTitle")
            DT.Columns.Add("ResetValue", System.Type.GetType("System.Int32"))
            dr = DT.NewRow : dr("ResetTitle") = "0 - Never" : dr("ResetValue") = CInt(INVOICE_RESET_POLICY.NEVER) : DT.Rows.Add(dr)
            dr = DT.NewRow : dr("ResetTitle") = "1 - Daily" : dr("ResetValue") = CInt(INVOICE_RESET_POLICY.DAILY) : DT.Rows.Add(dr)
            dr = DT.NewRow : dr("ResetTitle") = "2 - Monthly" : dr("ResetValue") = CInt(INVOICE_RESET_POLICY.MONTHLY) : DT.Rows.Add(dr)
            dr = DT.NewRow : dr("ResetTitle") = "3 - Yearly" : dr("ResetValue") = CInt(INVOICE_RESET_POLICY.YEARLY) : DT.Rows.Add(dr)
            dr = DT.NewRow : dr("ResetTitle") = "4 - As " & ChrW(160) & "on Particular Date" : dr("ResetValue") = CInt(INVOICE_RESET_POLICY.AS_ON_PERTICULAR_DATE) : DT.Rows.Add(dr)

            ' The members come before the source, so SelectedIndexChanged never sees a DataRowView.
            Me.cmbReset.DisplayMember = "ResetTitle" : Me.cmbReset.ValueMember = "ResetValue"
            Me.cmbReset.DataSource = DT

            'Invoice Format Number
            Me.cmbInvoiceFormatNumber.SelectedIndex = 0

            'Select Default Reset Value
            Me.cmbReset.SelectedValue = CInt(INVOICE_RESET_POLICY.NEVER)
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

#End Region

#Region " Insert, Update, Fill Grid And Control Methods "
    ''' <summary>
    ''' Clicking Add New or pressing Ctrl+N starts a fresh, unsaved group. The template, reset and
    ''' format combos keep whatever they last showed.
    ''' </summary>
    Private Sub AddNew(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblAddNew.Click
        Try
            _InvoiceGroup = New clsInvoiceGroup("")

            ' Putting the 1800 marker back in the picker makes the reset handler substitute the
            ' default date the next time the particular-date policy is chosen.
            Me.dtpInvoiceStartDate.Value = New Date(1800, 1, 1)

            lblStatus.Text = Nothing

            Me.txtInvoicePrefix.Text = Nothing
            Me.txtInvoiceGroupTitle.Text = Nothing
            ' New groups start numbering at 1 unless the user changes it.
            Me.txtInvoiceStartNumber.Text = 1
            Me.txtInvoiceGroupTitle.Focus()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub UpdateData(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblUpdate.Click
        Try
            lblStatus.Text = Nothing

            'Validate invoice group title
            If Not ValidateTextInput(Me.txtInvoiceGroupTitle, "Enter Group Title", Me.lblStatus, InputType.TEXT) Then Exit Sub

            'Validate It Is Unique
            If DB.CheckUnique("ST_InvoiceGroup", "InvoiceGroupAutoID", _InvoiceGroup.InvoiceGroupAutoID, _
             "InvoiceGroupTitle", txtInvoiceGroupTitle.Text.Trim, Nothing) Then
                ' A True result from CheckUnique is treated as a name clash. The user is warned,
                ' focus returns to the title and nothing is saved.
                Dim msg As New MessageBox2("Invoice Group '" & txtInvoiceGroupTitle.Text.ToString.ToUpper & "' Already Exist.", lblTitle.Text, MessageBox2.MessageIcons.Warning, False, 5, Nothing, False)
                msg.ShowDialog() : txtInvoiceGroupTitle.Focus() : Exit Sub
            End If

            'Insert Into Database
            SetDataToObject()
            ' The grid is refilled with the current search text. If the saved title does not match
            ' that filter, the loop below finds no row and nothing is selected.
            SetDataToGrid(Nothing, Nothing)

            'Set Current Row as Same Item Selected Row in Grid
            For Each dgr As DataGridViewRow In dgvSearchResult.Rows
                ' Rows are matched by title, not ID, and the first row with an equal title wins.
                If dgr.Cells("colResultTitle").Value = _InvoiceGroup.InvoiceGroupTitle Then
                    dgvSearchResult.CurrentCell = dgvSearchResult("colResultTitle", dgr.Index)
                    dgvSearchResult.CurrentRow.Selected = True
                    Exit For
                End If
            Next

            ' The same success message follows both a new insert and an edit of an existing group.
            Dim msg1 As New MessageBox2("Invoice Group '" & _InvoiceGroup.InvoiceGroupTitle.ToUpper & "' Updated Successfully.", lblTitle.Text, MessageBox2.MessageIcons.Warning, False, 5, Nothing, False)
            msg1.ShowDialog()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Copies every edit control onto _InvoiceGroup and saves it. Any error is rethrown, so
    ''' UpdateData shows it and skips the grid refresh and the success message.
    ''' </summary>
    Private Sub SetDataToObject()
        Try
            With Me._InvoiceGroup
                .InvoiceGroupTitle = txtInvoiceGroupTitle.Text
                .InvoiceTempletID = Me.cmbTemplet.SelectedValue
                .InvoiceResetTypeID = Me.cmbReset.SelectedValue
                .InvoicePrefix = txtInvoicePrefix.Text
                .InvoiceStartNumber = Val(Me.txtInvoiceStartNumber.Text)
                ' The number format is stored as the combo's index, not its text.
                .InvoiceNumberFormat = cmbInvoiceFormatNumber.SelectedIndex
                ' A start date is kept only for the particular-date policy. Every other policy
                ' saves the 1 Jan 1800 marker, whatever the hidden picker holds.
                If .InvoiceResetTypeID = INVOICE_RESET_POLICY.AS_ON_PERTICULAR_DATE Then .InvoiceStartDate = dtpInvoiceStartDate.Value Else .InvoiceStartDate = New Date(1800, 1, 1)
                .Update()
            End With
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Private Sub SetDataToControls(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvSearchResult.DoubleClick
        Try
            lblStatus.Text = Nothing
            ' With an empty grid there is no current row to read an ID from.
            If dgvSearchResult.RowCount = 0 Then Exit Sub

            'Set Objects Data to Controls
            _InvoiceGroup = New clsInvoiceGroup(Me.dgvSearchResult("colResultAutoID", Me.dgvSearchResult.CurrentRow.Index).Value)
            txtInvoiceGroupTitle.Text = _InvoiceGroup.InvoiceGroupTitle
            cmbTemplet.SelectedValue = _InvoiceGroup.InvoiceTempletID
            txtInvoiceStartNumber.Text = _InvoiceGroup.InvoiceStartNumber
            txtInvoicePrefix.Text = _InvoiceGroup.InvoicePrefix
            ' The picker is set before the reset combo so that, if the reset handler runs, it sees
            ' this group's date rather than the previous one.
            dtpInvoiceStartDate.Value = _InvoiceGroup.InvoiceStartDate
            cmbReset.SelectedValue = _InvoiceGroup.InvoiceResetTypeID
            cmbInvoiceFormatNumber.Text = _InvoiceGroup.InvoiceNumberFormat
            txtInvoiceGroupTitle.Focus()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub SetDataToGrid(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSearch.Click
        Try
            lblStatus.Text = Nothing
            'Show All Records if Nothing Searched
            Dim dt As System.Data.DataTable
            ' varSearch is a placeholder inside the LIKE pattern. Groups whose template report is
            ' marked deleted are left out along with deleted groups.
            Dim StrSQL As String = "SELECT InvoiceGroupAutoID AS ResultAutoID,InvoiceGroupTitle AS ResultTitle,ST_ReportsM30.ReportTitle AS ResultTypeID,InvoiceGroupID " & _
            "FROM  ST_InvoiceGroup INNER JOIN ST_ReportsM30 ON ST_InvoiceGroup.InvoiceTempletID=ST_ReportsM30.ReportID " & _
            "WHERE ST_InvoiceGroup.IsDeleted = 0 AND ST_ReportsM30.IsDeleted=0 AND (ST_InvoiceGroup.InvoiceGroupTitle LIKE '%varSearch%') ORDER BY ST_InvoiceGroup.InvoiceGroupTitle"

            ' The trimmed search text replaces the placeholder, with single quotes doubled. For
            ' example, O'Neil becomes '%O''Neil%', and an empty search gives '%%', which lists
            ' every group.
            StrSQL = StrSQL.Replace("varSearch", txtSearch.Text.Trim.Replace("'", "''"))
            dt = DB.ExecuteQuery(StrSQL)

            ' Focus moves to the grid when there are results to pick from and stays in the search
            ' box otherwise.
            If dt.Rows.Count = 0 Then
                txtSearch.Focus()
            Else
                dgvSearchResult.Focus()
            End If

            Me.dgvSearchResult.DataSource = dt
            ' The count is taken from the grid after binding, so it equals the number of rows the
            ' query returned.
            Me.lblResultCount.Text = Me.dgvSearchResult.RowCount & " Invoice Group(s) Found."

        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
#End Region

#Region " GotFocus And LostFocus Event "
    ''' <summary>
    ''' Search, prefix, start-number and title boxes share one handler that restores their normal
    ''' colour when they lose focus.
    ''' </summary>
    Private Sub LostFocusForTextBox(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearch.LostFocus, txtInvoicePrefix.LostFocus, txtInvoiceStartNumber.LostFocus, txtInvoiceGroupTitle.LostFocus
        Skin.SetHoverColor(sender, Skin20.FocusType.LostFocus)
    End Sub

    ''' <summary>
    ''' The same four text boxes take the skin's highlight colour while focused.
    ''' </summary>
    Private Sub GotFocusForTextBox(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearch.GotFocus, txtInvoicePrefix.GotFocus, txtInvoiceStartNumber.GotFocus, txtInvoiceGroupTitle.GotFocus
        Skin.SetHoverColor(sender, Skin20.FocusType.GotFocus)
    End Sub
#End Region

#Region " CheckBox & ComboBox Events "
    ''' <summary>
    ''' Shows the start-date picker only when the particular-date policy is selected.
    ''' </summary>
    Private Sub ResetPolicySelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbReset.SelectedIndexChanged
        Try
            If Me.cmbReset.SelectedValue = INVOICE_RESET_POLICY.AS_ON_PERTICULAR_DATE Then
                dtpInvoiceStartDate.Visible = True

                ' The 1 Jan 1800 value means no start date is set, so the picker is filled with 1
                ' April of the year after the database date (database date in 2024 gives 1 Apr
                ' 2025). Otherwise the date is reloaded from the current group.
                If dtpInvoiceStartDate.Value.Date = New Date(1800, 1, 1) Then
                    dtpInvoiceStartDate.Value = New Date(Year(MyTodaysDate) + 1, 4, 1)
                Else
                    ' A real date is replaced with the current group's stored start date,
                    ' normalised to midnight.
                    dtpInvoiceStartDate.Value = _InvoiceGroup.InvoiceStartDate.Date
                End If

            Else
                ' The hidden picker keeps its value, but SetDataToObject ignores it for every
                ' other policy.
                dtpInvoiceStartDate.Visible = False
            End If
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' The Exit label closes the form, the same as pressing Escape.
    ''' </summary>
    Private Sub CloseForm(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblExit.Click
        Me.Close()
    End Sub

End Class
