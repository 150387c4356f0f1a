''' <summary>
''' A Windows form that exports an accounts report (ledger, vouchers, day book or closing balance
''' statement) to a CSV file. One constructor sets it up for a single account and the other for a
''' whole table of accounts, and the chosen mode decides which report options are shown. FormLoad
''' fills the combos from the AccountsLib instance, sets a default date range and hides controls
''' that do not fit the mode. The radio-button and checkbox handlers keep the filters and date
''' labels consistent with the selected report. ExportToExcel then reads those controls, asks
''' AccountsLib for a table and passes it to DB.ExportCSV.
''' </summary>
Public Class AccountsLibReport
    Inherits System.Windows.Forms.Form

    Sub New(ByVal AccountAutoID As String, ByVal AccountTitle As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _AccountAutoID = AccountAutoID
        lblTitle.Text = AccountTitle
        ' The title label's Tag carries the account ID in single-account mode and Nothing in
        ' all-accounts mode.
        lblTitle.Tag = _AccountAutoID
        _StartupMode = StartupMode.INDIVIDUAL
        ' The year ID is derived from the current database date rather than the local clock. Only
        ' this single-account library instance is used by the ledger and individual voucher
        ' reports.
        _AccountsLib = New AccountsLib(Me._AccountAutoID, RalbeVel20Functions.GetYearID(DB.GetDateTime(0), 4))

    End Sub

    Sub New(ByVal AccountsDataTable As DataTable, ByVal AccountAutoIDColumn As String, ByVal AccountTitleColumn As String, ByVal AccountNumberColumn As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _AccountsTable = AccountsDataTable
        ' The column names are stored so that GetAllVouchers, GetDayBook and
        ' GetClosingBalanceStatement can read IDs and titles from the caller's table. They are set
        ' only by this constructor, so they stay Nothing in single-account mode.
        _AccountAutoIDColumn = AccountAutoIDColumn
        _AccountTitleColumn = AccountTitleColumn
        _AccountNumberColumn = AccountNumberColumn
        lblTitle.Text = "All"
        lblTitle.Tag = Nothing
        _StartupMode = StartupMode.ALL
        _AccountsLib = New AccountsLib(RalbeVel20Functions.GetYearID(DB.GetDateTime(0), 4))

    End Sub

    Private _AccountAutoID As String = Nothing
    Private _AccountAutoIDColumn As String = Nothing
    Private _AccountTitleColumn As String = Nothing
    Private _AccountNumberColumn As String = Nothing
    Private _AccountsLib As AccountsLib
    Private _AccountsTable As DataTable = Nothing
    Private _StartupMode As StartupMode

    Private Sub ApplySkin()

        Skin.SkinForm(Me)

        Skin.SkinPanel(pnlMain, Nothing)
        Skin.SkinTitle(lblTitle, Nothing)

    End Sub

    Private Sub FormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyClass.Load

        Try
            ApplySkin()
            PopulateCombo()
            ' The start date is built from the database date's year and month with day 1. So a
            ' database date on the 17th of a month gives the 1st of that month, while the end date
            ' is the database date itself.
            lblFromDate.Text = FormatText(New Date(DB.GetDateTime(0).Year, DB.GetDateTime(0).Month, 1), FormatType.DATE_STRING, 0)
            lblToDate.Text = FormatText(DB.GetDateTime(0), FormatType.DATE_STRING, 0)
            ' This must follow PopulateCombo, because the account type combo has no items until
            ' its DataSource is set.
            cmbAccountType.SelectedIndex = 0
            ' This runs last so that checking the default radio button raises its CheckedChanged
            ' handler with the combos already filled. For example, checking the day book button
            ' hides the start date.
            ShowHideControls()

        Catch ex As Exception
            ShowError(Err)
        End Try

    End Sub

    Private Sub KeyOperations(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyClass.KeyDown

        Try
            Select Case (e.KeyCode)
                ' Escape closes the form, and Enter runs the same export as clicking the Excel
                ' label, passing Nothing for sender and args.
                Case Keys.Escape : Close()
                Case Keys.Enter : ExportToExcel(Nothing, Nothing)
                Case (e.Modifiers = Keys.Control) And Keys.NumPad1, (e.Modifiers = Keys.Control) And Keys.D1
                    If lblFromDate.Visible = True Then SelectDate(lblFromDate, Nothing)
                Case (e.Modifiers = Keys.Control) And Keys.NumPad2, (e.Modifiers = Keys.Control) And Keys.D2
                    SelectDate(lblToDate, Nothing)
            End Select

        Catch ex As Exception
            ShowError(Err)
        End Try

    End Sub

    Private Sub PopulateCombo()

        Try
            ' All three combos bind to AccountsLib tables through columns named ValueColumn and
            ' DisplayColumn. ExportToExcel later converts SelectedValue with CInt, so the value
            ' column must hold integers.
            cmbPayMode.DataSource = _AccountsLib.PayModes
            cmbPayMode.ValueMember = "ValueColumn"
            cmbPayMode.DisplayMember = "DisplayColumn"
            cmbVoucherType.DataSource = _AccountsLib.VoucherTypes
            cmbVoucherType.ValueMember = "ValueColumn"
            cmbVoucherType.DisplayMember = "DisplayColumn"
            cmbAccountType.DataSource = _AccountsLib.AccountTypes
            cmbAccountType.ValueMember = "ValueColumn"
            cmbAccountType.DisplayMember = "DisplayColumn"

        Catch ex As Exception
            ShowError(Err)
        End Try

    End Sub

    Private Sub ShowHideControls()

        Try
            ' In all-accounts mode the day book is the default report and the ledger is hidden.
            ' Account type and skip-zero stay disabled until the closing balance statement is
            ' chosen.
            If _StartupMode = StartupMode.ALL Then
                rbDayBook.Checked = True
                rbDayBook.Visible = True
                rbLedger.Visible = False

                cmbAccountType.Enabled = False
                chkSkipZero.Enabled = False
            Else
                ' In single-account mode the ledger is the default. The day book and closing
                ' balance reports are hidden along with their filters, because they need the
                ' accounts table, which only the other constructor sets.
                rbLedger.Checked = True
                rbLedger.Visible = True
                rbDayBook.Visible = False

                rbClosingBalanceStatement.Visible = False
                cmbAccountType.Visible = False
                chkSkipZero.Visible = False
            End If

        Catch ex As Exception
            ShowError(Err)
        End Try

    End Sub

    Private Sub ExportToExcel(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblExcelSheet.Click

        Dim AllowSave As Boolean = True
        Dim Table As DataTable = Nothing
        Dim FileName As String = Nothing
        Dim ReportName As String = Nothing
        Dim ReportDesc As String = Nothing

        Try
            ' This is the Select Case True pattern. Each Case compares a radio button's Checked
            ' value with True, so the first checked button in this order picks the report.
            Select Case (AllowSave)
                Case rbLedger.Checked
                    ' The ledger uses both date labels, parsed back into dates with CDate, so
                    ' their text must stay in a format CDate accepts.
                    Table = _AccountsLib.GetLedger(_AccountAutoID, CDate(lblFromDate.Text), CDate(lblToDate.Text), AccountsLib.LedgerOrderBy.DATE_TIME)
                    ReportName = "Ledger [ " & lblTitle.Text & " ]"
                    ReportDesc = "For a Period of " & lblFromDate.Text & " to " & lblToDate.Text & vbCrLf
                    FileName = "Ledger"

                Case rbVoucher.Checked
                    If (_StartupMode = StartupMode.INDIVIDUAL) = True Then
                        'Show for individual company only
                        Table = _AccountsLib.GetVouchers(_AccountAutoID, CDate(lblFromDate.Text), CDate(lblToDate.Text), chkVoucherType.Checked, chkPayMode.Checked, CType(CInt(cmbVoucherType.SelectedValue), AccountsLib.VoucherType), CType(CInt(cmbPayMode.SelectedValue), AccountsLib.PayMode), AccountsLib.LedgerOrderBy.DATE_TIME)
                        ReportName = "Voucher(s) [ " & lblTitle.Text
                        ' Each enabled filter appends the combo's display text. For example, title
                        ' X with voucher type Y and no pay mode gives "Voucher(s) [ X - Y ]".
                        If chkVoucherType.Checked = True Then ReportName = ReportName & " - " & cmbVoucherType.Text
                        If chkPayMode.Checked = True Then ReportName = ReportName & " - " & cmbPayMode.Text
                        ReportName = ReportName & " ]"
                        ReportDesc = "For a Period of " & lblFromDate.Text & " to " & lblToDate.Text & vbCrLf
                        FileName = "Vouchers"

                    Else
                        'Show for all accounts
                        Table = _AccountsLib.GetAllVouchers(_AccountsTable, _AccountAutoIDColumn, _AccountTitleColumn, CDate(lblFromDate.Text), CDate(lblToDate.Text), chkVoucherType.Checked, chkPayMode.Checked, CType(CInt(cmbVoucherType.SelectedValue), AccountsLib.VoucherType), CType(CInt(cmbPayMode.SelectedValue), AccountsLib.PayMode), AccountsLib.LedgerOrderBy.DATE_TIME)
                        ReportName = "Voucher(s) [ All Accounts"
                        If chkVoucherType.Checked = True Then ReportName = ReportName & " - " & cmbVoucherType.Text
                        If chkPayMode.Checked = True Then ReportName = ReportName & " - " & cmbPayMode.Text
                        ReportName = ReportName & " ]"
                        ReportDesc = "For a Period of " & lblFromDate.Text & " to " & lblToDate.Text & vbCrLf
                        FileName = "Vouchers"
                    End If

                Case rbDayBook.Checked
                    'In case of day book, it is compulsory that it is called for all account
                    Table = _AccountsLib.GetDayBook(_AccountsTable, CDate(lblToDate.Text), _AccountAutoIDColumn, _AccountTitleColumn, AccountsLib.LedgerOrderBy.DATE_TIME)
                    ReportName = "Day Book "
                    ReportDesc = "For " & lblToDate.Text & vbCrLf
                    FileName = "Day Book "

                Case rbClosingBalanceStatement.Checked
                    Table = _AccountsLib.GetClosingBalanceStatement(_AccountsTable, CDate(lblToDate.Text), CType(CInt(cmbAccountType.SelectedValue), AccountsLib.AccountType), _AccountAutoIDColumn, _AccountTitleColumn, chkSkipZero.Checked)
                    ' When the account type combo shows "All", the name carries no bracketed
                    ' filter, giving just "Closing Balance Statement ".
                    If cmbAccountType.Text <> "All" Then
                        ReportName = "Closing Balance Statement [ " & cmbAccountType.Text & " only ]"
                    Else
                        ReportName = "Closing Balance Statement "
                    End If
                    ReportDesc = "up to " & lblToDate.Text & vbCrLf
                    FileName = "Closing Balance Statement "

            End Select

            ' An empty result shows a warning dialog and returns before DB.ExportCSV, so no empty
            ' file is written.
            If Table.Rows.Count = 0 Then
                Dim msg As MessageBox2 = New MessageBox2("No results were found for specified criteria." & vbCrLf & vbCrLf & "Revise dates or other filters applicable and try again.", "No results were found", MessageBox2.MessageIcons.Warning, False, 5, Nothing, False)
                msg.ShowDialog()
                Return
            End If

            ' The file name is the report's FileName plus ".csv". The report name and description
            ' are passed along as header text.
            DB.ExportCSV(Table, FileName & ".csv", ReportName, ReportDesc, True, True, True)

        Catch ex As Exception
            ShowError(Err)
        End Try

    End Sub

    Private Sub SelectDate(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblFromDate.Click, lblToDate.Click

        Try
            ' Both date labels share this handler. KeyOperations also calls it with the label as
            ' sender, so the cast to Label holds on both paths.
            ModifyDate(CType(sender, Label))

        Catch ex As Exception
            ShowError(Err)
        End Try

    End Sub

    Private Sub LedgerCheckedEvent(ByVal sender As Object, ByVal e As System.EventArgs)

        Try
            ' Checking the ledger clears the voucher and closing balance buttons. No action is
            ' taken when the ledger is unchecked.
            If rbLedger.Checked = True Then
                rbVoucher.Checked = False
                rbClosingBalanceStatement.Checked = False
            End If

        Catch ex As Exception
            ShowError(Err)
        End Try

    End Sub

#Region "Voucher"

    Private Sub VoucherCheckedEvent(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbVoucher.CheckedChanged

        Try
            If rbVoucher.Checked = True Then
                chkVoucherType.Enabled = True
                chkPayMode.Enabled = True
            Else
                chkVoucherType.Enabled = False
                chkPayMode.Enabled = False
                ' Unchecking the filters raises their own CheckedChanged handlers, which also
                ' disable the combos. The explicit enable and disable steps below then repeat that
                ' outcome.
                chkVoucherType.Checked = False
                chkPayMode.Checked = False
            End If
            If chkPayMode.Checked = True Then
                cmbPayMode.Enabled = True
            Else
                cmbPayMode.Enabled = False
            End If
            If chkVoucherType.Checked = True Then
                cmbVoucherType.Enabled = True
            Else
                cmbVoucherType.Enabled = False
            End If
            ' The start date is shown again because the day book and closing balance handlers hide
            ' it.
            lblFromDate.Visible = True

        Catch ex As Exception
            ShowError(Err)
        End Try

    End Sub

    Private Sub VoucherTypeCheckedEvent(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkVoucherType.CheckedChanged

        Try
            If chkVoucherType.Checked = True Then
                cmbVoucherType.Enabled = True
            Else
                cmbVoucherType.Enabled = False
            End If

        Catch ex As Exception
            ShowError(Err)
        End Try

    End Sub

    Private Sub PayModeCheckedEvent(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPayMode.CheckedChanged

        Try
            If chkPayMode.Checked = True Then
                cmbPayMode.Enabled = True
            Else
                cmbPayMode.Enabled = False
            End If

        Catch ex As Exception
            ShowError(Err)
        End Try

    End Sub

#End Region

#Region "Closing Balance Statement"

    Private Sub ClosingBalanceStatementCheckedEvent(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbClosingBalanceStatement.CheckedChanged

        Try
            If rbClosingBalanceStatement.Checked = True Then
                cmbAccountType.Enabled = True
                chkSkipZero.Enabled = True
                ' Selecting the closing balance statement turns skip-zero on by default. Leaving
                ' it clears the box, so a hidden or disabled checkbox never filters later reports.
                chkSkipZero.Checked = True
            Else
                cmbAccountType.Enabled = False
                chkSkipZero.Enabled = False
                chkSkipZero.Checked = False
            End If
            ' The start date is hidden on any change to this button, whether it is checked or
            ' unchecked. The closing balance report only uses the end date as its "up to" date.
            lblFromDate.Visible = False

        Catch ex As Exception
            ShowError(Err)
        End Try

    End Sub

#End Region

#Region "DayBook"

    Private Sub DayBookCheckedEvent(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbDayBook.CheckedChanged

        Try
            If rbDayBook.Checked = True Then
                ' The start date is not restored here when the day book is unchecked. Only
                ' VoucherCheckedEvent makes it visible again.
                lblFromDate.Visible = False
            End If

        Catch ex As Exception
            ShowError(Err)
        End Try

    End Sub

#End Region

    Private Sub FormClose(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblExit.Click

        ' This has the same effect as pressing Escape in KeyOperations.
        Me.Close()

    End Sub

    Enum StartupMode As Integer
        'This StartupMode enum is used by this class to delimit between two different type of Reports.
        'If there is an account selected, then the Ledger and Voucher are filtered for that account only.
        INDIVIDUAL = 0
        ALL = 1
    End Enum

End Class
