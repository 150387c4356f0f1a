Imports System.Reflection

''' <summary>Results that a job once got wrong, one test a job.</summary>
Public Class RegressionTests
    ''' <summary>Each test starts the program and adds a member (in a method of its own, so that the program's globals are first touched after the start).</summary>
    Public Sub New()
        Start()
        AddMember()
    End Sub

    Private Shared Sub AddMember()
        DB.Execute("INSERT INTO ST_ContactManager (ContactManagerAutoID, MembershipNumber, ContactTitle, ContactTypeID, ContactSubTypeID) VALUES ('m1', '7', 'Asha Rao', 1, " & CInt(clsContactManager.ContactSubType.CUSTOMER) & ")")
    End Sub

    ''' <summary>The members table the main window hands to the screens.</summary>
    Private Shared Function Members() As DataTable
        Return DB.ExecuteQuery("SELECT ContactManagerAutoID,ContactTitle,MembershipNumber FROM ST_ContactManager")
    End Function

    ''' <summary>A form's private method without arguments, as its key handler calls it.</summary>
    Private Shared Sub Run(ByVal Target As Object, ByVal Method As String)
        Target.GetType.GetMethod(Method, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Target, Nothing)
    End Sub

    Private Shared Function Report(ByVal Name As String) As String
        Return File.ReadAllText(Path.Combine(Folder, "Reports", Name))
    End Function

    ''' <summary>English words fill varAmountInWords; each LOOP row keeps its last character.</summary>
    <Fact>
    Public Sub APrintedReceiptHasItsWordsInTheirPlacesAndWholeRows()
        DB.Execute("INSERT INTO ST_ReceiptH (ReceiptHeadAutoID, ReceiptHeadID, ReceiptTitle, VoucherTypeID) VALUES ('h1', 1, 'Fees', 1), ('h2', 2, 'Locker', 1)")
        File.Delete(Path.Combine(Folder, "PrintPreview.html"))
        Dim Form As New ManageReceipts(Members(), "ContactManagerAutoID", "ContactTitle", "MembershipNumber")
        Form.Show()
        For Each Head As Integer In {1, 2}
            Form.cmbHead.SelectedValue = Head
            Form.txtItemAmount.Text = "625.25"
            Raise(Form, "UpdateRecieptData")
        Next
        Raise(Form, "UpdateData")
        Raise(Form, "PrintReciept")
        Dim Html As String = File.ReadAllText(Path.Combine(Folder, "PrintPreview.html"))
        Assert.Contains("Amount in words: One Thousand Two Hundred Fifty and Fifty Paisa Only", Html)
        Assert.Contains("<p>एक हजार दोनशे पन्नास रुपये आणि पन्नास पैशे फक्त</p>", Html)
        Assert.Contains("625.25</td></tr>" & vbLf & "<tr><td>2</td>", Html)
    End Sub

    ''' <summary>A new access right gets the next ID and is saved.</summary>
    <Fact>
    Public Sub ANewAccessRightIsSaved()
        Dim Form As New AccessRight()
        Form.Show()
        Form.txtAccessRightTitle.Text = "Edit User"
        Form.txtDescription.Text = "May edit users"
        Raise(Form, "UpdateData")
        Assert.Equal(1, CInt(DB.GetRowCount("ST_UP_AccessRights", "AccessRightTitle='Edit User' AND AccessRightID=1")))
        Assert.Equal("", Errors())
    End Sub

    ''' <summary>A package chosen by Enter, its price kept in the editor, saved and removed again.</summary>
    <Fact>
    Public Sub AMembershipIsSoldAndRemovedWithItsDebit()
        DB.Execute("INSERT INTO ST_Packages (PackageAutoID, PackageTitle, Validity, DurationUnitID, UnitPrice, IsAvailable) VALUES ('p1', 'Gold', 1, 2, 1000, 1)")
        Dim Form As New ManageMembership(Members(), "ContactManagerAutoID", "ContactTitle", "MembershipNumber", clsContactManager.ContactSubType.STAFF)
        Form.Show()
        Form.txtSearchMember.Text = "Asha"
        Run(Form, "MemberKeyOperation")
        Form.txtPackage.Text = "Gold"
        Run(Form, "PackageKeyOperation")
        Using New Answer(Of NumericInputBox)(Sub(f) Click(f.lblSelect))
            Raise(Form, "ChangeUnitPrice")
        End Using
        Raise(Form, "UpdateData")
        Dim Sold As DataRow = DB.ExecuteQuery("SELECT * FROM ST_Membership").Rows(0)
        Assert.Equal(CDate(Sold("StartDateTime")).AddMonths(1).AddDays(-1).Date, CDate(Sold("ExpiryDateTime")).Date)
        Assert.Equal(1000.0, CDbl(Sold("UnitPrice")))
        Assert.Equal(-1000.0, New AccountsLib("m1", GetYearID(Date.Today, 4)).ClosingBalance)
        ' Another year's voucher with the same batch number stays.
        DB.Execute("INSERT INTO ST_AccountsD (AccountsDAutoID, YearID, VoucherBatchID, VoucherValue, IsDeleted) VALUES ('old', '20202021', 1, 5, 0)")
        SayYes(Sub() Raise(Form, "RemoveMembership"))
        Assert.Equal(0.0, New AccountsLib("m1", GetYearID(Date.Today, 4)).ClosingBalance)
        Assert.Equal("False", Rows("SELECT IsDeleted FROM ST_AccountsD WHERE AccountsDAutoID='old'"))
        Assert.Equal("", Errors())
    End Sub

    ''' <summary>The rights search finds by title; Delete on a right not granted does not lower the count.</summary>
    <Fact>
    Public Sub UserRightsAreSearchedAndCounted()
        Dim App As String = ApplicationInfo.ApplicationAutoID
        DB.Execute("INSERT INTO ST_UP_AccessRights (AccessRightAutoID, ApplicationAutoID, AccessRightTitle, AccessRightID) VALUES ('r1', '" & App & "', 'Edit User', 1), ('r2', '" & App & "', 'Print Receipt', 2)")
        Dim Form As New UserManagement()
        Form.Show()
        Form.txtSearch.Text = "999"
        Raise(Form, "FindUser")
        Assert.Equal("0 / 2", Form.lblResultCount.Text)
        Form.txtSearchRights.Text = "Print"
        Raise(Form, "txtSearchRights_KeyDown", New KeyEventArgs(Keys.Enter))
        Assert.Equal(1, Form.dgvUserAccessRights.RowCount)
        Form.dgvUserAccessRights.Focus()
        SayYes(Sub() Raise(Form, "dgvUserAccessRights_KeyDown", New KeyEventArgs(Keys.Delete)))
        Assert.Equal("0 / 1", Form.lblResultCount.Text)
    End Sub

    ''' <summary>The first prompt of an empty list is added with value 1.</summary>
    <Fact>
    Public Sub TheFirstPromptOfAListIsAdded()
        Dim Form As New Prompt(2021, "Preparation Counters")
        Form.Show()
        Form.txtPromptTag.Text = "Bar"
        Raise(Form, "UpdateData")
        Assert.Equal(1, CInt(DB.GetRowCount("ST_Prompts", "PromptSeparator=2021 AND PromptTag='Bar' AND PromptValue=1")))
        Assert.Equal("", Errors())
    End Sub

    ''' <summary>A receipt and a debit voucher of today on the member's account; no reports yet.</summary>
    Private Shared Sub Vouchers()
        If Directory.Exists(Path.Combine(Folder, "Reports")) Then Directory.Delete(Path.Combine(Folder, "Reports"), True)
        Dim Account As New AccountsLib("m1", GetYearID(Date.Today, 4))
        Account.AddVoucher("m1", AccountsLib.VoucherType.RECIEPT, DB.GetDateTime(0), 150.5, "R1")
        Account.AddVoucher("m1", AccountsLib.VoucherType.DEBIT_VOUCHER, DB.GetDateTime(0), 100.25, "D1")
    End Sub

    ''' <summary>The ledger opens before the first day's vouchers and keeps paise.</summary>
    <Fact>
    Public Sub TheLedgerOpensBeforeTheFirstDayAndKeepsPaise()
        Vouchers()
        Dim Form As New Ledger("m1", "Asha Rao", Date.Today, Date.Today)
        Form.Show()
        Raise(Form, "ExportToExcel")
        Dim Csv As String = Report("Ledger.csv")
        Assert.Contains("""Opening Balance"",""0"","""",", Csv)
        Assert.Contains("""Reciept (+)"",""0"",""150.5"",", Csv)
        Assert.Contains("""Closing Balance"","""",""50.25"",", Csv)
        ' From tomorrow on, today's vouchers make the opening balance.
        Using New Answer(Of SelectMyDate)(Sub(f)
                                              f.mcalenderDateSelection.SetDate(Date.Today.AddDays(1))
                                              Click(f.lblSelect)
                                          End Sub)
            Form.GetType.GetMethod("ShowModifyDate", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Form, New Object() {Form.lblFromDate, EventArgs.Empty})
        End Using
        Assert.Equal("50.25", Form.lblOpeningBalanceAmount.Text)
    End Sub

    ''' <summary>The day book and the closing-balance statement keep paise.</summary>
    <Fact>
    Public Sub TheDayBookAndClosingBalanceStatementKeepPaise()
        Vouchers()
        Dim Form As New AccountsLibReport(Members(), "ContactManagerAutoID", "ContactTitle", "MembershipNumber")
        Form.Show()
        Form.rbDayBook.Checked = True
        Raise(Form, "ExportToExcel")
        Assert.Contains("150.5", Report("Day Book .csv"))
        Assert.Contains("100.25", Report("Day Book .csv"))
        Form.rbClosingBalanceStatement.Checked = True
        Raise(Form, "ExportToExcel")
        Assert.Contains("50.25", Report("Closing Balance Statement .csv"))
    End Sub
    ''' <summary>A contact opened by its ID keeps what was loaded when the form shows.</summary>
    <Fact>
    Public Sub AContactOpenedByItsIDKeepsItsData()
        Dim Form As New ContactsManager("m1")
        Form.Show()
        Assert.Equal("Asha Rao", Form.txtName.Text)
    End Sub

    ''' <summary>The duplicate-title check finds the title of another row.</summary>
    <Fact>
    Public Sub TheDuplicateTitleCheckFindsAnotherRowsTitle()
        Assert.True(DB.CheckDuplicateTitle("asha rao", "ST_ContactManager", "ContactTitle", "ContactManagerAutoID", "m2"))
        Assert.False(DB.CheckDuplicateTitle("asha rao", "ST_ContactManager", "ContactTitle", "ContactManagerAutoID", "m1"))
    End Sub
End Class
