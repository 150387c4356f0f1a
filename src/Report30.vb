' Fills a text report template with values from a set of result tables and returns the finished
' HTML or ASCII text. SetReportID fetches the template, first from a Reports file named after the
' ID and otherwise from ST_ReportsM30 rows, and loads placeholder definitions from ST_ReportsR30.
' Generate expands each numbered LOOP block once per row of the matching table, fills single
' placeholders from the first table's first row, and then swaps fixed tokens. The finished text
' stays in _ReportData, where ReplaceString can edit it and GetReportString or GetReportBuffer
' return it.
Imports System.IO
Public Class Report30
    Private _MyReport As DataTable, _MyReplacements As DataTable, drSelectedRows() As DataRow
    ''' <summary>
    ''' The replacement row arrays are filled by SetReportID and read by Generate, so they belong to
    ''' the most recently loaded report.
    ''' </summary>
    Private drSelectedRow As DataRow, drReplaceRows() As DataRow, drReplaceLoopRows() As DataRow, iLoopCount As Short
    Private _ReportData As String, _ApplicationAutoID As String, _CompanyID As String, _LocationID As String, _ReportID As Long

    Public ReadOnly Property GetReportType() As ReportType
        Get
            Return _ReportType
        End Get
    End Property

#Region "Enums"
    Enum ReportType
        HTML
        ASCII
    End Enum
#End Region
    ''' <summary>
    ''' Starts as HTML, the first enum member. Only a template read from ST_ReportsM30 changes it,
    ''' so a template read from a file keeps the previous value.
    ''' </summary>
    Dim _ReportType As ReportType

    ReadOnly Property GetReportBuffer() As Byte()
        Get
            ' Code page 1252 gives one byte per character.
            Return System.Text.Encoding.GetEncoding(1252).GetBytes(_ReportData)
        End Get
    End Property

    ReadOnly Property GetReportString() As String
        Get
            Return _ReportData
        End Get
    End Property

    ReadOnly Property GetReportString(ByVal ReportID As Long) As String
        Get
            _ReportID = ReportID
            ' Reloads the raw template without any replacements, using whatever company and
            ' location the last Generate call stored.
            If SetReportID(ReportID) Then
                Return _ReportData
            Else
                Return Nothing
            End If
        End Get
    End Property

    Sub New(ByRef MySQLConnection As OleDb.OleDbConnection, ByVal AppicationAutoID As String)
        Try
            ' Only the application ID is kept here; company and location are set later by
            ' Generate.
            _ApplicationAutoID = AppicationAutoID
        Catch ex As Exception
            ShowMessage(MessageIconType.ErrorMessage, "Report30.New: " & Err.Description, "RalbeVel Report 3.0", True, False)
        End Try
    End Sub

    Private Function SetReportID(ByVal ReportID As Long) As Boolean
        Dim sFile As String
        Try
            Dim sSQLFind As String = Nothing
            Dim SR As StreamReader
            'if valid, then we load it
            sFile = GetApplicationPath() & "Reports\" & ReportID.ToString & ".report"
            _ReportData = Nothing
            ' A template file such as Reports\12.report under the application path takes
            ' precedence over the database rows.
            If File.Exists(sFile) Then
                SR = New StreamReader(sFile)
                _ReportData = SR.ReadToEnd.ToString()
                SR.Close()
                SR.Dispose()
            End If

            ' In VB an empty string equals Nothing, so an empty file also falls through to the
            ' database lookup. The queries use the _ReportID field rather than the parameter, so
            ' callers set _ReportID first, as both callers do.
            If _ReportData = Nothing Then
                sSQLFind = "SELECT * FROM ST_ReportsM30 WHERE ReportID=" & _ReportID & " AND (ApplicationAutoID='" & Replace(_ApplicationAutoID, "'", "''") & "')" & _
                        " AND (IsDeleted=0) AND (CompanyID='" & Replace(_CompanyID, "'", "''") & "') AND (LocationID='" & Replace(_LocationID, "'", "''") & "')"

                _MyReport = DB(sSQLFind)
                'if it failed from location specific query, we need now to look for company specific query
                If _MyReport.Rows.Count <= 0 Then
                    sSQLFind = "SELECT * FROM ST_ReportsM30 WHERE ReportID=" & _ReportID & " AND (ApplicationAutoID='" & Replace(_ApplicationAutoID, "'", "''") & "')" & _
                   " AND (IsDeleted=0) AND (CompanyID='0') AND (LocationID='0')"
                    _MyReport = DB(sSQLFind)
                End If
                ' This is the only place the method returns False.
                If _MyReport.Rows.Count <= 0 Then Return False
                ' Rows are joined in ReportOrder, and the report type comes from the last row in
                ' that order.
                For Each drSelectedRow In _MyReport.Select("", "ReportOrder")
                    _ReportData &= drSelectedRow("ReportText")
                    ' Val of ReportModeID maps 0 to HTML and 1 to ASCII.
                    _ReportType = Val(drSelectedRow("ReportModeID").ToString)
                    iLoopCount = drSelectedRow("LoopCount")
                Next

            End If

            ' Placeholder definitions are loaded whichever source supplied the template.
            sSQLFind = "SELECT * FROM ST_ReportsR30 WHERE ReportID=" & _ReportID & " AND (IsDeleted=0)"
            _MyReplacements = DB(sSQLFind)

            ' LoopID 0 rows are single placeholders filled once. Rows with LoopID above 0 are
            ' filled per row inside LOOP blocks.
            drReplaceRows = _MyReplacements.Select("LoopID = 0 " & "AND ReportID=" & _ReportID)
            drReplaceLoopRows = _MyReplacements.Select("LoopID > 0 " & "AND ReportID=" & _ReportID)

        Catch ex As Exception
            ShowError(Err)
        End Try
        Return True
    End Function

    Function Generate(ByVal ReportID As Long, ByVal dtcResults As DataTableCollection, ByVal CompanyID As String, ByVal LocationID As String) As String
        Dim dtTable As DataTable, dtRow As DataRow, drRow As DataRow, drColumn As DataColumn
        Dim sReportString As String, sReportFinal As String = Nothing, iSrNo As Integer = 1, sReportEntry As String, sReportLoop As String = Nothing, iStart As Integer, iEnd As Integer
        Dim sLoopXStart As String, sLoopXEnd As String, sPrintableValue As String = Nothing, iCounter As Short, drRow2 As DataRow
        '        <!-- LOOP X START -->KEY<!-- LOOP X END -->
        Try
            _ReportID = ReportID
            _CompanyID = CompanyID
            _LocationID = LocationID

            If Not SetReportID(_ReportID) Then Return Nothing

            ' varPrintDateTime becomes the current local time, formatted day-month-year with a
            ' 24-hour clock.
            _ReportData = Replace(_ReportData, "varPrintDateTime", Format(DateTime.Now, "dd-MMM-yyyy HH:mm").ToString)

            'First we will do report Data code
            sReportLoop = Nothing
            sReportFinal = Nothing
            iSrNo = 1

            If dtcResults.Count > 0 Then
                For Each dtTable In dtcResults
                    ' Markers carry the zero-based position of the table in dtcResults, so the
                    ' second table uses "<!-- LOOP 1 START -->" and "<!-- LOOP 1 END -->". Each
                    ' table needs its pair of markers in the template.
                    sLoopXStart = "<!-- LOOP X START -->".Replace("X", dtcResults.IndexOf(dtTable).ToString)
                    sLoopXEnd = "<!-- LOOP X END -->".Replace("X", dtcResults.IndexOf(dtTable).ToString)
                    sReportFinal = Nothing
                    ' InStr is 1-based. With "AB" before the 21-character start marker, the marker
                    ' is found at 3 and iStart is 24. If "xy" follows and the end marker is at 26,
                    ' iEnd is 25 and Mid returns "xy".
                    iStart = InStr(1, _ReportData, sLoopXStart) + sLoopXStart.Length - 0
                    iEnd = InStr(iStart, _ReportData, sLoopXEnd) - 1
                    sReportLoop = Mid(_ReportData, iStart, iEnd - iStart + 1)

                    For Each dtRow In dtTable.Rows
                        sReportEntry = sReportLoop

                        ' iSrNo is not reset between tables, so tables of 3 and 2 rows are
                        ' numbered 1 to 3 and then 4 to 5.
                        sReportEntry = Replace(sReportEntry, "varSrNo", iSrNo)

                        ' Every LoopID>0 definition is tried against the current table. Only those
                        ' whose ReplaceFLD names one of its columns take effect.
                        For Each drRow In drReplaceLoopRows
                            For Each drColumn In dtTable.Columns
                                If drRow("ReplaceFLD") = drColumn.ColumnName Then
                                    sPrintableValue = dtRow.Item(drRow("ReplaceFLD")).ToString
                                    If drRow("ReplaceFormat").ToString.Trim <> Nothing Then
                                        Select Case Val(drRow("ReplaceDataType"))
                                            Case 0 'number
                                                ' Val turns the text into a number first, so "12abc"
                                                ' is treated as 12 and "abc" as 0.
                                                sPrintableValue = Format(Val(sPrintableValue), drRow("ReplaceFormat"))
                                            Case 1 'string
                                                sPrintableValue = Format(sPrintableValue, drRow("ReplaceFormat"))
                                            Case 2 'date
                                                ' Empty dates are left empty, since CDate cannot
                                                ' convert an empty string.
                                                If sPrintableValue <> Nothing Then
                                                    sPrintableValue = Format(CDate(sPrintableValue), drRow("ReplaceFormat"))
                                                End If
                                        End Select
                                    End If
                                    If Val(drRow("ReplacePAD").ToString) > 0 Then
                                        Select Case drRow("TextAlign").ToString.Trim
                                            Case "L"
                                                ' Width 4 turns "ab" into "ab  " and cuts "abcdef"
                                                ' to "abcd".
                                                sPrintableValue = sPrintableValue.PadRight(Val(drRow("ReplacePAD")), " ")
                                                If sPrintableValue.Length > Val(drRow("ReplacePAD")) Then
                                                    sPrintableValue = Mid(sPrintableValue, 1, Val(drRow("ReplacePAD")))
                                                End If

                                            Case "R"
                                                sPrintableValue = sPrintableValue.PadLeft(Val(drRow("ReplacePAD")), " ")
                                                ' Truncation keeps the leftmost characters here too,
                                                ' so "abcdef" in width 4 also gives "abcd".
                                                If sPrintableValue.Length > Val(drRow("ReplacePAD")) Then
                                                    sPrintableValue = Mid(sPrintableValue, 1, Val(drRow("ReplacePAD")))
                                                End If
                                            Case "C"
                                                ' iCounter is a Short, so the half is rounded to
                                                ' even: "ab" in width 7 gets 2 spaces before it.
                                                iCounter = (Val(drRow("ReplacePAD")) + sPrintableValue.Length) / 2
                                                sPrintableValue = sPrintableValue.PadLeft(iCounter, " ")
                                                sPrintableValue = sPrintableValue.PadRight(Val(drRow("ReplacePAD")), " ")
                                        End Select
                                    End If

                                    ' ASCII output turns "<\br>" into line breaks, while HTML
                                    ' output turns line breaks into "<br>".
                                    If _ReportType = ReportType.ASCII Then
                                        sPrintableValue = sPrintableValue.Replace("<\br>", vbCrLf)
                                    Else
                                        sPrintableValue = sPrintableValue.Replace(vbCrLf, "<br>")
                                    End If
                                    ' Every occurrence of the ReplaceVAR text in this row's copy
                                    ' is replaced, and Exit For stops at the first matching
                                    ' column.
                                    sReportEntry = Replace(sReportEntry, drRow("ReplaceVAR"), sPrintableValue)
                                    Exit For
                                End If
                            Next
                        Next

                        sReportFinal &= sReportEntry
                        iSrNo += 1
                    Next
                    ' The template text between the markers is swapped for the joined rows. A
                    ' table with no rows leaves sReportFinal as Nothing, and String.Replace then
                    ' removes the block.
                    _ReportData = _ReportData.Replace(sReportLoop, sReportFinal)
                    ' The markers themselves are stripped so they don't reach the output.
                    Me._ReportData = _ReportData.Replace("<!-- LOOP X START -->".Replace("X", dtcResults.IndexOf(dtTable).ToString), "")
                    Me._ReportData = _ReportData.Replace("<!-- LOOP X END -->".Replace("X", dtcResults.IndexOf(dtTable).ToString), "")
                Next
            End If
            'Second we will do replacements
            If dtcResults.Count > 0 Then
                For Each drRow2 In drReplaceRows
                    ' Single placeholders look only at the columns of the first table.
                    For Each drColumn In dtcResults(0).Columns
                        If drRow2("ReplaceFLD") = drColumn.ColumnName Then

                            ' Uses only the first row of the first table. An empty table gives
                            ' an empty value.
                            sPrintableValue = If(dtcResults(0).Rows.Count > 0, dtcResults(0).Rows(0).Item(drRow2("ReplaceFLD")).ToString, "")

                            ' Unlike the loop section, padding here never truncates, so a value
                            ' longer than ReplacePAD keeps its full length.
                            If Val(drRow2("ReplacePAD")) > 0 Then
                                Select Case drRow2("TextAlign").ToString.Trim
                                    Case "L"
                                        sPrintableValue = sPrintableValue.PadRight(Val(drRow2("ReplacePAD")), " ")
                                    Case "R"
                                        sPrintableValue = sPrintableValue.PadLeft(Val(drRow2("ReplacePAD")), " ")
                                    Case "C"
                                        iCounter = (Val(drRow2("ReplacePAD")) + sPrintableValue.Length) / 2
                                        sPrintableValue = sPrintableValue.PadLeft(iCounter, " ")
                                        sPrintableValue = sPrintableValue.PadRight(Val(drRow2("ReplacePAD")), " ")
                                End Select
                            End If
                            If _ReportType = ReportType.ASCII Then
                                sPrintableValue = sPrintableValue.Replace("<\br>", vbCrLf)
                            Else
                                sPrintableValue = sPrintableValue.Replace(vbCrLf, "<br>")
                            End If

                            ' In this section formatting comes after padding and line-break
                            ' conversion, so the format step receives the padded text. The loop
                            ' section formats first.
                            If drRow2("ReplaceFormat").ToString.Trim <> Nothing Then
                                Select Case Val(drRow2("ReplaceDataType"))
                                    Case 0 'number
                                        sPrintableValue = Format(Val(sPrintableValue), drRow2("ReplaceFormat"))
                                    Case 1 'string
                                        sPrintableValue = Format(sPrintableValue, drRow2("ReplaceFormat"))
                                    Case 2 'date
                                        If sPrintableValue <> Nothing Then
                                            sPrintableValue = Format(CDate(sPrintableValue), drRow2("ReplaceFormat"))
                                        End If
                                End Select
                            End If
                            ' Replaces across the whole report, including text already produced by
                            ' the loop blocks.
                            _ReportData = Replace(_ReportData, drRow2("ReplaceVAR"), sPrintableValue)
                            Exit For
                        End If
                    Next
                Next
            End If
            'Third we will do Key replacements
            If sReportLoop = Nothing Then sReportLoop = " "
            If sReportFinal = Nothing Then sReportFinal = " "
            ' The two guards keep String.Replace from receiving an empty search string, which it
            ' rejects. With no result tables both are a single space and this step changes
            ' nothing; otherwise the last table's loop text is replaced again.
            _ReportData = _ReportData.Replace(sReportLoop, sReportFinal)
            ' These tokens are replaced for both report types, and the $...$ printer tokens become
            ' fixed control-character sequences.
            _ReportData = _ReportData.Replace("$CRLF$", vbCrLf)
            _ReportData = _ReportData.Replace("$COND_ON$", Chr(&H1B) + Chr(15))
            _ReportData = _ReportData.Replace("$COND_OFF$", Chr(&H12))
            _ReportData = _ReportData.Replace("$BOLD_ON$", Chr(&H1B) + Chr(&H47))
            _ReportData = _ReportData.Replace("$BOLD_OFF$", Chr(&H1B) + Chr(&H48))
            _ReportData = _ReportData.Replace("$DOUBLE$", Chr(&H1B) + Chr(14))

        Catch ex As Exception
            ShowError(Err)
        End Try
        ' After an exception has been shown, the text is returned as far as it got. Nothing comes
        ' back only when SetReportID reports no template.
        Return _ReportData

    End Function

    Sub ReplaceString(ByVal String2Replace As String, ByVal NewString As String)
        ' Works on the stored text, so calls made after Generate change what GetReportString and
        ' GetReportBuffer return. A later Generate rebuilds the text and discards these edits.
        _ReportData = Replace(_ReportData, String2Replace, NewString)
    End Sub

End Class
