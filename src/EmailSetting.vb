' Shows the outgoing email settings on a skinned form and lets the user edit them. On load it
' creates an EmailSetting10, takes its Settings into MySettings and copies them into the text
' boxes. The update handler checks the boxes in a fixed order and stops at the first failure,
' showing a red message in lblStatus and moving focus to that box. When every check passes, it
' writes the trimmed values into MySettings, assigns them back and calls Update.
Imports System.Text.RegularExpressions
Public Class EmailSetting

    ''' <summary>
    ''' Both fields are set only in the load handler, so the update handler and LoadSetting depend
    ''' on Load having run first.
    ''' </summary>
    Private objEmailSetting As EmailSetting10
    Private MySettings As EmailSetting10.EmailParameters

    Private Sub EmailSettingLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            DLLObjects.Skin.SkinForm(Me)
            DLLObjects.Skin.SkinPanel(pnlEmailSetting, Nothing)
            DLLObjects.Skin.SkinTitle(lblTitle, Nothing)
            ' MySettings is filled from Settings here and must be set before LoadSetting reads it.
            objEmailSetting = New EmailSetting10(Nothing)
            MySettings = objEmailSetting.Settings
            LoadSetting()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub UpdateEmailSetting(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblUpdateEmailSetting.Click
        Try
            If Not ValidateControls(txtSenderTitle, "Please Enter Sender Title.", lblStatus) Then Exit Sub
            If Not ValidateControls(txtSenderEmail, "Please Enter Sender Email.", lblStatus) Then Exit Sub
            If Not ValideteEmailAddress(txtSenderEmail, "Please Enter Valid Email Address.", lblStatus) Then Exit Sub
            If Not ValidateControls(txtPassword, "Please Enter Password.", lblStatus) Then Exit Sub
            If Not ValidateControls(txtReplyEmail, "Please Enter Reply Email.", lblStatus) Then Exit Sub
            If Not ValideteEmailAddress(txtReplyEmail, "Please Enter Valid Email Address.", lblStatus) Then Exit Sub
            If Not ValidateControls(txtSMTPHost, "Please Enter SMTP Host.", lblStatus) Then Exit Sub
            ' CC is optional, so only a non-blank value is checked against the email pattern.
            If txtCC.Text.Trim <> vbNullString Then
                If Not ValideteEmailAddress(txtCC, "Please Enter Valid Email Address.", lblStatus) Then Exit Sub
            End If
            ' Val reads leading digits, so "587abc" gives 587, while "abc" or an empty box gives 0
            ' and is rejected here.
            If Val(txtSMTPPort.Text).ToString = 0 Then
                lblStatus.ForeColor = Color.Red
                lblStatus.Text = "Please Enter Valid SMTP Port."
                Exit Sub
            End If
            MySettings.SenderTitle = txtSenderTitle.Text.Trim
            MySettings.SenderEmail = txtSenderEmail.Text.Trim
            MySettings.Password = txtPassword.Text.Trim
            MySettings.ReplyTo = txtReplyEmail.Text.Trim
            MySettings.SMTPHost = txtSMTPHost.Text.Trim
            MySettings.SMTPPort = Val(txtSMTPPort.Text.Trim)
            MySettings.CC = txtCC.Text.Trim
            ' The edited parameters are assigned back to Settings before Update is called, so
            ' Update sees the new values.
            objEmailSetting.Settings = MySettings
            objEmailSetting.Update()
            lblStatus.ForeColor = Color.Green
            lblStatus.Text = "Email Setting Updated Successfully."
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Returns False for an empty box. A box holding only spaces passes because the text is not
    ''' trimmed here. If an exception is raised, the error is shown and the function ends without a
    ''' Return, so it yields False.
    ''' </summary>
    Private Function ValidateControls(ByVal txtTextBox As TextBox, _
                                     ByVal sInformation As String, _
                                     ByRef lblStatus As Label) As Boolean
        Try
            ' In VB, vbNullString compares equal to an empty string, so "" fails this check.
            If txtTextBox.Text = vbNullString Then
                lblStatus.Text = sInformation
                lblStatus.ForeColor = Color.Red
                txtTextBox.Focus()
                Return False
            End If
            Return True
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Function

    Private Function ValideteEmailAddress(ByVal txtTextBox As TextBox, _
                                            ByVal sInformation As String, _
                                            ByRef lblStatus As Label) As Boolean
        Try
            Dim omatch As Match = Regex.Match(Trim(txtTextBox.Text), "^([0-9a-zA-Z]([-.\w]*[0-9a-zA-Z])*@([0-9a-zA-Z][-\w]*[0-9a-zA-Z]\.)+[a-zA-Z]{2,})$", RegexOptions.IgnoreCase)
            If Not omatch.Success Then
                lblStatus.Text = sInformation
                lblStatus.ForeColor = Color.Red
                txtTextBox.Focus()
                Return False
            End If
            Return True
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Function

    ''' <summary>
    ''' One handler serves every text box, and sender identifies which box to recolour.
    ''' </summary>
    Private Sub LostFocusForTextBox(ByVal sender As Object, ByVal e As EventArgs) Handles txtSenderTitle.LostFocus, txtSMTPHost.LostFocus, txtSMTPPort.LostFocus, txtSenderEmail.LostFocus, txtReplyEmail.LostFocus, txtPassword.LostFocus, txtCC.LostFocus
        DLLObjects.Skin.SetHoverColor(sender, Skin20.FocusType.LostFocus)
    End Sub

    Private Sub GotFocusForTextBox(ByVal sender As Object, ByVal e As EventArgs) Handles txtSenderTitle.GotFocus, txtSMTPPort.GotFocus, txtSenderEmail.GotFocus, txtReplyEmail.GotFocus, txtPassword.GotFocus, txtSMTPHost.GotFocus, txtCC.GotFocus
        DLLObjects.Skin.SetHoverColor(sender, Skin20.FocusType.GotFocus)
    End Sub

    Private Sub KeyOparation(ByVal sender As Object, _
                             ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Escape, e.Modifiers = Keys.Control And Keys.Q
                    Me.Close()
                Case e.Modifiers = Keys.Control And Keys.S
                    UpdateEmailSetting(Nothing, Nothing)
            End Select
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the text boxes from MySettings, the reverse of the copy made in UpdateEmailSetting.
    ''' </summary>
    Private Sub LoadSetting()
        Try
            With MySettings
                txtSenderTitle.Text = .SenderTitle
                txtSenderEmail.Text = .SenderEmail
                txtPassword.Text = .Password
                txtReplyEmail.Text = .ReplyTo
                txtSMTPHost.Text = .SMTPHost
                txtSMTPPort.Text = .SMTPPort
                txtCC.Text = .CC
            End With
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub CloseEmailSetting(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblExit.Click
        Me.Close()
    End Sub

End Class
