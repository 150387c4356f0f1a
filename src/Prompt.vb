''' <summary>
''' Maintains the group of ST_Prompts entries that share one PromptSeparator value, in a dialog
''' where the user can add, rename, hide and reorder them. Load registers the table with MyPrompt,
''' and SetDataToControl re-queries and rebinds the grid after every change. UpdateData and
''' SelectPromptTag share iMode: choosing a row switches it to Edit so the next save rewrites that
''' row, and a save or removal sets it back to AddNew. Reordering sends UPDATE statements straight
''' to DB and then rebinds. After the form closes, callers read GetResults; only a successful save
''' sets DATA_MODIFIED.
''' </summary>
Public Class Prompt
    Inherits System.Windows.Forms.Form

#Region "Public Declaration"

    ''' <summary>
    ''' Values stored in the Integer field iMode; AddNew is 0, which is also the field's default
    ''' before Load runs.
    ''' </summary>
    Public Enum Mode
        AddNew
        Edit
    End Enum

    ''' <summary>
    ''' Only ReturnType is assigned in this class: CLOSE at load, DATA_MODIFIED after each
    ''' successful save.
    ''' </summary>
    Public Structure MyResults
        Dim ReturnValue As Double
        Dim ReturnType As MyReturnType
    End Structure
#End Region

#Region "Private Declaration"

    ''' <summary>
    ''' Holds the ST_Prompts rows that the grid is bound to, and is built with the shared DB
    ''' connection when the form is constructed.
    ''' </summary>
    Private MyPrompt As MyTables30 = New MyTables30(DB.DBConnection)
    ''' <summary>
    ''' Scratch values that UpdateData computes and then copies into the row it saves.
    ''' </summary>
    Private iPromptValue As Short
    Private sPromptID As String
    Private iMode As Integer
    Private MySQL As String
    Private _Result As MyResults
    ''' <summary>
    ''' Selects the prompt group, and is concatenated into every query and UPDATE this form issues.
    ''' </summary>
    Private _PromptSeparator As Short
    Private _PromptTitle As String

#End Region

#Region "Public Property"

    ''' <summary>
    ''' Returns a copy of the structure, because MyResults is a value type, so callers cannot change
    ''' the form's stored result through it.
    ''' </summary>
    Public ReadOnly Property GetResults() As MyResults
        Get
            Return _Result
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Only stores the separator and title; no data is read until the Load event fires.
    ''' </summary>
    Public Sub New(ByVal PromptSeparator As Short, ByVal FormTitle As String)
        MyBase.New()
        InitializeComponent()
        _PromptSeparator = PromptSeparator
        _PromptTitle = FormTitle

    End Sub

#Region "ApplySkin "

    ''' <summary>
    ''' Failures are reported through ShowError, so a skinning error does not stop the form from
    ''' loading.
    ''' </summary>
    Private Sub ApplySkin()
        Try
            Skin.SkinForm(Me)
            Skin.SkinTitle(lblTitle, Nothing)
            Skin.SkinGrid(dgvCategory, Nothing)
            Skin.SkinCellHeader(lblMyTitle, Nothing)
            lblCount.ForeColor = Skin.MySkin.SubTitleColor
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

#End Region

#Region "Procedure load & key operations"


    ''' <summary>
    ''' ApplySkin runs first, and the table must be registered with MyPrompt before any Query or
    ''' BindView call names ST_Prompts.
    ''' </summary>
    Private Sub FormLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Call ApplySkin()
            MyPrompt.AddTable(MyTables30.TableType.MASTER, "ST_Prompts", "PromptID", "PromptID", "PromptPriority", True)
            MyPrompt.Query("PromptSeparator=" & _PromptSeparator)
            lblTitle.Text = _PromptTitle.ToString
            SetDataToControl()
            ' These are set only after the grid is filled; if an earlier step throws, iMode keeps
            ' its default 0, which equals AddNew.
            iMode = Mode.AddNew
            _Result.ReturnType = MyReturnType.CLOSE
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Form-level shortcuts: Escape closes the form, the Ctrl combinations save, renumber or move
    ''' rows, and navigation keys pass focus to the grid.
    ''' </summary>
    Private Sub KeyOperations(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Escape, (e.Modifiers = Keys.Control And Keys.Q)
                    Me.Close()
                Case (e.Modifiers = Keys.Control And Keys.S)
                    Call UpdateData(Nothing, Nothing)
                Case (e.Modifiers = Keys.Control And Keys.Home)
                    Call SetPromptPriority()
                Case (e.Modifiers = Keys.Control And Keys.Up)
                    ' The row moves only when the grid has focus, because the swap reads the
                    ' grid's current row.
                    If dgvCategory.Focused Then Call AssignUpperPromptPriority()
                Case (e.Modifiers = Keys.Control And Keys.Down)
                    If dgvCategory.Focused Then Call AssignLowerPromptPriority()
                Case Keys.F2
                    txtPromptTag.Focus()
                Case Keys.PageUp, Keys.PageDown
                    If dgvCategory.Focused = False Then
                        dgvCategory.Focus()
                    End If
                Case Keys.Up, Keys.Down
                    dgvCategory.Focus()
            End Select
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

#End Region

#Region "Procedure for set data to control"

    ''' <summary>
    ''' Every change calls this to refresh the view, which keeps the grid, the count label and
    ''' MyPrompt's data in step.
    ''' </summary>
    Private Sub SetDataToControl()
        Dim RecordCount As Integer
        Try
            RecordCount = 0
            ' Filtering on IsIgnored=0 in both the query and the view makes removed prompts drop
            ' out of the grid.
            MyPrompt.Query("PromptSeparator=" & _PromptSeparator & " AND IsIgnored=0")
            ' RecordCount starts at 0 and is passed to BindView; whatever value it holds
            ' afterwards is shown in lblCount.
            dgvCategory.DataSource = MyPrompt.BindView("ST_Prompts", "PromptPriority", RecordCount, "IsIgnored=0")
            lblCount.Text = RecordCount
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

#End Region

#Region "Procedure to update data"

    ''' <summary>
    ''' Saves the text box into ST_Prompts, either as a new row (AddNew) or over the selected grid
    ''' row (Edit), and then rebinds and reselects the grid.
    ''' </summary>
    Private Sub UpdateData(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim oDataRow As DataRow
        Dim oDataTable As DataTable
        Dim oSerialNos20 As SerialNos20
        Dim row As DataGridViewRow

        Try
            ' In VB a string compared with Nothing is compared with "", so an entry of only
            ' spaces, which trims to "", ends the save without a message.
            If txtPromptTag.Text.Trim = Nothing Then : Exit Sub : End If
            ' ValidateName checks every row with this separator, including ignored ones, so a
            ' removed tag cannot be reused, and in Edit mode saving the unchanged text is rejected
            ' because it matches itself.
            If ValidateName(txtPromptTag, _PromptSeparator) = False Then : Exit Sub : End If

            If iMode = Mode.AddNew Then
                oDataRow = MyPrompt.GetRow("ST_Prompts", Nothing)
            Else
                ' In Edit mode MyPrompt is narrowed to the selected PromptID before FindRow looks
                ' for it; doubling apostrophes keeps an ID containing ' inside the SQL literal.
                MyPrompt.Query("PromptSeparator=" & _PromptSeparator & " AND IsIgnored=0 AND PromptID='" & dgvCategory.Item("colPromptID", dgvCategory.CurrentRow.Index).Value.ToString.Replace("'", "''") & "'")
                oDataRow = MyPrompt.FindRow("ST_Prompts", "PromptID='" & dgvCategory.Item("colPromptID", dgvCategory.CurrentRow.Index).Value.ToString.Replace("'", "''") & "'  AND PromptSeparator=" & _PromptSeparator & " AND IsDeleted=0", False)
            End If

            ' A row whose PromptTag is empty is treated as new, since DBNull.ToString gives ""; it
            ' receives a fresh PromptValue and PromptID, while an existing row keeps both.
            If oDataRow("PromptTag").ToString = Nothing Then
                ' Example: if the highest PromptValue in the group is 7, the new row gets 8; with
                ' no rows MAX yields NULL, Val("") is 0, and the value becomes 1.
                oDataTable = DB.ExecuteQuery("SELECT MAX(PromptValue) AS PromptValue FROM ST_Prompts WHERE PromptSeparator=" & _PromptSeparator & " AND IsDeleted=0")
                iPromptValue = Val(oDataTable.Rows(0).Item("PromptValue").ToString) + 1
                ' The new PromptID is the next number from SerialNos20, which is built from the
                ' application, organization and location.
                oSerialNos20 = New SerialNos20(ApplicationInfo.ApplicationAutoID.ToString, CurrentUser.OrganizationID, CurrentUser.LocationID)
                sPromptID = oSerialNos20(9000, SerialNos20.SerialNumberType.GET_NEXT_NO_VALUE).ToString
            Else
                sPromptID = oDataRow("PromptID")
                iPromptValue = oDataRow("PromptValue")
            End If

            ' Both paths rewrite every column, so an edited row is also reset to user-defined, not
            ' deleted and not ignored.
            oDataRow("PromptID") = sPromptID
            oDataRow("ApplicationAutoID") = ApplicationInfo.ApplicationAutoID
            oDataRow("PromptTag") = txtPromptTag.Text.Trim.ToString
            oDataRow("PromptValue") = iPromptValue
            oDataRow("PromptSeparator") = _PromptSeparator
            oDataRow("ParentID") = 0
            ' A new row gets PromptPriority 0, so new rows tie at 0 until Ctrl+Home renumbers
            ' them; an edit keeps the row's place.
            oDataRow("PromptPriority") = Val(oDataRow("PromptPriority").ToString)
            oDataRow("IsSystemDefined") = 0
            oDataRow("CompanyID") = CurrentUser.OrganizationID
            oDataRow("LocationID") = CurrentUser.LocationID
            oDataRow("IsDeleted") = 0
            oDataRow("IsIgnored") = 0

            ' Both calls run before SetDataToControl, so the refreshed grid contains the saved
            ' row.
            MyPrompt.UpdateRow("ST_Prompts", oDataRow, False)
            MyPrompt.UpdateTable(Nothing)
            Call SetDataToControl()

            ' This loop must run before the text box is cleared, because it finds the saved row by
            ' comparing each tag with the text box.
            For Each row In dgvCategory.Rows
                If row.Cells("colPromptTag").Value.ToString = txtPromptTag.Text.Trim Then
                    dgvCategory.CurrentCell = dgvCategory.Item("colPromptTag", row.Index)
                    dgvCategory.CurrentRow.Selected = True
                    Exit For
                End If
            Next

            txtPromptTag.Text = Nothing
            txtPromptTag.Focus()
            iMode = Mode.AddNew
            _Result.ReturnType = MyReturnType.DATA_MODIFIED

        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

#End Region

#Region "Procedure to validate variable name"

    ''' <summary>
    ''' Returns True when no PromptTag in the group equals the trimmed text. If anything throws, the
    ''' error is shown and the function returns False, its Boolean default, so the save is
    ''' cancelled.
    ''' </summary>
    Private Function ValidateName(ByVal TextToValidate As TextBox, ByVal iPromptSeparator As Short) As Boolean
        Dim DataReader As OleDb.OleDbDataReader
        Dim bOK As Boolean
        Try
            DataReader = DB.LoadDataReader("SELECT PromptTag FROM ST_Prompts WHERE PromptSeparator=" & iPromptSeparator & "")
            bOK = True
            While DataReader.Read
                If DataReader.Item("PromptTag").ToString = TextToValidate.Text.Trim Then
                    bOK = False
                    Exit While
                Else
                    bOK = True
                End If
            End While
            DataReader.Close()
            Return bOK
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Function

#End Region

#Region "Procedure to enable edit operation for selected Prompt"

    ''' <summary>
    ''' Loads the selected row's tag into the text box and switches to Edit mode; a system-defined
    ''' row shows a warning, and iMode stays as it was.
    ''' </summary>
    Private Sub SelectPromptTag(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvCategory.CellDoubleClick
        Dim DataRow As DataRow
        Dim MB As MessageBox2
        Try
            DataRow = MyPrompt.GetRow("ST_Prompts", dgvCategory.Item("colPromptID", dgvCategory.CurrentRow.Index).Value.ToString)
            If DataRow("IsSystemDefined") Then
                MB = New MessageBox2("Cannot Modify system defined " & _PromptTitle.ToString(), "Prompt", MessageBox2.MessageIcons.Warning, False, 5, Nothing, False)
                MB.ShowDialog()
                Exit Sub
            End If
            txtPromptTag.Text = DataRow("PromptTag").ToString
            txtPromptTag.Focus()
            iMode = Mode.Edit
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Enter on the grid starts an edit and Delete starts a removal, both working on the current
    ''' row.
    ''' </summary>
    Private Sub DataGridViewKeyOperations(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvCategory.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Enter
                    SelectPromptTag(Nothing, Nothing)
                Case Keys.Delete
                    RemovePrompt(Nothing, Nothing)
            End Select
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

#End Region

#Region "Procedure to edit and remove Prompt source"

    Private Sub EditPrompt(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmEdit.Click
        Try
            SelectPromptTag(Nothing, Nothing)
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Hides a prompt by setting IsIgnored=1 after the user confirms; the row stays in ST_Prompts,
    ''' so its tag still blocks duplicates. _Result is not changed.
    ''' </summary>
    Private Sub RemovePrompt(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmRemove.Click
        Dim MB As MessageBox2
        Dim dataRow As System.Data.DataRow
        Try
            dataRow = MyPrompt.GetRow("ST_Prompts", dgvCategory.Item("colPromptID", dgvCategory.CurrentRow.Index).Value.ToString)
            If dataRow Is Nothing = True Then : Exit Sub : End If

            If dataRow("IsSystemDefined") Then
                MB = New MessageBox2("Cannot remove system defined " & _PromptTitle.ToString(), "Prompt", MessageBox2.MessageIcons.Warning, False, 5, Nothing, False)
                MB.ShowDialog()
                Exit Sub
            End If

            MB = New MessageBox2("Do you want to remove " & dgvCategory.Item("colPromptTag", dgvCategory.CurrentRow.Index).Value & "?", "Prompt", MessageBox2.MessageIcons.Question, False, 5, Nothing, False)
            MB.ShowDialog()
            ' MB.GetResults returning CLOSE means the user declined, and nothing is changed.
            If MB.GetResults = MyReturnType.CLOSE Then : Exit Sub : End If
            dataRow("IsIgnored") = 1
            MyPrompt.UpdateRow("ST_Prompts", dataRow, False)
            MyPrompt.UpdateTable(Nothing)
            Call SetDataToControl()
            txtPromptTag.Text = Nothing

            ' dataRow is still held after the rebind, so its tag can be named in the confirmation.
            MB = New MessageBox2(dataRow("PromptTag") & " removed", "Prompt", MessageBox2.MessageIcons.Help, False, 5, Nothing, False)
            MB.ShowDialog()
            iMode = Mode.AddNew

        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

#End Region

#Region "Procedure to select Prompt tag from grid"

    ''' <summary>
    ''' Moves the current cell by the label's Tag offset. Example: on row 0 a Tag of -1 gives -1 and
    ''' stops; on the last row of 5, a Tag of 1 gives 5, which equals the row count, and stops.
    ''' </summary>
    Private Sub SelectPromptFromGrid(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim oLabel As Label
        Try
            If dgvCategory.Rows.Count = 0 Then : Exit Sub : End If
            oLabel = DirectCast(sender, Label)
            If dgvCategory.CurrentCell.RowIndex + oLabel.Tag = dgvCategory.Rows.Count Then : Exit Sub : End If
            If dgvCategory.CurrentCell.RowIndex + oLabel.Tag < 0 Then : Exit Sub : End If

            dgvCategory.CurrentCell = dgvCategory.Item("colPromptTag", dgvCategory.CurrentCell.RowIndex + oLabel.Tag)
            dgvCategory.CurrentRow.Selected = True
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

#End Region

#Region " Procedure for key operatpon in Textbox"

    Private Sub TextBoxKeyOperation(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPromptTag.KeyDown
        Try
            ' Enter in the text box saves, the same as the Save button.
            If e.KeyCode = Keys.Enter Then : UpdateData(Nothing, Nothing) : End If
        Catch
            ShowError(Err)
        End Try
    End Sub

    Private Sub LostFocusForTextBox(ByVal sender As Object, ByVal e As EventArgs) Handles txtPromptTag.LostFocus
        Dim _txt As TextBox
        _txt = DirectCast(sender, TextBox)
        _txt.BackColor = Skin.LostFocusColor
    End Sub

    Private Sub GotFocusForTextBox(ByVal sender As Object, ByVal e As EventArgs) Handles txtPromptTag.GotFocus
        Dim _txt As TextBox
        _txt = DirectCast(sender, TextBox)
        _txt.BackColor = Skin.GotFocusColor
    End Sub

#End Region

#Region "For up & down click of buttons"

    ''' <summary>
    ''' The grid is focused first so that the PageUp or PageDown sent by SendKeys reaches it; a Tag
    ''' of "-1" pages up, and any other Tag pages down.
    ''' </summary>
    Private Sub UpDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblUp.Click, lblDown.Click
        Dim lblOpen As Label
        If dgvCategory.Focused = False Then dgvCategory.Focus()
        lblOpen = DirectCast(sender, Label)
        If lblOpen.Tag = "-1" Then
            System.Windows.Forms.SendKeys.Send("{PGUP}")
        Else
            System.Windows.Forms.SendKeys.Send("{PGDN}")
        End If
    End Sub

#End Region

#Region "Set Prompt priority on load"

    ''' <summary>
    ''' Renumbers PromptPriority as 0, 1, 2 and so on, in the grid's current order. Example: three
    ''' rows get 0, 1 and 2. Afterwards every row has a distinct value, which the Ctrl+Up and
    ''' Ctrl+Down swaps need.
    ''' </summary>
    Private Sub SetPromptPriority()
        Dim iCount As Integer
        Dim row As DataGridViewRow
        Try
            If dgvCategory.RowCount = 0 Then : Exit Sub : End If
            iCount = 0
            MySQL = Nothing
            For Each row In dgvCategory.Rows
                ' MySQL starts as Nothing, which concatenates as "", and each statement ends in a
                ' semicolon, so one DB.Execute call runs the whole batch.
                MySQL = MySQL + "UPDATE ST_Prompts SET PromptPriority=" & iCount & " WHERE PromptID='" & Convert.ToString(row.Cells("colPromptID").Value).Replace("'", "''") & "' AND IsDeleted=0;"
                iCount = iCount + 1
            Next
            DB.Execute(MySQL)
            Call SetDataToControl()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

#End Region

#Region "Handles up and down events in grid view"

    ''' <summary>
    ''' Swaps PromptPriority with the row above. Example: current 5 and above 3 become 3 and 5, so
    ''' after rebinding by priority the row moves up. If both values are equal, the swap changes
    ''' nothing.
    ''' </summary>
    Private Sub AssignUpperPromptPriority()
        Dim iCurrentPromptPriority As Integer
        Dim iTopPromptPriority As Integer
        Try
            If dgvCategory.RowCount <= 1 Then : Exit Sub : End If
            'current row at top of grid
            If dgvCategory.CurrentRow.Index = 0 Then : Exit Sub : End If

            ' Both priorities are read from the grid before any UPDATE runs, so each statement
            ' writes the other row's old value.
            iCurrentPromptPriority = dgvCategory.Item("colPromptPriority", dgvCategory.CurrentRow.Index).Value
            iTopPromptPriority = dgvCategory.Item("colPromptPriority", dgvCategory.CurrentRow.Index - 1).Value
            MySQL = "UPDATE ST_Prompts SET PromptPriority=" & iTopPromptPriority & " WHERE PromptID='" & Convert.ToString(dgvCategory.Item("colPromptID", dgvCategory.CurrentRow.Index).Value).Replace("'", "''") & "' AND IsDeleted=0;"
            MySQL = MySQL + "UPDATE ST_Prompts SET PromptPriority=" & iCurrentPromptPriority & " WHERE PromptID='" & Convert.ToString(dgvCategory.Item("colPromptID", dgvCategory.CurrentRow.Index - 1).Value).Replace("'", "''") & "' AND IsDeleted=0 "
            DB.Execute(MySQL)
            Call SetDataToControl()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors AssignUpperPromptPriority with the row below; on the last row it does nothing,
    ''' because there is no row below to swap with.
    ''' </summary>
    Private Sub AssignLowerPromptPriority()
        Dim iCurrentPromptPriority As Integer
        Dim iBottomPromptPriority As Integer
        Try
            If dgvCategory.RowCount <= 1 Then : Exit Sub : End If
            'user has selected last record in grid
            If dgvCategory.CurrentRow.Index = dgvCategory.RowCount - 1 Then : Exit Sub : End If

            iCurrentPromptPriority = dgvCategory.Item("colPromptPriority", dgvCategory.CurrentRow.Index).Value
            iBottomPromptPriority = dgvCategory.Item("colPromptPriority", dgvCategory.CurrentRow.Index + 1).Value

            MySQL = "UPDATE ST_Prompts SET PromptPriority=" & iBottomPromptPriority & " WHERE PromptID='" & Convert.ToString(dgvCategory.Item("colPromptID", dgvCategory.CurrentRow.Index).Value).Replace("'", "''") & "' AND IsDeleted=0;"
            MySQL = MySQL + "UPDATE ST_Prompts SET PromptPriority=" & iCurrentPromptPriority & " WHERE PromptID='" & Convert.ToString(dgvCategory.Item("colPromptID", dgvCategory.CurrentRow.Index + 1).Value).Replace("'", "''") & "' AND IsDeleted=0 "
            DB.Execute(MySQL)
            Call SetDataToControl()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

#End Region

#Region "Close form"

    ''' <summary>
    ''' Before closing, replaces the shared Prompts object with one rebuilt for the current
    ''' organization and location; closing with Escape does not do this.
    ''' </summary>
    Private Sub CloseForm(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblExit.Click
        Try
            Prompts = New Prompts20(CurrentUser.OrganizationID, CurrentUser.LocationID)
            Me.Close()
        Catch ex As Exception
            ShowMessage(MessageIconType.ErrorMessage, "Prompt.ExitForm: " & Err.Description, "RalbeVel Prompt", True, False)
        End Try
    End Sub

#End Region

End Class
