''' <summary>Jobs 1-3: the start and licence, the login, the main window.</summary>
Public Class StartTests
    <Fact>
    Public Sub FirstStartWritesTheKeyAndAsksForARestartThenTheSecondStartGoesOn()
        FreshInstall(FirstStart:=True)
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
        For i As Integer = 1 To 100
            DB.Execute("INSERT INTO ST_Membership (MembershipAutoID) VALUES ('M" & i & "')")
        Next
        Assert.False(Splash())
    End Sub

    <Fact>
    Public Sub LoginChecksThePasswordAndOpensASession()
        Start()
        Assert.False(Login.LogIn("999", "wrong"))
        Assert.False(Login.LogIn("nobody", AdminPassword))
        Assert.True(Login.LogIn("999", AdminPassword))
        Assert.Equal("Administrator", CurrentUser.UserTitle)
        Assert.Equal(1, CInt(DB.GetRowCount("ST_UP_AccessLog", "UserAutoID='" & CurrentUser.UserInfoAutoID & "' AND AccessLogAutoID='" & CurrentUser.LoginInfo.AuthenticationSignature & "'")))
        Assert.NotNull(Prompts)
        Assert.Equal("", Errors())
    End Sub

    <Fact>
    Public Sub TheLoginFormRefusesAWrongPasswordAndTakesTheRightOne()
        Start()
        Dim Form As New Login()
        Form.Show()
        Form.txtUserName.Text = "999"
        Form.txtPassward.Text = "wrong"
        Raise(Form, "SelectLogin")
        Assert.Contains("ACCESS DENIED", Form.lblStatus.Text)
        Form.txtPassward.Text = AdminPassword
        Raise(Form, "SelectLogin")
        Assert.Equal(DialogResult.OK, Form.DialogResult)
    End Sub

    <Fact>
    Public Sub TheProgramLogsInFromLoginConfigRunsTheMainWindowAndLogsOutOnExit()
        FreshInstall(Not File.Exists(Path.Combine(Folder, "LICENSE.Key")))
        File.WriteAllText(Path.Combine(Folder, "LOGIN.CONFIG"), "999~" & AdminPassword & "~COM1~False")
        Try
            Using Remind As New Answer(Of Register)(Sub(f) f.cmdSkip.PerformClick()), Leave As New Answer(Of MainWindow)(Sub(f) f.Close())
                MelmeRia.Start.Main()
                If CurrentUser Is Nothing Then MelmeRia.Start.Main()
            End Using
        Finally
            File.Delete(Path.Combine(Folder, "LOGIN.CONFIG"))
        End Try
        Assert.Equal("Administrator", CurrentUser.UserTitle)
        Assert.Equal(ConnectionState.Closed, DB.DBConnection.State)
        Assert.True(CBool(DB.LoadParameterTable("SELECT IsLoggedOut FROM ST_UP_AccessLog WHERE AccessLogAutoID=?", CurrentUser.LoginInfo.AccessLogAutoID).Rows(0)(0)))
    End Sub
End Class
