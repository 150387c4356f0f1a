' Builds a receipts report window that lists receipts for a date range and exports them to CSV,
' optionally limited to one reference (the party the receipt came from). A form load sets the
' range to the first of the current month through today and fills the receipt-head and pay-mode
' pickers. A key handler and label clicks drive the actions. The reference picked through
' SelectReferenceName lives in lblReferenceName.Tag, and ExportToExcel reads it together with the
' radio buttons and date labels. ExportToExcel then builds one SQL query, post-processes the
' result table and hands it to DB.ExportCSV.
Imports MelmeRia.DLLObjects

Public Class ReceiptReports
    Private _AccountsLib As AccountsLib
    ''' <summary>
    ''' Lookup table of references, used to turn ReferenceAutoID values into names; the three
    ''' column-name fields below say which of its columns hold the ID, name and number.
    ''' </summary>
    Private _ReferenceDataTable As DataTable
    Private _ReferenceAutoID As String = Nothing
    Private _ReferenceAutoIDColumn As String
    Private _ReferenceDisplayColumn As String
    Private _ReferenceNumberColumn As String
    ''' <summary>
    ''' Scratch SQL text shared by PopulateContents and ExportToExcel; each overwrites it before
    ''' use.
    ''' </summary>
    Private MySQL As String = Nothing
    Private _MyTodaysDate As Date

    ''' <summary>
    ''' Opens the form with a selectable reference; when ReferenceAutoID is passed, it must match a
    ''' row in ReferenceDataTable, because the lookup takes element (0) of the Select result
    ''' unchecked.
    ''' </summary>
    Public Sub New(ByVal ReferenceDataTable As DataTable, ByVal ReferenceAutoIDColumn As String, ByVal ReferenceDisplayColumn As String, ByVal ReferenceNumberColumn As String, Optional ByVal ReferenceAutoID As String = Nothing)
        Me.InitializeComponent()
        Me.ApplySkin()
        _ReferenceDataTable = ReferenceDataTable
        _ReferenceAutoID = ReferenceAutoID
        _ReferenceAutoIDColumn = ReferenceAutoIDColumn
        _ReferenceDisplayColumn = ReferenceDisplayColumn
        _ReferenceNumberColumn = ReferenceNumberColumn

        If _ReferenceAutoID <> Nothing Then
            ' Shows the matching row's display name, while the Tag keeps the ID that exports
            ' filter on.
            lblReferenceName.Text = _ReferenceDataTable.Select("" & _ReferenceAutoIDColumn & "='" & _ReferenceAutoID & "'")(0)("" & _ReferenceDisplayColumn & "")
            lblReferenceName.Tag = _ReferenceAutoID
        End If
    End Sub

    ''' <summary>
    ''' Opens the form locked to a single reference, with no lookup table: _ReferenceDataTable stays
    ''' Nothing, so exports fill Received From from the label text rather than from the table.
    ''' </summary>
    Public Sub New(ByVal ReferenceAutoID As String, ByVal ReferenceTitle As String)
        Me.InitializeComponent()
        Me.ApplySkin()
        _ReferenceAutoID = ReferenceAutoID
        lblReferenceName.Tag = _ReferenceAutoID
        lblReferenceName.Text = ReferenceTitle
        ' Disabling the search box makes SelectReferenceName and RemoveReference return at once,
        ' so the reference cannot be changed or cleared.
        txtSearch.Enabled = False
        lblReferenceName.Cursor = Cursors.Default
    End Sub

    Private Sub ApplySkin()
        Try
            Skin.SkinForm(Me)
            Skin.SkinTitle(lblTitle, Nothing)
            Skin.SkinPanel(pnlReports, Nothing)
            txtSearch.BackColor = Skin.NarrationColor
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err())
        End Try
    End Sub

    Private Sub FormLoad(sender As Object, e As EventArgs) Handles Me.Load
        Try
            _MyTodaysDate = DB.GetDateTime
            ' AddDays(1 - Day) moves back to the first of the month; for 17 Mar it adds -16,
            ' giving 1 Mar.
            lblFromDate.Text = Format(_MyTodaysDate.AddDays(_MyTodaysDate.Day * -1 + 1), "dd MMM yyyy")
            lblToDate.Text = Format(_MyTodaysDate, "dd MMM yyyy")
            ' Must follow the date read, since PopulateContents derives the accounting year from
            ' _MyTodaysDate.
            PopulateContents()
            ' Set after the combos are filled; the CheckedChanged handlers enable only the combo
            ' that belongs to the checked option.
            rbReciepts.Checked = True
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err())
        End Try
    End Sub

    ''' <summary>
    ''' Keyboard shortcuts: Esc closes, Enter searches while the search box has focus, F6 opens the
    ''' reference picker, F2 focuses search, and Ctrl with X/E/P/1/2 clears the reference, exports,
    ''' prints, or edits the from/to date.
    ''' </summary>
    Private Sub KeyOperations(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Escape
                    Me.Close()

                Case Keys.Enter
                    If txtSearch.Focused Then
                        SelectReferenceName(Nothing, Nothing)
                    End If

                Case Keys.F6
                    SelectReferenceName(lblReferenceName, Nothing)

                Case Keys.F2
                    txtSearch.Focus()

                ' The comparison yields a Boolean that is combined with the key code, so the case
                ' matches Keys.X only while Control is the modifier.
                Case Keys.X And e.Modifiers = Keys.Control
                    RemoveReference(Nothing, Nothing)

                Case Keys.E And e.Modifiers = Keys.Control
                    ExportToExcel(lblExportToCSV, Nothing)

                Case Keys.P And e.Modifiers = Keys.Control
                    If lblPrint.Enabled = False Then Exit Sub
                    PrintReport(lblPrint, Nothing)

                Case Keys.D1 And e.Modifiers = Keys.Control, Keys.NumPad1 And e.Modifiers = Keys.Control
                    ShowModifyDate(lblFromDate, Nothing)

                Case Keys.D2 And e.Modifiers = Keys.Control, Keys.NumPad2 And e.Modifiers = Keys.Control
                    ShowModifyDate(lblToDate, Nothing)
            End Select
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err())
        End Try
    End Sub

    Private Sub PopulateContents()
        Try
            ' Loads the non-deleted receipt heads sorted by title; the synthetic "All" row is
            ' added after the query, so it appears last in the list.
            MySQL = "SELECT ReceiptHeadID,ReceiptTitle FROM ST_ReceiptH WHERE IsDeleted=0 ORDER BY ReceiptTitle"
            Dim myDataTable As DataTable = DB.ExecuteQuery(MySQL)
            Dim myDataRow As DataRow = myDataTable.NewRow
            ' 999 is the "All" marker; ExportToExcel adds no head filter when this value is
            ' selected.
            myDataRow("ReceiptHeadID") = 999
            myDataRow("ReceiptTitle") = "All"
            myDataTable.Rows.Add(myDataRow)
            cmbRecieptHead.DataSource = myDataTable
            cmbRecieptHead.DisplayMember = "ReceiptTitle"
            cmbRecieptHead.ValueMember = "ReceiptHeadID"
            cmbRecieptHead.SelectedValue = 999

            ' AccountsLib is built for the accounting year of today's date and supplies the
            ' pay-mode list.
            _AccountsLib = New AccountsLib(RalbeVel20Functions.GetYearID(_MyTodaysDate, 4))
            ' Clone copies only the schema, so the combo gets every pay mode except the row whose
            ' ValueColumn is 2.
            Dim MyTempTable As DataTable = _AccountsLib.PayModes.Clone
            For Each w As DataRow In _AccountsLib.PayModes.Select("ValueColumn<>" & 2 & "")
                MyTempTable.ImportRow(w)
            Next
            cmbPayMode.DataSource = MyTempTable
            cmbPayMode.ValueMember = "ValueColumn"
            cmbPayMode.DisplayMember = "DisplayColumn"
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err())
        End Try
    End Sub

    ''' <summary>
    ''' Builds the SQL for whichever report option is checked. The varCondition placeholder is
    ''' replaced with filters collected along the way, such as the reference, receipt head or pay
    ''' mode. The result then has its ID columns translated to text and dropped, a total row
    ''' appended, and is written to CSV named after the selection.
    ''' </summary>
    Private Sub ExportToExcel(sender As Object, e As EventArgs) Handles lblExportToCSV.Click
        Try
            Dim MyResultsTable As New DataTable
            Dim MyCriteria As String
            Dim MyFilename As String = Nothing
            Dim MyConditionString As String = Nothing

            ' The date range text becomes the criteria line passed to the CSV export.
            MyCriteria = "Between " & lblFromDate.Text & " and " & lblToDate.Text & ""

            ' The reference filter applies to every report option, summaries included, since all
            ' five queries carry the varCondition placeholder.
            If lblReferenceName.Tag <> Nothing Then
                MyConditionString = " AND ReferenceAutoID='" & lblReferenceName.Tag & "'"
            End If

            MyFilename = "Receipts"
            If rbReciepts.Checked Then
                ' Appending 23:59:59 to the to-date includes that day's receipts. The empty Received
                ' From and Pay Mode columns are filled in after the query runs.
                MySQL = "SELECT PayModeID,ReferenceAutoID,ReceiptNumber AS [Number],FORMAT(ReceiptDateTime,'dd MMM yyyy') AS [Date],'' AS [Received From],SUM(ItemAmount) AS [Amount],'' AS [Pay Mode]" & _
                    "FROM ST_Receipt " & _
                    "WHERE ReceiptDateTime BETWEEN '" & lblFromDate.Text & "' AND '" & lblToDate.Text & " 23:59:59' AND IsDeleted=0 varCondition " & _
                    "GROUP BY ReceiptNumber,ReceiptDateTime,PayModeID,ReferenceAutoID " & _
                    "ORDER BY ReceiptDateTime,ReceiptNumber"

                If lblReferenceName.Tag <> Nothing Then
                    MyFilename = MyFilename & " [ " & lblReferenceName.Text & "]"
                End If
            End If

            ' Detail by receipt head: joins receipts to heads, with DisplayOrder used only to
            ' order lines within a receipt and removed before export.
            If rbRecieptHead.Checked Then
                MySQL = "SELECT ReferenceAutoID,DisplayOrder,ReceiptNumber AS [Number],FORMAT(ReceiptDateTime,'dd MMM yyyy') AS [Date],'' AS [Received From],ReceiptTitle AS [Description],SUM(ItemAmount) AS [Amount],Narration " & _
                    "FROM ST_Receipt " & _
                    "INNER JOIN ST_ReceiptH ON ST_Receipt.IsDeleted=0 AND ST_ReceiptH.IsDeleted=0 AND ReceiptDateTime BETWEEN '" & lblFromDate.Text & "' AND '" & lblToDate.Text & " 23:59:59' varConditionAND ST_Receipt.ReceiptHeadID=ST_ReceiptH.ReceiptHeadID " & _
                    "GROUP BY ReferenceAutoID,ReceiptTitle,DisplayOrder,ReceiptNumber,ReceiptDateTime,Narration " & _
                    "ORDER BY ReceiptDateTime,ReceiptNumber,DisplayOrder,[Received From]"

                ' A specific head adds an extra filter; with "All" (999) only the reference
                ' filter, if any, remains.
                If cmbRecieptHead.SelectedValue <> 999 Then
                    MyConditionString = MyConditionString & " AND ST_Receipt.ReceiptHeadID=" & cmbRecieptHead.SelectedValue & ""
                End If

                If lblReferenceName.Tag = Nothing Then
                    MyFilename = MyFilename & " [ " & cmbRecieptHead.Text & " ]"
                Else
                    MyFilename = MyFilename & " [ " & lblReferenceName.Text & " - " & cmbRecieptHead.Text & " ]"
                End If
            End If

            ' Same query as the plain receipts list, with an added PayModeID filter taken from the
            ' pay-mode combo.
            If rbPayMode.Checked Then
                MySQL = "SELECT PayModeID,ReferenceAutoID,ReceiptNumber AS [Number],FORMAT(ReceiptDateTime,'dd MMM yyyy') AS [Date],'' AS [Received From],SUM(ItemAmount) AS [Amount],'' AS [Pay Mode]" & _
                    "FROM ST_Receipt " & _
                    "WHERE ReceiptDateTime BETWEEN '" & lblFromDate.Text & "' AND '" & lblToDate.Text & " 23:59:59' AND IsDeleted=0 varCondition " & _
                    "GROUP BY ReceiptNumber,ReceiptDateTime,PayModeID,ReferenceAutoID " & _
                    "ORDER BY ReceiptDateTime,ReceiptNumber"

                MyConditionString = MyConditionString & " AND PayModeID=" & cmbPayMode.SelectedValue & ""

                If lblReferenceName.Tag = Nothing Then
                    MyFilename = MyFilename & " [ " & cmbPayMode.Text & " ]"
                Else
                    MyFilename = MyFilename & " [ " & lblReferenceName.Text & " - " & cmbPayMode.Text & " ]"
                End If
            End If

            ' Totals per receipt head in head display order; IIF/ISNULL turns a null sum into 0.
            If rbReciepHeadSummary.Checked Then
                MySQL = "SELECT DisplayOrder,ReceiptTitle AS [Description],IIF(ISNULL(SUM(ItemAmount)),0,SUM(ItemAmount)) AS [Amount] " & _
                    "FROM ST_Receipt " & _
                    "INNER JOIN ST_ReceiptH ON ST_Receipt.IsDeleted=0 AND ST_ReceiptH.IsDeleted=0 AND ReceiptDateTime BETWEEN '" & lblFromDate.Text & "' AND '" & lblToDate.Text & " 23:59:59' varConditionAND ST_Receipt.ReceiptHeadID=ST_ReceiptH.ReceiptHeadID " & _
                    "GROUP BY ReceiptTitle,DisplayOrder " & _
                    "ORDER BY DisplayOrder"

                If lblReferenceName.Tag = Nothing Then
                    MyFilename = "Receipt Head Summary"
                Else
                    MyFilename = "Receipt Head Summary [ " & lblReferenceName.Text & " ]"
                End If
            End If

            ' Totals per pay mode; the empty Pay Mode column is named later from PayModeID.
            If rbPayModeSummary.Checked Then
                MySQL = "SELECT PayModeID,'' AS [Pay Mode],IIF(ISNULL(SUM(ItemAmount)),0,SUM(ItemAmount)) AS [Amount] " & _
                    "FROM ST_Receipt " & _
                    "WHERE ReceiptDateTime BETWEEN '" & lblFromDate.Text & "' AND '" & lblToDate.Text & " 23:59:59' AND IsDeleted=0 varCondition " & _
                    "GROUP BY PayModeID " & _
                    "ORDER BY PayModeID"

                If lblReferenceName.Tag = Nothing Then
                    MyFilename = "Pay Mode Summary"
                Else
                    MyFilename = "Pay Mode Summary [ " & lblReferenceName.Text & " ]"
                End If
            End If

            ' Fills the placeholder; with no filters MyConditionString is Nothing, so the
            ' placeholder simply disappears.
            MySQL = MySQL.Replace("varCondition", MyConditionString)
            MyResultsTable = DB.ExecuteQuery(MySQL)

            ' DisplayOrder only served the ORDER BY and is not part of the output.
            If MyResultsTable.Columns.Contains("DisplayOrder") Then
                MyResultsTable.Columns.Remove("DisplayOrder")
            End If

            ' Each detail row gets a Received From name; with a reference selected, every row
            ' belongs to it, so the label text is used without a lookup.
            If MyResultsTable.Columns.Contains("ReferenceAutoID") Then
                If lblReferenceName.Tag = Nothing Then
                    For Each MyDestinationRow As DataRow In MyResultsTable.Rows
                        ' Rows whose ID is not found in the reference table keep an empty Received
                        ' From.
                        Dim MyReferenceRows As DataRow() = _ReferenceDataTable.Select("" & _ReferenceAutoIDColumn & "='" & MyDestinationRow("ReferenceAutoID") & "'")

                        If MyReferenceRows.Length > 0 Then
                            MyDestinationRow("Received From") = MyReferenceRows(0)("" & _ReferenceDisplayColumn & "")
                        End If
                    Next
                Else
                    For Each MyDestinationRow As DataRow In MyResultsTable.Rows
                        MyDestinationRow("Received From") = lblReferenceName.Text
                    Next
                End If
                MyResultsTable.Columns.Remove("ReferenceAutoID")
            End If

            ' Only the four listed AccountsLib pay modes get a name; any other ID leaves Pay Mode
            ' blank before the ID column is dropped.
            If MyResultsTable.Columns.Contains("PayModeID") Then
                For Each w As DataRow In MyResultsTable.Rows
                    Select Case w("PayModeID")
                        Case AccountsLib.PayMode.CASH
                            w("Pay Mode") = "Cash"
                        Case AccountsLib.PayMode.CREDIT
                            w("Pay Mode") = "Credit"
                        Case AccountsLib.PayMode.BANK
                            w("Pay Mode") = "Bank"
                        Case AccountsLib.PayMode.TRANSFER
                            w("Pay Mode") = "Transfer"
                    End Select
                Next
                MyResultsTable.Columns.Remove("PayModeID")
            End If

            ' With two or more rows, a row is appended whose only value is the Amount sum, e.g.
            ' 100 and 250 give 350; a single row gets no total.
            If MyResultsTable.Rows.Count > 1 Then
                Dim MyTotalRow As DataRow = MyResultsTable.NewRow()
                MyTotalRow("Amount") = MyResultsTable.Compute("SUM(Amount)", "")
                MyResultsTable.Rows.Add(MyTotalRow)
            End If

            ' An empty result shows a warning and writes no file.
            If MyResultsTable.Rows.Count = 0 Then
                Dim msg As New MessageBox2("No results were found for specified criteria." & vbNewLine & vbNewLine & "Revise dates or other filters applicable and try again.", "No results were found", MessageBox2.MessageIcons.Warning, False, 5, Nothing, False)
                msg.ShowDialog()
                Exit Sub
            Else
                ' The file name and sheet title both come from MyFilename, e.g. "Receipts [ Cash
                ' ]" for the pay-mode report without a reference.
                DB.ExportCSV(MyResultsTable, "" & MyFilename & ".CSV", MyFilename, "" & MyCriteria & vbNewLine, True, True, True)
            End If
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err())
        End Try
    End Sub

    Private Sub PrintReport(sender As Object, e As EventArgs) Handles lblPrint.Click
        Try
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err())
        End Try
    End Sub

    ''' <summary>
    ''' Picks a reference from the search text, matching the number column first and falling back to
    ''' the display-name column.
    ''' </summary>
    Private Sub SelectReferenceName(sender As Object, e As EventArgs) Handles lblReferenceName.Click
        Try
            If txtSearch.Enabled = False Then Exit Sub

            ' Wildcards on both sides make this a contains-match; blank search text matches every
            ' row.
            Dim MyReferenceRows As DataRow() = _ReferenceDataTable.Select("" & _ReferenceNumberColumn & " LIKE '*" & EscapeFilterText(txtSearch.Text.Trim) & "*'")

            If MyReferenceRows.Length = 0 Then
                MyReferenceRows = _ReferenceDataTable.Select("" & _ReferenceDisplayColumn & " LIKE '*" & EscapeFilterText(txtSearch.Text.Trim) & "*'")
            End If

            ' Exactly one match is taken directly; zero or several matches open the search dialog
            ' over the whole table.
            If MyReferenceRows.Length = 1 Then
                lblReferenceName.Text = MyReferenceRows(0)("" & _ReferenceDisplayColumn & "")
                lblReferenceName.Tag = MyReferenceRows(0)("" & _ReferenceAutoIDColumn & "")
            Else
                Dim mySearch As New ShowSearch("Select Reference", _ReferenceDataTable, "Number", "Name", _ReferenceAutoIDColumn, _ReferenceNumberColumn, _ReferenceDisplayColumn, True, Nothing)
                mySearch.ShowDialog()
                ' Only a SELECT_CLOSE result applies the choice; any other outcome keeps the
                ' current reference.
                If mySearch.GetResults.ReturnType <> MyReturnType.SELECT_CLOSE Then Exit Sub
                lblReferenceName.Text = mySearch.GetResults.ReturnColumnValue2
                lblReferenceName.Tag = mySearch.GetResults.ReturnColumnID
            End If
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err())
        End Try
    End Sub

    ''' <summary>
    ''' Clears the reference so exports cover all references again; has no effect on a form opened
    ''' locked to one reference.
    ''' </summary>
    Private Sub RemoveReference(sender As Object, e As EventArgs) Handles lblRemoveReference.Click
        Try
            If txtSearch.Enabled = False Then Exit Sub
            lblReferenceName.Text = "Select Reference [F6]"
            lblReferenceName.Tag = Nothing
            txtSearch.Text = Nothing
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err())
        End Try
    End Sub

    ''' <summary>
    ''' Both date labels share this handler; the edited label text is later read as the query's date
    ''' bounds.
    ''' </summary>
    Private Sub ShowModifyDate(sender As Object, e As EventArgs) Handles lblFromDate.Click, lblToDate.Click
        RalbeVel20Functions.ModifyDate(CType(sender, Label))
    End Sub

    ''' <summary>
    ''' Keeps the receipt-head combo usable only while its report option is chosen.
    ''' </summary>
    Private Sub rbRecieptHead_CheckedChanged(sender As Object, e As EventArgs) Handles rbRecieptHead.CheckedChanged
        cmbRecieptHead.Enabled = rbRecieptHead.Checked
    End Sub

    Private Sub rbPayMode_CheckedChanged(sender As Object, e As EventArgs) Handles rbPayMode.CheckedChanged
        cmbPayMode.Enabled = rbPayMode.Checked
    End Sub

    Private Sub CloseForm(sender As Object, e As EventArgs) Handles lblReturn.Click
        Me.Close()
    End Sub
End Class
