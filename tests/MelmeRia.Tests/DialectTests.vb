''' <summary>
''' The Jet and SQL Server SQL the database stand-in must accept, each sent through the DB30 call
''' (or MyTables30) that sends it in the program.
''' </summary>
Public Class DialectTests
    <Fact>
    Public Sub CountsMaximaAndTheDatabaseTime()
        Start()
        ' Counts come back as Double; after Start the user table holds exactly one row, and a
        ' filter that matches nothing gives 0.
        Assert.Equal(1.0, DB.GetRowCount("ST_UP_UserInfo20"))
        Assert.Equal(0.0, DB.GetRowCount("ST_UP_UserInfo20", "UserID='nobody'"))
        ' A maximum over an empty table is 0, and after the insert the filtered maximum is the
        ' inserted 7.
        Assert.Equal(0.0, DB.GetMaxValue("ST_ReceiptH", "ReceiptHeadID"))
        DB.Execute("INSERT INTO ST_ReceiptH (ReceiptHeadAutoID,ReceiptHeadID,IsDeleted) VALUES ('H1',7,0)")
        Assert.Equal(7.0, DB.GetMaxValue("ST_ReceiptH", "ReceiptHeadID", "IsDeleted=0"))
        Assert.InRange(DB.GetDateTime(0), Date.Now.AddMinutes(-1), Date.Now.AddMinutes(1))
        ' The argument is an offset in minutes, so 90 gives a time about an hour and a half ahead.
        Assert.InRange(DB.GetDateTime(90), Date.Now.AddMinutes(89), Date.Now.AddMinutes(91))
        Assert.Equal(7, CInt(DB.GetValue("ST_ReceiptH", "ReceiptHeadID", "ReceiptHeadAutoID='H1'")))
        ' While the database can't be opened, the time is the machine's.
        DB.Close()
        ' With the file gone, the next open fails; the upper bound of Date.Now shows that the
        ' local clock is returned, and Errors stays empty.
        File.Delete(Path.Combine(Folder, "DATABASE", "BRIMEZA.mdb"))
        Assert.InRange(DB.GetDateTime(0), Date.Now.AddMinutes(-1), Date.Now)
        Assert.Equal("", Errors())
    End Sub

    <Fact>
    Public Sub UniqueAndDuplicateChecks()
        Start()
        DB.Execute("INSERT INTO ST_Packages (PackageAutoID,PackageTitle,IsDeleted) VALUES ('P1','Gold Plan',0)")
        ' True means another row already holds the value: with no ID to skip, P1 counts, but when
        ' P1 itself is skipped it does not.
        Assert.True(DB.CheckUnique("ST_Packages", "PackageAutoID", Nothing, "PackageTitle", "Gold Plan"))
        Assert.False(DB.CheckUnique("ST_Packages", "PackageAutoID", "P1", "PackageTitle", "Gold Plan"))
        ' This form takes a whole condition; P1 still matches because only P2 is skipped.
        Assert.True(DB.CheckUnique("ST_Packages", "PackageAutoID", "P2", "PackageTitle='x' OR PackageTitle='Gold Plan'"))
        ' Text compares without regard to case, as Jet's does.
        Assert.True(DB.CheckUnique("ST_Packages", "PackageAutoID", Nothing, "PackageTitle", "gold plan"))
        Assert.True(DB.CheckUnique("ST_Packages", "PackageAutoID", "P2", "PackageTitle='GOLD PLAN'"))
        Assert.Equal("", Errors())
    End Sub

    <Fact>
    Public Sub SelectsWithTopFormatIsNullIifAndDateRanges()
        Start()
        For Each Voucher As String In {"'A1','01-Mar-2026 10:00:00',100", "'A2','15-Mar-2026 23:30:00',50", "'A3','01 Apr 2026',NULL", "'A4','02-Apr-2026 00:00:00',7"}
            DB.Execute("INSERT INTO ST_AccountsD (AccountsDAutoID,VoucherDateTime,VoucherValue,IsDeleted) VALUES (" & Voucher & ",0)")
        Next
        ' The range keeps A1 to A3 and drops A4, a day past the end; newest first with TOP 2
        ' leaves A3, then A2. Two-argument ISNULL and IIF over one-argument ISNULL share one
        ' statement.
        Dim Rows As DataTable = DB.ExecuteQuery("SELECT TOP 2 AccountsDAutoID,FORMAT(VoucherDateTime,'dd MMM yyyy') AS [Date],ISNULL(VoucherValue,0) AS Amount,IIF(ISNULL(VoucherValue),'none','some') AS Kind FROM ST_AccountsD WHERE VoucherDateTime BETWEEN '01 Mar 2026' AND '01 Apr 2026 23:59:59' ORDER BY VoucherDateTime DESC")
        ' A3's NULL value becomes 0 and 'none', and FORMAT writes the day, short month and year
        ' with spaces.
        Assert.Equal({"A3", "01 Apr 2026", "0", "none", "A2", "15 Mar 2026", "50", "some"}, Rows.Rows.Cast(Of DataRow).SelectMany(Function(r) r.ItemArray.Select(Function(v) CStr(v))).ToArray())
        ' Only A1 falls before the cut-off, so the sum is its 100.
        Assert.Equal(100.0, CDbl(DB("SELECT SUM(VoucherValue) AS Total FROM ST_AccountsD WHERE VoucherDateTime<'14 Mar 2026 23:59:59'").Rows(0)("Total")))
        Assert.Equal(#3/15/2026 11:30:00 PM#, DB("SELECT VoucherDateTime FROM ST_AccountsD WHERE AccountsDAutoID='A2'").Rows(0)(0))
        Assert.Equal("", Errors())
    End Sub

    <Fact>
    Public Sub WritesWithBatchesUnicodeTextAndQuotedBooleans()
        Start()
        ' The table name is bracketed, the text is an N'' literal, and the doubled quotes come
        ' back as single ones.
        DB.Execute("INSERT INTO [ST_UP_Notes](NoteAutoID,ReferenceAutoID,NoteText,IsDeleted) VALUES('N1','R1',N'टीप ''one''',0)")
        DB.Execute("INSERT INTO ST_ReportsM30 (ReportMAutoID,ReportTitle,IsDeleted) VALUES('R1','A','False');INSERT INTO ST_ReportsM30 (ReportMAutoID,ReportTitle,IsDeleted) VALUES('R2','B','True')")
        ' Two statements separated by a semicolon run in one call, and the count is summed over
        ' both, 1 + 1; R2, inserted with the quoted 'True', matches IsDeleted=1.
        Assert.Equal(2, DB.Execute("UPDATE ST_ReportsM30 SET ReportOrder=1 WHERE ReportMAutoID='R1' AND IsDeleted=0;UPDATE ST_ReportsM30 SET ReportOrder=2 WHERE ReportMAutoID='R2' AND IsDeleted=1;"))
        Assert.Equal("टीप 'one'", DB("SELECT NoteText FROM ST_UP_Notes").Rows(0)(0))
        Dim Reports As DataTable = DB("SELECT IsDeleted,ReportOrder FROM ST_ReportsM30 WHERE ReportMAutoID IN ('R1','R2') ORDER BY ReportMAutoID")
        Assert.Equal({False, True}, Reports.Rows.Cast(Of DataRow).Select(Function(r) r("IsDeleted")).ToArray())
        Assert.Equal({1, 2}, Reports.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("ReportOrder"))).ToArray())
        Assert.Equal("", Errors())
    End Sub

    <Fact>
    Public Sub MyTables30AddsAndEditsRowsThroughTheCommandBuilder()
        Start()
        Dim Prompts As New MyTables30(DB.DBConnection)
        Prompts.AddTable(MyTables30.TableType.MASTER, "ST_Prompts", "PromptID", "PromptID", "PromptPriority", True)
        Prompts.Query("PromptSeparator=3001")
        ' Nothing matches the condition yet; the row from GetRow is filled and then becomes the
        ' only row with PromptSeparator 3001.
        Dim Row As DataRow = Prompts.GetRow("ST_Prompts", Nothing)
        Row("PromptID") = "X1" : Row("PromptTag") = "Hall" : Row("PromptSeparator") = 3001 : Row("IsIgnored") = 0
        ' Each change goes through UpdateRow and then UpdateTable(Nothing) before it is read back.
        Prompts.UpdateRow("ST_Prompts", Row, False)
        Prompts.UpdateTable(Nothing)
        ' This query finds the row only if the first save stored IsIgnored 0 and PromptID X1, and
        ' FindRow takes it from that loaded set.
        Prompts.Query("PromptSeparator=3001 AND IsIgnored=0 AND PromptID='X1'")
        Row = Prompts.FindRow("ST_Prompts", "PromptID='X1'", False)
        Row("PromptTag") = "Main Hall" : Row("IsIgnored") = 1
        Prompts.UpdateRow("ST_Prompts", Row, False)
        Prompts.UpdateTable(Nothing)
        Dim Saved As DataTable = DB.LoadParameterTable("SELECT PromptTag,IsIgnored FROM ST_Prompts WHERE PromptSeparator=?", 3001)
        ' A single row shows that the second save changed X1 instead of adding a row, and
        ' IsIgnored set to 1 reads back as True.
        Assert.Equal(1, Saved.Rows.Count)
        Assert.Equal("Main Hall", Saved.Rows(0)("PromptTag"))
        Assert.Equal(True, Saved.Rows(0)("IsIgnored"))
        Assert.Equal("", Errors())
    End Sub
End Class
