''' <summary>The start and licence, the login, the main window.</summary>
Public Class StartTests
    <Fact>
    Public Sub FirstStartWritesTheKeyAndAsksForARestartThenTheSecondStartGoesOn()
        FreshInstall(FirstStart:=True)
        ' The first start writes a demo key and returns False with a restart request. The second
        ' start then goes on.
        Assert.False(Splash())
        Assert.Contains("Restart", String.Join("|", Messages))
        Assert.True(File.ReadAllText(Path.Combine(Folder, "LICENSE.Key")).Contains("DEMO"))
        Assert.True(Splash())
        Assert.True(License.Info.IsDemoVersion)
        Assert.Equal("MelmeRia", ApplicationInfo.ApplicationTitle)
    End Sub

    <Fact>
    Public Sub TheDemoEndsAtItsCount()
        Start()
        ' 100 memberships are enough for the demo count to stop the start.
        For i As Integer = 1 To 100
            DB.Execute("INSERT INTO ST_Membership (MembershipAutoID) VALUES ('M" & i & "')")
        Next
        Assert.False(Splash())
    End Sub

    <Fact>
    Public Sub LoginChecksThePasswordAndOpensASession()
        Start()
        ' A wrong password and an unknown user are both refused before the right pair is accepted.
        Assert.False(Login.LogIn("999", "wrong"))
        Assert.False(Login.LogIn("nobody", AdminPassword))
        Assert.True(Login.LogIn("999", AdminPassword))
        Assert.Equal("Administrator", CurrentUser.UserTitle)
        ' The login writes exactly one access-log row, keyed by the session's authentication
        ' signature.
        Assert.Equal(1, CInt(DB.GetRowCount("ST_UP_AccessLog", "UserAutoID='" & CurrentUser.UserInfoAutoID & "' AND AccessLogAutoID='" & CurrentUser.LoginInfo.AuthenticationSignature & "'")))
        Assert.NotNull(Prompts)
        Assert.Equal("", Errors())
    End Sub

    <Fact>
    Public Sub LoginRefusesASuspendedUserAndOneOutsideHisDaysOrHours()
        Start()
        ' The database clock is used, so the day and hour windows agree with what the login reads.
        Dim Moment As Date = DB.GetDateTime(0)
        Dim Refused As Func(Of String, Boolean) = Function(Change)
                                                      ' Each case resets the user to not suspended, all
                                                      ' days allowed and hours 0000–2359, then applies one
                                                      ' change.
                                                      DB.Execute("UPDATE ST_UP_UserInfo20 SET IsSuspended=0, UserAccessDay='1111111', UserAccessTime='00002359', " & Change)
                                                      Return Not Login.LogIn("999", AdminPassword)
                                                  End Function
        Assert.True(Refused("IsSuspended=1"))
        ' The day string has one character per day of the week, starting from Sunday at index 0.
        ' On a Wednesday (3) it becomes "1110111".
        Assert.True(Refused("UserAccessDay='" & "1111111".Remove(Moment.DayOfWeek, 1).Insert(Moment.DayOfWeek, "0") & "'"))
        ' A window from one to two hours ahead excludes the current time. The next window, from
        ' one hour back to one hour ahead, includes it.
        Assert.True(Refused("UserAccessTime='" & Moment.AddHours(1).ToString("HHmm") & Moment.AddHours(2).ToString("HHmm") & "'"))
        Assert.False(Refused("UserAccessTime='" & Moment.AddHours(-1).ToString("HHmm") & Moment.AddHours(1).ToString("HHmm") & "'"))
        ' A new user's hours (from 00:00 to 00:00) are the whole day; an empty or malformed value restricts nothing.
        Assert.False(Refused("UserAccessTime='00000000'"))
        Assert.False(Refused("UserAccessDay='', UserAccessTime='9:00'"))
        Assert.Equal("", Errors())
    End Sub

    <Fact>
    Public Sub TheLoginFormRefusesAWrongPasswordAndTakesTheRightOne()
        Start()
        Dim Form As New Login()
        Form.Show()
        Form.txtUserName.Text = "999"
        Form.txtPassward.Text = "wrong"
        ' A wrong password shows "ACCESS DENIED" in the status label. The right one then closes
        ' the form with OK.
        Raise(Form, "SelectLogin")
        Assert.Contains("ACCESS DENIED", Form.lblStatus.Text)
        Form.txtPassward.Text = AdminPassword
        Raise(Form, "SelectLogin")
        Assert.Equal(DialogResult.OK, Form.DialogResult)
    End Sub

    <Fact>
    Public Sub TheProgramLogsInFromLoginConfigRunsTheMainWindowAndLogsOutOnExit()
        ' This is marked as a first start only when no key file exists yet.
        FreshInstall(Not File.Exists(Path.Combine(Folder, "LICENSE.Key")))
        ' The user name and password come first in this "~"-separated line.
        File.WriteAllText(Path.Combine(Folder, "LOGIN.CONFIG"), "999~" & AdminPassword & "~COM1~False")
        Try
            ' The registration reminder is skipped and the main window closes as soon as it opens,
            ' so Main can return.
            Using Remind As New Answer(Of Register)(Sub(f) f.cmdSkip.PerformClick()), Leave As New Answer(Of MainWindow)(Sub(f) f.Close())
                MelmeRia.Start.Main()
                ' A first run that only asked for a restart leaves no user, so Main runs a second
                ' time.
                If CurrentUser Is Nothing Then MelmeRia.Start.Main()
            End Using
        Finally
            ' The file is deleted even on failure, so later tests do not log in automatically.
            File.Delete(Path.Combine(Folder, "LOGIN.CONFIG"))
        End Try
        Assert.Equal("Administrator", CurrentUser.UserTitle)
        Assert.Equal(ConnectionState.Closed, DB.DBConnection.State)
        ' Leaving the main window closes the connection and marks the session's access-log row as
        ' logged out.
        Assert.True(CBool(DB.LoadParameterTable("SELECT IsLoggedOut FROM ST_UP_AccessLog WHERE AccessLogAutoID=?", CurrentUser.LoginInfo.AccessLogAutoID).Rows(0)(0)))
    End Sub
End Class
