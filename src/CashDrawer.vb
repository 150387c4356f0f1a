' A cash-tender dialog that takes the invoice total, pre-fills the tendered amount with it, and
' recomputes the change owed on every edit. The change is split greedily into counts of 1000, 500,
' 100, 50, 20, 10, 5, 2 and 1 units shown on labels, with green marking counts in use and red
' marking unused or short. Load sets the default outcome to CLOSE, and only Enter replaces it with
' SELECT_CLOSE and the tendered value, so callers read GetResults after the form closes to learn
' which path was taken.
Imports MelmeRia.DLLObjects

Public Class CashDrawer
    ''' <summary>
    ''' Amount due, fixed by the constructor and used both to pre-fill the tender box and as the
    ''' base of every change calculation.
    ''' </summary>
    Dim _InvoiceAmount As Double = 0
    ''' <summary>
    ''' Outcome handed back to the caller; its fields stay at their defaults until FormLoad and the
    ''' Enter key write them.
    ''' </summary>
    Dim _Results As MyResults
    Public Structure MyResults
        Dim ReturnTitle As String
        Dim ReturnValue As String
        Dim ReturnType As MyReturnType
    End Structure
    ''' <summary>
    ''' Returns a copy of the structure, so it reflects only what was set before the call; read it
    ''' after the form has closed.
    ''' </summary>
    Public ReadOnly Property GetResults() As MyResults
        Get
            Return _Results
        End Get
    End Property
    Public Sub New(ByVal InvoiceAmount As Double)
        MyBase.New()
        InitializeComponent()
        ApplySkin()
        ' Stored before the title is built because the title and later FormLoad both depend on it.
        _InvoiceAmount = InvoiceAmount
        lblTitle.Text = "Amount Due: " & FormatText(_InvoiceAmount, FormatType.NUMBER_AMOUNT, 2)
    End Sub
    Private Sub ApplySkin()
        Try
            Skin.SkinForm(Me)
            Skin.SkinTitle(lblTitle, Nothing)
            Skin.SkinPanel(pnlMain, Nothing)
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
    Private Sub FormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Setting the text here raises TextChanged, so the change breakdown is drawn once at
            ' load with zero change; SelectAll lets the first keystroke replace the pre-filled
            ' amount.
            txtCashTender.Text = _InvoiceAmount
            txtCashTender.SelectAll()
            ' Default result, so closing by Escape or the exit label reports CLOSE with no
            ' ReturnValue.
            _Results.ReturnType = MyReturnType.CLOSE
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
    Private Sub KeyOperations(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Enter
                    ' Val reads leading digits and gives 0 for non-numeric text, so "12abc" yields
                    ' 12; the Double is stored in the String field.
                    _Results.ReturnValue = Val(txtCashTender.Text)
                    _Results.ReturnType = MyReturnType.SELECT_CLOSE
                    Me.Close()
                Case Keys.Escape
                    Me.Close()
            End Select
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
    ''' <summary>
    ''' Change is tender minus due, rounded to cents; e.g. due 123.45 and tender 500 give 376.55,
    ''' which breaks down to 100 X 3, 50 X 1, 20 X 1, 5 X 1, 1 X 1, with the leftover 0.55 not shown
    ''' on any label.
    ''' </summary>
    Private Sub txtAmount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCashTender.TextChanged
        Try
            'Calculate remainder amount to pay out back to customer
            Dim RemainderAmount As Double = Math.Round(-(_InvoiceAmount - Val(txtCashTender.Text)), 2)

            ' Shown with 2 decimals, as the title uses.
            lblReturnAmount.Text = FormatText(RemainderAmount, FormatType.NUMBER_AMOUNT, 2)

            ' Short payment: every denomination label is reset to zero and marked red, so no stale
            ' counts from a previous entry remain.
            If RemainderAmount < 0 Then
                lblReturnAmount.BackColor = Color.IndianRed

                lblR1000.Text = "1,000 X 0"
                lblR500.Text = "500 X 0"
                lblR100.Text = "100 X 0"
                lblR50.Text = "50 X 0"
                lblR20.Text = "20 X 0"
                lblR10.Text = "10 X 0"
                lblR5.Text = "5 X 0"
                lblR2.Text = "2 X 0"
                lblR1.Text = "1 X 0"

                lblR1000.BackColor = Color.IndianRed
                lblR500.BackColor = Color.IndianRed
                lblR100.BackColor = Color.IndianRed
                lblR50.BackColor = Color.IndianRed
                lblR20.BackColor = Color.IndianRed
                lblR10.BackColor = Color.IndianRed
                lblR5.BackColor = Color.IndianRed
                lblR2.BackColor = Color.IndianRed
                lblR1.BackColor = Color.IndianRed

                ' Leaving early skips the breakdown, which assumes a non-negative amount.
                Exit Sub
            End If

            lblReturnAmount.BackColor = Color.Green


            ' Each step takes as many of the current note as fit, shown in green, then subtracts
            ' them so smaller denominations only see what is left; the order from largest to
            ' smallest is what makes the split greedy.
            Dim CalculateVal As Integer = Int(RemainderAmount / 1000) 'R1000
            If CalculateVal > 0 Then
                lblR1000.Text = "1,000 X " & CalculateVal.ToString
                lblR1000.BackColor = Color.Green
                RemainderAmount = RemainderAmount - (1000 * CalculateVal)
            Else
                ' A zero count is still written out, which clears any count left by a larger
                ' earlier amount.
                lblR1000.Text = "1,000 X 0"
                lblR1000.BackColor = Color.IndianRed
            End If

            CalculateVal = Int(RemainderAmount / 500) 'R500
            If CalculateVal > 0 Then
                lblR500.Text = "500 X " & CalculateVal.ToString
                lblR500.BackColor = Color.Green
                RemainderAmount = RemainderAmount - (500 * CalculateVal)
            Else
                lblR500.Text = "500 X 0"
                lblR500.BackColor = Color.IndianRed
            End If

            CalculateVal = Int(RemainderAmount / 100) 'R100
            If CalculateVal > 0 Then
                lblR100.Text = "100 X " & CalculateVal.ToString
                lblR100.BackColor = Color.Green
                RemainderAmount = RemainderAmount - (100 * CalculateVal)
            Else
                lblR100.Text = "100 X 0"
                lblR100.BackColor = Color.IndianRed
            End If

            CalculateVal = Int(RemainderAmount / 50) 'R50
            If CalculateVal > 0 Then
                lblR50.Text = "50 X " & CalculateVal.ToString
                lblR50.BackColor = Color.Green
                RemainderAmount = RemainderAmount - (50 * CalculateVal)
            Else
                lblR50.Text = "50 X 0"
                lblR50.BackColor = Color.IndianRed
            End If

            CalculateVal = Int(RemainderAmount / 20) 'R20
            If CalculateVal > 0 Then
                lblR20.Text = "20 X " & CalculateVal.ToString
                lblR20.BackColor = Color.Green
                RemainderAmount = RemainderAmount - (20 * CalculateVal)
            Else
                lblR20.Text = "20 X 0"
                lblR20.BackColor = Color.IndianRed
            End If

            CalculateVal = Int(RemainderAmount / 10) 'R10
            If CalculateVal > 0 Then
                lblR10.Text = "10 X " & CalculateVal.ToString
                lblR10.BackColor = Color.Green
                RemainderAmount = RemainderAmount - (10 * CalculateVal)
            Else
                lblR10.Text = "10 X 0"
                lblR10.BackColor = Color.IndianRed
            End If

            CalculateVal = Int(RemainderAmount / 5) 'R5
            If CalculateVal > 0 Then
                lblR5.Text = "5 X " & CalculateVal.ToString
                lblR5.BackColor = Color.Green
                RemainderAmount = RemainderAmount - (5 * CalculateVal)
            Else
                lblR5.Text = "5 X 0"
                lblR5.BackColor = Color.IndianRed
            End If

            CalculateVal = Int(RemainderAmount / 2) 'R2
            If CalculateVal > 0 Then
                lblR2.Text = "2 X " & CalculateVal.ToString
                lblR2.BackColor = Color.Green
                RemainderAmount = RemainderAmount - (2 * CalculateVal)
            Else
                lblR2.Text = "2 X 0"
                lblR2.BackColor = Color.IndianRed
            End If

            ' Last step; anything below 1 stays in RemainderAmount and is only visible in
            ' lblReturnAmount.
            CalculateVal = Int(RemainderAmount / 1) 'R1
            If CalculateVal > 0 Then
                lblR1.Text = "1 X " & CalculateVal.ToString
                lblR1.BackColor = Color.Green
                RemainderAmount = RemainderAmount - (1 * CalculateVal)
            Else
                lblR1.Text = "1 X 0"
                lblR1.BackColor = Color.IndianRed
            End If

        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
    ''' <summary>
    ''' Closes without touching _Results, so the caller sees the CLOSE default.
    ''' </summary>
    Private Sub CloseForm(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblExit.Click
        Me.Close()
    End Sub

End Class
