''' <summary>
''' A lookup form that lets the user pick one row from a caller-supplied table by typing a filter.
''' The constructor only stores the title, the source table and the names of one value column and
''' two display columns. On Load those three columns are copied into a private working table, which
''' is bound to the grid. Each change to the search box rebuilds a filtered copy from that working
''' table. Choosing a row fills the results structure and closes the form, and cancelling clears it
''' and closes. The caller reads GetResults afterwards, using ReturnType to tell a selection from a
''' plain close.
''' </summary>
Public Class ShowSearch

#Region " Private Variables "
    ''' <summary>
    ''' Set to CLOSE at the end of Load, so a form closed any other way than by a selection reports
    ''' CLOSE.
    ''' </summary>
    Private _Results As MyResults
    ''' <summary>
    ''' Holds the full copy with the fixed columns ColumnID, ColumnDisplay1 and ColumnDisplay2.
    ''' Every search filters from this table rather than from the grid, so both narrowing and
    ''' widening the text work.
    ''' </summary>
    Private dtClone As DataTable
    Private _Title As String = Nothing
    Private _DataTableSource As DataTable
    Private _ColumnCaption1 As String
    Private _ColumnCaption2 As String
    Private _ValueColumnName As String
    Private _DisplayColumnName1 As String
    Private _DisplayColumnName2 As String
    ''' <summary>
    ''' Affects only the first binding; filtered results are always sorted by ColumnDisplay2.
    ''' </summary>
    Private _SortByTitle As Boolean = True
    Private _SearchCriteria As String
#End Region

    ''' <summary>
    ''' A value type, so GetResults hands the caller a copy taken at the time of the call.
    ''' </summary>
    Public Structure MyResults
        Public ReturnRow As DataRow
        Public ReturnColumnID As String
        Public ReturnColumnValue1 As String
        Public ReturnColumnValue2 As String
        Public ReturnType As DLLObjects.MyReturnType
    End Structure

#Region " Constructor "
    ''' <summary>
    ''' Only stores the arguments; nothing is read from the table until Load. An exception here is
    ''' reported through ShowError, and construction still completes.
    ''' </summary>
    Public Sub New(ByVal Title As String, ByVal dtDataTable As DataTable, ByVal ColumnCaption1 As String, ByVal ColumnCaption2 As String, _
                   ByVal ValueColumnName As String, ByVal DisplayColumnName1 As String, ByVal DisplayColumnName2 As String, _
                   Optional ByVal SortByTitle As Boolean = True, Optional ByVal SearchCriteria As String = Nothing)
        MyBase.New()
        Try
            InitializeComponent()
            ApplySkin()
            _Title = Title
            _DataTableSource = dtDataTable
            _ColumnCaption1 = ColumnCaption1
            _ColumnCaption2 = ColumnCaption2
            _ValueColumnName = ValueColumnName
            _DisplayColumnName1 = DisplayColumnName1
            _DisplayColumnName2 = DisplayColumnName2
            _SortByTitle = SortByTitle
            _SearchCriteria = SearchCriteria

        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err)
        End Try

    End Sub


    Private Sub ApplySkin()
        Try
            DLLObjects.Skin.SkinForm(Me)
            DLLObjects.Skin.SkinPanel(pnlSearch, Nothing)
            DLLObjects.Skin.SkinGrid(Me.dgvSearchResult, Nothing)
            DLLObjects.Skin.SkinTitle(lblTitle, Nothing)
            DLLObjects.Skin.SkinCellHeader(lbldgvDispalyName, Nothing)
            DLLObjects.Skin.SkinCellHeader(lbldgvDisplayNumber, Nothing)
            lblResultCount.ForeColor = DLLObjects.Skin.MySkin.SubTitleColor
            txtSearch.BackColor = DLLObjects.Skin.MySkin.TextNarrationColor
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub
#End Region

    Public ReadOnly Property GetResults() As MyResults
        Get
            Return _Results
        End Get
    End Property

    Private Sub FormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Text = _Title
            lblTitle.Text = _Title
            lbldgvDisplayNumber.Text = _ColumnCaption1
            lbldgvDispalyName.Text = _ColumnCaption2
            LoadSearchTable()
            ' In Visual Basic a string compared with Nothing is treated as empty, so both Nothing
            ' and an empty criteria skip the pre-filled search.
            If _SearchCriteria <> Nothing Then
                ' Assigning the text raises TextChanged, which searches with the trimmed text; the
                ' next call then searches again with the same trimmed criteria.
                txtSearch.Text = _SearchCriteria
                SearchInformation(_SearchCriteria.Trim)
            End If
            ' Assigned after any initial search, so it holds CLOSE until SelectInformation
            ' replaces it.
            _Results.ReturnType = [DLLObjects].MyReturnType.CLOSE
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub

#Region " KeyDown Operation "
    ''' <summary>
    ''' Maps the keys: F3 focuses the search box, F4 focuses the grid, Escape cancels, and Enter
    ''' selects only while the grid has focus, so Enter in the search box does nothing here.
    ''' </summary>
    Private Sub KeyOperation(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F3
                    txtSearch.Focus()
                Case Keys.Escape
                    CloseForm(Nothing, Nothing)
                Case Keys.F4
                    dgvSearchResult.Focus()
                Case Keys.Enter
                    If dgvSearchResult.Focused Then
                        SelectInformation()
                    End If
                ' These keys move focus to the grid if it is elsewhere, so the user can move from
                ' typing to browsing results.
                Case Keys.PageDown, Keys.PageUp, Keys.Down
                    If dgvSearchResult.Focused = False Then
                        dgvSearchResult.Focus()
                    End If
            End Select
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Load search result from parent table ....
    ''' </summary>
    ''' <remarks>
    ''' Upadate : 26/08/2009 Release 3.4
    ''' </remarks>
    Private Sub LoadSearchTable()

        Dim drSource As DataRow
        Dim drClone As DataRow
        Try
            ' A new table is created on each call, replacing any earlier working copy.
            dtClone = New DataTable
            'Creating Temparary columns ....
            dtClone.Columns.Add("ColumnID")
            dtClone.Columns.Add("ColumnDisplay1")
            dtClone.Columns.Add("ColumnDisplay2")

            'Query the Sourcet table ....
            For Each drSource In _DataTableSource.Rows
                drClone = dtClone.NewRow


                With drClone
                    .Item("ColumnID") = drSource(_ValueColumnName)
                    .Item("ColumnDisplay1") = drSource(_DisplayColumnName1)
                    .Item("ColumnDisplay2") = drSource(_DisplayColumnName2)
                End With

                'Add Query Result into clone Table ...
                dtClone.Rows.Add(drClone)
            Next


            ' Sorting is set on DefaultView, which the grid displays. For example, ColumnDisplay2
            ' values "Beta" and "Alpha" show as Alpha then Beta, while dtClone.Rows keeps source
            ' order.
            If _SortByTitle = True Then dtClone.DefaultView.Sort = "ColumnDisplay2"
            dgvSearchResult.DataSource = dtClone

            lblResultCount.Text = dgvSearchResult.RowCount.ToString

        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Search Clone table ......
    ''' </summary>
    ''' <remarks>
    ''' Update : 26/08/2009 Release 3.4
    ''' </remarks>
    Private Sub SearchInformation(ByVal sSearchString As String)

        Dim drSearch As DataRow
        Dim dtCloneSearch As DataTable

        Try
            ' Clone copies only the schema, so the filtered table starts empty.
            dtCloneSearch = dtClone.Clone

            'Query the Clone table ....
            For Each drSearch In dtClone.Rows
                ' A case-insensitive substring match on either display column; for example "ab"
                ' matches "Cabin". An empty search string matches every row, so clearing the box
                ' restores the full list.
                If (drSearch.Item("ColumnDisplay1").ToString.ToUpper.Contains(sSearchString.ToUpper)) Or (drSearch.Item("ColumnDisplay2").ToString.ToUpper.Contains(sSearchString.ToUpper)) Then
                    dtCloneSearch.ImportRow(drSearch)
                End If
            Next


            ' Always sorted by ColumnDisplay2, whatever _SortByTitle was.
            dtCloneSearch.DefaultView.Sort = "ColumnDisplay2"
            dgvSearchResult.DataSource = dtCloneSearch
            lblResultCount.Text = dgvSearchResult.RowCount.ToString

        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Search result Page Up and Down ....
    ''' </summary>
    ''' <remarks>
    ''' Update : 26/08/2009 Release 3.4
    ''' </remarks>
    Private Sub PageUpDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblUp.Click, lblDown.Click
        Try
            If dgvSearchResult.Focused = False Then dgvSearchResult.Focus()
            ' SendKeys delivers to the focused control, which is why the grid is focused first. A
            ' Tag of "-1" pages up; any other Tag pages down.
            Dim objPage As Label = CType(sender, Label)

            If objPage.Tag = "-1" Then
                SendKeys.Send("{PGUP}")
            Else
                SendKeys.Send("{PGDN}")
            End If
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Select information and send result into a third form ...
    ''' </summary>
    ''' <remarks>
    ''' Update : 26/08/2009 Release 3.4
    ''' </remarks>
    Private Sub SelectInformation()
        Try
            ' Stops before CurrentRow is read on an empty grid.
            If dgvSearchResult.Rows.Count = 0 Then Exit Sub

            _Results.ReturnColumnID = dgvSearchResult("ColumnID", dgvSearchResult.CurrentRow.Index).Value.ToString
            _Results.ReturnColumnValue1 = dgvSearchResult("ColumnDisplay1", dgvSearchResult.CurrentRow.Index).Value.ToString
            _Results.ReturnColumnValue2 = dgvSearchResult("ColumnDisplay2", dgvSearchResult.CurrentRow.Index).Value.ToString

            ' Finds the full source row by matching the value column to the selected ID, doubling
            ' single quotes so O'Neil becomes 'O''Neil' in the filter. With duplicate IDs the
            ' first match wins. With no match, indexing the empty array throws, ShowError reports
            ' it, and the form stays open.
            _Results.ReturnRow = _DataTableSource.Select("" & _ValueColumnName & "='" & dgvSearchResult("ColumnID", dgvSearchResult.CurrentRow.Index).Value.ToString.Replace("'", "''") & "'")(0)

            ' Set only after every field is filled, so an earlier failure leaves ReturnType at
            ' CLOSE.
            _Results.ReturnType = [DLLObjects].MyReturnType.SELECT_CLOSE
            Me.Close()
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    '''Perform search ....
    ''' </summary>
    ''' <remarks>
    ''' Update : 26/08/2009 Release 3.4
    ''' </remarks>
    Private Sub DoSearch(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged
        ' Runs on every keystroke, rebuilding the filtered table each time.
        SearchInformation(txtSearch.Text.Trim.ToString)
    End Sub

    Private Sub lbldgvDisplayNumber_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbldgvDisplayNumber.Click
        ' A header click re-sorts the bound view until the next search rebinds the grid with its
        ' own ColumnDisplay2 sort.
        dgvSearchResult.Sort(dgvSearchResult.Columns("ColumnDisplay1"), System.ComponentModel.ListSortDirection.Ascending)

    End Sub

    Private Sub lbldgvDispalyName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbldgvDispalyName.Click
        dgvSearchResult.Sort(dgvSearchResult.Columns("ColumnDisplay2"), System.ComponentModel.ListSortDirection.Ascending)
    End Sub

    ''' <summary>
    ''' Double-clicking the grid and clicking the select label share the same selection path as
    ''' Enter.
    ''' </summary>
    Private Sub dgvSearch_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvSearchResult.DoubleClick, lblSelect.Click
        SelectInformation()
    End Sub


    ''' <summary>
    ''' Also called from Escape with Nothing arguments. ReturnRow is not cleared, so it keeps
    ''' whatever it already held.
    ''' </summary>
    Private Sub CloseForm(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblReturn.Click
        Try
            _Results.ReturnColumnID = Nothing
            _Results.ReturnColumnValue1 = Nothing
            _Results.ReturnColumnValue2 = Nothing
            _Results.ReturnType = [DLLObjects].MyReturnType.CLOSE
            Me.Close()
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub

End Class
