''' <summary>
''' Lets the user pick one row from a caller-supplied DataTable and reports the pick through
''' GetResults after the form closes. Each row shows one column as its title and carries another
''' column as its value. The constructor only stores settings. The Load handler copies the source
''' into a two-column table, binds it to the grid and seeds the search box, whose TextChanged
''' handler filters the grid. Every row choice ends in ReturnWithValues, which fills _Results and
''' closes the form, while Escape and the return label report CLOSE.
''' </summary>
Public Class ShowChoice

#Region " Declarations "

    Public Enum FORM_MODE
        PRINT_MODE = 0
        SELECT_MODE = 1
    End Enum

    Public Structure MyResults
        Dim ReturnTitle As String
        Dim ReturnValue As String
        Dim ReturnType As DLLObjects.MyReturnType
    End Structure
    ''' <summary>
    ''' Callers read this through GetResults once the form has closed; the Load handler sets
    ''' ReturnType to CLOSE first.
    ''' </summary>
    Private _Results As MyResults

    Private _FormMode As FORM_MODE
    Private _ShowSearchBox As Boolean = False
    Private _Title As String = Nothing
    Private _DataTableSource As DataTable
    Private _DisplayColumnName As String = Nothing
    Private _ValueColumnName As String = Nothing
    Private _SortByTitle As Boolean = False
    Private _DefaultValue As String = Nothing
    Private _FullMatch As Boolean = False
    ''' <summary>
    ''' Return type that ReturnWithValues records: CSV in print mode, SELECT_CLOSE in select mode,
    ''' and briefly PRINT while Print_Click runs.
    ''' </summary>
    Private _MyResult As DLLObjects.MyReturnType
    ''' <summary>
    ''' Working copy with only ResultID and ResultTitle. DoSearch always filters from it, so it
    ''' keeps every row while the grid may show a filtered copy.
    ''' </summary>
    Private dtClone As New DataTable
#End Region

#Region " Public Properties "

    Public ReadOnly Property GetResults() As MyResults
        Get
            Return _Results
        End Get
    End Property
#End Region

#Region " New "

    ''' <summary>
    ''' Only stores the settings. The DataTable is read and bound later in the Load handler, so it
    ''' must still hold its rows when the form is shown.
    ''' </summary>
    Public Sub New(ByVal Title As String, _
                   ByVal FormMode As FORM_MODE, _
                   ByVal dtDataTable As DataTable, _
                   ByVal ValueColumnName As String, _
                   ByVal DisplayColumnName As String, _
          Optional ByVal ShowSearchBox As Boolean = False, _
          Optional ByVal SortByTitle As Boolean = True, _
          Optional ByVal DefaultValue As String = Nothing, _
          Optional ByVal FullMatch As Boolean = False)
        Try
            InitializeComponent()
            Call ApplySkin()

            _Title = Title
            _FormMode = FormMode
            _DataTableSource = dtDataTable
            _DisplayColumnName = DisplayColumnName
            _ValueColumnName = ValueColumnName
            _ShowSearchBox = ShowSearchBox
            _SortByTitle = SortByTitle
            _DefaultValue = DefaultValue
            _FullMatch = FullMatch

        Catch ex As Exception
            Call ShowError(Err)
        End Try
    End Sub

#End Region

#Region " Private Methods "

    Private Sub ApplySkin()
        Try
            DLLObjects.Skin.SkinForm(Me)
            DLLObjects.Skin.SkinTitle(lblTitle, Nothing)
            DLLObjects.Skin.SkinPanel(pnlMain, Nothing)

            lblResultCount.ForeColor = DLLObjects.Skin.MySkin.SubTitleColor
            Dim _GridCellFont As New Font("Verdana", 14, FontStyle.Regular)
            DLLObjects.Skin.SkinGrid(dgvSearchResult, _GridCellFont)

        Catch ex As Exception
            Call ShowError(Err)
        End Try
    End Sub

    Private Sub FormLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Text = _Title
            lblTitle.Text = _Title
            txtSearch.Visible = _ShowSearchBox

            ' Default outcome, so a form closed without a row choice reports CLOSE.
            _Results.ReturnType = DLLObjects.MyReturnType.CLOSE

            Select Case _FormMode
                Case FORM_MODE.PRINT_MODE
                    lblSelect.Visible = False
                    _MyResult = DLLObjects.MyReturnType.CSV

                Case FORM_MODE.SELECT_MODE
                    lblExportToCSV.Visible = False
                    lblPrint.Visible = False
                    _MyResult = DLLObjects.MyReturnType.SELECT_CLOSE
            End Select

            Call SetDataToGrid()
            ' Setting the text raises TextChanged, so a non-empty default immediately filters the
            ' grid through DoSearch.
            txtSearch.Text = _DefaultValue
            If _ShowSearchBox Then txtSearch.Focus()
        Catch ex As Exception
            Call ShowError(Err)
        End Try
    End Sub

    Private Sub KeyOperations(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Escape
                    Call CloseForm(Nothing, Nothing)

                Case (Keys.E And e.Modifiers = Keys.Control)
                    If _FormMode = FORM_MODE.PRINT_MODE Then ReturnWithValues()

                Case (Keys.P And e.Modifiers = Keys.Control)
                    If _FormMode = FORM_MODE.PRINT_MODE Then Call Print_Click(Nothing, Nothing)

                Case Keys.Enter
                    If dgvSearchResult.Focus Then Call RerutnValueFromGrid(Nothing, Nothing)

                Case Keys.PageUp, Keys.PageDown, Keys.Down

                    ' The grid must have focus to handle the paging key itself. While the grid is
                    ' focused, DoSearch also skips filtering in full-match mode.
                    If Not dgvSearchResult.Focused Then dgvSearchResult.Focus()

                    If _FullMatch Then
                        Try
                            ' Queued with BeginInvoke so the copy runs after the grid has moved
                            ' its current row for this key, putting the newly selected title into
                            ' the search box.
                            Me.BeginInvoke(New MethodInvoker(AddressOf CopyCurrentTitle))
                        Catch ex As Exception
                        End Try
                        Exit Sub
                    End If

                Case Keys.F4
                    dgvSearchResult.Focus()
                Case Keys.F3
                    txtSearch.Focus()
            End Select
        Catch ex As Exception
            Call ShowError(Err)
        End Try
    End Sub

    Private Sub CopyCurrentTitle()
        Try
            ' Errors, such as having no current row, are swallowed so that key navigation never
            ' shows an error.
            txtSearch.Text = dgvSearchResult.Item("colResultTitle", dgvSearchResult.CurrentRow.Index).Value.ToString
        Catch ex As Exception
        End Try
    End Sub

    Private Sub SetDataToGrid()
        Dim _Row As DataRow
        Dim _RowSource As DataRow

        Try
            If (_DataTableSource Is Nothing) Then Exit Sub
            ' Both columns hold strings, so values are matched and returned as text. Adding these
            ' columns again would fail, so this method runs once per form.
            dtClone.Columns.Add("ResultID")
            dtClone.Columns.Add("ResultTitle")
            If (_DataTableSource.Rows.Count > 0) Then
                For Each _RowSource In _DataTableSource.Rows
                    _Row = dtClone.NewRow
                    _Row("ResultID") = _RowSource.Item(_ValueColumnName).ToString
                    _Row("ResultTitle") = _RowSource.Item(_DisplayColumnName).ToString
                    dtClone.Rows.Add(_Row)
                Next
            End If

            ' Sorting only the DefaultView leaves the row order in dtClone unchanged. DoSearch
            ' sorts its result by title regardless of this setting.
            If _SortByTitle Then dtClone.DefaultView.Sort = "ResultTitle"

            dgvSearchResult.DataSource = dtClone
            lblResultCount.Text = dgvSearchResult.RowCount.ToString

            If dgvSearchResult.Rows.Count > 0 Then
                dgvSearchResult.Focus()
            End If

        Catch ex As Exception
            Call ShowError(Err)
        End Try
    End Sub

    Private Sub DoSearch(ByVal sender As System.Object, _
                         ByVal e As System.EventArgs) Handles txtSearch.TextChanged
        Dim _Row As DataRow
        ' In full-match mode the search box is filled from the grid while the grid has focus.
        ' Refiltering then would shrink the list to the copied title.
        If (_FullMatch) And (dgvSearchResult.Focused) Then Exit Sub
        If dtClone.Rows.Count = 0 Then Exit Sub
        Dim dtCloneNew As DataTable = dtClone.Clone
        For Each _Row In dtClone.Rows
            ' Case-insensitive substring test on the trimmed text. For example, the search " ab "
            ' keeps "Table" and "Cab", and empty text keeps every row.
            If _Row.Item("ResultTitle").ToString.ToUpper.Contains(txtSearch.Text.Trim.ToUpper) Then
                dtCloneNew.ImportRow(_Row)
            End If
        Next

        dtCloneNew.DefaultView.Sort = "ResultTitle"
        dgvSearchResult.DataSource = dtCloneNew
        lblResultCount.Text = dgvSearchResult.RowCount.ToString
    End Sub

    Private Sub RerutnValueFromGrid(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles lblSelect.Click, lblExportToCSV.Click, dgvSearchResult.DoubleClick
        Call ReturnWithValues()
    End Sub

    Private Sub ReturnWithValues()
        If dgvSearchResult.Rows.Count = 0 Then Exit Sub

        ' Without full match, any current row is returned. With full match, the current title must
        ' equal the trimmed search text exactly, case included, or nothing happens.
        If Not _FullMatch Then GoTo DoReturn

        If dgvSearchResult.Item("colResultTitle", dgvSearchResult.CurrentRow.Index).Value.ToString _
            <> txtSearch.Text.Trim.ToString Then Exit Sub

DoReturn:
        _Results.ReturnType = _MyResult
        _Results.ReturnTitle = dgvSearchResult.Item("colResultTitle", dgvSearchResult.CurrentRow.Index).Value.ToString
        _Results.ReturnValue = dgvSearchResult.Item("colResultID", dgvSearchResult.CurrentRow.Index).Value.ToString
        Call Me.Close()
    End Sub

    Private Sub Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPrint.Click
        Try
            ' ReturnWithValues closes the form on success, so restoring the previous type matters
            ' only when it returns early, for an empty grid or a title mismatch.
            Dim _PreviousResult As DLLObjects.MyReturnType = _MyResult
            _MyResult = DLLObjects.MyReturnType.PRINT
            Call ReturnWithValues()
            _MyResult = _PreviousResult
        Catch ex As Exception
            Call ShowError(Err)
        End Try
    End Sub

    Private Sub PageUpPageDown(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles lblDown.Click, lblUp.Click
        Try
            If (Not dgvSearchResult.Focused) Then dgvSearchResult.Focus()
            Dim _InnerMsg As Label = CType(sender, Label)
            ' The label's Tag picks the direction: "-1" pages up and anything else pages down.
            ' SendKeys goes to the focused control, which is why the grid is focused first.
            If _InnerMsg.Tag = "-1" Then
                SendKeys.Send("{PGUP}")
            Else
                SendKeys.Send("{PGDN}")
            End If
        Catch ex As Exception
            Call ShowError(Err)
        End Try
    End Sub

    Private Sub CloseForm(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblReturn.Click
        Try
            ' Clears any earlier result so the caller sees CLOSE with no title or value.
            _Results.ReturnType = DLLObjects.MyReturnType.CLOSE
            _Results.ReturnTitle = Nothing
            _Results.ReturnValue = Nothing
            Call Me.Close()
        Catch ex As Exception
            Call ShowError(Err)
        End Try
    End Sub

#End Region

End Class
