''' <summary>The screens reached from memberships, receipts and packages, and their CSV exports.</summary>
Public Class ReportsTests
    ''' <summary>The text of a CSV the program wrote into its Reports folder (deleted first by Forget), without quotes, lines joined by "|".</summary>
    Friend Shared Function Csv(ByVal Name As String) As String
        ' Stripping every double quote and turning each CRLF into "|" lets an assertion compare
        ' one flat string. Embedded quotes vanish too, so quoting has to be checked against the
        ' raw file, as the receipt test does. Whether the text ends in "|" depends on whether the
        ' export ends its last line with CRLF.
        Return File.ReadAllText(Path.Combine(Folder, "Reports", Name)).Replace("""", "").Replace(vbCrLf, "|")
    End Function

    Friend Shared Sub Forget(ByVal Name As String)
        ' File.Delete raises no error for a missing file. Deleting first means a later assertion
        ' can only pass on a file written during the current test, not on one left by an earlier
        ' run.
        File.Delete(Path.Combine(Folder, "Reports", Name))
    End Sub

    ''' <summary>A member, a staff associate and a package; Memberships adds (package title, price, VAT) rows starting today.</summary>
    Private Sub Members(ParamArray Memberships() As Object)
        ' Two members with subtype 1 and one staff associate with subtype 3. Every membership
        ' added below names that associate, which is why "Coach" fills the associate column of the
        ' membership export.
        DB.Execute("INSERT INTO ST_ContactManager (ContactManagerAutoID, MembershipNumber, ContactTitle, ContactSubTypeID) VALUES ('M1', '101', 'Asha', 1), ('M2', '102', 'Ravi', 1), ('S1', '9', 'Coach', 3)")
        ' The exports show Gold (validity 1, unit 2) as "1,Month(s)". Each package's PointsEarned
        ' is repeated per membership row, so two Gold rows give the points total of 10.
        DB.Execute("INSERT INTO ST_Packages (PackageAutoID, PackageTitle, Validity, DurationUnitID, UnitPrice, PointsEarned) VALUES ('P1', 'Gold', 1, 2, 1000, 5), ('P2', 'Silver', 10, 1, 500, 1)")
        ' Start and expiry both take this midnight timestamp, so every date column in the exports
        ' is today's date.
        Dim Day As String = Format(Today, "yyyy-MM-dd 00:00:00")
        ' Arguments come in groups of four: contact, package, unit price, VAT amount. A length
        ' that is not a multiple of four would index past the end. With no arguments the loop does
        ' not run, and only contacts and packages are inserted.
        For i As Integer = 0 To Memberships.Length - 1 Step 4
            ' Ids are "MS" plus the group's offset (MS0, MS4, MS8). VAT percent is 10 when the VAT
            ' amount is above zero, else 0. The membership amount is price plus VAT, for example
            ' 1000 + 100 = 1100.
            DB.Execute(String.Format("INSERT INTO ST_Membership (MembershipAutoID, ReferenceAutoID, PackageAutoID, StartDateTime, ExpiryDateTime, UnitPrice, VATAmount, VATPercentValue, MembershipAmount, ContactManagerAutoID) VALUES ('{0}', '{1}', '{2}', '{3}', '{3}', {4}, {5}, {6}, {7}, 'S1')",
                                     "MS" & i, Memberships(i), Memberships(i + 1), Day, Memberships(i + 2), Memberships(i + 3), If(Memberships(i + 3) > 0, 10, 0), Memberships(i + 2) + Memberships(i + 3)))
        Next
    End Sub

    <Fact>
    Public Sub MembershipReportsExportTheFilteredListWithBalancesAndTheTaxSummary()
        Start()
        ' Three memberships: M1 Gold, M2 Silver, M2 Gold. Filtering on Gold must drop the Silver
        ' one and keep one row per member.
        Members("M1", "P1", 1000, 100, "M2", "P2", 500, 0, "M2", "P1", 1000, 100)
        ' Current-year closing balances of -1100 and -99.5 fill the last column, and their sum
        ' gives the total of -1199.5.
        DB.Execute("INSERT INTO ST_AccountsM (AccountsMAutoID, ReferenceAutoID, YearID, ClosingBalance) VALUES ('A1', 'M1', '" & GetYearID(Today) & "', -1100), ('A2', 'M2', '" & GetYearID(Today) & "', -99.5)")
        Forget("Membership Report.CSV") : Forget("Tax and Service Charge Report.CSV")
        ' The handler drives the report form that the Ctrl+R press on the membership screen opens.
        ' It ends by closing the form, so the press can return.
        Using New Answer(Of MembershipReports)(Sub(f)
                                                   f.chkPackage.Checked = True
                                                   f.cmbPackage.SelectedIndex = f.cmbPackage.FindStringExact("Gold")
                                                   f.chkShowClosingBalance.Checked = True
                                                   ' This first export uses the Gold package filter and
                                                   ' adds the closing-balance column.
                                                   Press(f, Keys.Control Or Keys.E)
                                                   f.rbTaxAndServiceCharges.Checked = True
                                                   ' The second export runs with the Gold filter still
                                                   ' set, so the tax summary has a single package row.
                                                   Press(f, Keys.Control Or Keys.E)
                                                   f.Close()
                                               End Sub)
            OpenScreen(Of ManageMembership)("lblMembership", Sub(f) Press(f, Keys.Control Or Keys.R))
        End Using
        ' Any message box text or recorded error would make this string non-empty.
        Assert.Equal("", String.Join("/", Messages) & Errors())
        ' Totals: prices 1000 + 1000 = 2000, VAT 200, amounts 2200, points 10, balances -1100 +
        ' -99.5 = -1199.5. "#" stands for today's date in both the start and expiry columns.
        Assert.EndsWith("Associate Title,Status,Points Earned,Closing Balance|101,Asha,Gold,#,#,1,Month(s),1000,100,0,0,1100,Coach,Open,5,-1100|102,Ravi,Gold,#,#,1,Month(s),1000,100,0,0,1100,Coach,Open,5,-99.5|,,,,,,,,,,,,,,,|,,,,,,Total,2000,200,0,0,2200,,,10,-1199.5".Replace("#", Format(Today, "dd MMM yyyy")), Csv("Membership Report.CSV"))
        ' The summary lists VAT at 10 % and the next two charge columns at 0 %. The total line
        ' repeats the amounts and leaves the percentage columns empty.
        Assert.EndsWith("|Gold,2000,10 %,200,0 %,0,0 %,0,2200|,,,,,,,,|Total,2000,,200,,0,,0,2200", Csv("Tax and Service Charge Report.CSV"))
    End Sub

    <Fact>
    Public Sub ReceiptHeadsAreAddedEditedAndRemovedFromTheReceiptsScreen()
        Start()
        Dim Heads As Object = Nothing, Status As String = Nothing
        OpenScreen(Of ManageReceipts)("lblReceipts", Sub(r)
            Using New Answer(Of ManageReceiptHeads)(Sub(f)
                                                        ' The first save creates head 1 with amount 250.5
                                                        ' and display order 2. The table's final row still
                                                        ' shows display order 2, so the later duplicate save
                                                        ' changed nothing.
                                                        f.txtRecieptTitle.Text = "Fees" : f.txtDefaultAmount.Text = "250.5" : f.txtDisplayOrder.Text = "2"
                                                        f.cmbVoucherType.SelectedIndex = 1 : f.chkNarrationRequired.Checked = True
                                                        Press(f, Keys.Control Or Keys.S)
                                                        ' The second save creates head 2. The table shows it
                                                        ' with amount 0 and narration off, even though the
                                                        ' amount box still held 250.5 and the narration box
                                                        ' was ticked before this save.
                                                        f.txtRecieptTitle.Text = "Locker" : f.txtDisplayOrder.Text = "1" : f.cmbVoucherType.SelectedIndex = 2
                                                        Press(f, Keys.Control Or Keys.S)
                                                        ' Saving a second head titled "Fees" is refused with
                                                        ' the status read just below.
                                                        f.txtRecieptTitle.Text = "Fees" : f.txtDisplayOrder.Text = "3"
                                                        Press(f, Keys.Control Or Keys.S)
                                                        Status = f.lblStatus.Text
                                                        ' Row 1 holds Fees, since removing row 0 afterwards
                                                        ' soft-deletes Locker. Raising SetDataToControls
                                                        ' loads the selected head so the next save edits it.
                                                        f.dgvRecieptHead.CurrentCell = f.dgvRecieptHead.Rows(1).Cells("colReceiptTitle")
                                                        Raise(f, "SetDataToControls")
                                                        f.txtDefaultAmount.Text = "300"
                                                        ' This save updates head 1 in place: its amount
                                                        ' becomes 300 and no third head is inserted.
                                                        Press(f, Keys.Control Or Keys.S)
                                                        f.dgvRecieptHead.CurrentCell = f.dgvRecieptHead.Rows(0).Cells("colReceiptTitle")
                                                        ' SayYes confirms the removal prompt. The head stays
                                                        ' in the table with IsDeleted True rather than being
                                                        ' deleted.
                                                        SayYes(Sub() Raise(f, "RemoveRecieptHead"))
                                                        f.Close()
                                                    End Sub)
                Press(r, Keys.Control Or Keys.H)
            End Using
            ' After the dialog closes, the receipts screen's head list holds only the one head not
            ' marked deleted.
            Heads = r.cmbHead.Items.Count
        End Sub)
        Assert.Equal("'Fees' Receipt Head Already Present", Status)
        ' Rows joins columns with spaces and rows with "|".
        Assert.Equal("1 Fees 300 3 True 2 False|2 Locker 0 -1 False 1 True", Rows("SELECT ReceiptHeadID, ReceiptTitle, DefaultAmount, VoucherTypeID, IsNarrationRequired, DisplayOrder, IsDeleted FROM ST_ReceiptH ORDER BY ReceiptHeadID"))
        Assert.Equal(1, Heads)
        Assert.Equal("", Errors())
    End Sub

    <Fact>
    Public Sub ReceiptReportsExportReceiptsByHeadByPayModeAndBothSummaries()
        Start()
        ' Memberships() with no arguments adds only the contacts and packages, which supply the
        ' "Received From" names.
        Members()
        ' Display order puts Locker before Fees, which is why the head summary lists Locker first.
        DB.Execute("INSERT INTO ST_ReceiptH (ReceiptHeadAutoID, ReceiptHeadID, ReceiptTitle, DisplayOrder) VALUES ('H1', 1, 'Fees', 2), ('H2', 2, 'Locker', 1)")
        Dim Day As String = Format(Today, "yyyy-MM-dd 10:30:00")
        ' A2 is taken in the day's last minute.
        DB.Execute("INSERT INTO ST_Receipt (ReceiptAutoID, BatchAutoID, ReferenceAutoID, ReceiptHeadID, ReceiptDateTime, PayModeID, ReceiptNumber, ItemAmount, Narration) VALUES " &
                   "('R1', 'B1', 'M1', 1, '" & Day & "', 1, 'A1', 500, ''), ('R2', 'B1', 'M1', 2, '" & Day & "', 1, 'A1', 100, ''), ('R3', 'B2', 'M2', 1, '" & Format(Today, "yyyy-MM-dd 23:59:30") & "', 4, 'A2', 250.5, 'June ""late""')")
        ' One file for each of the five report kinds. The by-head and by-pay-mode files carry the
        ' chosen head or pay mode in brackets.
        For Each Name As String In {"Receipts.CSV", "Receipts [ Fees ].CSV", "Receipts [ Bank ].CSV", "Receipt Head Summary.CSV", "Pay Mode Summary.CSV"}
            Forget(Name)
        Next
        OpenScreen(Of ManageReceipts)("lblReceipts", Sub(r)
            Using New Answer(Of ReceiptReports)(Sub(f)
                                                    ' Each pass selects one report kind, sets the head
                                                    ' to the first entry (Fees) and the pay mode to
                                                    ' Bank, then exports. Only the filtered kinds use
                                                    ' these settings.
                                                    For Each Kind As RadioButton In {f.rbReciepts, f.rbRecieptHead, f.rbPayMode, f.rbReciepHeadSummary, f.rbPayModeSummary}
                                                        Kind.Checked = True
                                                        f.cmbRecieptHead.SelectedIndex = 0
                                                        f.cmbPayMode.SelectedIndex = f.cmbPayMode.FindStringExact("Bank")
                                                        Press(f, Keys.Control Or Keys.E)
                                                    Next
                                                    f.Close()
                                                End Sub)
                Press(r, Keys.Control Or Keys.R)
            End Using
        End Sub)
        Dim Dated As String = Format(Today, "dd MMM yyyy")
        Assert.Equal("", String.Join("/", Messages) & Errors())
        ' Items R1 and R2 share receipt number A1, so they appear as one line of 500 + 100 = 600.
        ' The receipt taken at 23:59:30 still counts as today, and the total is 600 + 250.5 =
        ' 850.5.
        Assert.EndsWith("Number,Date,Received From,Amount,Pay Mode|A1,#,Asha,600,Cash|A2,#,Ravi,250.5,Bank|,,,850.5,".Replace("#", Dated), Csv("Receipts.CSV"))
        ' Only Fees items are listed: 500 + 250.5 = 750.5. The narration appears here without
        ' quotes because Csv removes them.
        Assert.EndsWith("|A1,#,Asha,Fees,500,|A2,#,Ravi,Fees,250.5,June late|,,,,750.5,".Replace("#", Dated), Csv("Receipts [ Fees ].CSV"))
        ' In the raw file the narration is the last field of its line. It is wrapped in quotes,
        ' and each inner quote is doubled.
        Assert.Contains(",""June """"late""""""" & vbCrLf, File.ReadAllText(Path.Combine(Folder, "Reports", "Receipts [ Fees ].CSV")))
        ' Only receipt A2 was paid by Bank.
        Assert.EndsWith("Pay Mode|A2,#,Ravi,250.5,Bank".Replace("#", Dated), Csv("Receipts [ Bank ].CSV"))
        ' Locker 100, then Fees 750.5, in display order, with a grand total of 850.5.
        Assert.EndsWith("Description,Amount|Locker,100|Fees,750.5|,850.5", Csv("Receipt Head Summary.CSV"))
        ' Receipt A1 (pay mode 1) is listed as Cash and A2 (pay mode 4) as Bank.
        Assert.EndsWith("Pay Mode,Amount|Cash,600|Bank,250.5|,850.5", Csv("Pay Mode Summary.CSV"))
    End Sub

    <Fact>
    Public Sub AccountsReportsExportTheDayBookVouchersClosingBalancesAndAnAccountsLedger()
        Start()
        Members()
        ' Vouchers are placed at 09:00, 10:00 and 11:00 today, so all of them fall into the day
        ' book.
        Dim Year As String = GetYearID(Today), At As Date = Today.AddHours(9)
        With New AccountsLib("M1", Year)
            ' M1 is charged 1100.25 on credit and then pays 600.5, which gives it a closing
            ' balance of 600.5 - 1100.25 = -499.75.
            .AddVoucher("M1", AccountsLib.VoucherType.DEBIT_VOUCHER, At, 1100.25, "Gold", PayModeID:=AccountsLib.PayMode.CREDIT)
            .AddVoucher("M1", AccountsLib.VoucherType.RECIEPT, At.AddHours(1), 600.5, "Paid")
        End With
        Call New AccountsLib("M2", Year).AddVoucher("M2", AccountsLib.VoucherType.DEBIT_VOUCHER, At.AddHours(2), 500, "Silver", PayModeID:=AccountsLib.PayMode.CREDIT)
        ' Two of the expected names have a space before ".csv".
        For Each Name As String In {"Day Book .csv", "Vouchers.csv", "Closing Balance Statement .csv", "Ledger.csv"}
            Forget(Name)
        Next
        OpenScreen(Of AccountsLibReport)("lblAccountsReports", Sub(f)
                                                                   ' Each Enter exports the currently selected report:
                                                                   ' first the day book, then the vouchers filtered to
                                                                   ' Credit, then the closing-balance statement.
                                                                   Press(f, Keys.Enter)
                                                                   f.rbVoucher.Checked = True
                                                                   f.chkPayMode.Checked = True
                                                                   f.cmbPayMode.SelectedIndex = f.cmbPayMode.FindStringExact("Credit")
                                                                   Press(f, Keys.Enter)
                                                                   f.rbClosingBalanceStatement.Checked = True
                                                                   Press(f, Keys.Enter)
                                                               End Sub)
        Dim Day As String = Format(Today, "dd MMM yyyy")
        ' Debits total 1100.25 + 500 = 1600.25, and the only credit is the 600.5 receipt.
        Assert.EndsWith("Account Name,Number,Type,Debit,Credit,@,Narration|Asha,1,Debit Voucher (-),1100.25,0,...,Gold|Asha,1,Reciept (+),0,600.5,...,Paid|Ravi,2,Debit Voucher (-),500,0,...,Silver|,,,,,,|,,Total,1600.25,600.5,,", Csv("Day Book .csv"))
        ' The Credit pay-mode filter drops the receipt, leaving the two debit vouchers that total
        ' 1600.25.
        Assert.EndsWith("|Asha,#,1,Debit Voucher (-),Credit,1100.25,,...,Gold|Ravi,#,2,Debit Voucher (-),Credit,500,,...,Silver|,,,,,,,,|,,,Total,,1600.25,,,".Replace("#", Day), Csv("Vouchers.csv"))
        Assert.EndsWith("Account Name,Debit,Credit|Asha,-499.75,0|Ravi,-500,0", Csv("Closing Balance Statement .csv"))
        ' The member's own voucher export below writes the same file name, so the earlier copy is
        ' deleted first.
        Forget("Vouchers.csv")
        OpenScreen(Of ManageReceipts)("lblReceipts", Sub(r)
            ' Searching for membership number 101 selects M1, so the accounts screen opened below
            ' shows only M1's entries.
            r.txtSearchReference.Text = "101"
            Raise(r, "ShowMemberSearchForm")
            Using New Answer(Of Accounts)(Sub(a)
                                              Using New Answer(Of AccountsLibReport)(Sub(f)
                                                                                         Press(f, Keys.Enter)
                                                                                         f.rbVoucher.Checked = True
                                                                                         Press(f, Keys.Enter)
                                                                                         f.Close()
                                                                                     End Sub)
                                                  Press(a, Keys.Control Or Keys.R)
                                              End Using
                                              a.Close()
                                          End Sub)
                ' Ctrl+F10 opens that member's accounts form, and Ctrl+R inside it opens the
                ' report form. There, the first Enter exports the ledger and the second the
                ' vouchers.
                Press(r, Keys.Control Or Keys.F10)
            End Using
        End Sub)
        ' The ledger starts on the first of the month: on the 17th, AddDays(1 - 17) steps back 16
        ' days. It opens at 0 and closes at -499.75.
        Assert.EndsWith("|" & Format(Today.AddDays(1 - Today.Day), "dd MMM yyyy") & ",,Opening Balance,0,,,|,,,,,,|#,1,Debit Voucher (-),1100.25,0,,Gold|#,1,Reciept (+),0,600.5,,Paid|,,,,,,|,,Total,1100.25,600.5,,|,,,,,,|,,Closing Balance,-499.75,,,".Replace("#", Day), Csv("Ledger.csv"))
        ' Without a pay-mode filter, the member's vouchers include the Cash receipt.
        Assert.EndsWith("|#,1,Debit Voucher (-),Credit,1100.25,,...,Gold|#,1,Reciept (+),Cash,,600.5,...,Paid|,,,,,,,|,,Total,,1100.25,600.5,,".Replace("#", Day), Csv("Vouchers.csv"))
        Assert.Equal("", String.Join("/", Messages) & Errors())
    End Sub

    ''' <summary>A template's centred fields in a loop row and in the header, a line break in HTML, and a result with no rows.</summary>
    <Fact>
    Public Sub AReportTemplateCentresFieldsBreaksLinesAndTakesAnEmptyResult()
        Start()
        ' The template holds a loop section containing [varLine], then {varHead}, then a bold tag.
        DB.Execute("INSERT INTO ST_ReportsM30 (ReportMAutoID, ApplicationAutoID, ReportID, ReportText) VALUES ('T', '" & ApplicationInfo.ApplicationAutoID & "', 90, '<!-- LOOP 0 START -->[varLine]<!-- LOOP 0 END -->{varHead}$BOLD_ON$')")
        ' Both fields take the Title column, padded to 8 characters and centred.
        DB.Execute("INSERT INTO ST_ReportsR30 (ReportsRAutoID, ReportID, ReplaceVAR, ReplaceFLD, LoopID, ReplacePAD, TextAlign) VALUES ('L', 90, 'varLine', 'Title', 1, 8, 'C'), ('H', 90, 'varHead', 'Title', 0, 8, 'C')")
        Dim Results As New DataSet
        Results.Tables.Add().Columns.Add("Title")
        Dim Report As New Report30(DB.DBConnection, ApplicationInfo.ApplicationAutoID)
        ' With no rows the loop section writes nothing. The header becomes 8 spaces, and the bold
        ' tag becomes Chr(27) followed by "G".
        Assert.Equal("{        }" & Chr(27) & "G", Report.Generate(90, Results.Tables, "0", "0"))
        Results.Tables(0).Rows.Add("Fees")
        Results.Tables(0).Rows.Add("a" & vbCrLf & "b")
        ' "Fees" has 4 characters, so 8 - 4 leaves 2 spaces on each side. For "a", CRLF, "b" the
        ' padding is counted before the break turns into "<br>": 4 characters, so again 2 spaces
        ' each side. The header takes the first row's value.
        Assert.Equal("[  Fees  ][  a<br>b  ]{  Fees  }" & Chr(27) & "G", Report.Generate(90, Results.Tables, "0", "0"))
        Assert.Equal("", Errors())
    End Sub

    ''' <summary>The plain CSV export: a quoted header, then bare rows.</summary>
    <Fact>
    Public Sub APlainCsvExportQuotesOnlyItsHeader()
        Start()
        Forget("Plain.CSV")
        Dim Table As New DataTable
        Table.Columns.Add("Number") : Table.Columns.Add("Title")
        Table.Rows.Add("1", "Asha")
        DB.ExportCommaSeparatedFile(Table, "Plain.CSV")
        ' Only the header fields are quoted, and every line, including the last, ends with CRLF.
        Assert.Equal("""Number"",""Title""" & vbCrLf & "1,Asha" & vbCrLf, File.ReadAllText(Path.Combine(Folder, "Reports", "Plain.CSV")))
    End Sub

    <Fact>
    Public Sub APackagesNoteIsWrittenReadBackChangedAndClearedFromTheNoteBox()
        Start()
        Members()
        Dim Shown As New List(Of String)
        OpenScreen(Of ManagePackage)("lblPackages", Sub(p)
            Using New Answer(Of ShowChoice)(Sub(f)
                                                 f.txtSearch.Text = "Gold"
                                                 ' Choosing Gold in the search dialog loads package
                                                 ' P1 into the package screen, so the notes below
                                                 ' belong to P1.
                                                 Raise(f, "RerutnValueFromGrid")
                                             End Sub)
                Press(p, Keys.Control Or Keys.F)
            End Using
            ' Three notes in turn: a first note, a changed one, and a lone space that clears it.
            For Each Text As String In {"Member's card", "Card and towel", " "}
                Using New Answer(Of NoteID)(Sub(f)
                                                ' This records the note box's title and the text it
                                                ' opens with, before the edit.
                                                Shown.Add(f.lblTitle.Text & ": " & f.txtNote.Text)
                                                f.txtNote.Text = Text
                                                Press(f, Keys.Control Or Keys.S)
                                            End Sub)
                    Press(p, Keys.Control Or Keys.T)
                End Using
                Shown.Add(Rows("SELECT ReferenceAutoID, NoteText, IsDeleted FROM ST_UP_Notes"))
            Next
        End Sub)
        ' The apostrophe is stored as "´". The single row is updated in place each time. Saving
        ' the blank note marks the row deleted but keeps its last text.
        Assert.Equal({"Note: ", "P1 Member´s card False", "Note: Member´s card", "P1 Card and towel False", "Note: Card and towel", "P1 Card and towel True"}, Shown)
        Assert.Equal("", Errors())
    End Sub
End Class
