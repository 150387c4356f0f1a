Public Class ChangePassword
    '+----------------------------------------------------------------------+
    '|			Declare Variables			                             |
    '+----------------------------------------------------------------------+
    Private MySQL As String = Nothing
    Private _UserID As String = Nothing

    '+----------------------------------------------------------------------+
    '|		    Sub New: Initialize any Class object(s)                      |
    '+----------------------------------------------------------------------+
    Public Sub New(Optional ByVal UserID As String = Nothing)
        Me.InitializeComponent()	'Needed by VB .NET
        Call Me.ApplySkin()	        'Apply the default UI control look
        Me._UserID = UserID
    End Sub

    '+----------------------------------------------------------------------+
    '|		    Sub: Apply Skin to this Screen	                             |
    '+----------------------------------------------------------------------+
    Private Sub ApplySkin()
        Try
            'Skin Page
            DLLObjects.Skin.SkinForm(Me)
            DLLObjects.Skin.SkinTitle(Me.lblTitle, Nothing)
            DLLObjects.Skin.SkinPanel(Me.pnlMain, Nothing)
        Catch SkinException As Exception
            Call RalbeVel20Functions.ShowError(Err)	'General error handler used throughout the application for screen level errors
        End Try
    End Sub

    '+----------------------------------------------------------------------+
    '|	    Event: Handles the Form Load event of the Form Object           |
    '+----------------------------------------------------------------------+
    Private Sub FormLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            txtUserName.Text = _UserID
        Catch LoadException As Exception
            Call RalbeVel20Functions.ShowError(Err)	'General error handler used throughout the application for screen level errors
        End Try
    End Sub

    '+----------------------------------------------------------------------+
    '|    Event: Handles all keyboard input (Any key that is pressed        |
    '|           while this Screen has Context Focus                        |
    '+----------------------------------------------------------------------+
    Private Sub KeyOperations(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                'Escape: Close the Form
                Case Keys.Escape
                    Me.Close()
                    'Enter on any field other than the Confirm Password Field causes the focus to move to the next input field
                Case Keys.Enter
                    If Me.txtConfirmPassword.Focused = True OrElse e.Modifiers = Keys.Control Then
                        'Change Password
                        Call Me.ChangeExistingPassword(Nothing, Nothing)
                    Else
                        System.Windows.Forms.SendKeys.Send("{TAB}")
                    End If
                    'Ctrl+Select: Change Password
                Case CType(e.Modifiers = Keys.Control, Integer) And CType(Keys.Enter, Integer)
                    Call Me.ChangeExistingPassword(Nothing, Nothing)
            End Select
        Catch KeysException As Exception
            Call RalbeVel20Functions.ShowError(Err)	'General error handler used throughout the application for screen level errors
        End Try
    End Sub

    '+----------------------------------------------------------------------+
    '|		Sub: Change Password For The Specified Account		        	 |
    '+----------------------------------------------------------------------+
    Private Sub ChangeExistingPassword(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSelect.Click
        Try
            'Validate: Fields
            If RalbeVel20Functions.ValidateTextInput(txtUserName, "Please Enter User Name", Me.lblStatus, RalbeVel20Functions.InputType.TEXT) = False Then Exit Sub
            If RalbeVel20Functions.ValidateTextInput(txtPassward, "Please Enter Password", Me.lblStatus, RalbeVel20Functions.InputType.TEXT) = False Then Exit Sub
            If RalbeVel20Functions.ValidateTextInput(txtNewPassword, "Please Enter New Password", Me.lblStatus, RalbeVel20Functions.InputType.TEXT) = False Then Exit Sub
            If RalbeVel20Functions.ValidateTextInput(txtConfirmPassword, "Please Enter Confirm Password", Me.lblStatus, RalbeVel20Functions.InputType.TEXT) = False Then Exit Sub
            If txtNewPassword.Text.Trim <> txtConfirmPassword.Text.Trim Then
                Call RalbeVel20Functions.DisplayStatusMessage("Password Do Not Match.", lblStatus, Color.Red, True)
                txtConfirmPassword.Focus()
                Exit Sub
            End If

            Dim UserID As String
            Dim CurrentPassword As String
            Dim NewPassword As String

            'Collect userid  and Password
            _UserID = txtUserName.Text.Trim
            CurrentPassword = txtPassward.Text.Trim
            NewPassword = txtNewPassword.Text.Trim
            Dim SafeUserID As String = _UserID.Replace("'", "''")
            Me.MySQL = "SELECT UserInfoAutoID " & _
                       "FROM ST_UP_UserInfo20 " & _
                       "WHERE (UserID='" & SafeUserID & "' " & _
                       "OR UserMobileNumber='" & SafeUserID & "' " & _
                       "OR UserEmailAddress='" & SafeUserID & "') " & _
                       "AND IsDeleted=0"
            Dim DR As System.Data.OleDb.OleDbDataReader
            DR = DLLObjects.DB.LoadDataReader(MySQL)
            UserID = Nothing
            If DR.Read Then
                UserID = DR("UserInfoAutoID").ToString
            End If
            DR.Close()

            Dim myUserInfoOBJ20 As New UserInfo20(UserID)
            Dim DecryptedPassword As Object
            DecryptedPassword = RalbeVel20Functions.Decrypt(myUserInfoOBJ20.UserPassword, myUserInfoOBJ20.UserKey)
            If DecryptedPassword <> CurrentPassword Then
                Call RalbeVel20Functions.DisplayStatusMessage("ACCESS DENIED: Incorrect User Name or Password", lblStatus, Color.Red, True)
                txtUserName.Focus()
                Exit Sub
            End If
            myUserInfoOBJ20.UserPassword = RalbeVel20Functions.Encrypt(NewPassword, myUserInfoOBJ20.UserKey)

            'Save the Password
            myUserInfoOBJ20.Update(Nothing)
            Call RalbeVel20Functions.DisplayStatusMessage("Password Changed Successfully", lblStatus, Color.Green, True)
        Catch ChgMyPasswordException As Exception
            Call RalbeVel20Functions.ShowError(Err)	'General error handler used throughout the application for screen level errors
        End Try
    End Sub

    '+----------------------------------------------------------------------+
    '|   Event: (LostFocus) to set the BackColor of the controls            |
    '+----------------------------------------------------------------------+
    Private Sub LostFocusForTextBox(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNewPassword.LostFocus, txtConfirmPassword.LostFocus, txtPassward.LostFocus, txtUserName.LostFocus
        DLLObjects.Skin.SetHoverColor(sender, Skin20.FocusType.LostFocus)
    End Sub

    '+----------------------------------------------------------------------+
    '|   Event: (GotFocus) to set the BackColor of the controls             |
    '+----------------------------------------------------------------------+
    Private Sub GotFocusForTextBox(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNewPassword.GotFocus, txtConfirmPassword.GotFocus, txtPassward.GotFocus, txtUserName.GotFocus
        DLLObjects.Skin.SetHoverColor(sender, Skin20.FocusType.GotFocus)
    End Sub

    '+----------------------------------------------------------------------+
    '|  Close this form                                                     |
    '+----------------------------------------------------------------------+
    Private Sub CloseForm(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblReturn.Click
        Me.Close()
    End Sub
End Class
