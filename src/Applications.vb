''' <summary>
''' Views and saves the running application's ST_UP_Application row through UP_Application.
''' </summary>
Public Class Applications
    ''' <summary>
    ''' Loaded in FormLoad and kept, so SaveData updates the same row it displayed.
    ''' </summary>
    Private _Application As UP_Application

    Public Sub New()
        InitializeComponent()
        ApplySkin()
    End Sub

    Private Sub ApplySkin()
        Try
            Skin.SkinForm(Me)
            Skin.SkinLogo(picLogo)
            Skin.SkinTitle(lblTitle)
            Skin.SkinPanel(pnlMain)
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub FormLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' The row read is the running application's, found by
            ' ApplicationInfo.ApplicationAutoID.
            _Application = New UP_Application(ApplicationInfo.ApplicationAutoID)
            With _Application
                txtApplicationTitle.Text = .ApplicationTitle
                txtApplicationID.Text = .ApplicationID
                txtApplicationDescription.Text = .ApplicationDescription
                txtApplicationKey.Text = .ApplicationKey
                txtApplicationVersion.Text = .ApplicationVersion
                ' A DateTimePicker refuses a date outside its MinDate and MaxDate with an
                ' exception, which ends the load here and leaves the later boxes empty.
                dtpApplicationReleaseDate.Value = .ApplicationReleaseDate
                txtSupportTelephone.Text = .SupportTelephone
                txtSupportEMail.Text = .SupportEMail
                txtSupportURL.Text = .SupportURL
                txtApplicationWebsiteURL.Text = .ApplicationWebsiteURL
                txtApplicationUpdateURL.Text = .ApplicationUpdateURL
                ' The type ID is shown as text; SaveData turns it back into a number.
                txtApplicationTypeID.Text = .ApplicationTypeID
            End With
            txtApplicationTitle.Focus()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub KeyOperations(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape : Me.Close()
            Case Keys.S And (e.Modifiers = Keys.Control) : SaveData(Nothing, Nothing)
        End Select
    End Sub

    Private Sub SaveData(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSave.Click
        Try
            lblStatus.Text = Nothing
            ' Only the title is required; every other field may be saved empty.
            If Not ValidateTextInput(txtApplicationTitle, "Enter Application Title", lblStatus) Then Exit Sub

            ' ApplicationID is shown read-only: AppInfo10 finds this row by it at every start.
            With _Application
                .ApplicationTitle = txtApplicationTitle.Text.Trim
                .ApplicationDescription = txtApplicationDescription.Text.Trim
                .ApplicationKey = txtApplicationKey.Text.Trim
                .ApplicationVersion = txtApplicationVersion.Text.Trim
                .ApplicationReleaseDate = dtpApplicationReleaseDate.Value
                .SupportTelephone = txtSupportTelephone.Text.Trim
                .SupportEMail = txtSupportEMail.Text.Trim
                .SupportURL = txtSupportURL.Text.Trim
                .ApplicationWebsiteURL = txtApplicationWebsiteURL.Text.Trim
                .ApplicationUpdateURL = txtApplicationUpdateURL.Text.Trim
                ' Val turns text that does not start with a number into 0, so a non-numeric type
                ' ID is saved as 0, and 7x as 7.
                .ApplicationTypeID = Val(txtApplicationTypeID.Text)
                ' Every field but ApplicationID is written from the boxes, so a box emptied here
                ' empties that field in the row.
                .Update()
            End With
            DisplayStatusMessage("Application Info Saved Successfully", lblStatus, Color.Green, False)
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' txtApplicationID is left out of both focus handlers, in keeping with its read-only state.
    ''' </summary>
    Private Sub LostFocusForTextBox(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtApplicationTitle.LostFocus, txtApplicationDescription.LostFocus, txtApplicationKey.LostFocus, txtApplicationVersion.LostFocus, txtSupportTelephone.LostFocus, txtSupportEMail.LostFocus, txtSupportURL.LostFocus, txtApplicationWebsiteURL.LostFocus, txtApplicationUpdateURL.LostFocus, txtApplicationTypeID.LostFocus
        Skin.SetHoverColor(sender, Skin20.FocusType.LostFocus)
    End Sub

    Private Sub GotFocusForTextBox(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtApplicationTitle.GotFocus, txtApplicationDescription.GotFocus, txtApplicationKey.GotFocus, txtApplicationVersion.GotFocus, txtSupportTelephone.GotFocus, txtSupportEMail.GotFocus, txtSupportURL.GotFocus, txtApplicationWebsiteURL.GotFocus, txtApplicationUpdateURL.GotFocus, txtApplicationTypeID.GotFocus
        Skin.SetHoverColor(sender, Skin20.FocusType.GotFocus)
    End Sub

    Private Sub CloseForm(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblExit.Click
        Me.Close()
    End Sub

End Class
