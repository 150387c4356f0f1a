' Maintains the list of receipt heads in ST_ReceiptH through a grid and an edit panel. On load the
' form reads the server date, builds the voucher type list from it, then calls AddNew to fill the
' grid and clear the inputs. Saving, editing and removing all share the _ReceiptHead object, and
' each path ends in AddNew so the grid reloads. The shared MySQL string is overwritten by each
' query method.
Imports System.ComponentModel
Imports System.Data.OleDb

Public Class ManageReceiptHeads

    ''' <summary>
    ''' Built in PopulateContents for the year that MyDateTime falls in; its VoucherTypes table
    ''' feeds _VoucherTypes.
    ''' </summary>
    Dim _AccountsLib As AccountsLib
    ''' <summary>
    ''' Holds the head being edited. A fresh ReceiptH means a new head, and one loaded by auto ID
    ''' means an edit. After a save it keeps the saved title until AddNew uses it.
    ''' </summary>
    Dim _ReceiptHead As ReceiptH
    Dim MySQL As String = Nothing
    ''' <summary>
    ''' Only the Receipt and Credit Voucher types plus a "None" row with value -1. Used both as the
    ''' combo source and for turning grid IDs into names.
    ''' </summary>
    Dim _VoucherTypes As DataTable
    Dim MyDateTime As Date


    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        ApplySkin()

    End Sub

    Private Sub ApplySkin()
        Try
            Skin.SkinForm(Me)
            Skin.SkinTitle(lblTitle, Nothing)
            Skin.SkinPanel(pnlMain, Nothing)
            
            Skin.SkinGrid(dgvRecieptHead, Nothing)
            Skin.SkinCellHeader(lblDefaultAmountCaption, Nothing)
            Skin.SkinCellHeader(lblDisplayOrderCaption, Nothing)
            Skin.SkinCellHeader(lblNarrationReqiuredCaption, Nothing)
            Skin.SkinCellHeader(lblRecieptTitleCaption, Nothing)
            Skin.SkinCellHeader(lblVoucherTypeCaption, Nothing)
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub FormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Must run before PopulateContents, because the year ID passed to AccountsLib is
            ' derived from this date.
            MyDateTime = DB.GetDateTime(0)
            PopulateContents()
            AddNew()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub KeyOperations(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Escape
                    Me.Close()
                ' On the grid, Enter loads the current row for editing. Anywhere else it moves to
                ' the next control like Tab.
                Case Keys.Enter
                    If dgvRecieptHead.Focused Then SetDataToControls(Nothing, Nothing) : Exit Sub
                    SendKeys.Send("{TAB}")
                Case Keys.Delete
                    If dgvRecieptHead.Focused Then RemoveRecieptHead(Nothing, Nothing) : Exit Sub
                Case e.Modifiers = Keys.Control And Keys.N
                    AddNew()
                Case e.Modifiers = Keys.Control And Keys.S
                    UpdateData(Nothing, Nothing)
                Case Keys.F4
                    dgvRecieptHead.Focus()
                ' The arrow keys jump to the grid, except while the voucher type combo has focus,
                ' so that they can still change its selection there.
                Case Keys.Up, Keys.Down
                    If cmbVoucherType.Focused Then Exit Sub
                    dgvRecieptHead.Focus()
            End Select
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub PopulateContents()
        Try
            _AccountsLib = New AccountsLib(GetYearID(MyDateTime, 4))
            ' DataTable.Clone copies only the columns. The loop below then imports just the two
            ' voucher types allowed for receipts.
            _VoucherTypes = _AccountsLib.VoucherTypes.Clone
            For Each LevelRow As DataRow In _AccountsLib.VoucherTypes.Select("ValueColumn IN(" & AccountsLib.VoucherType.RECIEPT & "," & AccountsLib.VoucherType.CREDIT_VOUCHER & ")")
                _VoucherTypes.ImportRow(LevelRow)
            Next
            ' Gives heads with no voucher type a value, -1, so the combo and the grid lookup can
            ' still show them as "None".
            Dim None As DataRow = _VoucherTypes.NewRow
            None("ValueColumn") = -1
            None("DisplayColumn") = "None"
            _VoucherTypes.Rows.Add(None)

            cmbVoucherType.DataSource = _VoucherTypes
            cmbVoucherType.DisplayMember = "DisplayColumn"
            cmbVoucherType.ValueMember = "ValueColumn"
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub BindDataToGrid()
        Try
            ' The two empty literal columns are placeholders. The loop below fills them with
            ' readable text for each row.
            MySQL = "SELECT ReceiptHeadAutoID,ReceiptHeadID,VoucherTypeID,IsNarrationRequired,ReceiptTitle," & _
                    "DefaultAmount,'' AS VoucherType,DisplayOrder,'' AS NarrationRequired " & _
                    "FROM ST_ReceiptH WHERE IsDeleted=0 " & _
                    "ORDER BY DisplayOrder,ReceiptTitle"
            dgvRecieptHead.DataSource = DB.ExecuteQuery(MySQL)
            For Each dgvRow As DataGridViewRow In dgvRecieptHead.Rows
                ' Looks up the stored VoucherTypeID in _VoucherTypes. An ID that is not Receipt,
                ' Credit Voucher or -1 makes the (0) index throw. The handler then stops the loop,
                ' and the result count is not updated.
                dgvRow.Cells("colVoucherType").Value = _
                _VoucherTypes.Select("ValueColumn=" & dgvRow.Cells("colVoucherTypeID").Value & "")(0)("DisplayColumn")

                If dgvRow.Cells("colIsNarrationRequired").Value = False Then
                    dgvRow.Cells("colNarrationRequired").Value = "No"
                Else
                    dgvRow.Cells("colNarrationRequired").Value = "Yes"
                End If

            Next
            ' Set only after every row has been filled, so it shows the number of non-deleted
            ' heads loaded.
            lblResultCount.Text = dgvRecieptHead.RowCount
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub AddNew()
        Try
            BindDataToGrid()
            ' After a save, _ReceiptHead still holds the saved values, so its title is used to
            ' select that row in the reloaded grid. This must happen before _ReceiptHead is
            ' replaced on the next lines.
            If Not _ReceiptHead Is Nothing Then
                If Not _ReceiptHead.ReceiptTitle = Nothing Then
                    For Each ReceiptHead As DataGridViewRow In dgvRecieptHead.Rows
                        If ReceiptHead.Cells("colReceiptTitle").Value = _ReceiptHead.ReceiptTitle Then
                            dgvRecieptHead.CurrentCell = ReceiptHead.Cells("colReceiptTitle")
                            dgvRecieptHead.CurrentRow.Selected = True
                            Exit For
                        End If
                    Next
                End If
            End If

            ' From here on the form is in "new head" mode until a row is loaded with
            ' SetDataToControls.
            _ReceiptHead = New ReceiptH()
            lblStatus.Text = Nothing
            txtRecieptTitle.Text = Nothing
            txtDefaultAmount.Text = 0
            txtDisplayOrder.Text = Nothing
            chkNarrationRequired.Checked = False

            txtRecieptTitle.Focus()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub UpdateData(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSaveDetails.Click
        Try
            lblStatus.Text = Nothing
            ' The checks run in order and stop at the first failure: title, then a numeric display
            ' order, then uniqueness.
            If Not ValidateTextInput(txtRecieptTitle, "Please Enter Receipt Head", lblStatus, InputType.TEXT) Then Exit Sub
            If Not ValidateTextInput(txtDisplayOrder, "Please Enter Display Order", lblStatus, InputType.NUMERIC) Then Exit Sub
            ' Passes the current record's auto ID along with the trimmed title. A True result is
            ' treated as a duplicate title, and the save is refused.
            If DB.CheckUnique("ST_ReceiptH", "ReceiptHeadAutoID", _ReceiptHead.ReceiptHeadAutoID, "ReceiptTitle", txtRecieptTitle.Text.Trim, Nothing) Then
                DisplayStatusMessage("'" & txtRecieptTitle.Text.Trim & "' Receipt Head Already Present", lblStatus, Color.Red, True)
                txtRecieptTitle.Focus()
                Exit Sub
            End If
            SetDataToObject()
            AddNew()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub SetDataToObject()
        Try
            ' A ReceiptHeadID of zero marks a head that has never been saved. Existing heads keep
            ' their ID when edited.
            If _ReceiptHead.ReceiptHeadID = 0 Then _ReceiptHead.ReceiptHeadID = GetRecieptHeadID()
            _ReceiptHead.ReceiptTitle = txtRecieptTitle.Text.Trim
            ' Val returns 0 for a blank or non-numeric amount, so an empty field saves as 0.
            _ReceiptHead.DefaultAmount = Val(txtDefaultAmount.Text.Trim)
            _ReceiptHead.VoucherTypeID = CInt(cmbVoucherType.SelectedValue)
            _ReceiptHead.DisplayOrder = Val(txtDisplayOrder.Text.Trim)
            _ReceiptHead.IsNarrationRequired = chkNarrationRequired.Checked
            _ReceiptHead.Update(Nothing)
        Catch ex As Exception
            ' Rethrown so that UpdateData's handler reports the error and skips AddNew. The
            ' entered values then stay on screen.
            Throw
        End Try
    End Sub

    Private Sub SetDataToControls(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvRecieptHead.DoubleClick
        Try
            If dgvRecieptHead.RowCount = 0 Then Exit Sub
            lblStatus.Text = Nothing
            ' Reloads the head from the database by its auto ID, so the inputs show the stored
            ' values rather than the grid text.
            _ReceiptHead = New ReceiptH(dgvRecieptHead("colReceiptHeadAutoID", dgvRecieptHead.CurrentRow.Index).Value.ToString)
            txtRecieptTitle.Text = _ReceiptHead.ReceiptTitle
            txtDefaultAmount.Text = _ReceiptHead.DefaultAmount
            cmbVoucherType.SelectedValue = CShort(_ReceiptHead.VoucherTypeID)
            txtDisplayOrder.Text = _ReceiptHead.DisplayOrder
            chkNarrationRequired.Checked = _ReceiptHead.IsNarrationRequired
            txtRecieptTitle.Focus()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Function GetRecieptHeadID() As Integer
        ' Returns 0 if the reader yields no row.
        GetRecieptHeadID = 0
        Try
            ' The next ID is one more than the highest among non-deleted heads. For example, a
            ' maximum of 7 gives 8, and an empty table gives NULL, which gives 1. A deleted head
            ' whose ID is above that maximum can therefore have its ID reused.
            MySQL = "SELECT MAX(ReceiptHeadID) AS ReceiptHeadID FROM ST_ReceiptH WHERE IsDeleted=0"
            Dim dbReader As OleDbDataReader = DB.LoadDataReader(MySQL)
            If dbReader.Read Then
                If IsDBNull(dbReader("ReceiptHeadID")) Then
                    GetRecieptHeadID = 1
                Else
                    GetRecieptHeadID = dbReader("ReceiptHeadID") + 1
                End If
            End If
            dbReader.Close()
        Catch ex As Exception
            Throw
        End Try
    End Function

    Private Sub cmsRemove_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmsRemove.Opening
        Try
            ' Hides the Remove item when there is no row it could act on.
            If dgvRecieptHead.RowCount = 0 Then
                tsmRemove.Visible = False
            Else
                tsmRemove.Visible = True
            End If
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub RemoveRecieptHead(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmRemove.Click
        Try
            If dgvRecieptHead.RowCount = 0 Then Exit Sub
            Dim ObjMessageBox As New MessageBox2("Do you really want to remove '" & dgvRecieptHead("colReceiptTitle", dgvRecieptHead.CurrentRow.Index).Value & "'", "Receipt Head", MessageBox2.MessageIcons.Question, False, 5, Nothing, False)
            ObjMessageBox.ShowDialog()
            ' A SELECT_CLOSE result from the dialog is taken as confirmation.
            If ObjMessageBox.GetResults = MyReturnType.SELECT_CLOSE Then
                Dim dbReader As OleDbDataReader
                Dim ReceiptHeadID As Integer = dgvRecieptHead("colReceiptHeadID", dgvRecieptHead.CurrentRow.Index).Value
                ' Matches on ReceiptHeadID, not the auto ID, because that is the column ST_Receipt
                ' references. A head used by any non-deleted receipt is kept.
                MySQL = "SELECT ReceiptHeadID FROM ST_Receipt WHERE ReceiptHeadID=" & ReceiptHeadID & " AND IsDeleted=0"
                dbReader = DB.LoadDataReader(MySQL)
                If dbReader.Read Then
                    ' The reader is closed on both paths before another dialog or database call
                    ' follows.
                    dbReader.Close()
                    ObjMessageBox = New MessageBox2("Cannot Remove '" & dgvRecieptHead("colReceiptTitle", dgvRecieptHead.CurrentRow.Index).Value & "'", "Receipt Head", MessageBox2.MessageIcons.Warning, False, 5, Nothing, False)
                    ObjMessageBox.ShowDialog()
                    Exit Sub
                End If
                dbReader.Close()
                _ReceiptHead = New ReceiptH()
                ' The deletion goes by auto ID through a new ReceiptH. This means a head that was
                ' open for editing is dropped before AddNew reloads the grid.
                _ReceiptHead.Delete(dgvRecieptHead("colReceiptHeadAutoID", dgvRecieptHead.CurrentRow.Index).Value)
                AddNew()
            End If
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
    

    ''' <summary>
    ''' The three text boxes share these handlers so their highlight follows the focus.
    ''' </summary>
    Private Sub LostFocusForTextBox(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDefaultAmount.LostFocus, txtRecieptTitle.LostFocus, txtDisplayOrder.LostFocus
        Skin.SetHoverColor(sender, Skin20.FocusType.LostFocus)
    End Sub

    Private Sub GotFocusForTextBox(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDefaultAmount.GotFocus, txtRecieptTitle.GotFocus, txtDisplayOrder.GotFocus
        Skin.SetHoverColor(sender, Skin20.FocusType.GotFocus)
    End Sub

    Private Sub CloseForm(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblExit.Click
        Me.Close()
    End Sub
End Class
