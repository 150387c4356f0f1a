''' <summary>
''' Each screen of the main window, opened by clicking its label and doing its first job on
''' input the test makes (Database Backup and Synchronize Database: SqlServerToolsTests).
''' </summary>
Public Class MainWindowTests
    ''' <summary>
    ''' Drives the package screen through three openings: a plain save and reopen, a save under a
    ''' decimal-comma culture, and a search that must treat a percent sign as plain text.
    ''' </summary>
    <Fact>
    Public Sub PackagesAddsSavesAndReopensAPackage()
        Start()
        OpenScreen(Of ManagePackage)("lblPackages", Sub(f)
                                                  f.txtPackageTitle.Text = "Gold Plan"
                                                  f.txtUnitPrice.Text = "1000"
                                                  f.txtValidityDays.Text = "12"
                                                  ' Index 1 of the unit list is expected to be stored
                                                  ' as DurationUnitID 2 by the query below, so
                                                  ' reordering the list items would break this test.
                                                  f.cmbValidityUnit.SelectedIndex = 1
                                                  f.txtVat.Text = "5"
                                                  ' The amount shown is the price plus VAT: 1000 + 5%
                                                  ' of 1000 = 1050, formatted with a thousands
                                                  ' separator and two decimals.
                                                  Assert.Equal("1,050.00", f.lblPackageAmount.Text)
                                                  Raise(f, "UpdateData")
                                              End Sub)
        ' Only rows not marked deleted count, so a soft-deleted package of the same title cannot
        ' satisfy the check.
        Dim Saved As DataTable = DB.LoadParameterTable("SELECT UnitPrice,Validity,DurationUnitID,VATPercentage,IsAvailable FROM ST_Packages WHERE PackageTitle=? AND IsDeleted=0", "Gold Plan")
        ' The arrays are compared element by element with Equals, so the column types count as
        ' well as the values: an Int64 12 or a Decimal 1000 would not match. IsAvailable is never
        ' set here, so True has to come from the screen's own default.
        Assert.Equal({1000.0, 12, 2, 5.0, True}, Saved.Rows(0).ItemArray)
        ' Opened again for an edit, the package shows its own duration unit.
        Dim Edit As New ManagePackage(DB.LoadParameterTable("SELECT PackageAutoID FROM ST_Packages WHERE PackageTitle=?", "Gold Plan").Rows(0)(0).ToString)
        ' The duration combo is filled only once the form is shown, so SelectedValue is read after
        ' Show.
        Edit.Show()
        ' The reopened form must select unit 2, the value the first save wrote, and not fall back
        ' to the first item in the list.
        Assert.Equal(2, CInt(Edit.cmbValidityUnit.SelectedValue))
        ' Closed here so that this edit form is no longer open while the later screens of this
        ' test run.
        Edit.Close()
        ' A price with paise is saved under a decimal comma too, and a search with a LIKE wildcard
        ' in it finds the package.
        Dim Found As String = Nothing
        OpenScreen(Of ManagePackage)("lblPackages", Sub(f)
                                                  ' The percent sign in the title is a LIKE wildcard;
                                                  ' the search below must still match it as part of
                                                  ' the text.
                                                  f.txtPackageTitle.Text = "Silver 50% Plan"
                                                  f.txtUnitPrice.Text = "1000.5"
                                                  f.txtValidityDays.Text = "1"
                                                  ' The save runs under a culture whose decimal
                                                  ' separator is a comma, so "1000.5" must still be
                                                  ' stored as one thousand and a half, not as 10005
                                                  ' and not as a failed parse.
                                                  InCommaCulture(Sub() Raise(f, "UpdateData"))
                                              End Sub)
        ' Inside an "=" comparison the percent sign is an ordinary character, so this query finds
        ' exactly the package saved above.
        Assert.Equal("1000.5", Rows("SELECT UnitPrice FROM ST_Packages WHERE PackageTitle='Silver 50% Plan'"))
        OpenScreen(Of ManagePackage)("lblPackages", Sub(f)
                                                  f.txtSearchPackage.Text = "50% Plan"
                                                  ' The form is activated, focused and given a
                                                  ' DoEvents pass so that focus has really moved
                                                  ' before it is asserted and before Enter is sent to
                                                  ' the search box.
                                                  f.Activate()
                                                  f.txtSearchPackage.Focus()
                                                  Application.DoEvents()
                                                  Assert.True(f.txtSearchPackage.Focused, "focus")
                                                  Press(f, Keys.Enter)
                                                  ' A successful search loads the matching package
                                                  ' into the editor, so its title shows which row was
                                                  ' found.
                                                  Found = f.txtPackageTitle.Text
                                              End Sub)
        Assert.Equal("Silver 50% Plan", Found)
        ' Errors() must come back empty, so a path that failed quietly still makes the test fail.
        Assert.Equal("", Errors())
    End Sub

    <Fact>
    Public Sub AccountsReportsExportsTheDayBookOfAllAccounts()
        Start()
        ' Seeds one undeleted contact, M1, whose title must appear in the exported Day Book row.
        DB.Execute("INSERT INTO ST_ContactManager (ContactManagerAutoID,MembershipNumber,ContactTitle,ContactSubTypeID,IsDeleted) VALUES ('M1','101','Asha Patil',1,0)")
        Dim Account As New AccountsLib("M1", GetYearID(DB.GetDateTime(0), 4))
        ' A single debit voucher of 1500 narrated "Gold Plan" is the only entry the Day Book can
        ' list for this member.
        Account.AddVoucher("M1", AccountsLib.VoucherType.DEBIT_VOUCHER, DB.GetDateTime(0), 1500, "Gold Plan")
        ' The exported file name has a space before the extension, and the test must use exactly
        ' that name.
        Dim Report As String = Path.Combine(Folder, "Reports", "Day Book .csv")
        ' A report left over from an earlier run is removed so that the read below sees only this
        ' export.
        If File.Exists(Report) Then File.Delete(Report)
        OpenScreen(Of AccountsLibReport)("lblAccountsReports", Sub(f) Raise(f, "ExportToExcel"))
        ' Every field is quoted, and the amount is written as 1500 with no decimal part.
        Assert.Contains("""Asha Patil"",""1"",""Debit Voucher (-)"",""1500""", File.ReadAllText(Report))
        Assert.Equal("", Errors())
    End Sub

    ''' <summary>
    ''' Checks the change breakdown of the cash drawer, including a case where Double subtraction
    ''' lands just below a whole number.
    ''' </summary>
    <Fact>
    Public Sub CashDrawerShowsTheChangeForAnAmount()
        Start()
        ' 1000 - 234.5 = 765.50, paid out as 500 x 1 + 100 x 2 + 50 x 1 + 10 x 1 + 5 x 1 = 765;
        ' the remaining 0.50 falls to no note label passed in here.
        Assert.Equal("765.50 500 X 1 100 X 2 50 X 1 10 X 1 5 X 1", DrawerChange("234.5", "1000", Function(f) {f.lblR500, f.lblR100, f.lblR50, f.lblR10, f.lblR5}))
        ' 4.1 - 1.1 is a hair below 3 as a Double; the change is still 2 + 1.
        Assert.Equal("3.00 2 X 1 1 X 1", DrawerChange("1.1", "4.1", Function(f) {f.lblR2, f.lblR1}))
        ' Neither drawer run may leave an error behind.
        Assert.Equal("", Errors())
    End Sub

    ''' <summary>The change the cash drawer shows for an amount and a tender, then the given note labels.</summary>
    Private Shared Function DrawerChange(ByVal Amount As String, ByVal Tender As String, ByVal Notes As Func(Of CashDrawer, Label())) As String
        ' Captured by the lambda below and returned once the drawer screen has run.
        Dim Change As String = Nothing
        ' The answer is registered before the drawer opens, so the amount prompt that comes up
        ' during the drawer's work is filled with Amount and confirmed; leaving the Using drops it
        ' before the next call.
        Using New Answer(Of NumericInputBox)(Sub(f)
                                                 f.txtNote.Text = Amount
                                                 Click(f.lblSelect)
                                             End Sub)
            ' The tender is typed after the amount has been answered, and the labels are read
            ' straight afterwards.
            OpenScreen(Of CashDrawer)("lblCashDrawer", Sub(f)
                                                     f.txtCashTender.Text = Tender
                                                     ' The return amount comes first, then the note
                                                     ' labels in the order the caller gave, all joined
                                                     ' with single spaces.
                                                     Change = String.Join(" ", {f.lblReturnAmount}.Concat(Notes(f)).Select(Function(l) l.Text))
                                                 End Sub)
        End Using
        ' Returns Nothing if the lambda never ran.
        Return Change
    End Function

    <Fact>
    Public Sub InvoiceGroupsAddsFindsAndEditsAGroup()
        Start()
        Dim Found As String = Nothing
        OpenScreen(Of ManageInvoiceGroup)("lblInvoiceGroups", Sub(f)
                                                            f.txtInvoiceGroupTitle.Text = "Counter Sales"
                                                            f.txtInvoicePrefix.Text = "CS/"
                                                            ' Changed to 200 further on; the row count check
                                                            ' below proves that second save edits this group and
                                                            ' does not add another.
                                                            f.txtInvoiceStartNumber.Text = "100"
                                                            Raise(f, "UpdateData")
                                                            ' The search text is lower case while the title is
                                                            ' "Counter Sales", so the search has to ignore case.
                                                            f.txtSearch.Text = "counter"
                                                            Click(f.lblSearch)
                                                            Found = f.lblResultCount.Text
                                                            ' Loading the found group into the editor is what
                                                            ' makes the following UpdateData an update rather
                                                            ' than a second insert.
                                                            Raise(f, "SetDataToControls")
                                                            f.txtInvoiceStartNumber.Text = "200"
                                                            Raise(f, "UpdateData")
                                                        End Sub)
        Assert.Equal("1 Invoice Group(s) Found.", Found)
        Dim Saved As DataTable = DB.LoadParameterTable("SELECT InvoicePrefix,InvoiceStartNumber,InvoiceGroupID,InvoiceTempletID FROM ST_InvoiceGroup WHERE InvoiceGroupTitle=? AND IsDeleted=0", "Counter Sales")
        ' The prefix and edited start number must be stored as given; InvoiceGroupID and
        ' InvoiceTempletID come out as 1 although the test sets neither.
        Assert.Equal({"CS/", 200, 1, 1}, Saved.Rows(0).ItemArray)
        Assert.Equal(1, Saved.Rows.Count)
        Assert.Contains("Updated Successfully", String.Join("|", Messages))
        Assert.Equal("", Errors())
        ' Groups that reset on a date each show, and save, their own date.
        DB.Execute("INSERT INTO ST_InvoiceGroup (InvoiceGroupAutoID, InvoiceGroupTitle, InvoiceTempletID, InvoiceStartNumber, InvoiceResetTypeID, InvoiceStartDate, IsDeleted) VALUES ('G1', 'Alpha', 1, 1, 4, '2030-04-01 00:00:00', 0), ('G2', 'Beta', 1, 1, 4, '2031-01-15 00:00:00', 0)")
        Dim Shown As New List(Of Date)
        OpenScreen(Of ManageInvoiceGroup)("lblInvoiceGroups", Sub(f)
                                                            ' Going Beta, Alpha, Beta checks that switching back
                                                            ' to a group reloads its own date instead of keeping
                                                            ' the previous one.
                                                            For Each Title As String In {"Beta", "Alpha", "Beta"}
                                                                ' Rows are found by their title cell, since the
                                                                ' grid's order is not fixed by the test.
                                                                f.dgvSearchResult.CurrentCell = f.dgvSearchResult.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("colResultTitle").Value) = Title).Cells("colResultTitle")
                                                                Raise(f, "SetDataToControls")
                                                                Shown.Add(f.dtpInvoiceStartDate.Value.Date)
                                                            Next
                                                            ' Saved with Beta loaded last; the checks below
                                                            ' require its date to stay 2031-01-15.
                                                            Raise(f, "UpdateData")
                                                        End Sub)
        Assert.Equal({#1/15/2031#, #4/1/2030#, #1/15/2031#}, Shown)
        Assert.Equal(#1/15/2031#, CDate(Rows("SELECT InvoiceStartDate FROM ST_InvoiceGroup WHERE InvoiceGroupAutoID='G2'")).Date)
        Assert.Equal("", Errors())
    End Sub

    <Fact>
    Public Sub PrinterSettingsSavesAPrinterForThisMachine()
        Start()
        Using New Answer(Of ShowChoice)(Sub(f)
                                            ' Picks the grid row whose title is this computer's
                                            ' name; First throws if the picker does not list it.
                                            Dim Row As DataGridViewRow = f.dgvSearchResult.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("colResultTitle").Value) = Environment.MachineName)
                                            f.dgvSearchResult.CurrentCell = Row.Cells("colResultTitle")
                                            Raise(f, "RerutnValueFromGrid")
                                        End Sub)
            OpenScreen(Of PrinterSetting)("lblPrinterSettings", Sub(f)
                                                              f.chkIsPortPrinting.Checked = True
                                                              f.txtPrinterTitle.Text = "LPT1"
                                                              ' Opens the machine picker that the answer above
                                                              ' fills in.
                                                              Raise(f, "SelectMachinName")
                                                              Raise(f, "UpdateData")
                                                          End Sub)
        End Using
        ' The saved row is looked up by MAC address, so picking a machine by name has to store its
        ' MAC.
        Dim Saved As DataTable = DB.LoadParameterTable("SELECT PrinterTitle,SeparatorID,IsPortPrinting FROM ST_PrinterSettings WHERE MachineID=? AND IsDeleted=0", License.Info.LocalMACAddress)
        ' "LPT1" and the port flag are the values typed above; SeparatorID must come out as 2024.
        Assert.Equal({"LPT1", 2024, True}, Saved.Rows(0).ItemArray)
        Assert.Equal("", Errors())
    End Sub

    <Fact>
    Public Sub PrinterSettingsShowAReopenedPortAndFreeThePrinterAfterDoNotPrint()
        Start()
        ' The port setting whose values must show once it is opened.
        DB.Execute("INSERT INTO ST_PrinterSettings (PrinterSettingsAutoID, SeparatorID, ReferenceGroupID, PrinterTitle, IsPortPrinting, MachineID) VALUES ('PS1', 2024, 1, 'LPT1', 1, '" & License.Info.LocalMACAddress & "')")
        ' A skip-printing, non-port setting for the same machine, opened first so that its state
        ' could leak into PS1.
        DB.Execute("INSERT INTO ST_PrinterSettings (PrinterSettingsAutoID, SeparatorID, ReferenceGroupID, PrinterTitle, IsSkipPrinting, IsPortPrinting, MachineID) VALUES ('PS0', 2024, 9999, 'X', 1, 0, '" & License.Info.LocalMACAddress & "')")
        Dim Shown As New List(Of Boolean)
        OpenScreen(Of PrinterSetting)("lblPrinterSettings", Sub(f)
                                                          ' A port setting opened after a skipped one still shows its port.
                                                          For Each Setting As String In {"PS0", "PS1"}
                                                              ' Each row is found by its setting ID, while the
                                                              ' current cell is set on the title column.
                                                              f.dgvSearchResult.CurrentCell = f.dgvSearchResult.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("colPrinterSettingsAutoID").Value) = Setting).Cells("colTitle")
                                                              Raise(f, "SetDataToControls")
                                                          Next
                                                          ' With PS1 opened last, port printing must be
                                                          ' checked and the port title box visible.
                                                          Shown.Add(f.chkIsPortPrinting.Checked)
                                                          Shown.Add(f.txtPrinterTitle.Visible)
                                                          ' Checking skip printing has to disable the printer
                                                          ' name label.
                                                          Click(f.chkIsSkipPrinting)
                                                          Shown.Add(f.lblPrinterName.Enabled)
                                                          Raise(f, "AddNew")
                                                          ' AddNew must enable both the printer name label and
                                                          ' the port check box again.
                                                          Shown.Add(f.lblPrinterName.Enabled AndAlso f.chkIsPortPrinting.Enabled)
                                                      End Sub)
        Assert.Equal({True, True, False, True}, Shown)
        Assert.Equal("", Errors())
    End Sub

    <Fact>
    Public Sub ChangePasswordChangesItAndTheNewOneLogsIn()
        Start()
        OpenScreen(Of ChangePassword)("lblChangePassword", Sub(f)
                                                         f.txtPassward.Text = AdminPassword
                                                         f.txtNewPassword.Text = "n3w"
                                                         f.txtConfirmPassword.Text = "n3w"
                                                         Raise(f, "ChangeExistingPassword")
                                                         ' The status label is the screen's only success
                                                         ' signal that the test can check.
                                                         Assert.Equal("Password Changed Successfully", f.lblStatus.Text)
                                                     End Sub)
        ' The old password must be refused for user "999" once the change is saved.
        Assert.False(Login.LogIn("999", AdminPassword))
        Assert.True(Login.LogIn("999", "n3w"))
        Assert.Equal("", Errors())
    End Sub
End Class
