''' <summary>
''' Asks for the user (ID, mobile number or e-mail address) and password until they match or the
''' form is closed. LogIn checks them as ChangePassword does, refuses a suspended user and one
''' outside his days and hours, opens the login session
''' (ST_UP_AccessLog) and sets the current user and the prompts.
''' </summary>
Public Class Login
    Private Sub ApplySkin()
        Try
            DLLObjects.Skin.SkinForm(Me)
            DLLObjects.Skin.SkinTitle(Me.lblTitle, Nothing)
            DLLObjects.Skin.SkinPanel(Me.pnlMain, Nothing)
        Catch SkinException As Exception
            Call RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub

    Private Sub FormLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Me.ApplySkin()
        lblTitle.Text = "Login ( " & ApplicationInfo.ApplicationTitle & " )"
    End Sub

    Private Sub KeyOperations(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape : Me.Close()
            Case Keys.Enter : SelectLogin(Nothing, Nothing)
        End Select
    End Sub

    Private Sub SelectLogin(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSelect.Click
        Try
            If LogIn(txtUserName.Text.Trim, txtPassward.Text.Trim) Then
                Me.DialogResult = DialogResult.OK
                Me.Close()
            Else
                Call RalbeVel20Functions.DisplayStatusMessage("ACCESS DENIED: Incorrect User Name or Password", lblStatus, Color.Red, True)
                txtPassward.Clear()
                txtUserName.Focus()
            End If
        Catch ex As Exception
            Call RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub

    Private Sub CloseForm(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblReturn.Click
        Me.Close()
    End Sub

    Public Shared Function LogIn(ByVal UserName As String, ByVal Password As String) As Boolean
        Dim Found As DataTable = DB.LoadParameterTable("SELECT UserInfoAutoID FROM ST_UP_UserInfo20 WHERE (UserID=? OR UserMobileNumber=? OR UserEmailAddress=?) AND IsDeleted=0", UserName, UserName, UserName)
        If Found.Rows.Count = 0 Then Return False
        Dim User As New UserInfo20(Found.Rows(0)("UserInfoAutoID").ToString)
        If User.UserInfoAutoID = Nothing OrElse RalbeVel20Functions.Decrypt(User.UserPassword, User.UserKey) <> Password Then Return False
        If Not MayLogInNow(User) Then Return False

        User.LoginInfo = New UP_AccessLog(Nothing)
        User.LoginInfo.ApplicationAutoID = ApplicationInfo.ApplicationAutoID
        User.LoginInfo.UserAutoID = User.UserInfoAutoID
        User.LoginInfo.CompanyID = User.OrganizationID
        User.LoginInfo.LocationID = User.LocationID
        User.LoginInfo.Update()
        DLLObjects.CurrentUser = User
        DLLObjects.Prompts = New Prompts20(User.OrganizationID, User.LocationID)
        Return True
    End Function

    ''' <summary>
    ''' False for a suspended user, and on a day or at an hour UserManagement does not allow him:
    ''' UserAccessDay is seven '1'/'0', Sunday first, '1' allowed; UserAccessTime is HHmmHHmm, from
    ''' and to, a to before the from running past midnight and equal ones the whole day. An empty
    ''' or malformed value restricts nothing.
    ''' </summary>
    Private Shared Function MayLogInNow(ByVal User As UserInfo20) As Boolean
        If User.IsSuspended Then Return False
        Dim Moment As Date = DB.GetDateTime(0)
        If User.UserAccessDay Like "[01][01][01][01][01][01][01]" AndAlso User.UserAccessDay.Chars(Moment.DayOfWeek) = "0" Then Return False
        If Not User.UserAccessTime Like "########" Then Return True
        Dim FromTime As String = User.UserAccessTime.Substring(0, 4), ToTime As String = User.UserAccessTime.Substring(4), Time As String = Moment.ToString("HHmm")
        If FromTime < ToTime Then Return FromTime <= Time AndAlso Time <= ToTime
        Return FromTime = ToTime OrElse Time >= FromTime OrElse Time <= ToTime
    End Function
End Class
