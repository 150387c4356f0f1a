''' <summary>
''' Windows form that builds membership and tax-and-service-charge reports from the ST_Membership
''' tables and exports them to CSV, either for one fixed reference or for a reference chosen from a
''' supplied lookup table. Construction stores the reference context; on load, the date labels are
''' set and PopulateContents fills the package, associate and status filter lists, each ending with
''' an "All" row valued 999. Choosing a reference or a date reloads those lists, since they are
''' filtered by the selected reference and date range. ExportToExcel reads the radio buttons, check
''' boxes and labels, builds a SQL condition, and passes it to GetMembershipReports or
''' GetTaxAndServiceChargeReport, which return finished tables with a blank separator row and a
''' totals row. The shared MySQL field and the label Text and Tag values carry state between these
''' steps, with lblReferenceName.Tag holding the selected reference id.
''' </summary>
Public Class MembershipReports

#Region "Class Objects"
    Private _AccountsLib As AccountsLib
    ''' <summary>
    ''' Lookup table that supplies the number and display name for each reference id; it stays
    ''' Nothing when the second constructor is used, which switches GetMembershipReports to using
    ''' the label text as the name.
    ''' </summary>
    Private _ReferenceDataTable As DataTable
    Private _ReferenceAutoID As String = Nothing
    ''' <summary>
    ''' Column names inside _ReferenceDataTable, used to build DataTable.Select filters and to read
    ''' the matched row.
    ''' </summary>
    Private _ReferenceAutoIDColumn As String
    Private _ReferenceDisplayColumn As String
    Private _ReferenceNumberColumn As String

    ''' <summary>
    ''' Scratch SQL text shared by PopulateContents and the per-row closing balance query in
    ''' GetMembershipReports.
    ''' </summary>
    Private MySQL As String = Nothing
    ''' <summary>
    ''' Captured once when the form is created, so every default date and the closing balance year
    ''' come from the same moment.
    ''' </summary>
    Private _MyTodaysDate As Date = DB.GetDateTime(0)

#End Region

#Region "Methods"

    ''' <summary>
    ''' Opens the form with a searchable reference table; an optional id preselects that reference
    ''' by its display name.
    ''' </summary>
    Public Sub New(ByVal ReferenceDataTable As DataTable, ByVal ReferenceAutoIDColumn As String, _
                  ByVal ReferenceDisplayColumn As String, ByVal ReferenceNumberColumn As String, Optional ByVal ReferenceAutoID As String = Nothing)

        ' This call is required by the designer.
        InitializeComponent()
        ApplySkin()
        ' Add any initialization after the InitializeComponent() call.
        _ReferenceDataTable = ReferenceDataTable
        _ReferenceAutoID = ReferenceAutoID
        _ReferenceAutoIDColumn = ReferenceAutoIDColumn
        _ReferenceDisplayColumn = ReferenceDisplayColumn
        _ReferenceNumberColumn = ReferenceNumberColumn

        ' An empty or missing id skips the lookup; a given id that has no match in the table makes
        ' Select(...)(0) throw.
        If _ReferenceAutoID <> Nothing Then
            lblReferenceName.Text = _ReferenceDataTable.Select("" & _ReferenceAutoIDColumn & "='" & _ReferenceAutoID & "'")(0)("" & _ReferenceDisplayColumn & "")
            lblReferenceName.Tag = _ReferenceAutoID
        End If

    End Sub

    ''' <summary>
    ''' Opens the form locked to one reference: the id goes into the label Tag and the title into
    ''' its text, and the search box is disabled, which also makes SelectReferenceName and
    ''' RemoveReference exit at once.
    ''' </summary>
    Public Sub New(ByVal ReferenceAutoID As String, ByVal ReferenceTitle As String)

        ' This call is required by the designer.
        InitializeComponent()
        ApplySkin()
        ' Add any initialization after the InitializeComponent() call.
        _ReferenceAutoID = ReferenceAutoID
        lblReferenceName.Tag = _ReferenceAutoID
        lblReferenceName.Text = ReferenceTitle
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
            ShowError(Err)
        End Try
    End Sub

    Private Sub FormLoad(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles MyBase.Load
        Try
            ' Subtracting the day number and adding one moves to the first of the current month,
            ' e.g. day 17 plus (-17 + 1) = -16 days gives day 1, so the default range runs from
            ' the month start to today.
            lblFromDate.Text = Format(_MyTodaysDate.AddDays((_MyTodaysDate.Day * -1) + 1), "dd MMM yyyy")
            lblToDate.Text = Format(_MyTodaysDate, "dd MMM yyyy")
            lblFromExpiryDate.Text = lblToDate.Text
            ' Fills the filter lists before the radio button is checked, so the CheckedChanged
            ' handler runs against populated controls.
            PopulateContents()
            rbMembershipList.Checked = True
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub KeyOperations(ByVal sender As Object, ByVal e As KeyEventArgs) _
    Handles Me.KeyDown
        Try
            ' Escape closes the form, Enter runs the reference search only while the search box
            ' has focus, F6 opens the reference search and F2 moves focus to the search box.
            Select Case e.KeyCode
                Case Keys.Escape
                    Me.Close()
                    Exit Sub
                Case Keys.Enter
                    If Me.txtSearch.Focused Then
                        SelectReferenceName(Nothing, Nothing)
                        Exit Sub
                    End If
                Case Keys.F6
                    SelectReferenceName(Me.lblReferenceName, Nothing)
                    Exit Sub
                Case Keys.F2
                    Me.txtSearch.Focus()
                    Exit Sub
                Case e.Modifiers = Keys.Control And Keys.X
                    RemoveReference(Nothing, Nothing)
                    Exit Sub
                Case e.Modifiers = Keys.Control And Keys.E
                    ExportToExcel(Me.lblExportToCSV, Nothing)
                    Exit Sub
                Case e.Modifiers = Keys.Control And Keys.P
                    If Not Me.lblPrint.Enabled Then Exit Sub
                    PrintReport(Me.lblPrint, Nothing)
                    Exit Sub
                Case e.Modifiers = Keys.Control And Keys.D1, e.Modifiers = Keys.Control And Keys.NumPad1
                    ShowModifyDate(Me.lblFromDate, Nothing)
                    Exit Sub
                Case e.Modifiers = Keys.Control And Keys.D2, e.Modifiers = Keys.Control And Keys.NumPad2
                    If Me.lblToDate.Enabled Then ShowModifyDate(Me.lblToDate, Nothing)
                    Exit Sub
            End Select
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the package, associate and status drop-downs from memberships that are not deleted,
    ''' that started inside the label date range and, when a reference is selected, belong to that
    ''' reference; any earlier selection in these lists is reset to "All".
    ''' </summary>
    Private Sub PopulateContents()
        Try
            'The validation checks for the equality of Package in the table and the one selected.
            ' and the same setup is done for the Membership Status.
            MySQL = " SELECT DISTINCT ST_Membership.PackageAutoID, " & _
             " ST_Packages.PackageTitle FROM ST_Membership " & _
             " INNER JOIN ST_Packages ON ST_Membership.PackageAutoID = ST_Packages.PackageAutoID " & _
             " AND ST_Membership.IsDeleted=0 AND ST_Membership.StartDateTime BETWEEN '" & lblFromDate.Text & "' AND '" & FormatText(CDate(lblToDate.Text), FormatType.DATE_TIME_STRING_MAX, 0) & "' varCondition"

            ' The varCondition placeholder is replaced either by a reference filter, with single
            ' quotes doubled, or by nothing, so the same query text serves both cases.
            If lblReferenceName.Tag <> Nothing Then
                MySQL = MySQL.Replace("varCondition", " AND ST_Membership.ReferenceAutoID='" & Replace(CStr(lblReferenceName.Tag), "'", "''") & "'")
            Else
                MySQL = MySQL.Replace("varCondition", "")
            End If

            Dim dtPackage As DataTable = DB.ExecuteQuery(MySQL)
            Dim drPackage As DataRow = dtPackage.NewRow
            ' The "All" row is added after the query rows and selected by default; the filters in
            ' ExportToExcel skip a value of 999, so this row means no package filter.
            drPackage("PackageAutoID") = 999
            drPackage("PackageTitle") = "All"
            dtPackage.Rows.Add(drPackage)
            cmbPackage.DataSource = dtPackage
            cmbPackage.DisplayMember = "PackageTitle"
            cmbPackage.ValueMember = "PackageAutoID"
            cmbPackage.SelectedValue = 999

            ' Same pattern as the package list, for associates linked through ST_ContactManager,
            ' with the same date and reference conditions.
            MySQL = " SELECT DISTINCT ST_Membership.ContactManagerAutoID, " & _
              " ST_ContactManager.ContactTitle " & _
              " FROM ST_Membership " & _
              " INNER JOIN " & _
                    " ST_ContactManager ON ST_Membership.ContactManagerAutoID = dbo.ST_ContactManager.ContactManagerAutoID " & _
              " AND ST_Membership.IsDeleted=0 AND ST_Membership.StartDateTime BETWEEN '" & lblFromDate.Text & "' AND '" & FormatText(CDate(lblToDate.Text), FormatType.DATE_TIME_STRING_MAX, 0) & "' varCondition"

            If lblReferenceName.Tag <> Nothing Then
                MySQL = MySQL.Replace("varCondition", " AND ST_Membership.ReferenceAutoID='" & Replace(CStr(lblReferenceName.Tag), "'", "''") & "'")
            Else
                MySQL = MySQL.Replace("varCondition", "")
            End If

            Dim dtContactManager As DataTable = DB.ExecuteQuery(MySQL)
            Dim drContactManager As DataRow = dtContactManager.NewRow
            drContactManager("ContactManagerAutoID") = 999
            drContactManager("ContactTitle") = "All"
            dtContactManager.Rows.Add(drContactManager)
            cmbAssociate.DataSource = dtContactManager
            cmbAssociate.DisplayMember = "ContactTitle"
            cmbAssociate.ValueMember = "ContactManagerAutoID"
            cmbAssociate.SelectedValue = 999

            LoadMembershipStatus()

        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the status list in code rather than from the database, using the
    ''' Membership.MemberShipStatus values plus the 999 "All" row, in an Int16 value column.
    ''' </summary>
    Private Sub LoadMembershipStatus()

        Dim MyCombodatatable As New DataTable
        Dim MyComboDataRow As DataRow = MyCombodatatable.NewRow

        Try

            MyCombodatatable.Columns.Add("ValueColumn", Type.GetType("System.Int16"))
            MyCombodatatable.Columns.Add("DisplayColumn", Type.GetType("System.String"))

            MyComboDataRow("ValueColumn") = 999
            MyComboDataRow("DisplayColumn") = "All"
            MyCombodatatable.Rows.Add(MyComboDataRow)

            MyComboDataRow = MyCombodatatable.NewRow
            MyComboDataRow("ValueColumn") = Membership.MemberShipStatus.OPEN
            MyComboDataRow("DisplayColumn") = "Open"
            MyCombodatatable.Rows.Add(MyComboDataRow)

            MyComboDataRow = MyCombodatatable.NewRow
            MyComboDataRow("ValueColumn") = Membership.MemberShipStatus.IN_USE
            MyComboDataRow("DisplayColumn") = "In Use"
            MyCombodatatable.Rows.Add(MyComboDataRow)

            MyComboDataRow = MyCombodatatable.NewRow
            MyComboDataRow("ValueColumn") = Membership.MemberShipStatus.EXPIRED
            MyComboDataRow("DisplayColumn") = "Expired"
            MyCombodatatable.Rows.Add(MyComboDataRow)

            cmbStatus.DataSource = MyCombodatatable
            cmbStatus.DisplayMember = "DisplayColumn"
            cmbStatus.ValueMember = "ValueColumn"
            cmbStatus.SelectedValue = 999

        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Picks the report from the radio buttons, builds its filter text and criteria caption, and
    ''' writes the result through DB.ExportCSV.
    ''' </summary>
    Private Sub ExportToExcel(ByVal sender As Object, ByVal e As System.EventArgs) _
   Handles lblExportToCSV.Click
        Try
            Dim blnIsRowSelected As Boolean = True
            Dim dtbExportToExcel As New DataTable
            Dim Title As String = Nothing
            Dim strCriteria As String = Nothing
            Dim strMyCondition As String = Nothing
            Dim strToDate As String = Nothing

            ' blnIsRowSelected is always True, so this Select Case runs the first Case whose radio
            ' button is checked; if neither is checked, the table stays empty and the no-results
            ' message appears.
            Select Case blnIsRowSelected
                'The boolean code block represents the case where the button is clicked Vs the case when the Radio Button Membership List is checked.
                Case rbMembershipList.Checked
                    Title = "Membership Report"

                    If lblReferenceName.Tag <> Nothing Then
                        strMyCondition = " AND ReferenceAutoID='" & Replace(CStr(lblReferenceName.Tag), "'", "''") & "'"
                    End If

                    ' With an expiry window, memberships are matched on ExpiryDateTime from
                    ' lblFromDate up to the expiry-from date plus the entered days; e.g. 30 days
                    ' added to the expiry-from date gives an upper bound 30 days later.
                    If chkExpiryIn.Checked Then
                        ' A non-numeric day count ends the export here, without running any query.
                        If Not ValidateTextInput(Me.txtExpiryDays, "", lblStatus, InputType.NUMERIC) Then Exit Sub
                        strToDate = FormatText(CDate(Me.lblFromExpiryDate.Text).AddDays(txtExpiryDays.Text.Trim), FormatType.DATE_STRING, 0)

                        strMyCondition = strMyCondition & " AND ST_Membership.ExpiryDateTime BETWEEN '" & FormatText(CDate(lblFromDate.Text), FormatType.DATE_TIME_STRING_MIN, 0) & _
                                              "' AND '" & FormatText(CDate(strToDate), FormatType.DATE_TIME_STRING_MAX, 0) & "' "
                        strCriteria = "Between " & lblFromDate.Text & " and " & strToDate & ""
                    Else
                        ' Without an expiry window, memberships are matched on StartDateTime
                        ' across the from and to labels.
                        strMyCondition = strMyCondition & " AND ST_Membership.StartDateTime BETWEEN '" & FormatText(CDate(lblFromDate.Text), FormatType.DATE_TIME_STRING_MIN, 0) & _
                                               "' AND '" & FormatText(CDate(lblToDate.Text), FormatType.DATE_TIME_STRING_MAX, 0) & "' "
                        strCriteria = "Between " & lblFromDate.Text & " and " & lblToDate.Text & ""
                    End If

                    ' Each optional filter is added only when its box is checked and its list is
                    ' not on the 999 "All" row; unchecking a box also resets its list to 999
                    ' through the CheckedChanged handlers.
                    If chkAssociate.Checked AndAlso cmbAssociate.SelectedValue <> "999" Then _
                            strMyCondition = strMyCondition & " AND ST_ContactManager.ContactManagerAutoID='" & Replace(CStr(cmbAssociate.SelectedValue), "'", "''") & "'"

                    If chkPackage.Checked AndAlso cmbPackage.SelectedValue <> "999" Then _
                            strMyCondition = strMyCondition & " AND ST_Packages.PackageAutoID='" & Replace(CStr(cmbPackage.SelectedValue), "'", "''") & "'"

                    If chkStatus.Checked AndAlso cmbStatus.SelectedValue <> 999 Then _
                            strMyCondition = strMyCondition & " AND ST_Membership.MembershipStatusID='" & Replace(CStr(cmbStatus.SelectedValue), "'", "''") & "'"
                    dtbExportToExcel = GetMembershipReports(strMyCondition)

                ' The tax report uses only the date range; the radio handlers disable and clear
                ' the other filters for this mode.
                Case rbTaxAndServiceCharges.Checked
                    strCriteria = "Between " & lblFromDate.Text & " and " & lblToDate.Text & ""
                    Title = "Tax and Service Charge Report"
                    dtbExportToExcel = GetTaxAndServiceChargeReport()
            End Select

            ' An empty table covers no matching rows, no checked report type and a report that
            ' failed and returned an empty table.
            If dtbExportToExcel.Rows.Count = 0 Then
                Dim MyMessageBox As New MessageBox2("No results were found for specified criteria." & vbCrLf & vbCrLf & "Revise dates or other filters applicable and try again." _
                                              , "No results were found", MessageBox2.MessageIcons.Warning, False, 5, Nothing, False)
                MyMessageBox.ShowDialog()
                Exit Sub
            End If

            ' The file name and heading come from the report title, and the criteria line
            ' describes the date range used.
            DB.ExportCSV(dtbExportToExcel, Title & ".CSV", Title, strCriteria & vbCrLf, True, True, True)

        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the membership query with the given condition, fills in the number, name and optional
    ''' closing balance for each row, sorts the result, and appends a blank row and a totals row.
    ''' </summary>
    Private Function GetMembershipReports(ByVal MyCondition As String) As DataTable

        Dim strMemberShipReport As String = Nothing
        Dim dtMyMemberShipReport As DataTable = Nothing
        Try

            ' Number, Name and Closing Balance are placeholder columns filled in below;
            ' ReferenceAutoID and StartDateTime are kept only for the lookup and the sort and are
            ' removed before returning.
            strMemberShipReport = " SELECT '' AS [Number], " & _
                                   " '' AS [Name], " & _
                                    " ST_Membership.ReferenceAutoID, " & _
                                    " ST_Packages.PackageTitle AS Package, " & _
                                    " CONVERT(varchar, ST_Membership.StartDateTime, 106)  AS [Start Date], ST_Membership.StartDateTime, " & _
                                    " CONVERT(varchar, ST_Membership.ExpiryDateTime, 106) AS [Expiry Date], ST_Packages.Validity, " & _
                                    " CASE ST_Packages.DurationUnitID  WHEN 1 then 'Day(s)'WHEN 2 then 'Month(s)'When 3 then 'Year(s)' end AS [Validity In],   " & _
                                    " ST_Membership.UnitPrice AS [Unit Price], ST_Membership.VATAmount AS [VAT], ST_Membership.ServiceTaxAmount AS [Service Tax], ST_Membership.ServiceChargeAmount AS [Service Charge], " & _
                                    " ST_Membership.MembershipAmount AS [Net Amount], " & _
                                    " ST_ContactManager.ContactTitle AS [Associate Title], " & _
                                    "   CASE ST_Membership.MembershipStatusID WHEN 0 THEN 'Open' WHEN 1 THEN 'In Use' WHEN 2 THEN 'Expired' END AS [Status], " & _
                                    " ST_Packages.PointsEarned AS [Points Earned],0.0 AS [Closing Balance]   " & _
                                    "  FROM ST_Membership LEFT OUTER JOIN " & _
                                    " ST_Packages ON ST_Membership.PackageAutoID = ST_Packages.PackageAutoID  " & _
                                    " LEFT OUTER JOIN " & _
                                    " ST_ContactManager ON ST_Membership.ContactManagerAutoID = ST_ContactManager.ContactManagerAutoID  " & _
                                    " WHERE ST_Membership.IsDeleted = 0 " & _
                                    " varCondition ORDER BY ST_Packages.PackageTitle,ST_Membership.StartDateTime "

            ' MyCondition is inserted after the IsDeleted test, so it must begin with AND or be
            ' empty.
            strMemberShipReport = strMemberShipReport.Replace("varCondition", MyCondition)

            dtMyMemberShipReport = DB.ExecuteQuery(strMemberShipReport)

            If dtMyMemberShipReport.Rows.Count > 0 Then

                Dim drArray() As DataRow

                For Each dr As DataRow In dtMyMemberShipReport.Select
                    ' Without a lookup table the form is locked to one reference, so every row
                    ' takes the label text as its name.
                    If _ReferenceDataTable Is Nothing Then
                        dr("Name") = lblReferenceName.Text
                    Else
                        ' A reference id that is missing from the lookup table makes drArray(0)
                        ' throw, and the Catch then returns an empty table.
                        drArray = _ReferenceDataTable.Select("" & _ReferenceAutoIDColumn & "='" & dr("ReferenceAutoID").ToString & "'", "")
                        dr("Name") = drArray(0)(_ReferenceDisplayColumn)
                        dr("Number") = drArray(0)(_ReferenceNumberColumn)
                    End If

                    If chkShowClosingBalance.Checked Then
                        ' Runs one closing balance query for each row, using the year that
                        ' GetYearID derives from the form's captured date; a reference with no
                        ' matching account row makes Rows(0) throw, which also ends in an empty
                        ' table.
                        MySQL = "SELECT ClosingBalance FROM ST_AccountsM WHERE ReferenceAutoID='" & dr("ReferenceAutoID").ToString.Replace("'", "''") & "' AND  YearID='" & GetYearID(_MyTodaysDate, 4) & "'"

                        Dim drClosingBalance As DataRow = DB.ExecuteQuery(MySQL).Rows(0)
                        dr("Closing Balance") = drClosingBalance("ClosingBalance")
                    End If
                Next dr

                'Now, the report is sorted by Package and then by Reference Name.
                dtMyMemberShipReport.DefaultView.Sort = "[Package],StartDateTime,[Name]"
                ' ToTable copies the rows in view order, so the totals rows added next stay at the
                ' end instead of being sorted in.
                dtMyMemberShipReport = dtMyMemberShipReport.DefaultView.ToTable

                Dim drTotal As DataRow

                ' The blank row is a visual separator; its null values are ignored by the SUM
                ' computations that follow.
                drTotal = dtMyMemberShipReport.NewRow
                dtMyMemberShipReport.Rows.Add(drTotal)

                ' Sums are taken before the totals row is added, so they cover only the data rows,
                ' e.g. unit prices of 100 and 250 give a total of 350.
                drTotal = dtMyMemberShipReport.NewRow
                drTotal("Validity In") = "Total"
                drTotal("Unit Price") = dtMyMemberShipReport.Compute("SUM([Unit Price])", "")
                drTotal("VAT") = dtMyMemberShipReport.Compute("SUM(VAT)", "")
                drTotal("Service Tax") = dtMyMemberShipReport.Compute("SUM([Service Tax])", "")
                drTotal("Service Charge") = dtMyMemberShipReport.Compute("SUM([Service Charge])", "")
                drTotal("Points Earned") = dtMyMemberShipReport.Compute("SUM([Points Earned])", "")
                drTotal("Net Amount") = dtMyMemberShipReport.Compute("SUM([Net Amount])", "")
                If chkShowClosingBalance.Checked Then drTotal("Closing Balance") = dtMyMemberShipReport.Compute("SUM([Closing Balance])", "")
                dtMyMemberShipReport.Rows.Add(drTotal)

                ' The closing balance column is kept only when it was filled, and the helper
                ' columns are dropped so the CSV shows only report fields.
                If Not chkShowClosingBalance.Checked Then
                    dtMyMemberShipReport.Columns.Remove("Closing Balance")
                End If
                dtMyMemberShipReport.Columns.Remove("ReferenceAutoID")
                dtMyMemberShipReport.Columns.Remove("StartDateTime")

            End If

        Catch ex As Exception
            ShowError(Err)
            ' The caller treats an empty table as "no results", so a failure leads to the warning
            ' message rather than a partial export.
            dtMyMemberShipReport = New DataTable
        End Try

        Return dtMyMemberShipReport
    End Function

    ''' <summary>
    ''' Builds one summary row for each package from memberships in the date range that carry any
    ''' VAT, service tax or service charge, then appends a blank row and a totals row.
    ''' </summary>
    Private Function GetTaxAndServiceChargeReport() As DataTable

        Dim dtFinal As DataTable = Nothing
        Dim dtMyTaxAndServiceCharge As DataTable

        Try

            ' The percentage columns are converted to varchar so a " %" suffix can be added to
            ' them later.
            Dim strTaxAndServiceCharge As String = " SELECT ST_Membership.PackageAutoID, ST_Packages.PackageTitle AS [Package], " & _
                                                    " ST_Membership.UnitPrice AS [Amount], " & _
                                                    " CONVERT(VARCHAR,ST_Membership.VATPercentValue) AS [VAT Percentage],  " & _
                                                    " ST_Membership.VATAmount AS [VAT], " & _
                                                    " CONVERT(VARCHAR,ST_Membership.ServiceTaxPercentValue) AS [Service Tax Percentage], " & _
                                                    " ST_Membership.ServiceTaxAmount AS [Service Tax] ,  " & _
                                                    " CONVERT(VARCHAR,ST_Membership.ServiceChargePercentValue) AS [Service Charge Percentage],  " & _
                                                    " ST_Membership.ServiceChargeAmount AS [Service Charge], ST_Membership.MembershipAmount AS [Net Amount]  " & _
                                                    " FROM ST_Membership INNER JOIN ST_Packages ON ST_Membership.PackageAutoID = ST_Packages.PackageAutoID " & _
                                                    " AND (ST_Membership.VATAmount>0 OR ST_Membership.ServiceTaxAmount>0 OR ST_Membership.ServiceChargeAmount>0) " & _
                                                    " WHERE ST_Membership.IsDeleted=0 " & _
                                                    " varCondition ORDER BY PackageAutoID"

            strTaxAndServiceCharge = strTaxAndServiceCharge.Replace("varCondition", " AND ST_Membership.StartDateTime BETWEEN '" & FormatText(CDate(lblFromDate.Text), FormatType.DATE_TIME_STRING_MIN, 0) & _
                                                 "' AND '" & FormatText(CDate(lblToDate.Text), FormatType.DATE_TIME_STRING_MAX, 0) & "' ")

            dtMyTaxAndServiceCharge = DB.ExecuteQuery(strTaxAndServiceCharge)

            ' No rows returns the empty query table so the caller shows its no-results message.
            If dtMyTaxAndServiceCharge.Rows.Count = 0 Then Return dtMyTaxAndServiceCharge
            Dim strPackageAutoId As String = Nothing
            Dim drNewRow As DataRow
            ' Clone copies the columns without the rows, giving an empty table with the same shape
            ' for the grouped rows.
            dtFinal = dtMyTaxAndServiceCharge.Clone

            ' Grouping depends on the ORDER BY PackageAutoID: rows of one package are adjacent, so
            ' after the first row of a package the rest are skipped, e.g. three rows with amounts
            ' 100, 200 and 300 become one row with 600.
            For Each dr As DataRow In dtMyTaxAndServiceCharge.Select()
                If strPackageAutoId = dr("PackageAutoID") Then Continue For
                drNewRow = dtFinal.NewRow
                drNewRow("PackageAutoID") = dr("PackageAutoID")
                drNewRow("Package") = dr("Package")
                drNewRow("Amount") = dtMyTaxAndServiceCharge.Compute("SUM([Amount])", "PackageAutoID='" & dr("PackageAutoID") & "'")
                drNewRow("VAT") = dtMyTaxAndServiceCharge.Compute("SUM([VAT])", "PackageAutoID='" & dr("PackageAutoID") & "'")
                ' Percentages are taken from the first row of each package, not summed.
                drNewRow("VAT Percentage") = dr("VAT Percentage") & " %"
                drNewRow("Service Tax") = dtMyTaxAndServiceCharge.Compute("SUM([Service Tax])", "PackageAutoID='" & dr("PackageAutoID") & "'")
                drNewRow("Service Tax Percentage") = dr("Service Tax Percentage") & " %"
                drNewRow("Service Charge") = dtMyTaxAndServiceCharge.Compute("SUM([Service Charge])", "PackageAutoID='" & dr("PackageAutoID") & "'")
                drNewRow("Service Charge Percentage") = dr("Service Charge Percentage") & " %"
                drNewRow("Net Amount") = dtMyTaxAndServiceCharge.Compute("SUM([Net Amount])", "PackageAutoID='" & dr("PackageAutoID") & "'")

                dtFinal.Rows.Add(drNewRow)
                strPackageAutoId = dr("PackageAutoID")

            Next dr

            Dim drTotal As DataRow

            ' A blank separator row followed by a totals row, computed before that totals row is
            ' added, so it sums only the package rows.
            drTotal = dtFinal.NewRow
            dtFinal.Rows.Add(drTotal)

            drTotal = dtFinal.NewRow
            drTotal("Package") = "Total"
            drTotal("Amount") = dtFinal.Compute("SUM(Amount)", "")
            drTotal("VAT") = dtFinal.Compute("SUM(VAT)", "")
            drTotal("Service Tax") = dtFinal.Compute("SUM([Service Tax])", "")
            drTotal("Service Charge") = dtFinal.Compute("SUM([Service Charge])", "")
            drTotal("Net Amount") = dtFinal.Compute("SUM([Net Amount])", "")
            dtFinal.Rows.Add(drTotal)

            ' PackageAutoID was needed only for grouping and is removed before export.
            dtFinal.Columns.Remove("PackageAutoID")
        Catch ex As Exception
            ShowError(Err)
        End Try
        Return dtFinal

    End Function

    Private Sub PrintReport(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles lblPrint.Click
        Try

        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the search text in the number column first and then in the display column; one
    ''' match is taken directly, otherwise the search dialog opens over the whole table.
    ''' </summary>
    Private Sub SelectReferenceName(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles lblReferenceName.Click
        Try
            ' A disabled search box marks the locked single-reference form or the tax report mode,
            ' where no reference can be chosen.
            If Not txtSearch.Enabled Then Exit Sub
            Dim drSelect() As DataRow

            ' An empty search text gives LIKE '%%', which matches every row, so the dialog opens
            ' unless the table has exactly one row.
            drSelect = _ReferenceDataTable.Select("" & _ReferenceNumberColumn & " LIKE '%" & EscapeFilterText(txtSearch.Text.Trim) & "%'")
            If drSelect.Length = 0 Then drSelect = _ReferenceDataTable.Select("" & _ReferenceDisplayColumn & " LIKE '%" & EscapeFilterText(txtSearch.Text.Trim) & "%'")

            ' A single match is taken directly, and the lists are reloaded for it.
            If drSelect.Length = 1 Then
                lblReferenceName.Text = drSelect(0)("" & _ReferenceDisplayColumn & "")
                lblReferenceName.Tag = drSelect(0)("" & _ReferenceAutoIDColumn & "")
                PopulateContents()
                Exit Sub
            End If

            Dim ShowEmployeeSearch As New ShowSearch("Select Reference", _ReferenceDataTable, "Number", "Name", _ReferenceAutoIDColumn, _
                    _ReferenceNumberColumn, _ReferenceDisplayColumn, True, Nothing)
            ShowEmployeeSearch.ShowDialog()

            ' The label changes only when the dialog returns SELECT_CLOSE; the lists are reloaded
            ' in either case.
            If ShowEmployeeSearch.GetResults.ReturnType = MyReturnType.SELECT_CLOSE Then
                lblReferenceName.Text = ShowEmployeeSearch.GetResults.ReturnColumnValue2
                lblReferenceName.Tag = ShowEmployeeSearch.GetResults.ReturnColumnID
            End If
            PopulateContents()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Clearing the Tag removes the reference filter, and PopulateContents then lists packages and
    ''' associates for all references.
    ''' </summary>
    Private Sub RemoveReference(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles lblRemoveReference.Click
        Try
            If Not txtSearch.Enabled Then Exit Sub
            lblReferenceName.Text = "Select Reference [F6]"
            lblReferenceName.Tag = Nothing
            txtSearch.Text = Nothing
            PopulateContents()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Both date labels share this handler; the lists are reloaded because PopulateContents filters
    ''' them by these dates.
    ''' </summary>
    Private Sub ShowModifyDate(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles lblToDate.Click, lblFromDate.Click
        ModifyDate(DirectCast(sender, Label))
        PopulateContents()
    End Sub

    ''' <summary>
    ''' Lets the user set the date that the expiry window counts from; a date earlier than
    ''' lblFromDate is replaced by the form's captured date.
    ''' </summary>
    Private Sub ExpiringInDate(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles lblFromExpiryDate.Click

        Try
            ModifyDate(lblFromExpiryDate)

            If DateDiff(DateInterval.Day, CDate(lblFromDate.Text), CDate(lblFromExpiryDate.Text)) < 0 Then
                lblFromExpiryDate.Text = FormatText(_MyTodaysDate, FormatType.DATE_STRING, 0)
            End If
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Leaving the membership report disables its filters and unchecks them, which also resets
    ''' their lists to "All" through their own handlers.
    ''' </summary>
    Private Sub rbMembersList_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles rbMembershipList.CheckedChanged

        Try
            If rbMembershipList.Checked Then
                chkAssociate.Enabled = True
                chkPackage.Enabled = True
                chkStatus.Enabled = True
                chkExpiryIn.Enabled = True
            Else
                chkAssociate.Enabled = False
                chkPackage.Enabled = False
                chkStatus.Enabled = False
                chkExpiryIn.Enabled = False
                chkExpiryIn.Checked = False
                chkAssociate.Checked = False
                chkPackage.Checked = False
                chkStatus.Checked = False
            End If
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub chkPackage_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles chkPackage.CheckedChanged, chkShowClosingBalance.CheckedChanged
        If chkPackage.Checked Then
            cmbPackage.Enabled = True
        Else
            cmbPackage.Enabled = False
            ' Setting 999 moves the list back to its "All" row while the list is disabled.
            cmbPackage.SelectedValue = "999"
        End If
    End Sub

    Private Sub chkStatus_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles chkStatus.CheckedChanged
        If chkStatus.Checked Then
            cmbStatus.Enabled = True
        Else
            cmbStatus.Enabled = False
            cmbStatus.SelectedValue = "999"
        End If
    End Sub

    Private Sub chkAssociate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles chkAssociate.CheckedChanged
        If chkAssociate.Checked Then
            cmbAssociate.Enabled = True
        Else
            cmbAssociate.Enabled = False
            cmbAssociate.SelectedValue = "999"
        End If
    End Sub

    ''' <summary>
    ''' The day count is cleared when the expiry window is switched off, so it is checked only while
    ''' the box is ticked.
    ''' </summary>
    Private Sub chkExpiryIn_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles chkExpiryIn.CheckedChanged

        If chkExpiryIn.Checked Then
            txtExpiryDays.Enabled = True
            txtExpiryDays.Focus()
        Else
            txtExpiryDays.Enabled = False
            txtExpiryDays.Text = Nothing
        End If
    End Sub

    ''' <summary>
    ''' The tax report ignores the reference and closing balance, so those controls are disabled;
    ''' switching back re-enables search only when a lookup table was supplied.
    ''' </summary>
    Private Sub rbTaxAndServiceCharges_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles rbTaxAndServiceCharges.CheckedChanged
        Try
            If rbTaxAndServiceCharges.Checked Then
                txtSearch.Enabled = False
                lblReferenceName.Enabled = False
                lblRemoveReference.Enabled = False
                If chkShowClosingBalance.Checked Then chkShowClosingBalance.Checked = False
                chkShowClosingBalance.Enabled = False
            Else
                txtSearch.Enabled = _ReferenceDataTable IsNot Nothing
                lblReferenceName.Enabled = True
                lblRemoveReference.Enabled = True
                chkShowClosingBalance.Enabled = True
            End If
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub CloseForm(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles lblReturn.Click
        Me.Close()
    End Sub

#End Region

End Class
