''' <summary>Members and staff, memberships, receipts, their print, accounts.</summary>
Public Class MembersTests
    ''' <summary>
    ''' Returns the first cell of the first row; a query with no rows makes Rows(0) throw an
    ''' IndexOutOfRangeException.
    ''' </summary>
    Public Shared Function Value(ByVal SQL As String) As Object
        Return DB(SQL).Rows(0)(0)
    End Function

    ''' <summary>A member, a staff member, a package and two receipt heads (a receipt and a credit voucher).</summary>
    Private Sub Seed()
        ' C1 and C2 share subtype 1 and S1 has subtype 3; the receipt tests pick C1 by its number
        ' M1, and the membership test's association ends up as S1.
        DB.Execute("INSERT INTO ST_ContactManager (ContactManagerAutoID, MembershipNumber, ContactTitle, ContactSubTypeID) VALUES ('C1', 'M1', 'Ravi', 1), ('C2', 'M2', 'Asha', 1), ('S1', 'S1', 'Sunil', 3)")
        ' One package: validity 1 of unit 2, price 1000, VAT 10% on 100% of the price, available.
        DB.Execute("INSERT INTO ST_Packages (PackageAutoID, PackageTitle, Validity, DurationUnitID, UnitPrice, VATApplicableAmountPercentage, VATPercentage, IsAvailable) VALUES ('P1', 'Gold', 1, 2, 1000, 100, 10, 1)")
        ' Head 1, Fees, defaults to 500 with voucher type 1; head 2, Locker, defaults to 250.5
        ' with voucher type 3; these types come back on the receipt vouchers.
        DB.Execute("INSERT INTO ST_ReceiptH (ReceiptHeadAutoID, ReceiptHeadID, ReceiptTitle, DefaultAmount, VoucherTypeID) VALUES ('H1', 1, 'Fees', 500, 1), ('H2', 2, 'Locker', 250.5, 3)")
    End Sub

    <Fact>
    Public Sub MembersAreAddedFoundEditedAndLoggedWithANumberUniquePerSubType()
        Start()
        Dim Genders As Integer, GenderShown As Boolean, Refused As String = Nothing, Unsaved As String = Nothing
        ' Values are captured inside the lambda and asserted after the screen has closed.
        OpenScreen(Of ContactsManager)("lblMembers", Sub(f)
                                                         Genders = f.cmbGender.Items.Count
                                                         GenderShown = f.cmbGender.Visible
                                                         f.txtName.Text = "Ravi Kumar" : f.txtNumber.Text = "M1" : f.txtResidenceCity.Text = "Pune"
                                                         Raise(f, "UpdateData")
                                                         Raise(f, "AddNew")
                                                         f.txtName.Text = "Asha" : f.txtNumber.Text = "M1"
                                                         ' Same number M1 under the same subtype, so this
                                                         ' save must be refused with the status read on the
                                                         ' next line.
                                                         Raise(f, "UpdateData")
                                                         Refused = f.lblStatus.Text
                                                         f.txtSearch.Text = "ravi"
                                                         ' Enter in the search box loads "Ravi Kumar" back
                                                         ' into the editor, so the city change that follows
                                                         ' edits that member.
                                                         Raise(f, "txtSearch_KeyDown", New KeyEventArgs(Keys.Enter))
                                                         f.txtResidenceCity.Text = "Mumbai"
                                                         Raise(f, "UpdateData")
                                                         ' A save the database refuses is not reported as done.
                                                         DB.Execute("ALTER TABLE ST_ContactManager RENAME TO ST_ContactManager_Away")
                                                         ' The status is cleared first, so whatever shows
                                                         ' afterwards comes from the failing save alone.
                                                         f.lblStatus.Text = Nothing
                                                         Raise(f, "UpdateData")
                                                         Unsaved = f.lblStatus.Text
                                                         ' The table is restored, and the error log is
                                                         ' removed so that the deliberate failure leaves no
                                                         ' entry there.
                                                         DB.Execute("ALTER TABLE ST_ContactManager_Away RENAME TO ST_ContactManager")
                                                         File.Delete(ErrorLog)
                                                     End Sub)
        OpenScreen(Of ContactsManager)("lblStaff", Sub(f)
                                                       f.txtName.Text = "Sunil" : f.txtNumber.Text = "M1"
                                                       ' The staff screen accepts M1 again, since
                                                       ' uniqueness is checked only within a subtype; Sunil
                                                       ' is saved with subtype 3.
                                                       Raise(f, "UpdateData")
                                                   End Sub)
        Assert.Equal(2, Genders)
        Assert.True(GenderShown)
        Assert.DoesNotContain("Updated Successfully", Unsaved)
        Assert.Equal("'M1' Already Present", Refused)
        ' Ordered by title, the table holds just the edited member (city Mumbai) and Sunil with an
        ' empty city, which is why there are two spaces; the refused "Asha" is absent.
        Assert.Equal("Ravi Kumar M1 Mumbai 1|Sunil M1  3", String.Join("|", DB("SELECT ContactTitle, MembershipNumber, City, ContactSubTypeID FROM ST_ContactManager ORDER BY ContactTitle").Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r.ItemArray))))
        ' Two log rows for Ravi Kumar by the current user, after his first save and the Mumbai
        ' edit.
        Assert.Equal(2L, Value("SELECT COUNT(*) FROM ST_Log L JOIN ST_ContactManager C ON L.ReferenceAutoID = C.ContactManagerAutoID WHERE C.ContactTitle = 'Ravi Kumar' AND L.UserAutoID = '" & CurrentUser.UserInfoAutoID & "'"))
        Assert.Equal("", Errors())
    End Sub

    <Fact>
    Public Sub ABusinessIsFoundAgainAsABusiness()
        Start()
        Dim Shown As String = Nothing
        OpenScreen(Of ContactsManager)("lblMembers", Sub(f)
                                                         f.txtName.Text = "Patil Traders"
                                                         ' The combo is set by value, using the enum's
                                                         ' number.
                                                         f.cmbContactType.SelectedValue = CInt(clsContactManager.ContactType.CORPORATE)
                                                         Raise(f, "UpdateData")
                                                         Raise(f, "AddNew")
                                                         f.txtSearch.Text = "Patil"
                                                         Raise(f, "txtSearch_KeyDown", New KeyEventArgs(Keys.Enter))
                                                         Shown = f.cmbContactType.Text
                                                         ' Saved again after reloading, so a type lost on
                                                         ' reload would be written to the table.
                                                         Raise(f, "UpdateData")
                                                     End Sub)
        Assert.Equal("BUSINESS", Shown)
        ' Only one row exists, so reloading and saving did not duplicate the contact.
        Assert.Equal("Patil Traders 1", Rows("SELECT ContactTitle, ContactTypeID FROM ST_ContactManager"))
        Assert.Equal("", Errors())
    End Sub

    <Fact>
    Public Sub AMembershipIsSoldWithADebitOnTheMemberAndRemovedAndExpires()
        Start()
        Seed()
        Dim Listed As String = Nothing, Removed As Object = Nothing
        ' Each answer fills whichever dialog of its type opens: the price prompt gets 1200, the
        ' search picks Ravi, and every choice list takes its current row.
        Using Price As New Answer(Of NumericInputBox)(Sub(f)
                                                          f.txtNote.Text = "1200"
                                                          Click(f.lblSelect)
                                                      End Sub), Pick As New Answer(Of ShowSearch)(Sub(f)
                                                                                                                                           f.txtSearch.Text = "Ravi"
                                                                                                                                           Raise(f, "dgvSearch_DoubleClick")
                                                                                                                                       End Sub), Choose As New Answer(Of ShowChoice)(Sub(f) Raise(f, "RerutnValueFromGrid"))
            OpenScreen(Of ManageMembership)("lblMembership", Sub(f)
                                                                 ' Member, then package, then associate, then price;
                                                                 ' the package and the associate are both taken from
                                                                 ' a choice list by the same answer.
                                                                 Click(f.lblMemberSearch)
                                                                 Click(f.lblPackageSearch)
                                                                 Click(f.lblAssociatesName)
                                                                 Click(f.lblUnitPrice)
                                                                 f.cmdUpdate.PerformClick()
                                                                 Listed = f.lblResultFound.Text
                                                                 ' Removal asks for confirmation, which SayYes
                                                                 ' accepts.
                                                                 SayYes(Sub() Click(f.lblRemoveMembership))
                                                                 Removed = Value("SELECT IsDeleted FROM ST_Membership")
                                                             End Sub)
        End Using
        Dim Today As Date = Date.Today
        ' Start is today and expiry is one month later less a day; the typed 1200 overrides the
        ' package's 1000, VAT is 10% of 100% of 1200 = 120, so the amount is 1320, with status 0.
        Assert.Equal(String.Join(" ", "C1 P1 S1", Today.ToString("yyyy-MM-dd"), Today.AddMonths(1).AddDays(-1).ToString("yyyy-MM-dd"), "1200 120 1320 0"),
                     String.Join(" ", DB("SELECT ReferenceAutoID, PackageAutoID, ContactManagerAutoID, StartDateTime, ExpiryDateTime, UnitPrice, VATAmount, MembershipAmount, MembershipStatusID FROM ST_Membership").Rows(0).ItemArray.Select(Function(v) If(TypeOf v Is Date, CDate(v).ToString("yyyy-MM-dd"), v.ToString))))
        ' The sale posts a voucher of type 4 for 1320 on C1's account, narrated with the package
        ' title.
        Assert.Equal("C1 4 1320 Gold", String.Join(" ", DB("SELECT M.ReferenceAutoID, D.VoucherTypeID, D.VoucherValue, D.VoucherNarration FROM ST_AccountsD D JOIN ST_AccountsM M ON D.AccountsMAutoID = M.AccountsMAutoID").Rows(0).ItemArray))
        Assert.Contains("Updated Successfully.", Messages)
        Assert.Equal("1", Listed)
        Assert.Equal(True, Removed)
        ' (The debit stays on the account after the removal.)
        DB.Execute("UPDATE ST_Membership SET IsDeleted=0, ExpiryDateTime='2020-01-31 00:00:00'")
        ' Only the constructor's work matters here; it has to move the status to 2.
        Dim Expiring As New Membership("C1")
        Assert.Equal(2L, Value("SELECT MembershipStatusID FROM ST_Membership"))
        Assert.Equal("", Errors())
    End Sub

    ''' <summary>On the receipts screen: picks member M1 by number, adds a Fees line (its default 500) and a Locker line (250.50, with a narration) and saves.</summary>
    Private Sub SaveReceipt(ByVal f As ManageReceipts)
        ' Picks the member whose number is M1.
        f.txtSearchReference.Text = "M1"
        Click(f.lblReferenceName)
        ' The first line is added without a head being chosen, so it takes the default head (Fees)
        ' and its 500.
        f.cmdSaveDetails.PerformClick()
        ' 2 is the ReceiptHeadID of Locker, whose 250.5 default fills the amount.
        f.cmbHead.SelectedValue = 2
        f.txtNarration.Text = "Key 7"
        f.cmdSaveDetails.PerformClick()
        ' Saves both lines as a single receipt.
        Click(f.lblUpdate)
    End Sub

    <Fact>
    Public Sub AReceiptIsSavedWithItsNumberLinesAndCreditsAndOpensAgain()
        Start()
        Seed()
        Dim Balance As String = Nothing, Opened As String = Nothing
        OpenScreen(Of ManageReceipts)("lblReceipts", Sub(f)
                                                         f.cmbPaymentMode.SelectedValue = CShort(AccountsLib.PayMode.BANK)
                                                         SaveReceipt(f)
                                                         ' 500 + 250.50 = 750.50, shown in parentheses while
                                                         ' the database holds a positive 750.5.
                                                         Balance = f.lblClosingBalanceAmount.Text
                                                         Click(f.lblNew)
                                                         ' Reopening after New shows that the receipt is read
                                                         ' back from the database, not left over in the
                                                         ' controls.
                                                         Raise(f, "ShowRecieptDetails")
                                                         Opened = f.lblRecieptNumber.Text & " " & f.dgvRecieptContents.RowCount & " " & f.lblTotalAmount.Text & " " & f.cmbPaymentMode.Text
                                                     End Sub)
        ' Both lines carry receipt number 1, C1 and their head; only the Locker line has a
        ' narration.
        Assert.Equal("1 C1 1 500 |1 C1 2 250.5 Key 7", String.Join("|", DB("SELECT ReceiptNumber, ReferenceAutoID, ReceiptHeadID, ItemAmount, Narration FROM ST_Receipt ORDER BY ReceiptHeadID").Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r.ItemArray))))
        ' The two lines share one batch.
        Assert.Equal(1L, Value("SELECT COUNT(DISTINCT BatchAutoID) FROM ST_Receipt"))
        ' One voucher per line, each with the voucher type of its head.
        Assert.Equal("1 500|3 250.5", String.Join("|", DB("SELECT VoucherTypeID, VoucherValue FROM ST_AccountsD WHERE IsDeleted=0 ORDER BY VoucherTypeID").Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r.ItemArray))))
        Assert.Equal(750.5, Value("SELECT ClosingBalance FROM ST_AccountsM WHERE ReferenceAutoID='C1'"))
        Assert.Equal("(750.50)", Balance)
        ' Number, line count, total and pay mode all have to survive the reload.
        Assert.Equal("1 2 750.50 Bank", Opened)
        Assert.Equal("", Errors())
    End Sub

    <Fact>
    Public Sub AReceiptKeepsItsOwnDateWhenReopenedAndTheNextNewOneTakesToday()
        Start()
        Seed()
        ' Three days back, so the past date cannot be confused with today.
        Dim Back As Date = Date.Today.AddDays(-3)
        Using New Answer(Of SelectMyDate)(Sub(f)
                                               f.mcalenderDateSelection.SetDate(Back)
                                               Click(f.lblSelect)
                                           End Sub)
            OpenScreen(Of ManageReceipts)("lblReceipts", Sub(f)
                                                             f.txtSearchReference.Text = "M1"
                                                             Click(f.lblReferenceName)
                                                             ' Opens the date picker, which the answer sets to
                                                             ' Back.
                                                             Click(f.lblDate)
                                                             f.cmdSaveDetails.PerformClick()
                                                             Click(f.lblUpdate)
                                                         End Sub)
        End Using
        OpenScreen(Of ManageReceipts)("lblReceipts", Sub(f)
                                                         f.txtSearchReference.Text = "M1"
                                                         Click(f.lblReferenceName)
                                                         ' Reopens receipt 1, so the Locker line added next
                                                         ' belongs to it and must take its date, Back.
                                                         Raise(f, "ShowRecieptDetails")
                                                         f.cmbHead.SelectedValue = 2
                                                         f.cmdSaveDetails.PerformClick()
                                                         Click(f.lblUpdate)
                                                         ' Ctrl+N starts a new receipt; its single default
                                                         ' line must be dated today.
                                                         Press(f, Keys.Control Or Keys.N)
                                                         f.cmdSaveDetails.PerformClick()
                                                         Click(f.lblUpdate)
                                                     End Sub)
        Dim Dated As Func(Of String, String) = Function(SQL) String.Join("|", DB(SQL).Rows.Cast(Of DataRow).Select(Function(r) r(0) & " " & CDate(r(1)).ToString("yyyy-MM-dd")))
        Dim Days As String = Back.ToString("yyyy-MM-dd") & "|" & Date.Today.ToString("yyyy-MM-dd")
        ' Expected: receipt 1 on Back and receipt 2 today.
        Assert.Equal("1 " & Days.Replace("|", "|2 "), Dated("SELECT DISTINCT ReceiptNumber, ReceiptDateTime FROM ST_Receipt WHERE IsDeleted=0 ORDER BY ReceiptNumber"))
        ' Receipt 1 has two lines and receipt 2 has one.
        Assert.Equal(3L, Value("SELECT COUNT(*) FROM ST_Receipt WHERE IsDeleted=0"))
        ' The constant first column makes DISTINCT keep one row per date, so the vouchers may
        ' carry only these two dates.
        Assert.Equal("1 " & Days.Replace("|", "|1 "), Dated("SELECT DISTINCT 1, VoucherDateTime FROM ST_AccountsD WHERE IsDeleted=0 ORDER BY VoucherDateTime"))
        Assert.Equal("", Errors())
    End Sub

    <Fact>
    Public Sub APrintedReceiptReachesThePreviewWithMemberLinesTotalWordsAndNote()
        Start()
        Seed()
        Dim Preview As String = Path.Combine(Folder, "PrintPreview.html")
        ' A preview left from an earlier run must not satisfy the checks; File.Delete does not
        ' throw when the file is missing.
        File.Delete(Preview)
        ' The note prompt is answered with the text the preview must end with.
        Using New Answer(Of NoteID)(Sub(f)
                                         f.txtNote.Text = "Paid at the desk"
                                         Click(f.lblSelect)
                                     End Sub)
            OpenScreen(Of ManageReceipts)("lblReceipts", Sub(f)
                                                             SaveReceipt(f)
                                                             ' Ctrl+T and then Ctrl+P; the note that is checked
                                                             ' below comes from the prompt that this sequence
                                                             ' opens.
                                                             Raise(f, "KeyOperations", New KeyEventArgs(Keys.Control Or Keys.T))
                                                             Raise(f, "KeyOperations", New KeyEventArgs(Keys.Control Or Keys.P))
                                                         End Sub)
        End Using
        Dim Printed As String = File.ReadAllText(Preview)
        ' The pay mode is Cash because the test never sets one; 750.50 in words begins "Seven
        ' Hundred Fifty".
        For Each Part As String In {"Receipt No: <b>1</b>", "Received from: <b>Ravi</b>", "Member No: M1", "Pay mode: Cash", "<td>1</td><td>Fees</td><td></td><td style=""text-align:right"">500.00</td>",
                                    "<td>2</td><td>Locker</td><td>Key 7</td><td style=""text-align:right"">250.50</td>", "<b>750.50</b>", "Seven Hundred Fifty", "Note: Paid at the desk"}
            Assert.Contains(Part, Printed)
        Next
    End Sub

    <Fact>
    Public Sub TheAccountShowsTheYearsVouchersAndBalancesAndTakesAnOpeningBalanceAndBudget()
        Start()
        Seed()
        Dim Shown As String = Nothing, Changed As String = Nothing
        Using New Answer(Of NumericInputBox)(Sub(f)
                                                  ' One answer serves both prompts and tells them
                                                  ' apart by title: the budget prompt gets 5000 and
                                                  ' the opening balance prompt gets 100.
                                                  f.txtNote.Text = If(f.lblTitle.Text.Contains("Budget"), "5000", "100")
                                                  Click(f.lblSelect)
                                              End Sub)
            Using New Answer(Of Accounts)(Sub(f)
                                               ' Two vouchers from the receipt lines; opening 0.00,
                                               ' and closing 750.50 from 500 + 250.50.
                                               Shown = f.dgvVouchers.RowCount & " " & f.lblOpeningBalanceAmount.Text & " " & f.lblClosingBalanceAmount.Text
                                               Click(f.lblOpeningBalanceAmount)
                                               Click(f.lblBudgetAmount)
                                               ' Closing moves to 750.50 + 100 = 850.50; the budget
                                               ' shows as 5,000.00.
                                               Changed = f.lblOpeningBalanceAmount.Text & " " & f.lblClosingBalanceAmount.Text & " " & f.lblBudgetAmount.Text
                                               ' Closed inside the answer so that the receipt
                                               ' screen can go on.
                                               f.Close()
                                           End Sub)
                OpenScreen(Of ManageReceipts)("lblReceipts", Sub(f)
                                                                 SaveReceipt(f)
                                                                 ' Ctrl+F10 opens the account form that the Accounts
                                                                 ' answer fills.
                                                                 Raise(f, "KeyOperations", New KeyEventArgs(Keys.Control Or Keys.F10))
                                                             End Sub)
            End Using
        End Using
        Assert.Equal("2 0.00 750.50", Shown)
        Assert.Equal("100.00 850.50 5,000.00", Changed)
        ' Both values are stored on C1's account row.
        Assert.Equal("100 5000", String.Join(" ", DB("SELECT OpeningBalance, BudgetValue FROM ST_AccountsM WHERE ReferenceAutoID='C1'").Rows(0).ItemArray))
        Assert.Equal("", Errors())
    End Sub
End Class
