Imports MelmeRia.Tests.MembersTests

''' <summary>Users and their access, change history, the management studio, application info, web camera, speech.</summary>
Public Class UsersTests
    ''' <summary>Opens the management studio from the main window and clicks its tool Tool; Respond gets the form of type T it opens.</summary>
    Private Sub OpenTool(Of T As Form)(ByVal Tool As String, ByVal Respond As Action(Of T))
        ' The handler runs Respond and then closes the tool form, so no Respond has to close it.
        ' The Answer is disposed at End Using, so it only covers forms of type T that open during
        ' the OpenScreen call below.
        Using New Answer(Of T)(Sub(f)
                                   Respond(f)
                                   f.Close()
                               End Sub)
            ' Controls.Find with True searches nested containers as well. Indexing (0) throws if
            ' no control is named Tool, so a misspelled tool name fails the test at this line.
            OpenScreen(Of RalbeVelFrameWorkManagementStudio)("lblManagementStudio", Sub(f) Click(f.Controls.Find(Tool, True)(0)))
        End Using
    End Sub

    <Fact>
    Public Sub UsersAreAddedWithDaysAndHoursGrantedRevokedAndCopiedRightsFoundEditedAndTheLoginLogExported()
        Start()
        ' Two access rights are seeded for the current application, so the rights grid has two
        ' rows and lblResultCount reads "n / 2".
        DB.Execute("INSERT INTO ST_UP_AccessRights (AccessRightAutoID, ApplicationAutoID, AccessRightTitle, AccessRightID) VALUES ('R1', '" & ApplicationInfo.ApplicationAutoID & "', 'Backup', 1), ('R2', '" & ApplicationInfo.ApplicationAutoID & "', 'Receipts', 2)")
        ' Removing an earlier export means the check at the end only reads the file written by
        ' this run.
        File.Delete(Path.Combine(Folder, "Reports", "AccessLog.CSV"))
        Dim Counts As New List(Of String), Found As String = Nothing
        OpenTool(Of UserManagement)("lblUserPortfolio", Sub(f)
                                                            f.txtUserTitle.Text = "Meera" : f.txtUserID.Text = "101" : f.txtUserPassword.Text = "pw1"
                                                            f.chkSunday.Checked = False
                                                            f.dtpFromTime.Value = Date.Today.AddHours(9) : f.dtpToTime.Value = Date.Today.AddHours(18.5)
                                                            Click(f.lblUpdate)
                                                            ' Rows 0, 1, 0 toggle the rights: granting row 0
                                                            ' gives 1 / 2, granting row 1 gives 2 / 2, and
                                                            ' raising row 0 again revokes it, back to 1 / 2.
                                                            ' That leaves Meera with R2 alone.
                                                            For Each Row As Integer In {0, 1, 0}
                                                                f.dgvUserAccessRights.CurrentCell = f.dgvUserAccessRights("colAccessRightTitle", Row)
                                                                SayYes(Sub() Raise(f, "GranAccessRightsToUser"))
                                                                Counts.Add(f.lblResultCount.Text)
                                                            Next
                                                            Click(f.lblAddNew)
                                                            f.txtUserTitle.Text = "Kiran" : f.txtUserID.Text = "102" : f.txtUserPassword.Text = "pw2"
                                                            Click(f.lblUpdate)
                                                            ' The choice dialog that the copy opens is answered
                                                            ' by raising its grid-return handler. Per the assert
                                                            ' below, Kiran ends up with the same rights as
                                                            ' Meera, only R2.
                                                            Using New Answer(Of ShowChoice)(Sub(c) Raise(c, "RerutnValueFromGrid"))
                                                                SayYes(Sub() Click(f.lblCopyAccessRights))
                                                            End Using
                                                            f.txtSearch.Text = "Meera"
                                                            Click(f.lblFind)
                                                            ' Found packs the user ID, password, Sunday and
                                                            ' Monday flags and the from-time into one string, so
                                                            ' a single assert checks that Find reloaded every
                                                            ' field.
                                                            Found = f.txtUserID.Text & " " & f.txtUserPassword.Text & " " & f.chkSunday.Checked & f.chkMonday.Checked & " " & f.dtpFromTime.Text
                                                            f.txtMobileNumber.Text = "98200"
                                                            Click(f.lblUpdate)
                                                            Click(f.lblExportToExcel)
                                                        End Sub)
        Assert.Equal("1 / 2|2 / 2|1 / 2", String.Join("|", Counts))
        Assert.Equal("101 pw1 FalseTrue 09:00", Found)
        ' The days string runs Sunday first, so Meera's unchecked Sunday gives 0111111. The times
        ' 9 and 18.5 hours pack into 09001830. Kiran was never edited and keeps the defaults
        ' 1111111 and 00000000. The row with UserID 999 is left out, so only the two users added
        ' here are compared.
        Assert.Equal("Kiran 102  1111111 00000000|Meera 101 98200 0111111 09001830", Rows("SELECT UserTitle, UserID, UserMobileNumber, UserAccessDay, UserAccessTime FROM ST_UP_UserInfo20 WHERE UserID <> '999' ORDER BY UserTitle"))
        Assert.Equal("Kiran R2|Meera R2", Rows("SELECT U.UserTitle, R.AccessRightAutoID FROM ST_UP_UserAccessRights R JOIN ST_UP_UserInfo20 U ON R.UserAutoID = U.UserInfoAutoID WHERE R.IsDeleted = 0 ORDER BY U.UserTitle"))
        ' The export writes quoted CSV fields: the application title, the user and the machine
        ' name.
        Assert.Contains("""MelmeRia"",""Administrator"",""" & Environment.MachineName & """", File.ReadAllText(Path.Combine(Folder, "Reports", "AccessLog.CSV")))
        Assert.Equal("", Errors())
    End Sub

    <Fact>
    Public Sub AUsersAccessIDIsSavedLoadedAndRemoved()
        Start()
        Dim Opened As Integer, Loaded As String = Nothing
        Using New Answer(Of AccessIDManagement)(Sub(f)
                                                     Opened += 1
                                                     If Opened = 1 Then
                                                         f.txtRFIDH.Text = "1A2B" : f.txtBarcode.Text = "B-1" : f.txtReferenceNumber.Text = "R-9"
                                                         Click(f.lblSave)
                                                     Else
                                                         ' RFIDD is not typed in. It is filled as the decimal
                                                         ' value of the hex RFIDH: 1A2B is 1·4096 + 10·256 +
                                                         ' 2·16 + 11 = 6699.
                                                         Loaded = String.Join(" ", f.txtRFIDH.Text, f.txtRFIDD.Text, f.txtBarcode.Text, f.txtReferenceNumber.Text)
                                                         SayYes(Sub() Click(f.lblRemove))
                                                     End If
                                                     f.Close()
                                                 End Sub)
            OpenTool(Of UserManagement)("lblUserPortfolio", Sub(f)
                                                                ' Finding Administrator first makes the current user
                                                                ' the record whose access ID is edited.
                                                                f.txtSearch.Text = "Administrator"
                                                                Click(f.lblFind)
                                                                Raise(f, "KeyOperations", New KeyEventArgs(Keys.Control Or Keys.I))
                                                                Raise(f, "KeyOperations", New KeyEventArgs(Keys.Control Or Keys.I))
                                                            End Sub)
        End Using
        Assert.Equal("1A2B 6699 B-1 R-9", Loaded)
        ' Remove keeps the row and sets IsDeleted. The row's ReferenceAutoID is the user's
        ' UserInfoAutoID.
        Assert.Equal(CurrentUser.UserInfoAutoID & " 1A2B 6699 B-1 R-9 True", Rows("SELECT ReferenceAutoID, RFIDH, RFIDD, Barcode, ReferenceNumber, IsDeleted FROM ST_UP_AccessID"))
        Assert.Equal("", Errors())
        ' A record without a template, loaded after one with a template, is saved without it.
        Dim Fingered As New AccessID20 With {.ReferenceAutoID = "U1", .BiometricNumber = New Byte() {1, 2, 3}}
        Fingered.Update()
        Dim Plain As New AccessID20 With {.ReferenceAutoID = "U2"}
        ' Its first insert fails (the table is away); saved again, the record is there.
        DB.Execute("ALTER TABLE ST_UP_AccessID RENAME TO ST_UP_AccessID_Away")
        Plain.Update()
        DB.Execute("ALTER TABLE ST_UP_AccessID_Away RENAME TO ST_UP_AccessID")
        Plain.Update()
        Dim Reader As New AccessID20
        ' Loading U1 first leaves its template bytes in the reader before U2 is loaded into the
        ' same object.
        Reader.Load("U1", AccessID20.FilterType.REFERENCE)
        Reader.Load("U2", AccessID20.FilterType.REFERENCE)
        Reader.Barcode = "B-2"
        Reader.Update()
        ' The trailing space is the empty BiometricNumber column. Saving through the reader must
        ' not carry U1's bytes over to U2.
        Assert.Equal("U2 B-2 ", Rows("SELECT ReferenceAutoID, Barcode, BiometricNumber FROM ST_UP_AccessID WHERE ReferenceAutoID='U2'"))
    End Sub

    <Fact>
    Public Sub TheChangeHistoryOfAMemberListsEachSaveWithUserAndMachine()
        Start()
        Dim Log As String = Nothing
        Using New Answer(Of AccessLog)(Sub(f)
                                            Log = f.lblResultCount.Text & " " & f.dgvLog("colLogUser", 1).Value & " " & f.dgvLog("colLogMachine", 1).Value
                                            f.Close()
                                        End Sub)
            OpenScreen(Of ContactsManager)("lblMembers", Sub(f)
                                                             f.txtName.Text = "Ravi"
                                                             ' The first UpdateData saves the new member and the
                                                             ' second saves the city change. Those two saves are
                                                             ' the two changes the history counts.
                                                             Raise(f, "UpdateData")
                                                             f.txtResidenceCity.Text = "Pune"
                                                             Raise(f, "UpdateData")
                                                             ' Ctrl+Shift+F12 opens the change history. Its
                                                             ' handler reads row 1, the second save, for the user
                                                             ' and the machine.
                                                             Raise(f, "KeyOperations", New KeyEventArgs(Keys.Control Or Keys.Shift Or Keys.F12))
                                                         End Sub)
        End Using
        Assert.Equal("2 Change(s) Found. Administrator " & Environment.MachineName, Log)
        Assert.Equal("", Errors())
    End Sub

    <Fact>
    Public Sub TheStudioPutsGuidsOnTheClipboardAndShowsTheSAPasswordOfACode()
        Start()
        ' The clipboard is emptied so that only GUIDs generated by this test are counted.
        Clipboard.Clear()
        ' Both dialogs are answered within one Using. The numeric box asks how many GUIDs to make
        ' and the single-line input takes the code.
        Using Count As New Answer(Of NumericInputBox)(Sub(f)
                                                          f.txtNote.Text = "3"
                                                          Click(f.lblSelect)
                                                      End Sub), Code As New Answer(Of SingleLineInput)(Sub(f)
                                                                                                            f.txtInput.Text = "12345678"
                                                                                                            f.cmdOK.PerformClick()
                                                                                                        End Sub)
            OpenScreen(Of RalbeVelFrameWorkManagementStudio)("lblManagementStudio", Sub(f)
                                                                                        Click(f.lblGenerateGUID)
                                                                                        Click(f.lblSAPassword)
                                                                                    End Sub)
        End Using
        ' The clipboard text is split on line breaks, and only the lines that parse as GUIDs are
        ' counted. The answer 3 should yield three of them.
        Assert.Equal(3, Clipboard.GetText().Split({vbNewLine}, StringSplitOptions.None).Count(Function(g) Guid.TryParse(g, Nothing)))
        ' Only the first six digits of the password are fixed. The last two may vary.
        Assert.Matches("^SA Password for 12345678\s+486018\d\d$", Messages.Single())
        Assert.Equal("", Errors())
    End Sub

    <Fact>
    Public Sub TheApplicationInfoIsShownAndSaved()
        Start()
        ' A release date left empty in the table loads as today and keeps the other fields.
        DB.Execute("UPDATE ST_UP_Application SET ApplicationReleaseDate='', SupportTelephone='020 5555'")
        Dim Shown As String = Nothing
        OpenTool(Of Applications)("lblApplication", Sub(f)
                                                        Shown = f.txtApplicationTitle.Text & " " & f.txtApplicationID.Text & " " & f.txtApplicationVersion.Text
                                                        f.txtApplicationVersion.Text = "1.1"
                                                        f.txtSupportEMail.Text = "help@melmeria.test"
                                                        Click(f.lblSave)
                                                    End Sub)
        ' The fields are read before the version is changed, so they show the stored values.
        Assert.Equal("MelmeRia MELM 1.0", Shown)
        Assert.Equal("MelmeRia MELM 1.1 help@melmeria.test 020 5555", Rows("SELECT ApplicationTitle, ApplicationID, ApplicationVersion, SupportEMail, SupportTelephone FROM ST_UP_Application"))
        Assert.Equal("", Errors())
    End Sub

    <Fact>
    Public Sub TheWebCameraCountsDownAndSavesAPicture()
        Start()
        Dim Picture As String = Path.Combine(Folder, "WebCam.jpg"), Countdown As New List(Of String)
        File.Delete(Picture)
        ' One click starts the countdown. Each timer tick is raised by hand, so the test controls
        ' the timing.
        OpenScreen(Of WebCam)("lblWebCam", Sub(f)
                                               Click(f.cmdCapture)
                                               For i As Integer = 1 To 4
                                                   Raise(f, "tmrClick_Tick")
                                                   Countdown.Add(f.cmdCapture.Text)
                                               Next
                                           End Sub)
        ' The button caption reads 3, 2 and 1, then is empty after the fourth tick. Joining the
        ' four captions gives the trailing space.
        Assert.Equal("3 2 1 ", String.Join(" ", Countdown))
        ' Image.FromFile keeps the file open until the image is disposed. The Using releases it,
        ' and a positive width shows a readable picture was written.
        Using Saved As Image = Image.FromFile(Picture)
            Assert.True(Saved.Width > 0)
        End Using
        Assert.Equal("", Errors())
    End Sub

    <Fact>
    Public Sub TheVoiceSpeaks()
        ' No Start is called, because the voice object is built on its own. The test asserts only
        ' the success flag, and Speak just has to return without throwing.
        Dim Voice As New PCVoice()
        Assert.True(Voice.Sucess)
        Voice.Speak("Welcome")
    End Sub
End Class
