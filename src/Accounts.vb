''' <summary>
''' One account for the current financial year: its vouchers, opening and closing balance and
''' budget. The opening balance and the budget can be set here; the ledger and the account's
''' reports open from here.
''' </summary>
Public Class Accounts
    ''' <summary>
    ''' The account's key, passed on to AccountsLib, the closing-balance query, the ledger and the
    ''' reports.
    ''' </summary>
    Private _ReferenceAutoID As String
    Private _Title As String
    ''' <summary>
    ''' Passed to LoadVouchers to pick which vouchers fill the grid.
    ''' </summary>
    Private _VoucherType As AccountsLib.VoucherType
    Private _AccountsLib As AccountsLib
    ''' <summary>
    ''' Set in FormLoad before the first ShowBalances, which needs it for the closing balance.
    ''' </summary>
    Private _YearEndDate As Date

    Sub New(ByVal ReferenceAutoID As String, ByVal Title As String, ByVal VoucherType As AccountsLib.VoucherType)
        InitializeComponent()
        _ReferenceAutoID = ReferenceAutoID
        _Title = Title
        _VoucherType = VoucherType
    End Sub

    Private Sub ApplySkin()
        Try
            DLLObjects.Skin.SkinForm(Me)
            DLLObjects.Skin.SkinTitle(lblTitle, Nothing)
            DLLObjects.Skin.SkinLogo(picLogo)
            DLLObjects.Skin.SkinPanel(pnlTop, Nothing)
            DLLObjects.Skin.SkinPanel(pnlVouchers, Nothing)
            DLLObjects.Skin.SkinGrid(dgvVouchers, Nothing)
            DLLObjects.Skin.SkinCellHeader(lblDateCaption, Nothing)
            DLLObjects.Skin.SkinCellHeader(lblNumberCaption, Nothing)
            DLLObjects.Skin.SkinCellHeader(lblTypeCaption, Nothing)
            DLLObjects.Skin.SkinCellHeader(lblTagCaption, Nothing)
            DLLObjects.Skin.SkinCellHeader(lblPayModeCaption, Nothing)
            DLLObjects.Skin.SkinCellHeader(lblNarrationCaption, Nothing)
            DLLObjects.Skin.SkinCellHeader(lblAmountCaption, Nothing)
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub FormLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ApplySkin()
            lblTitle.Text = _Title
            ' The year ID is read as eight characters, the starting year in the first four and the
            ' ending year in the last four; lblYear shows the two joined by a dash.
            Dim YearID As String = GetYearID(DB.GetDateTime(0), 4)
            lblYear.Text = YearID.Substring(0, 4) & " - " & YearID.Substring(4, 4)
            ' The financial year starts on 1 April, so it ends on 31 March of its second year.
            _YearEndDate = New Date(CInt(YearID.Substring(4, 4)), 3, 31)
            ' All later figures belong to this year, so the library must exist before ShowBalances
            ' and BindDataToGrid run.
            _AccountsLib = New AccountsLib(_ReferenceAutoID, YearID)
            ShowBalances()
            BindDataToGrid()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub KeyOperations(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            Select Case True
                ' Select Case True runs the first case whose condition holds; Escape and Ctrl+Q
                ' both close the form.
                Case e.KeyCode = Keys.Escape, e.Control AndAlso e.KeyCode = Keys.Q
                    Me.Close()
                Case e.Control AndAlso e.KeyCode = Keys.O
                    SetOpeningBalance(Nothing, Nothing)
                Case e.Control AndAlso e.KeyCode = Keys.B
                    SetBudget(Nothing, Nothing)
                Case e.Control AndAlso e.KeyCode = Keys.L
                    ShowLedger(Nothing, Nothing)
                Case e.Control AndAlso e.KeyCode = Keys.R
                    ShowReports(Nothing, Nothing)
            End Select
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub ShowBalances()
        ShowAmount(lblOpeningBalanceAmount, _AccountsLib.OpeningBalance)
        ' Computed rather than the stored ClosingBalance, which is not recomputed when the
        ' previous year carries a new opening balance into this year.
        ShowAmount(lblClosingBalanceAmount, _AccountsLib.GetClosingBalance(_ReferenceAutoID, _YearEndDate))
        ShowAmount(lblBudgetAmount, _AccountsLib.BudgetValue)
    End Sub

    ''' <summary>
    ''' Zero counts as non-negative and shows in green; only amounts below zero turn red.
    ''' </summary>
    Private Sub ShowAmount(ByVal AmountLabel As Label, ByVal Amount As Double)
        AmountLabel.Text = FormatText(Amount, FormatType.NUMBER_AMOUNT, 2)
        AmountLabel.ForeColor = If(Amount >= 0, Color.Green, Color.Red)
    End Sub

    Private Sub BindDataToGrid()
        Try
            ' Only the designer's columns are shown; LoadVouchers returns more.
            dgvVouchers.AutoGenerateColumns = False
            dgvVouchers.DataSource = _AccountsLib.LoadVouchers(_VoucherType)
            ' With no vouchers there is no last row, and index -1 would throw, so the selection is
            ' skipped.
            If dgvVouchers.RowCount > 0 Then
                ' Selecting the last row's narration cell scrolls the grid down to the last
                ' voucher; the grid must have a column named colNarration.
                dgvVouchers.CurrentCell = dgvVouchers("colNarration", dgvVouchers.RowCount - 1)
            End If
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Asks for an amount; returns False when the dialog was cancelled.
    ''' </summary>
    Private Function AskAmount(ByVal Title As String, ByVal DefaultValue As Double, ByRef Amount As Double) As Boolean
        ' The current value is offered as the starting text of the box.
        Dim NewNumericInputBox As New NumericInputBox(Title, DefaultValue.ToString, Nothing)
        NewNumericInputBox.ShowDialog()
        ' Any result other than SELECT_CLOSE counts as a cancel and leaves Amount as the caller
        ' passed it.
        If NewNumericInputBox.GetResults.ReturnType <> MyReturnType.SELECT_CLOSE Then Return False
        ' Val reads the leading number of the text and stops at the first character it cannot use:
        ' 12.5 gives 12.5, 12-3 gives 12, and an empty box gives 0.
        Amount = Val(NewNumericInputBox.GetResults.ReturnValue)
        Return True
    End Function

    Private Sub SetOpeningBalance(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblOpeningBalanceAmount.Click
        Try
            Dim Amount As Double
            ' Cancelling changes nothing and leaves the status line as it was.
            If Not AskAmount("Opening Balance", _AccountsLib.OpeningBalance, Amount) Then Exit Sub
            _AccountsLib.OpeningBalance = Amount
            ' AccountsLib keeps the old value when the account has an earlier year: the opening
            ' balance is then carried over from that year's closing balance.
            If _AccountsLib.OpeningBalance <> Amount Then
                lblStatus.Text = "The opening balance is carried over from the previous year."
            Else
                lblStatus.Text = Nothing
            End If
            ' All three amounts are redrawn from AccountsLib, so the labels show the values it
            ' actually kept.
            ShowBalances()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub SetBudget(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBudgetAmount.Click
        Try
            Dim Amount As Double
            If Not AskAmount("Budget", _AccountsLib.BudgetValue, Amount) Then Exit Sub
            _AccountsLib.BudgetValue = Amount
            ' Clears any carried-over notice left by SetOpeningBalance.
            lblStatus.Text = Nothing
            ShowBalances()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Clicking the closing balance opens the account's ledger, and this form waits until the
    ''' ledger is closed.
    ''' </summary>
    Private Sub ShowLedger(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblClosingBalanceAmount.Click
        Try
            Dim NewLedger As New Ledger(_ReferenceAutoID, _Title, Nothing, Nothing)
            NewLedger.ShowDialog()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub ShowReports(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblReports.Click
        Try
            ' The reports open modally for this account only, by its key and title.
            Dim NewAccountsLibReport As New AccountsLibReport(_ReferenceAutoID, _Title)
            NewAccountsLibReport.ShowDialog()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub CloseForm(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblExit.Click
        Me.Close()
    End Sub
End Class
