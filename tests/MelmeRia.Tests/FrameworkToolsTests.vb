''' <summary>The framework tools of the management studio and the printer settings.</summary>
Public Class FrameworkToolsTests
    ''' <summary>Opens the management studio from the main window and clicks its label Tool; Respond gets the form of type T it opens, which is closed after.</summary>
    Private Sub Studio(Of T As Form)(ByVal Tool As Func(Of RalbeVelFrameWorkManagementStudio, Label), ByVal Respond As Action(Of T))
        ' The studio opens from the main window's lblManagementStudio label, and the tool label is
        ' clicked inside its callback.
        OpenScreen(Of RalbeVelFrameWorkManagementStudio)("lblManagementStudio", Sub(s)
            ' The Answer wraps the click, so the T form that the tool opens is passed to Respond
            ' and then closed.
            Using New Answer(Of T)(Sub(f)
                                       Respond(f)
                                       f.Close()
                                   End Sub)
                Click(Tool(s))
            End Using
        End Sub)
    End Sub

    <Fact>
    Public Sub AccessRightsAreAddedEditedRemovedAndListedAsAnEnum()
        Start()
        ' Because the clipboard is cleared first, the enum text checked at the end can only come
        ' from the Ctrl+E press.
        Clipboard.Clear()
        Dim Status As New List(Of String)
        Studio(Of AccessRight)(Function(s) s.lblAccessRights, Sub(f)
                                                                 ' Backup is saved twice; the first two saves leave
                                                                 ' the status empty, and the repeat gets the "Already
                                                                 ' Exist" status, so this loop stores only two
                                                                 ' rights.
                                                                 For Each Right As String In {"Edit User", "Backup", "Backup"}
                                                                     f.txtAccessRightTitle.Text = Right : f.txtDescription.Text = "May " & Right
                                                                     Press(f, Keys.Control Or Keys.S)
                                                                     Status.Add(f.lblStatus.Text)
                                                                 Next
                                                                 ' Row 1 is Backup. Once it is loaded into the
                                                                 ' controls, saving under the new title changes right
                                                                 ' 2 in place and keeps its old description.
                                                                 f.dgvAccessRight.CurrentCell = f.dgvAccessRight("colAccessRightTitle", 1)
                                                                 Raise(f, "SetDataToControls")
                                                                 f.txtAccessRightTitle.Text = "Back Up"
                                                                 Press(f, Keys.Control Or Keys.S)
                                                                 ' The expected rows give Audit ID 3, so after the
                                                                 ' update the form adds a new row again.
                                                                 f.txtAccessRightTitle.Text = "Audit" : f.txtDescription.Text = "May audit"
                                                                 Press(f, Keys.Control Or Keys.S)
                                                                 ' Row 0, Edit User, is removed once SayYes answers
                                                                 ' the confirmation; it stays in the table with
                                                                 ' IsDeleted True.
                                                                 f.dgvAccessRight.CurrentCell = f.dgvAccessRight("colAccessRightTitle", 0)
                                                                 SayYes(Sub() Raise(f, "RemoveAccessRight"))
                                                                 ' Ctrl+E copies an enum of the rights not deleted,
                                                                 ' with titles upper-cased and spaces turned into
                                                                 ' underscores, as in BACK_UP = 2.
                                                                 Press(f, Keys.Control Or Keys.E)
                                                             End Sub)
        Assert.Equal({"", "", "Access Right 'Backup' Already Exist"}, Status)
        Assert.Equal("1 Edit User May Edit User True|2 Back Up May Backup False|3 Audit May audit False", Rows("SELECT AccessRightID, AccessRightTitle, AccessRightDescription, IsDeleted FROM ST_UP_AccessRights ORDER BY AccessRightID"))
        Assert.Equal("Enum AccessRights" & vbNewLine & "BACK_UP = 2" & vbNewLine & "AUDIT = 3" & vbNewLine & "End Enum", Clipboard.GetText())
        Assert.Equal("", Errors())
    End Sub

    <Fact>
    Public Sub StoredQueriesAreAddedFoundEditedRemovedAndListedAsAnEnum()
        Start()
        Clipboard.Clear()
        Dim Found As New List(Of String)
        Studio(Of ManageSqlQuery)(Function(s) s.lblQuery, Sub(f)
                                                             For Each Title As String In {"All Members", "Active Members"}
                                                                 ' Ctrl+N before each title starts a new query, so
                                                                 ' both saves add rows, numbered 1 and 2.
                                                                 Press(f, Keys.Control Or Keys.N)
                                                                 f.txtQueryTitle.Text = Title : f.txtQueryText.Text = "SELECT * FROM ST_ContactManager" : f.txtQueryDescription.Text = Title & " list"
                                                                 Press(f, Keys.Control Or Keys.S)
                                                             Next
                                                             ' A search for "1" finds query 1 by its number, and
                                                             ' a search for "Active" finds query 2 by its title.
                                                             For Each Search As String In {"1", "Active"}
                                                                 Press(f, Keys.Control Or Keys.N)
                                                                 f.txtSearch.Text = Search
                                                                 Press(f, Keys.Control Or Keys.F)
                                                                 Found.Add(f.lblDispalyQueryID.Text & " " & f.txtQueryTitle.Text)
                                                             Next
                                                             ' Active Members, the query found last, is still
                                                             ' loaded, so saving the new text updates it, as the
                                                             ' status shows.
                                                             f.txtQueryText.Text = "SELECT * FROM ST_Membership WHERE MembershipStatusID=1"
                                                             Press(f, Keys.Control Or Keys.S)
                                                             Found.Add(f.lblStatus.Text)
                                                             ' Query 1 is found again and deleted after
                                                             ' confirmation; it stays with IsDeleted True and
                                                             ' drops out of the enum.
                                                             f.txtSearch.Text = "1"
                                                             Press(f, Keys.Control Or Keys.F)
                                                             SayYes(Sub() Press(f, Keys.Control Or Keys.Delete))
                                                             Press(f, Keys.Control Or Keys.E)
                                                         End Sub)
        Assert.Equal({"1 All Members", "2 Active Members", "'Active Members' Query Updated Successfully"}, Found)
        Assert.Equal("1 All Members SELECT * FROM ST_ContactManager True|2 Active Members SELECT * FROM ST_Membership WHERE MembershipStatusID=1 False", Rows("SELECT QueryID, QueryTitle, QueryString, IsDeleted FROM ST_Query ORDER BY QueryID"))
        Assert.Equal("Enum Query" & vbNewLine & "ACTIVE_MEMBERS = 2" & vbNewLine & "End Enum", Clipboard.GetText())
        Assert.Equal("", Errors())
    End Sub

    <Fact>
    Public Sub ReportTemplatesAndTheirVariablesAreAddedEditedListedAndRemoved()
        Start()
        Clipboard.Clear()
        Dim Seen As New List(Of String)
        Studio(Of ManageReports)(Function(s) s.lblReports, Sub(f)
                                                              ' Report 11 is the Receipt template, which comes up
                                                              ' with three variables in its grid.
                                                              f.txtSearch.Text = "11"
                                                              Press(f, Keys.Control Or Keys.F)
                                                              Seen.Add(f.txtReportTitle.Text & " " & f.dgvReportVariables.RowCount)
                                                              ' The new Member Card report gets ReportID 101 and
                                                              ' ReportOrder 0, as the rows read back later show.
                                                              Press(f, Keys.Control Or Keys.N)
                                                              f.txtReportTitle.Text = "Member Card" : f.txtReportText.Text = "<p>varName</p>"
                                                              Press(f, Keys.Control Or Keys.S)
                                                              Seen.Add(f.lblStatus.Text)
                                                              ' The variable is saved with padding 20, loaded back
                                                              ' and saved with 30; only one R30 row remains, with
                                                              ' 30, so the second save changed it. The second
                                                              ' combo entries are stored as TextAlign "L" and
                                                              ' ReplaceDataType 1.
                                                              f.txtReplaceVAR.Text = "varName" : f.txtReplaceFLD.Text = "ContactTitle" : f.txtLoopID.Text = "0" : f.txtReplacePAD.Text = "20"
                                                              f.cmbTextAlign.SelectedIndex = 1 : f.cmbReplaceDataType.SelectedIndex = 1
                                                              Raise(f, "SaveReportVariables")
                                                              Raise(f, "SetReportVariablesToControls")
                                                              f.txtReplacePAD.Text = "30"
                                                              Raise(f, "SaveReportVariables")
                                                              ' Ctrl+E copies an enum of the report titles, here
                                                              ' INVOICE = 1, RECEIPT = 11 and MEMBER_CARD = 101,
                                                              ' joined with CRLF.
                                                              Press(f, Keys.Control Or Keys.E)
                                                              Seen.Add(Clipboard.GetText())
                                                              ' After Ctrl+D, saving new text adds a second
                                                              ' ST_ReportsM30 row for report 101 with ReportOrder
                                                              ' 1, while order 0 keeps the first text.
                                                              Press(f, Keys.Control Or Keys.D)
                                                              f.txtReportText.Text = "<p>Valid till varExpiry</p>"
                                                              Press(f, Keys.Control Or Keys.S)
                                                              ' ReportID > 100 limits the rows to the report added
                                                              ' here.
                                                              Seen.Add(Rows("SELECT ReportID, ReportOrder, ReportTitle, ReportText, ReportModeID, IsDeleted FROM ST_ReportsM30 WHERE ReportID > 100 ORDER BY ReportOrder"))
                                                              Seen.Add(Rows("SELECT ReportID, ReplaceVAR, ReplaceFLD, LoopID, ReplacePAD, TextAlign, ReplaceDataType, IsDeleted FROM ST_ReportsR30 WHERE ReportID > 100"))
                                                              ' Searching by title opens a ShowSearch list; its
                                                              ' handler types the title and picks the result by
                                                              ' double-click.
                                                              Using New Answer(Of ShowSearch)(Sub(g)
                                                                                                   g.txtSearch.Text = "Member Card"
                                                                                                   Raise(g, "dgvSearch_DoubleClick")
                                                                                               End Sub)
                                                                  f.txtSearch.Text = "Member Card"
                                                                  Press(f, Keys.Control Or Keys.F)
                                                              End Using
                                                              ' Deleting after confirmation flags both
                                                              ' ST_ReportsM30 rows of report 101 and its one
                                                              ' variable row, which gives three True values.
                                                              SayYes(Sub() Press(f, Keys.Control Or Keys.Delete))
                                                          End Sub)
        Assert.Equal({"Receipt 3", "'Member Card' Updated Successfully",
                      "Enum Report" & vbCrLf & "INVOICE = 1" & vbCrLf & "RECEIPT = 11" & vbCrLf & "MEMBER_CARD = 101" & vbCrLf & "End Enum",
                      "101 0 Member Card <p>varName</p> 0 False|101 1 Member Card <p>Valid till varExpiry</p> 0 False",
                      "101 varName ContactTitle 0 30 L 1 False"}, Seen)
        Assert.Equal("True|True|True", Rows("SELECT IsDeleted FROM ST_ReportsM30 WHERE ReportID = 101") & "|" & Rows("SELECT IsDeleted FROM ST_ReportsR30 WHERE ReportID = 101"))
        Assert.Equal("", Errors())
    End Sub

    <Fact>
    Public Sub TheSkinDesignerWritesTheLoadedSkinIntoANewSkinFolder()
        Start()
        Dim NewSkin As String = Path.Combine(Folder, "NewSkin")
        ' The target folder is deleted first, so every file found there afterwards was written by
        ' this run.
        If Directory.Exists(NewSkin) Then Directory.Delete(NewSkin, True)
        Dim Told As String = Nothing
        ' This handler receives every form that opens, but it acts only on a MessageBoxForm: it
        ' keeps the caption and closes the box.
        Using New Answer(Of Form)(Sub(f)
                                      If f.GetType.Name <> "MessageBoxForm" Then Exit Sub
                                      Told = f.Text
                                      f.Close()
                                  End Sub)
            ' KeyOperation is raised with Ctrl+S directly instead of a key press on the form.
            Studio(Of SkinSettings)(Function(s) s.lblLoadSkin, Sub(f) Raise(f, "KeyOperation", New KeyEventArgs(Keys.Control Or Keys.S)))
        End Using
        ' The written skin file equals the source with surrounding whitespace trimmed.
        Assert.Equal(File.ReadAllText(Path.Combine(Folder, "SKIN20", "BRIMEZA.SKIN")).Trim, File.ReadAllText(Path.Combine(NewSkin, "BRIMEZA.SKIN")))
        ' The folder must hold exactly six files, the skin file and five PNG images, compared in
        ' name order.
        Assert.Equal({"BG.PNG", "BRIMEZA.SKIN", "BUTTONBG.PNG", "CELLBG.PNG", "LOGO.PNG", "SPLASH.PNG"}, Directory.GetFiles(NewSkin).Select(Function(n) Path.GetFileName(n)).OrderBy(Function(n) n))
        Assert.Equal(Image.FromFile(Path.Combine(Folder, "SKIN20", "LOGO.PNG")).Size, Image.FromFile(Path.Combine(NewSkin, "LOGO.PNG")).Size)
        Assert.Equal("RalbeVel Skin Designer", Told)
        ' The clipboard ends up holding the new folder's path with a trailing slash.
        Assert.Equal(NewSkin & "/", Clipboard.GetText())
        Assert.Equal("", Errors())
    End Sub

    <Fact>
    Public Sub ASerialSeriesIsAddedAndEditedInTheFormAndGivesItsNextNumbers()
        Start()
        Clipboard.Clear()
        Dim Status As New List(Of String)
        Studio(Of SerialNumber)(Function(s) s.lblSerialNumber, Sub(f)
                                                                  ' The four saves try series 5, a second series 5, a
                                                                  ' series 6 with the title already used by 5, and a
                                                                  ' series 6 with a new title; only the first and last
                                                                  ' are stored.
                                                                  For Each Kind As String() In {New String() {"5", "Receipt No"}, New String() {"5", "Invoice No"}, New String() {"6", "Receipt No"}, New String() {"6", "Card No"}}
                                                                      f.txtSerialNumber.Text = Kind(0) : f.txtTitle.Text = Kind(1) : f.txtPrefix.Text = "R-" : f.txtValue.Text = "41" : f.cmbFormat.Text = "0000"
                                                                      Press(f, Keys.Control Or Keys.S)
                                                                      Status.Add(f.lblStatus.Text)
                                                                  Next
                                                                  ' Row 0 is series 5, so loading it and saving with
                                                                  ' the postfix /A updates it in place.
                                                                  f.dgvSerialNumber.CurrentCell = f.dgvSerialNumber("colSerialNoPrompt", 0)
                                                                  Raise(f, "SetDataToControls")
                                                                  f.txtPostfix.Text = "/A"
                                                                  Press(f, Keys.Control Or Keys.S)
                                                                  ' Ctrl+E runs while both series are live, so the
                                                                  ' enum lists RECEIPT_NO = 5 and CARD_NO = 6.
                                                                  Press(f, Keys.Control Or Keys.E)
                                                                  f.dgvSerialNumber.CurrentCell = f.dgvSerialNumber("colSerialNoPrompt", 1)
                                                                  ' Series 6 is removed next; it stays in the table
                                                                  ' with IsDeleted True, its value 41 and an empty
                                                                  ' postfix.
                                                                  SayYes(Sub() Raise(f, "RemoveSerialNumber"))
                                                              End Sub)
        Assert.Equal({"", "Serial Number 5 Already Present", "Serial Number Title Receipt No Already Present", ""}, Status)
        Assert.Equal("Enum SerialNumber" & vbCrLf & "RECEIPT_NO = 5" & vbCrLf & "CARD_NO = 6" & vbCrLf & "End Enum", Clipboard.GetText())
        Dim Series As New SerialNos20(ApplicationInfo.ApplicationAutoID, "0", "0")
        ' The stored 41 plus 1 is padded by the 0000 format and wrapped in the prefix and postfix,
        ' which gives R-0042/A.
        Assert.Equal("R-0042/A", Series(5, SerialNos20.SerialNumberType.GET_NEXT_NO_STRING))
        ' The previous call moved the stored value to 42, so this one gives 43, the value
        ' ST_SerialNos holds at the end.
        Assert.Equal(43.0, Series(5, SerialNos20.SerialNumberType.GET_NEXT_NO_VALUE))
        Assert.Equal("5 Receipt No R- 43 /A 0000 False|6 Card No R- 41  0000 True", Rows("SELECT SerialNoID, SerialNoPrompt, SerialNoPrefix, SerialNoValue, SerialNoPostFix, SerialNumberFormat, IsDeleted FROM ST_SerialNos ORDER BY SerialNoID"))
        Assert.Equal("", Errors())
    End Sub

    ''' <summary>Opens the printer settings from the main window; Respond gets the form.</summary>
    Private Sub PrinterSettings(ByVal Respond As Action(Of PrinterSetting))
        ' The printer settings screen opens from the main window's lblPrinterSettings label.
        OpenScreen("lblPrinterSettings", Respond)
    End Sub

    <Fact>
    Public Sub ALookupListIsFilledRenamedPrunedAndReorderedFromThePrinterSettings()
        Start()
        Dim Counters As String = Nothing
        PrinterSettings(Sub(p)
                            ' Choosing the second separator makes the prompts added below the ones
                            ' read back with PromptSeparator 2021.
                            p.cmbSeparatorID.SelectedIndex = 1
                            Using New Answer(Of Prompt)(Sub(f)
                                                            ' The repeated Bar is not stored a second time;
                                                            ' PromptValues 1, 2 and 3 follow the order in which
                                                            ' Kitchen, Bar and Bakery were added.
                                                            For Each Tag As String In {"Kitchen", "Bar", "Bakery", "Bar"}
                                                                f.txtPromptTag.Text = Tag
                                                                Press(f, Keys.Control Or Keys.S)
                                                            Next
                                                            ' Row 2 is Bakery, which keeps PromptValue 3 after
                                                            ' it is renamed Pastry.
                                                            f.dgvCategory.CurrentCell = f.dgvCategory("colPromptTag", 2)
                                                            Raise(f, "EditPrompt")
                                                            f.txtPromptTag.Text = "Pastry"
                                                            Press(f, Keys.Control Or Keys.S)
                                                            ' Row 1 is Bar; removing it keeps the row with
                                                            ' IsIgnored True and records the message "Bar
                                                            ' removed".
                                                            f.dgvCategory.CurrentCell = f.dgvCategory("colPromptTag", 1)
                                                            SayYes(Sub() Raise(f, "RemovePrompt"))
                                                            ' After Ctrl+Home, the grid is focused and the row
                                                            ' at index 1 is moved up with Ctrl+Up; the expected
                                                            ' priorities, Pastry 0 and Grill 1, show that this
                                                            ' row was Pastry.
                                                            Press(f, Keys.Control Or Keys.Home)
                                                            f.dgvCategory.CurrentCell = f.dgvCategory("colPromptTag", 1)
                                                            f.dgvCategory.Focus()
                                                            Press(f, Keys.Control Or Keys.Up)
                                                            ' A renamed row keeps its place.
                                                            f.dgvCategory.CurrentCell = f.dgvCategory.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("colPromptTag").Value) = "Kitchen").Cells("colPromptTag")
                                                            Raise(f, "EditPrompt")
                                                            f.txtPromptTag.Text = "Grill"
                                                            Press(f, Keys.Control Or Keys.S)
                                                            Click(f.lblExit)
                                                        End Sub)
                                ' F7 opens the Prompt form that the Answer above handles.
                                Press(p, Keys.F7)
                            End Using
                            ' Once the Prompt form has closed, the reference groups list ALL first
                            ' and then the names in alphabetical order.
                            Counters = String.Join("|", p.cmbReferenceGroup.Items.Cast(Of DataRowView).Select(Function(r) r("DisplayMember")))
                        End Sub)
        ' Ordering by IsIgnored and then PromptPriority puts the live prompts first in their new
        ' order and Bar last.
        Assert.Equal("Pastry 3 0 False|Grill 1 1 False|Bar 2 0 True", Rows("SELECT PromptTag, PromptValue, PromptPriority, IsIgnored FROM ST_Prompts WHERE PromptSeparator = 2021 ORDER BY IsIgnored, PromptPriority"))
        Assert.Equal("ALL|Bar|Grill|Pastry", Counters)
        Assert.Equal("Bar removed", Messages.Last)
        Assert.Equal("", Errors())
    End Sub

    <Fact>
    Public Sub PrinterSettingsKeepAPrinterPerMachineGroupAndReport()
        Start()
        Dim Machine As String = License.Info.LocalMACAddress, Pick As String = Nothing, Seen As New List(Of String)
        ' Two kinds of ShowChoice are answered: the machine list gets Pick typed into its search,
        ' and any other list gets the title of its first result.
        Using New Answer(Of ShowChoice)(Sub(f)
                                             f.txtSearch.Text = If(f.lblTitle.Text = "Select Machine", Pick, f.dgvSearchResult("colResultTitle", 0).Value.ToString)
                                             Raise(f, "RerutnValueFromGrid")
                                         End Sub)
            PrinterSettings(Sub(f)
                                ' Receipt is saved twice, and the second attempt is refused as
                                ' "Duplicate Printer Setting.", the third message. The ALL row
                                ' uses port printing with LPT1.
                                For Each Report As String In {"Receipt", "ALL", "Receipt"}
                                    f.cmbReferenceGroup.SelectedIndex = f.cmbReferenceGroup.FindStringExact(Report)
                                    f.chkIsPortPrinting.Checked = Report = "ALL" : f.txtPrinterTitle.Text = "LPT1"
                                    ' Pick is set before SelectMachinName opens the machine list,
                                    ' so the handler types the value for this round: ALL, or this
                                    ' machine's name.
                                    Pick = If(Report = "ALL", "ALL", Environment.MachineName)
                                    Raise(f, "LoadPrinterNames")
                                    Raise(f, "SelectMachinName")
                                    f.txtNarration.Text = Report & " slips"
                                    Press(f, Keys.Control Or Keys.S)
                                Next
                                ' Row 1 is the Receipt setting. Loading it shows the "Updating"
                                ' status, and saving with skip printing checked changes that row.
                                f.dgvSearchResult.CurrentCell = f.dgvSearchResult("colTitle", 1)
                                Raise(f, "SetDataToControls")
                                Seen.Add(f.lblFormStatus.Text)
                                f.chkIsSkipPrinting.Checked = True
                                Press(f, Keys.Control Or Keys.S)
                                ' Row 0, the ALL setting, is removed, which leaves one row, the
                                ' Receipt setting on this machine.
                                f.dgvSearchResult.CurrentCell = f.dgvSearchResult("colTitle", 0)
                                SayYes(Sub() Raise(f, "RemovePrinterSetting"))
                                Seen.Add(f.lblResultCount.Text & " " & f.dgvSearchResult("colTitle", 0).Value & " " & f.dgvSearchResult("colMachineName", 0).Value)
                            End Sub)
        End Using
        ' The Receipt row is expected to hold this printer name instead of the typed LPT1, or "Not
        ' Available" when no printer is installed; the port-printing ALL row keeps LPT1.
        Dim Printer As String = If(Printing.PrinterSettings.InstalledPrinters.Count = 0, "Not Available", Printing.PrinterSettings.InstalledPrinters(0))
        Assert.Equal({"Printer Setting for ' Reports Receipt [" & Environment.MachineName & "]' Updated Successfully", "Printer Setting for ' Reports ALL [ALL]' Updated Successfully", "Duplicate Printer Setting."}, Messages.Take(3))
        ' ReferenceGroupID puts the Receipt row (11) before the ALL row (9999); the Receipt row
        ' carries this machine's MAC address, while the ALL row has MachineID 0 and IsDeleted
        ' True.
        Assert.Equal("2024 11 " & Printer & " Receipt slips True False " & Machine & " False|2024 9999 LPT1 ALL slips False True 0 True", Rows("SELECT SeparatorID, ReferenceGroupID, PrinterTitle, Narration, IsSkipPrinting, IsPortPrinting, MachineID, IsDeleted FROM ST_PrinterSettings ORDER BY ReferenceGroupID"))
        Assert.Equal({"Updating Reports Receipt [" & Environment.MachineName & "]", "1 Printer Setting(s). Reports Receipt " & Environment.MachineName}, Seen)
        Assert.Equal("", Errors())
    End Sub
End Class
