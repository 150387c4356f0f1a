' Shows one account's ledger for a date range as two grids, with debit-side vouchers in one and
' credit-side vouchers in the other, plus the opening and closing balances, and can export the
' ledger to a CSV file. The constructor fixes the account and the range, filling in missing dates.
' FormLoad writes the range into the date labels, builds the AccountsLib, shows the balances and
' binds the grids. After that, the date labels hold the working range: BindDataToGrid,
' ExportToExcel and ShowModifyDate all parse them back with CDate, so their text must stay a
' parseable date. Changing a date by clicking a label or pressing a key reloads both grids and
' both balances.
Imports MelmeRia.RalbeVel20Functions

Public Class Ledger
    '*************************************************************************************
    '** GLOBAL ACCESS VARIABLES AND CONSTANTS
    '*************************************************************************************
    Private _AccountAutoID As String
    Private _AccountsTitle As String
    ''' <summary>
    ''' Only the constructor and FormLoad read these fields. Once the form has loaded, the range
    ''' lives in lblFromDate and lblToDate instead.
    ''' </summary>
    Private _FromDate, _ToDate As Date
    ''' <summary>
    ''' Created in FormLoad, not in the constructor. ShowBalances, BindDataToGrid and ExportToExcel
    ''' all call it, so none of them may run before the form has loaded.
    ''' </summary>
    Private _AccountsLib As AccountsLib
    Private _TodaysDate As Date

    ''' <summary>
    ''' Either date may be passed as Nothing, which for a Date means its default value, to get the
    ''' default range described below.
    ''' </summary>
    Sub New(ByVal AccountAutoID As String, ByVal AccountsTitle As String, ByVal FromDate As Date, ByVal ToDate As Date)
        InitializeComponent()
        _AccountAutoID = AccountAutoID
        _AccountsTitle = AccountsTitle
        ' Read once and reused both for the default dates and for the GetYearID call in FormLoad.
        _TodaysDate = DB.GetDateTime(0)
        ' With no dates given, the ledger shows the current month up to today.
        _FromDate = If(FromDate = Nothing, _TodaysDate.AddDays(_TodaysDate.Day * -1 + 1).Date, FromDate)
        _ToDate = If(ToDate = Nothing, _TodaysDate, ToDate)
    End Sub
    '*************************************************************************************
    '** SKIN / DESIGN
    '*************************************************************************************
    Private Sub ApplySkin()
        ' ShowError reports a styling failure and the Try swallows it, so FormLoad still goes on
        ' to fill the labels, balances and grids.
        Try
            DLLObjects.Skin.SkinForm(Me)
            DLLObjects.Skin.SkinTitle(lblTitle, Nothing)
            DLLObjects.Skin.SkinLogo(Me.picLogo)
            DLLObjects.Skin.SkinPanel(pnlTop, Nothing)
            DLLObjects.Skin.SkinPanel(pnlLedger, Nothing)
            DLLObjects.Skin.SkinGrid(dgvDebit, Nothing)
            DLLObjects.Skin.SkinGrid(dgvCredit, Nothing)
            DLLObjects.Skin.SkinCellHeader(lblDebitDateCaption, Nothing)
            DLLObjects.Skin.SkinCellHeader(lblCreditDateCaption, Nothing)
            DLLObjects.Skin.SkinCellHeader(lblCreditNarrationCaption, Nothing)
            DLLObjects.Skin.SkinCellHeader(lblDebitNarrationCaption, Nothing)
            DLLObjects.Skin.SkinCellHeader(lblCreditAmountCaption, Nothing)
            DLLObjects.Skin.SkinCellHeader(lblCreditAmountCaption, Nothing)
            DLLObjects.Skin.SkinCellHeader(lblDebitAmountCaption, Nothing)
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
    '*************************************************************************************
    '** FORM HOOKS
    '*************************************************************************************
    Private Sub FormLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The order matters. The AccountsLib has to exist before ShowBalances and BindDataToGrid
        ' use it, and the date labels have to be filled first because BindDataToGrid takes its
        ' range from them.
        Try
            ApplySkin()
            lblTitle.Text = _AccountsTitle
            ' The labels become the source of the range from here on, so the format written here
            ' must be one that CDate can read back.
            lblFromDate.Text = FormatText(_FromDate, FormatType.DATE_STRING, 0)
            lblToDate.Text = FormatText(_ToDate, FormatType.DATE_STRING, 0)
            '*********************************************************
            _AccountsLib = New AccountsLib(_AccountAutoID, GetYearID(_TodaysDate, 4))
            '*********************************************************
            ShowBalances(_FromDate, _ToDate)
            '************************************************************
            BindDataToGrid()
            '*********************************************************
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
    Private Sub KeyOperations(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            ' Escape closes the form. The other cases route to closing, to ExportToExcel, or to
            ' ShowModifyDate with the From or To label passed as sender, the same path a click on
            ' that label takes.
            Select Case e.KeyCode
                '*************************************************************************************
                '** CLOSE
                '*************************************************************************************
                Case Keys.Escape
                    Me.Close()
                Case e.Modifiers = Keys.Control And Keys.Q
                    Me.Close()
                    '*************************************************************************************
                    '** EXPORT
                    '*************************************************************************************
                Case e.Modifiers = Keys.Control And Keys.E
                    ExportToExcel(Nothing, Nothing)
                    '*************************************************************************************
                    '** MODIFY DATES
                    '*************************************************************************************
                Case e.Modifiers = Keys.Control And Keys.NumPad1, e.Modifiers = Keys.Control And Keys.D1
                    ShowModifyDate(lblFromDate, Nothing)
                Case e.Modifiers = Keys.Control And Keys.NumPad2, e.Modifiers = Keys.Control And Keys.D2
                    ShowModifyDate(lblToDate, Nothing)
            End Select
            '*************************************************************************************
            '*************************************************************************************
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
    '*************************************************************************************
    '** CRUD
    '*************************************************************************************
    Private Sub BindDataToGrid()
        ' Rebuilds both grids on every call. A new pair of tables is filled from all vouchers in
        ' the label range and replaces each grid's DataSource, so rows from an earlier range never
        ' carry over.
        Dim dtVouchers As New DataTable
        Try
            '*********************************************************
            Dim dtColsDebit As New DataTable
            Dim dtColsCredit As DataTable

            dtColsDebit.Columns.Add("LedgerAutoID", Type.GetType("System.String"))
            dtColsDebit.Columns.Add("VoucherDate", Type.GetType("System.String"))
            dtColsDebit.Columns.Add("Narration", Type.GetType("System.String"))
            dtColsDebit.Columns.Add("VoucherValue", Type.GetType("System.Double"))
            ' Clone copies only the column layout. The credit table gets the same four columns as
            ' the debit table but starts with no rows.
            dtColsCredit = dtColsDebit.Clone

            ' The range comes from the label text, not the fields, so a date picked through
            ' ShowModifyDate takes effect here.
            dtVouchers = _AccountsLib.LoadVouchers(AccountsLib.VoucherType.ALL, CDate(lblFromDate.Text), CDate(lblToDate.Text))
            '*************************************************************************************
            '*** DEBIT
            '*************************************************************************************
            Dim drVoucher, drColDebit, drColCredit As DataRow
            ' Only vouchers with VoucherTypeID 4, 2 or 6 go to the debit grid; 3, 1 and 5 go to
            ' the credit grid below. A voucher with any other type ID appears in neither grid.
            For Each drVoucher In dtVouchers.Select("VoucherTypeID IN(" & 4 & "," & 2 & "," & 6 & ")")
                drColDebit = dtColsDebit.NewRow
                drColDebit("LedgerAutoID") = drVoucher("AccountsDAutoID")
                drColDebit("VoucherDate") = FormatText(drVoucher("VoucherDate"), FormatType.DATE_STRING_DD_MMM, 0)
                ' A DBNull or empty narration gives a ToString of "", which VB treats as equal to
                ' Nothing, so only type and number are shown. Example: type "JV", number "12" and
                ' narration "rent" give "JV: 12 [ rent ]".
                If drVoucher("VoucherNarration").ToString = Nothing Then
                    drColDebit("Narration") = drVoucher("VoucherType").ToString & ": " & drVoucher("VoucherNumber").ToString
                Else
                    drColDebit("Narration") = drVoucher("VoucherType").ToString & ": " & drVoucher("VoucherNumber").ToString & " [ " & drVoucher("VoucherNarration").ToString & " ]"
                End If
                ' The value is assigned as text, and the DataTable converts it to the Double type
                ' of the VoucherValue column.
                drColDebit("VoucherValue") = drVoucher("VoucherValue").ToString
                dtColsDebit.Rows.Add(drColDebit)
            Next
            '*************************************************************************************
            '*** CREDIT
            '*************************************************************************************
            For Each drVoucher In dtVouchers.Select("VoucherTypeID IN(" & 3 & "," & 1 & "," & 5 & ")")
                ' Credit rows are built exactly like the debit rows above, only from the other set
                ' of voucher types.
                drColCredit = dtColsCredit.NewRow
                drColCredit("LedgerAutoID") = drVoucher("AccountsDAutoID")
                drColCredit("VoucherDate") = FormatText(drVoucher("VoucherDate"), FormatType.DATE_STRING_DD_MMM, 0)
                If drVoucher("VoucherNarration").ToString = Nothing Then
                    drColCredit("Narration") = drVoucher("VoucherType").ToString & ": " & drVoucher("VoucherNumber").ToString
                Else
                    drColCredit("Narration") = drVoucher("VoucherType").ToString & ": " & drVoucher("VoucherNumber").ToString & " [ " & drVoucher("VoucherNarration").ToString & " ]"
                End If
                drColCredit("VoucherValue") = drVoucher("VoucherValue").ToString
                dtColsCredit.Rows.Add(drColCredit)
            Next
            '*********************************************************
            'BIND GRID. SELECT LAST ROW
            dgvDebit.DataSource = dtColsDebit
            ' An empty grid has no row to make current, so the selection step is skipped when no
            ' voucher matched.
            If dgvDebit.RowCount > 0 Then
                dgvDebit.CurrentCell = dgvDebit("colNarration", dgvDebit.Rows.Count - 1)
                dgvDebit.CurrentRow.Selected = True
            End If

            ' As with the debit grid, the last row is made current and selected, so the newest
            ' voucher in the list is in view.
            dgvCredit.DataSource = dtColsCredit
            If dgvCredit.RowCount > 0 Then
                dgvCredit.CurrentCell = dgvCredit("DataGridViewTextBoxColumn3", dgvCredit.Rows.Count - 1)
                dgvCredit.CurrentRow.Selected = True
            End If
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
    ''' <summary>
    ''' Exports through GetLedger ordered by date and time, not from the grid tables, so the file is
    ''' not split into debit and credit sides. The title and period line come from the labels, and
    ''' the file is named Ledger.csv.
    ''' </summary>
    Private Sub ExportToExcel(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblExportToExcel.Click
        Try
            Dim dtLedger As DataTable = _AccountsLib.GetLedger _
                (_AccountAutoID, CDate(lblFromDate.Text), CDate(lblToDate.Text), AccountsLib.LedgerOrderBy.DATE_TIME)
            Dim Title As String = "Ledger [ " & lblTitle.Text & " ]"
            Dim WriteString As String = "For a Period of " & lblFromDate.Text & " to " & lblToDate.Text & vbNewLine
            Dim FileName As String = "Ledger"
            ' With no ledger rows, a warning dialog is shown and the method returns without
            ' writing any file.
            If dtLedger.Rows.Count = 0 Then
                Dim MessageBox As New MessageBox2("No results were found for specified criteria." & vbCrLf & vbCrLf & "Revise dates or other filters applicable and try again.", "No results were found", MessageBox2.MessageIcons.Warning, False, 5, Nothing, False)
                MessageBox.ShowDialog()
                Exit Sub
            End If
            DLLObjects.DB.ExportCSV(dtLedger, FileName & ".csv", Title, WriteString, True, True, True)
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
    '*************************************************************************************
    '** CONTROL HOOKS
    '*************************************************************************************
    Private Sub ShowModifyDate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblToDate.Click, lblFromDate.Click
        Try
            '**************************************************************************************
            Dim lblDate As Label = sender
            ModifyDate(lblDate)
            ' The grids and balances are refreshed after ModifyDate so they use the new label text.
            BindDataToGrid()
            ShowBalances(CDate(lblFromDate.Text), CDate(lblToDate.Text))
            '**************************************************************************************
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
    ''' <summary>
    ''' The opening balance is the closing balance on the day before FromDate. Example: with
    ''' FromDate on the 1st, it is the balance at the end of the previous month's last day. Both
    ''' values are formatted to two decimals.
    ''' </summary>
    Private Sub ShowBalances(ByVal FromDate As Date, ByVal ToDate As Date)
        Dim OpeningBalance As Double = _AccountsLib.GetClosingBalance(_AccountAutoID, FromDate.AddDays(-1))
        Dim ClosingBalance As Double = _AccountsLib.GetClosingBalance(_AccountAutoID, ToDate)
        lblOpeningBalanceAmount.Text = FormatText(OpeningBalance, FormatType.NUMBER_AMOUNT, 2)
        lblClosingBalanceAmount.Text = FormatText(ClosingBalance, FormatType.NUMBER_AMOUNT, 2)
        ' Zero counts as non-negative and is shown in green; only a balance below zero turns red.
        If OpeningBalance >= 0 Then
            lblOpeningBalanceAmount.ForeColor = Color.Green
        Else
            lblOpeningBalanceAmount.ForeColor = Color.Red
        End If
        If ClosingBalance >= 0 Then
            lblClosingBalanceAmount.ForeColor = Color.Green
        Else
            lblClosingBalanceAmount.ForeColor = Color.Red
        End If
    End Sub
    ''' <summary>
    ''' Same effect as pressing Escape in KeyOperations.
    ''' </summary>
    Private Sub CloseForm(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblExit.Click
        Me.Close()
    End Sub
End Class
