' Runs a Windows Forms screen for recording cash receipts against one reference record, which the
' screen calls a member. The user builds a receipt from several head lines, each with an amount.
' Lines are kept only in the in-memory table _ReceiptDetailsTable until UpdateData writes every
' line as a Receipt row and posts matching ledger vouchers through _AccountsLib. A saved receipt
' is identified by its BatchAutoID GUID, and that id is shared with the access log, the notes and
' printing. When a member is picked, the form rebuilds _AccountsLib, refreshes the grid of that
' member's past receipts and the closing balance, and then starts a blank receipt.
Imports System.Data.OleDb
Imports System.Windows.Forms.ComboBox
Imports MelmeRia.RalbeVel20Functions
Imports MelmeRia.Controls20
Imports System.Windows.Forms
Imports System.Drawing
Imports MelmeRia.MessageBox2

''' <summary>
''' Form state is kept in fields shared by the handlers. _BatchAutoID being Nothing means the
''' receipt on screen has not been saved yet. _ReceiptHeads supplies each head's title, default
''' amount, narration flag and voucher type.
''' </summary>
Public Class ManageReceipts
    Private _AccountsLib As AccountsLib
    ''' <summary>
    ''' These column names come from the table-based constructor and are used to build
    ''' DataTable.Select filters on _ReferenceDatatable. They stay Nothing when the form is built
    ''' from an id and a title.
    ''' </summary>
    Private _ReferenceAutoIDColumn As String = Nothing
    Private _ReferenceDisplayColumn As String = Nothing
    Private _ReferenceNumberColumn As String = Nothing
    Private _ReferenceAutoID As String = Nothing
    Private _RecieptNumber As String = Nothing
    Private _BatchAutoID As String = Nothing
    Private _ReferenceDatatable As DataTable
    Private _ReceiptHeads As DataTable
    Private _ReceiptDetailsTable As DataTable
    Private _ReceiptDataTable As DataTable
    Private _MySelectedRow() As DataRow
    Private _IsNarrationRequired As Boolean = False
    ''' <summary>
    ''' Assigning Nothing to an Integer makes it 0. UpdateData passes this value into each
    ''' AddVoucher call and stores what the call returns, so the next voucher gets that returned
    ''' value.
    ''' </summary>
    Private _BatchID As Integer = Nothing
    Private RECEIPT_REPORT_ID As Integer = 11
    ''' <summary>
    ''' Id passed to SerialNos20 when a new receipt number is requested.
    ''' </summary>
    Private RECEIPT_NUMBER = 9998
    Private MySQL As String
    ''' <summary>
    ''' Set to True only while FormLoad binds the head combo, so the SelectedValueChanged handler
    ''' ignores the events raised by binding.
    ''' </summary>
    Private _FormLoad As Boolean = False
    ''' <summary>
    ''' Date stamped on lines and vouchers: today's for a new receipt, a reopened receipt's own, or the one ShowDate picks.
    ''' </summary>
    Private MyReceiptDateTime As Date
    Private MyTodaysDateTime As Date

    ''' <summary>
    ''' Builds the form from a table of reference records. If the table holds exactly one row, that
    ''' row's id replaces any ReferenceAutoID argument. When an id is known, the account library is
    ''' created for it and the label shows its display column. With no id, the user must pick a
    ''' member through the search box.
    ''' </summary>
    Public Sub New(ByVal ReferenceDatatable As DataTable, ByVal ReferenceAutoIDColumn As String, ByVal ReferenceDisplayColumn As String, ByVal ReferenceNumberColumn As String, Optional ByVal ReferenceAutoID As String = Nothing)
        InitializeComponent()
        MyReceiptDateTime = DLLObjects.DB.GetDateTime(0)
        MyTodaysDateTime = DLLObjects.DB.GetDateTime(0)
        _ReferenceDatatable = ReferenceDatatable
        _ReferenceAutoIDColumn = ReferenceAutoIDColumn
        _ReferenceDisplayColumn = ReferenceDisplayColumn
        _ReferenceNumberColumn = ReferenceNumberColumn
        _ReferenceAutoID = ReferenceAutoID
        If ReferenceDatatable.Rows.Count = 1 Then
            _ReferenceAutoID = ReferenceDatatable.Rows(0).Item(_ReferenceAutoIDColumn)
        End If
        If _ReferenceAutoID <> Nothing Then
            _AccountsLib = New AccountsLib(_ReferenceAutoID, RalbeVel20Functions.GetYearID(MyTodaysDateTime, 4))
            ' The filter compares the id column as text. Only a single match fills the label. With
            ' zero or several matches, the label keeps its designer text.
            _MySelectedRow = _ReferenceDatatable.Select("" & _ReferenceAutoIDColumn & "='" & _ReferenceAutoID & "'")
            If _MySelectedRow.Length = 1 Then
                _ReferenceAutoID = _MySelectedRow(0).Item(_ReferenceAutoIDColumn).ToString
                lblReferenceName.Text = _MySelectedRow(0).Item(_ReferenceDisplayColumn).ToString
            End If
        Else
            txtSearchReference.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Builds the form for one fixed member. No reference table is kept, so the search box is
    ''' disabled and ShowMemberSearchForm returns at once. PrintReceipts and ExploreReports check
    ''' for the missing table to choose their own path.
    ''' </summary>
    Public Sub New(ByVal ReferenceAutoID As String, ByVal ReferenceTitle As String)
        InitializeComponent()
        _ReferenceAutoID = ReferenceAutoID
        lblReferenceName.Text = ReferenceTitle.ToString
        MyReceiptDateTime = DLLObjects.DB.GetDateTime(0)
        MyTodaysDateTime = DLLObjects.DB.GetDateTime(0)
        _AccountsLib = New AccountsLib(_ReferenceAutoID, RalbeVel20Functions.GetYearID(MyTodaysDateTime, 4))
        txtSearchReference.Enabled = False
        lblReferenceName.Cursor = Cursors.Default
    End Sub

    Private Sub ApplySkin()
        Try
            DLLObjects.Skin.SkinForm(Me)
            DLLObjects.Skin.SkinTitle(lblTitle, Nothing)
            DLLObjects.Skin.SkinLogo(picLogo)
            DLLObjects.Skin.SkinPanel(pnlMain, Nothing)
            DLLObjects.Skin.SkinGrid(dgvRecieptContents, Nothing)
            DLLObjects.Skin.SkinGrid(dgvReciepts, Nothing)
            DLLObjects.Skin.SkinCellHeader(lblRecieptHeadTitleCaption, Nothing)
            DLLObjects.Skin.SkinCellHeader(lblItemAmount, Nothing)
            DLLObjects.Skin.SkinCellHeader(lblRecieptAmountCaption, Nothing)
            DLLObjects.Skin.SkinCellHeader(lblRecieptDateCaption, Nothing)
            DLLObjects.Skin.SkinCellHeader(lblRecieptNumberCaption, Nothing)
            DLLObjects.Skin.SkinCellHeader(lblNarrationCaption, Nothing)
            txtSearchReference.BackColor = DLLObjects.Skin.NarrationColor
            txtSearch.BackColor = DLLObjects.Skin.NarrationColor
        Catch ex As Exception
            ShowMessage(MessageIconType.ErrorMessage, ("frmManageMembership.ApplySkin " & Err.Description), (DLLObjects.ApplicationInfo.ApplicationTitle & " " & DLLObjects.ApplicationInfo.ApplicationVersion), True, False)
        End Try
    End Sub

    ''' <summary>
    ''' The load order matters. The heads are loaded under the _FormLoad guard, and the detail table
    ''' must exist before AddNew clears and binds it. The past-receipts grid and the pay modes are
    ''' filled before the blank receipt is started.
    ''' </summary>
    Private Sub FormLoad(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            ApplySkin()
            _FormLoad = True
            lblDate.Text = FormatText(MyTodaysDateTime, FormatType.DATE_STRING, 0)
            LoadRecieptsHead()
            ' Querying with an empty batch id gives _ReceiptDetailsTable its columns. AddNew then
            ' removes any rows the query might have returned.
            LoadRecieptDataTable("")
            _FormLoad = False
            BindReciepts()
            PopulateContents()
            AddNew(Nothing, Nothing)
            If txtSearchReference.Enabled = False Then
                cmbHead.Focus()
            Else
                txtSearchReference.Focus()
            End If
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Form-wide shortcuts. In a case such as "Keys.Q And e.Modifiers = Keys.Control", the
    ''' comparison gives True (-1) or False (0) and is ANDed with the key. The case value therefore
    ''' equals the key only when the condition holds.
    ''' </summary>
    Private Sub KeyOperations(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        Try
            Dim MyControl As Boolean = e.Control
            Dim MyShift As Boolean = e.Shift
            Dim MyControlShift As Boolean = False
            If MyControl = True And MyShift = True Then MyControlShift = True
            Select Case e.KeyCode
                Case Keys.Q And e.Modifiers = Keys.Control
                    Me.Close()
                Case Keys.F12 And MyControlShift = True
                    ' The access log is keyed by batch id, so it opens only for a receipt that has
                    ' been saved or reopened.
                    If _BatchAutoID = Nothing Then
                        Exit Sub
                    Else
                        Dim AccessLog As New AccessLog(_BatchAutoID)
                        AccessLog.ShowDialog()
                    End If
                ' Up and Down keys move focus into a grid unless a combo or the receipts grid
                ' already has it. Focus goes to the lines grid when it has rows, and otherwise to
                ' the receipts grid.
                Case Keys.Up, Keys.Down
                    If cmbHead.Focused Then
                        Exit Sub
                    End If
                    If cmbPaymentMode.Focused Then
                        Exit Sub
                    End If
                    If dgvReciepts.Focused Then
                        Exit Sub
                    End If
                    If dgvRecieptContents.RowCount = 0 Then
                        dgvReciepts.Focus()
                    Else
                        dgvRecieptContents.Focus()
                    End If

                Case Keys.F And e.Modifiers = Keys.Control
                    Call SearchReciept(lblSearch, Nothing)
                Case Keys.S And e.Modifiers = Keys.Control
                    Call UpdateData(lblUpdate, Nothing)
                Case Keys.N And e.Modifiers = Keys.Control
                    Call AddNew(lblNew, Nothing)
                Case Keys.T And e.Modifiers = Keys.Control
                    Call AddNote(lblNote, Nothing)
                Case Keys.P And e.Modifiers = Keys.Control
                    Call PrintReciept(lblPrint, Nothing)
                Case Keys.R And e.Modifiers = Keys.Control
                    Call ExploreReports(lblExploreReport, Nothing)
                Case Keys.L And e.Modifiers = Keys.Control
                    Call ShowLedger(Nothing, Nothing)
                Case Keys.F10 And e.Modifiers = Keys.Control
                    Call ShowAccounts(lblAccounts, Nothing)
                Case Keys.H And e.Modifiers = Keys.Control
                    Call AddRecieptHeadTitle(Nothing, Nothing)
                Case Keys.D1 And e.Modifiers = Keys.Control, Keys.NumPad1 And e.Modifiers = Keys.Control
                    Call ShowDate(lblDate, Nothing)

                Case Keys.Escape
                    Me.Close()

                ' Enter acts on the focused control: it searches members, filters receipts, adds
                ' the current line, or opens the selected receipt. On any other control it moves
                ' to the next control.
                Case Keys.Enter
                    If txtSearchReference.Focused = True Then
                        Call ShowMemberSearchForm(lblReferenceName, Nothing)
                    ElseIf txtSearch.Focused = True Then
                        Call txtSearch_KeyPress(Nothing, Nothing)
                    ElseIf txtNarration.Focused = True Then
                        Call UpdateRecieptData(Nothing, Nothing)
                    ElseIf dgvReciepts.Focused = True Then
                        Call ShowRecieptDetails(Nothing, Nothing)
                    Else
                        SendKeys.Send("{TAB}")
                    End If
                Case Keys.F3
                    txtSearch.Focus()
                Case Keys.F2
                    txtSearchReference.Focus()
                Case Keys.F4
                    If dgvRecieptContents.Focused = True Then
                        dgvReciepts.Focus()
                    ElseIf dgvReciepts.Focused = True Then
                        dgvRecieptContents.Focus()
                    Else
                        dgvReciepts.Focus()
                    End If
                Case Keys.F6
                    Call ShowMemberSearchForm(Nothing, Nothing)

            End Select
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the active receipt heads sorted by title. The table is kept in _ReceiptHeads because
    ''' later lookups by ReceiptHeadID read DefaultAmount, IsNarrationRequired, ReceiptTitle and
    ''' VoucherTypeID from it.
    ''' </summary>
    Private Sub LoadRecieptsHead()
        Try
            _ReceiptHeads = DLLObjects.DB.ExecuteQuery("SELECT * FROM ST_ReceiptH WHERE IsDeleted=0 ORDER BY ReceiptTitle")
            cmbHead.DataSource = _ReceiptHeads
            cmbHead.DisplayMember = "ReceiptTitle"
            cmbHead.ValueMember = "ReceiptHeadID"
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the payment-mode combo with a copy of the account library's pay modes, leaving out the
    ''' concession mode. The library is built from the year of the receipt date, not from a member.
    ''' </summary>
    Private Sub PopulateContents()
        Try
            Dim MyAccountsLib As New AccountsLib(GetYearID(MyReceiptDateTime, 4))
            Dim MyPayModes As DataTable = MyAccountsLib.PayModes.Clone
            For Each MyRow As DataRow In MyAccountsLib.PayModes.Select("ValueColumn<>" & AccountsLib.PayMode.CONCESSION & "")
                MyPayModes.ImportRow(MyRow)
            Next
            cmbPaymentMode.DataSource = MyPayModes
            cmbPaymentMode.ValueMember = "ValueColumn"
            cmbPaymentMode.DisplayMember = "DisplayColumn"
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub LoadRecieptDataTable(ByVal BatchAutoID As String)
        Try
            ' The empty ReceiptTitle column is a slot that BindRecieptDataToGrid fills from
            ' _ReceiptHeads. Single quotes in the batch id are doubled before being placed in the
            ' SQL text.
            MySQL = "SELECT ReceiptAutoID,BatchAutoID,SerialNumber,ReferenceAutoID,ReceiptHeadID,ReceiptDateTime,PayModeID,ReceiptNumber,ApplicableQuantity,UnitPrice,AuthenticationSignature,IsDeleted,'' AS ReceiptTitle,ItemAmount,Narration FROM ST_Receipt WHERE BatchAutoID='" & Replace(BatchAutoID, "'", "''") & "' AND IsDeleted=0"
            _ReceiptDetailsTable = DLLObjects.DB.ExecuteQuery(MySQL)
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Resets the form to an unsaved receipt. The number shows "New" and the batch id is cleared,
    ''' so the next UpdateData allocates a fresh number and GUID. The receipt date goes back to
    ''' today and both save buttons are re-enabled.
    ''' </summary>
    Private Sub AddNew(ByVal sender As Object, ByVal e As EventArgs) Handles lblNew.Click
        Try
            _RecieptNumber = "New"
            _BatchAutoID = Nothing
            _BatchID = Nothing
            lblStatus.Text = Nothing
            lblRecieptNumber.Text = _RecieptNumber
            lblDate.Text = FormatText(MyTodaysDateTime, FormatType.DATE_STRING, 0)
            MyReceiptDateTime = MyTodaysDateTime
            If _ReceiptDetailsTable.Rows.Count > 0 Then _ReceiptDetailsTable.Rows.Clear()
            lblUpdate.Enabled = True
            cmdSaveDetails.Enabled = True
            ClearControls()
            BindRecieptDataToGrid()
            cmbPaymentMode.Focus()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Resets the entry fields. It then re-runs the head handler so the amount box shows the
    ''' current head's default amount instead of 0.00.
    ''' </summary>
    Private Sub ClearControls()
        Try
            txtItemAmount.Text = "0.00"
            txtNarration.Text = Nothing
            Call HeadComboSelectedValueChangedEvent(Nothing, Nothing)
            cmbHead.Focus()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Adds one line to the in-memory table only; nothing reaches the database until UpdateData.
    ''' Without a member it opens member selection instead. The amount is read with Val, so "abc"
    ''' gives 0 and is rejected, while "12.5x" gives 12.5.
    ''' </summary>
    Private Sub UpdateRecieptData(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSaveDetails.Click
        Try
            lblStatus.Text = Nothing
            If cmdSaveDetails.Enabled = False Then Exit Sub
            If _ReferenceAutoID = Nothing Then
                ShowMemberSearchForm(Nothing, Nothing)
                Exit Sub
            End If
            If Val(txtItemAmount.Text.Trim) <= 0 Then
                DisplayStatusMessage("Please Enter Amount", lblStatus, Color.Red, True)
                txtItemAmount.Focus()
                Exit Sub
            End If
            If _IsNarrationRequired = True Then
                If ValidateTextInput(txtNarration, "Please Enter Narration", lblStatus, InputType.TEXT) = False Then Exit Sub
            End If

            ' Each head may appear only once among the lines that are not deleted. A head removed
            ' earlier can be added again because its old row carries IsDeleted = True.
            _MySelectedRow = _ReceiptDetailsTable.Select("ReceiptHeadID=" & cmbHead.SelectedValue & " AND IsDeleted=0")
            If _MySelectedRow.Length > 0 Then
                Dim MessageBox2 As New MessageBox2("This Information Already exists in the Reciept.Please Delete the previous entry to re-enter", "Information", MessageBox2.MessageIcons.Warning, False, 5, Nothing, False)
                MessageBox2.ShowDialog()
                cmbHead.Focus()
                Exit Sub
            End If

            Dim MyRow As DataRow
            MyRow = _ReceiptDetailsTable.NewRow
            ' The new row carries only the line values. The receipt number, batch id, pay mode and
            ' member are set on every row when UpdateData saves.
            MyRow.Item("ReceiptDateTime") = MyReceiptDateTime
            MyRow.Item("ReceiptHeadID") = cmbHead.SelectedValue
            MyRow.Item("ItemAmount") = Val(txtItemAmount.Text.Trim)
            MyRow.Item("Narration") = txtNarration.Text.Trim
            MyRow.Item("IsDeleted") = False
            _ReceiptDetailsTable.Rows.Add(MyRow)
            Call BindRecieptDataToGrid()
            ClearControls()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the whole receipt. It checks for a member, at least one line and a payment mode. The
    ''' first save takes the next serial receipt number and a new batch GUID. Later saves of the
    ''' same receipt reuse both, because _BatchAutoID is no longer Nothing.
    ''' </summary>
    Private Sub UpdateData(ByVal sender As Object, ByVal e As EventArgs) Handles lblUpdate.Click
        Try
            lblStatus.Text = Nothing
            If lblUpdate.Enabled = False Then Exit Sub
            If _ReferenceAutoID = Nothing Then Exit Sub
            If dgvRecieptContents.Rows.Count = 0 Then
                Dim MessageBox2 As New MessageBox2("Please Select Head of Reciept", "Information", MessageBox2.MessageIcons.Warning, False, 5, Nothing, False)
                MessageBox2.ShowDialog()
                Exit Sub
            End If
            If cmbPaymentMode.Text.Trim.ToString = Nothing Then
                Dim MessageBox2 As New MessageBox2("Please Select Payment Mode.", "Information", MessageBox2.MessageIcons.Warning, False, 5, Nothing, False)
                MessageBox2.ShowDialog()
                Exit Sub
            End If
            If _BatchAutoID = Nothing Then
                Dim SerialNos As New SerialNos20(DLLObjects.ApplicationInfo.ApplicationAutoID, "", "")
                _RecieptNumber = SerialNos(RECEIPT_NUMBER, SerialNos20.SerialNumberType.GET_NEXT_NO_STRING)
                lblRecieptNumber.Text = _RecieptNumber
                _BatchAutoID = Guid.NewGuid().ToString
            End If

            ' Select() with no filter returns every row, including lines flagged IsDeleted by
            ' RemoveRecieptData. Those rows are still passed to Receipt and saved, but they get no
            ' new voucher.
            For Each MyRow In _ReceiptDetailsTable.Select
                Dim MyReceipt As New Receipt(MyRow)
                MyReceipt.ReceiptNumber = lblRecieptNumber.Text
                MyReceipt.BatchAutoID = _BatchAutoID
                MyReceipt.ReceiptDateTime = MyReceiptDateTime
                MyReceipt.PayModeID = cmbPaymentMode.SelectedValue
                MyReceipt.ReferenceAutoID = _ReferenceAutoID
                MyReceipt.AuthenticationSignature = DLLObjects.CurrentUser.LoginInfo.AuthenticationSignature
                MyReceipt.Update(Nothing)
                ' The saved id is written back so a later save of the same receipt works on the
                ' same Receipt rows.
                MyRow.Item("ReceiptAutoID") = MyReceipt.ReceiptAutoID

                ' Any vouchers posted earlier for this line are removed before new ones are
                ' posted, so saving the same receipt twice replaces its ledger entries instead of
                ' doubling them.
                _AccountsLib.DeleteUsingControlReferenceID(MyReceipt.ReceiptAutoID)
                If MyReceipt.IsDeleted = True Then Continue For
                ' Only heads whose voucher type is receipt or credit voucher post to the ledger;
                ' other heads are saved as receipt lines only. The voucher narration is the
                ' receipt number, a space, and the formatted date.
                _MySelectedRow = _ReceiptHeads.Select("ReceiptHeadID=" & MyReceipt.ReceiptHeadID & "")
                If _MySelectedRow.Length > 0 Then
                    Select Case _MySelectedRow(0).Item("VoucherTypeID")
                        Case AccountsLib.VoucherType.RECIEPT, AccountsLib.VoucherType.CREDIT_VOUCHER
                            _BatchID = _AccountsLib.AddVoucher(_ReferenceAutoID, _MySelectedRow(0).Item("VoucherTypeID"), MyReceipt.ReceiptDateTime, MyReceipt.ItemAmount, MyReceipt.ReceiptNumber & " " & FormatText(MyReceipt.ReceiptDateTime, FormatType.DATE_STRING, 0), _BatchID, AccountsLib.VoucherTag.FULL, MyReceipt.PayModeID, True, MyReceipt.ReceiptAutoID)
                    End Select
                End If
            Next
            DisplayStatusMessage("Updated Successfully", lblStatus, Color.Green, True)
            Call BindReciepts()
            ' The access log is written last, under the batch id, after the receipts list has been
            ' refreshed.
            Call RalbeVel20Functions.UpdateAccessLog(_BatchAutoID, DLLObjects.CurrentUser.UserInfoAutoID, DLLObjects.CurrentUser.LoginInfo.AuthenticationSignature)
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the lines that are not deleted, sorted by head id. Each line's title is looked up from
    ''' _ReceiptHeads. The total is the sum of ItemAmount. For lines of 100 and 250.5 it reads
    ''' 350.50. With no lines, Compute returns DBNull, whose text Val turns into 0.
    ''' </summary>
    Private Sub BindRecieptDataToGrid()
        Try
            Dim MyDataTable As DataTable = DLLObjects.DB.FilterDataTable(_ReceiptDetailsTable, "IsDeleted=0", "ReceiptHeadID")
            For Each MyRow As DataRow In MyDataTable.Rows()
                _MySelectedRow = _ReceiptHeads.Select("ReceiptHeadID=" & MyRow.Item("ReceiptHeadID") & "")
                If _MySelectedRow.Length > 0 Then
                    MyRow.Item("ReceiptTitle") = _MySelectedRow(0).Item("ReceiptTitle")
                End If
            Next
            lblTotalAmount.Text = FormatText(Val(MyDataTable.Compute("SUM(ItemAmount)", "").ToString), FormatType.NUMBER_AMOUNT, 2)
            dgvRecieptContents.DataSource = MyDataTable
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Lists the member's saved receipts, one row per receipt number, batch and date, with the line
    ''' amounts summed. Three lines of 100, 200 and 50 in one batch show as a single row of 350. The
    ''' closing balance is shown in parentheses, green when zero or above and red when below zero.
    ''' </summary>
    Private Sub BindReciepts()
        Try
            If _ReferenceAutoID = Nothing Then Exit Sub
            MySQL = " SELECT ReceiptNumber,SUM(ItemAmount) AS ItemAmount,ReceiptDateTime,BatchAutoID FROM dbo.ST_Receipt WHERE ReferenceAutoID= '" & Replace(_ReferenceAutoID, "'", "''") & "' AND ST_Receipt.IsDeleted=0 GROUP BY ReceiptNumber,BatchAutoID,ReceiptDateTime ORDER BY ReceiptDateTime DESC, ReceiptNumber"
            _ReceiptDataTable = DLLObjects.DB.ExecuteQuery(MySQL)
            dgvReciepts.DataSource = _ReceiptDataTable

            lblClosingBalanceAmount.Text = "(" & FormatText(_AccountsLib.ClosingBalance, FormatType.NUMBER_AMOUNT, 2) & ")"
            If _AccountsLib.ClosingBalance >= 0 Then
                lblClosingBalanceAmount.ForeColor = Color.Green
            Else
                lblClosingBalanceAmount.ForeColor = Color.IndianRed
            End If
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Reopens the receipt selected in the grid. Its lines are reloaded from the database, and the
    ''' number, date and pay mode are read from the first line that is not deleted. Those values
    ''' then drive later saves and printing, because MyReceiptDateTime now holds the stored date.
    ''' </summary>
    Private Sub ShowRecieptDetails(ByVal sender As Object, ByVal e As EventArgs) Handles dgvReciepts.DoubleClick
        Try
            lblStatus.Text = Nothing
            If dgvReciepts.Rows.Count = 0 Then Exit Sub
            _BatchAutoID = dgvReciepts.CurrentRow.Cells("colBatchAutoID").Value
            LoadRecieptDataTable(_BatchAutoID)
            Dim MyDataReader As OleDbDataReader = DLLObjects.DB.LoadDataReader("SELECT ReceiptNumber,ReceiptDateTime,PayModeID FROM ST_Receipt WHERE BatchAutoID='" & Replace(_BatchAutoID, "'", "''") & "' AND IsDeleted=0")
            If MyDataReader.Read = True Then
                lblRecieptNumber.Text = MyDataReader.Item("ReceiptNumber")
                lblDate.Text = FormatText(MyDataReader.Item("ReceiptDateTime"), FormatType.DATE_STRING, 0)
                MyReceiptDateTime = MyDataReader.Item("ReceiptDateTime")
                ' The pay mode is converted to Short before it is assigned as the combo's selected
                ' value.
                cmbPaymentMode.SelectedValue = CShort(MyDataReader.Item("PayModeID"))
            End If
            MyDataReader.Close()
            BindRecieptDataToGrid()
            ClearControls()
            Call HeadComboSelectedValueChangedEvent(Nothing, Nothing)
            ' Only the batch that holds the highest SerialNumber among lines that are not deleted
            ' stays editable. If receipts with serials 40 and 41 exist, opening the one with 40
            ' disables both save buttons, and the Remove menu is hidden by cmsReciept_Opening.
            If _BatchAutoID <> Nothing Then
                MySQL = "SELECT MAX(SerialNumber) AS SerialNumber FROM ST_Receipt WHERE IsDeleted=0"
                Dim MyDataTable As DataTable = DLLObjects.DB.ExecuteQuery(MySQL)
                MySQL = "SELECT BatchAutoID FROM ST_Receipt WHERE SerialNumber=" & MyDataTable.Rows(0).Item("SerialNumber") & ""
                MyDataTable = DLLObjects.DB.ExecuteQuery(MySQL)
                If MyDataTable.Rows(0).Item("BatchAutoID") <> _BatchAutoID Then
                    cmdSaveDetails.Enabled = False
                    lblUpdate.Enabled = False
                Else
                    cmdSaveDetails.Enabled = True
                    lblUpdate.Enabled = True
                End If
            End If
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Removes a line by setting IsDeleted instead of deleting the row, so UpdateData still passes
    ''' it to Receipt. It does nothing while the receipt is locked for editing.
    ''' </summary>
    Private Sub RemoveRecieptData(ByVal sender As Object, ByVal e As EventArgs) Handles tsmRemove.Click
        Try
            If (dgvRecieptContents.Rows.Count = 0) Then Exit Sub
            If lblUpdate.Enabled = False Then Exit Sub
            Dim MyReceiptHeadID As Integer = dgvRecieptContents.CurrentRow.Cells("colReceiptHeadID").Value
            Dim MyRows() As DataRow = _ReceiptDetailsTable.Select("ReceiptHeadID=" & MyReceiptHeadID & " AND IsDeleted=0")
            If MyRows.Length = 0 Then Exit Sub

            Dim MyMessageBox As New MessageBox2("Are you sure to remove this entry?", "Information", MessageBox2.MessageIcons.Warning, False, 5, Nothing, False)
            MyMessageBox.ShowDialog()
            ' The flag is set only when the dialog returns SELECT_CLOSE.
            If MyMessageBox.GetResults = DLLObjects.MyReturnType.SELECT_CLOSE Then
                MyRows(0).Item("IsDeleted") = True
                BindRecieptDataToGrid()
                ClearControls()
            End If
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub PrintReciept(ByVal sender As Object, ByVal e As EventArgs) Handles lblPrint.Click
        Call PrintReceipts(_BatchAutoID)
    End Sub

    ''' <summary>
    ''' Prints a saved receipt through report format RECEIPT_REPORT_ID. The lines come from the
    ''' database by batch id, and the format's placeholders are replaced one by one. If no format is
    ''' configured, a warning is shown instead of printing.
    ''' </summary>
    Private Sub PrintReceipts(ByVal BatchAutoID As String)
        Try
            If BatchAutoID = Nothing Then Exit Sub
            Dim ReceiptSQL As String = " SELECT ST_Receipt.BatchAutoID, ST_Receipt.SerialNumber, ST_Receipt.ReceiptDateTime, ST_Receipt.PayModeID, ST_Receipt.UnitPrice, ST_Receipt.ItemAmount,  ST_Receipt.Narration, ST_Receipt.ReceiptNumber, ST_ReceiptH.ReceiptTitle  FROM ST_Receipt INNER JOIN ST_ReceiptH ON ST_Receipt.ReceiptHeadID = ST_ReceiptH.ReceiptHeadID WHERE(BatchAutoID ='" & Replace(BatchAutoID, "'", "''") & "')"
            Dim ReceiptData As DataTable = DLLObjects.DB.ExecuteQuery(ReceiptSQL)

            Dim Report As New Report30(DLLObjects.DB.DBConnection, DLLObjects.ApplicationInfo.ApplicationAutoID)
            Dim Print As New Print40
            Dim NumberToMarathiWord As New MarathiNumberToWord
            Dim NumberToWord As New NumberToWord
            Dim ReportData As New DataSet
            ReportData.Tables.Add(ReceiptData)
            Report.Generate(RECEIPT_REPORT_ID, ReportData.Tables, DLLObjects.CurrentUser.LoginInfo.CompanyID, DLLObjects.CurrentUser.LoginInfo.LocationID)
            If Report.GetReportString = Nothing Then
                Dim MessageBox2 As New MessageBox2("Report format is not yet Configured.", "Report", MessageBox2.MessageIcons.Warning, False, 5, Nothing, False)
                MessageBox2.ShowDialog()
                Exit Sub
            Else
                ' The reference number placeholder is blank when the form was built for a single
                ' member without a reference table.
                If _ReferenceDatatable Is Nothing Then
                    Report.ReplaceString("varReferenceNumber", "")
                Else
                    Dim MySelectedRow As DataRow() = _ReferenceDatatable.Select("" & _ReferenceAutoIDColumn & "='" & _ReferenceAutoID & "'")
                    If MySelectedRow.Length > 0 Then Report.ReplaceString("varReferenceNumber", MySelectedRow(0).Item(_ReferenceNumberColumn))
                End If
                ' The note printed is the one AddNote stores under this receipt's batch id.
                MySQL = "SELECT NoteText FROM ST_UP_Notes WHERE ReferenceAutoID='" & Replace(_BatchAutoID, "'", "''") & "' AND IsDeleted=0"
                Dim MyDataReader2 As OleDbDataReader = DLLObjects.DB.LoadDataReader(MySQL)
                If MyDataReader2.Read Then
                    Report.ReplaceString("varNoteText", MyDataReader2("NoteText"))
                Else
                    Report.ReplaceString("varNoteText", "")
                End If
                MyDataReader2.Close()

                Dim MyPayModeSelected As DataRow() = _AccountsLib.PayModes.Select("ValueColumn=" & ReceiptData.Rows(0).Item("PayModeID").ToString)
                ' The printed total, in figures and in both word forms, is summed from the grid's
                ' current lines, while the number, date and pay mode come from the first database
                ' row.
                Dim RN As Double = dgvRecieptContents.DataSource.Compute("SUM(ItemAmount)", "")
                Report.ReplaceString("varReferenceName", lblReferenceName.Text)
                Report.ReplaceString("varPayMode", CStr(MyPayModeSelected(0).Item("DisplayColumn")))
                Report.ReplaceString("varNetPayAmount", FormatText(RN, RalbeVel20Functions.FormatType.NUMBER_AMOUNT, 2))
                Report.ReplaceString("varAmountInWordsMarathi", NumberToMarathiWord.GetNumberToWordAmount(RN))
                Report.ReplaceString("varAmountInWords", NumberToWord.GetNumberToWordAmount(RN))
                Report.ReplaceString("varDateMarathi", RalbeVel20Functions.GetMarathiDate(ReceiptData.Rows(0).Item("ReceiptDateTime")))
                Report.ReplaceString("varDate", lblDate.Text)
                Report.ReplaceString("varRecieptNumber", ReceiptData.Rows(0).Item("ReceiptNumber"))
                Report.ReplaceString("varLogoPath", "file:///" & Application.StartupPath & "\logo.png")
                Dim MyPrinterInfo As Print40.PrinterDetails = Print.GetPrinter(DLLObjects.License.Info.LocalMACAddress, clsPrinterSettings.PRINT_GROUP.REPORT, RECEIPT_REPORT_ID, True)
                Print.Print(Report.GetReportString, MyPrinterInfo, 1, True)
                ReportData.Tables.Clear()

            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ShowAccounts(ByVal sender As Object, ByVal e As EventArgs) Handles lblAccounts.Click
        Try
            If _ReferenceAutoID = Nothing Then Exit Sub
            Dim Accounts As New Accounts(_ReferenceAutoID, lblReferenceName.Text, AccountsLib.VoucherType.ALL)
            Accounts.ShowDialog()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Selects the member from the search text. An exact match on the number column is tried first,
    ''' then a partial match on the display column. Exactly one hit is taken directly; zero or
    ''' several open the search dialog. After a selection the account library and balance are
    ''' rebuilt, the receipts list is refreshed and a blank receipt is started.
    ''' </summary>
    Private Sub ShowMemberSearchForm(ByVal sender As Object, ByVal e As EventArgs) Handles lblReferenceName.Click
        Try
            lblStatus.Text = Nothing
            If txtSearchReference.Enabled = False Then Exit Sub
            _MySelectedRow = _ReferenceDatatable.Select("" & _ReferenceNumberColumn & "='" & Replace(txtSearchReference.Text.Trim, "'", "''") & "'")
            If _MySelectedRow.Length = 0 Then _MySelectedRow = _ReferenceDatatable.Select("" & _ReferenceDisplayColumn & " LIKE '%" & EscapeFilterText(txtSearchReference.Text.Trim) & "%'")
            If _MySelectedRow.Length = 1 Then
                lblReferenceName.Text = _MySelectedRow(0).Item(_ReferenceDisplayColumn)
                _ReferenceAutoID = _MySelectedRow(0).Item(_ReferenceAutoIDColumn)
            Else
                Dim ShowSearch As New ShowSearch("Select Member", _ReferenceDatatable, "Number", "Name", _ReferenceAutoIDColumn, _ReferenceNumberColumn, _ReferenceDisplayColumn, True, Nothing)
                ShowSearch.ShowDialog()
                If ShowSearch.GetResults.ReturnType = DLLObjects.MyReturnType.SELECT_CLOSE Then
                    lblReferenceName.Text = ShowSearch.GetResults.ReturnColumnValue2
                    _ReferenceAutoID = ShowSearch.GetResults.ReturnColumnID
                End If
            End If
            If _ReferenceAutoID <> Nothing Then
                _AccountsLib = New AccountsLib(_ReferenceAutoID, RalbeVel20Functions.GetYearID(MyTodaysDateTime, 4))
                lblClosingBalanceAmount.Text = "(" & FormatText(_AccountsLib.ClosingBalance, FormatType.NUMBER_AMOUNT, 2) & ")"
                If _AccountsLib.ClosingBalance >= 0 Then
                    lblClosingBalanceAmount.ForeColor = Color.Green
                Else
                    lblClosingBalanceAmount.ForeColor = Color.IndianRed
                End If
                Call BindReciepts()
                AddNew(Nothing, Nothing)
            End If
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Lets the user change the receipt date label. The new date is combined with the hour and
    ''' minute of the time taken when the form was built, for example a chosen date at 14:05. The
    ''' combined text is converted to a Date when it is assigned.
    ''' </summary>
    Private Sub ShowDate(ByVal sender As Object, ByVal e As EventArgs) Handles lblDate.Click
        ModifyDate(lblDate)
        MyReceiptDateTime = lblDate.Text & " " & Microsoft.VisualBasic.Format(MyTodaysDateTime, "HH:mm")
        cmbHead.Focus()
    End Sub

    ''' <summary>
    ''' Applies the selected head: it puts the head's default amount in the amount box and sets
    ''' whether a narration is required. It is skipped while the form loads and when nothing is
    ''' selected.
    ''' </summary>
    Private Sub HeadComboSelectedValueChangedEvent(ByVal sender As Object, ByVal e As EventArgs) Handles cmbHead.SelectedValueChanged
        Try
            If _FormLoad = True Then Exit Sub
            If cmbHead.SelectedValue Is Nothing Then Exit Sub
            _MySelectedRow = _ReceiptHeads.Select("ReceiptHeadID=" & cmbHead.SelectedValue & "")
            If _MySelectedRow.Length > 0 Then
                txtItemAmount.Text = _MySelectedRow(0).Item("DefaultAmount").ToString
                _IsNarrationRequired = _MySelectedRow(0).Item("IsNarrationRequired")
            End If

        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' A note is stored against the batch id, so it needs a member and a receipt that has been
    ''' saved or reopened.
    ''' </summary>
    Private Sub AddNote(ByVal sender As Object, ByVal e As EventArgs) Handles lblNote.Click
        Try
            If _ReferenceAutoID = Nothing Then Exit Sub
            If _BatchAutoID = Nothing Then Exit Sub
            Dim NoteID As New NoteID(_BatchAutoID, "Narration", Nothing)
            NoteID.ShowDialog()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Both handlers pass the text box and the focus change to the skin so it can change the box's
    ''' colour.
    ''' </summary>
    Private Sub LostFocusForTextBox(ByVal sender As Object, ByVal e As EventArgs) Handles txtNarration.LostFocus, txtItemAmount.LostFocus
        DLLObjects.Skin.SetHoverColor(sender, Skin20.FocusType.LostFocus)
    End Sub

    Private Sub GotFocusForTextBox(ByVal sender As Object, ByVal e As EventArgs) Handles txtNarration.GotFocus, txtItemAmount.GotFocus
        DLLObjects.Skin.SetHoverColor(sender, Skin20.FocusType.GotFocus)
    End Sub

    ''' <summary>
    ''' Opens the receipt reports window in the same mode the form was built in: for one member, or
    ''' with the full reference table.
    ''' </summary>
    Private Sub ExploreReports(ByVal sender As Object, ByVal e As EventArgs) Handles lblExploreReport.Click
        Try
            lblStatus.Text = Nothing
            If _ReferenceDatatable Is Nothing Then
                Dim ReceiptReport As New ReceiptReports(_ReferenceAutoID, lblReferenceName.Text)
                ReceiptReport.ShowDialog()
            Else
                Dim ReceiptReport As New ReceiptReports(_ReferenceDatatable, _ReferenceAutoIDColumn, _ReferenceDisplayColumn, _ReferenceNumberColumn, _ReferenceAutoID)
                ReceiptReport.ShowDialog()
            End If
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub


    Private Sub RemoveReciept(ByVal sender As Object, ByVal e As EventArgs) Handles lblRemove.Click
        Try

        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Hides the Remove menu item when there are no lines or the receipt is locked for editing.
    ''' </summary>
    Private Sub cmsReciept_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmsReceipt.Opening
        Try
            If dgvRecieptContents.RowCount = 0 Or lblUpdate.Enabled = False Then
                tsmRemove.Visible = False
            Else
                tsmRemove.Visible = True
            End If
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub SearchReciept(ByVal sender As Object, ByVal e As EventArgs) Handles lblSearch.Click
        txtSearch_KeyPress(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Filters the loaded receipts list to receipt numbers containing the search text. The grid is
    ''' bound to a filtered copy, and _ReceiptDataTable stays whole for the next search.
    ''' </summary>
    Private Sub txtSearch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearch.KeyPress
        Try
            If _ReferenceAutoID = Nothing Then Exit Sub
            If _ReceiptDataTable.Rows.Count = 0 Then Exit Sub
            Dim MyFilteredTable As DataTable = _ReceiptDataTable.Clone
            For Each MyRow As DataRow In _ReceiptDataTable.Select("ReceiptNumber LIKE '%" & EscapeFilterText(txtSearch.Text.Trim) & "%'")
                MyFilteredTable.ImportRow(MyRow)
            Next
            dgvReciepts.DataSource = MyFilteredTable

        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' After the heads dialog closes, the heads are reloaded. This rebinds the combo outside the
    ''' _FormLoad guard, so the head handler runs and resets the default amount.
    ''' </summary>
    Private Sub AddRecieptHeadTitle(ByVal sender As Object, ByVal e As EventArgs) Handles lblRecieptHeadTitleCaption.Click
        Try
            Dim ManageReceiptHeads As New ManageReceiptHeads
            ManageReceiptHeads.ShowDialog()
            LoadRecieptsHead()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the member's ledger when the closing balance is clicked or Ctrl+L is pressed.
    ''' </summary>
    Private Sub ShowLedger(ByVal sender As Object, ByVal e As EventArgs) Handles lblClosingBalanceAmount.Click
        Try
            If _ReferenceAutoID = Nothing Then Exit Sub
            Dim Ledger As New Ledger(_ReferenceAutoID, lblReferenceName.Text, Nothing, Nothing)
            Ledger.ShowDialog()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Closes the form when the exit label is clicked.
    ''' </summary>
    Private Sub CloseForm(ByVal sender As Object, ByVal e As EventArgs) Handles lblExit.Click
        Me.Close()
    End Sub



End Class
