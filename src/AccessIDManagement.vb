''' <summary>
''' The access ID of one record (a user's UserInfoAutoID from UserManagement): its RFID, barcode and
''' reference number in ST_UP_AccessID, through AccessID20. Without a reference nothing can be
''' saved.
''' </summary>
Public Class AccessIDManagement
    ''' <summary>
    ''' Empty or Nothing means the user row has not been saved yet; FormLoad and SaveData test it
    ''' with =, which in VB treats Nothing and an empty string alike.
    ''' </summary>
    Private _ReferenceAutoID As String = Nothing
    ''' <summary>
    ''' Holds the loaded row between FormLoad, SaveData and RemoveData, so a save after a removal
    ''' writes through the same object and its AccessIDAutoID.
    ''' </summary>
    Private _AccessID As New AccessID20

    Public Sub New(Optional ByVal ReferenceAutoID As String = Nothing)
        InitializeComponent()
        _ReferenceAutoID = ReferenceAutoID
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
            ' Without a reference nothing is loaded and the boxes stay empty; SaveData refuses for
            ' the same reason.
            If _ReferenceAutoID = Nothing Then
                DisplayStatusMessage("Save the user first", lblStatus, Color.Red, False)
                Exit Sub
            End If
            ' REFERENCE also finds a removed row; it is kept so that saving again revives it.
            _AccessID.Load(_ReferenceAutoID, AccessID20.FilterType.REFERENCE)
            ' The boxes are filled only for a row that exists and is not marked removed, so a
            ' removed row opens blank even though _AccessID still holds it.
            If _AccessID.AccessIDAutoID <> Nothing And Not _AccessID.IsDeleted Then
                txtRFIDH.Text = _AccessID.RFIDH
                txtRFIDD.Text = _AccessID.RFIDD
                txtBarcode.Text = _AccessID.Barcode
                txtReferenceNumber.Text = _AccessID.ReferenceNumber
            End If
            txtRFIDH.Focus()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub KeyOperations(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape : Me.Close()
            Case Keys.S And (e.Modifiers = Keys.Control) : SaveData(Nothing, Nothing)
            Case Keys.Delete And (e.Modifiers = Keys.Control)
                ' Keeps the Delete key from also reaching the focused text box and erasing a
                ' character there.
                e.SuppressKeyPress = True
                RemoveData(Nothing, Nothing)
        End Select
    End Sub

    ''' <summary>
    ''' The decimal form of the hex RFID, which AccessID20.Load(ANY) also matches.
    ''' </summary>
    Private Sub RFIDHChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRFIDH.TextChanged
        Dim Value As ULong
        ' AllowHexSpecifier accepts bare hex digits without a 0x prefix, so 1A gives 26 and FF
        ' gives 255. Empty text, any non-hex character or more than sixteen digits fails the
        ' parse, and the decimal box is then cleared rather than left stale.
        If ULong.TryParse(txtRFIDH.Text.Trim, System.Globalization.NumberStyles.AllowHexSpecifier, Nothing, Value) Then
            txtRFIDD.Text = Value.ToString
        Else
            txtRFIDD.Text = Nothing
        End If
    End Sub

    Private Sub SaveData(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSave.Click
        Try
            lblStatus.Text = Nothing
            If _ReferenceAutoID = Nothing Then
                DisplayStatusMessage("Save the user first", lblStatus, Color.Red)
                Exit Sub
            End If
            ' txtRFIDD is not checked because it is derived from txtRFIDH; any one of the three
            ' filled in is enough.
            If txtRFIDH.Text.Trim = Nothing And txtBarcode.Text.Trim = Nothing And txtReferenceNumber.Text.Trim = Nothing Then
                DisplayStatusMessage("Enter RFID, Barcode or Reference Number", lblStatus, Color.Red)
                txtRFIDH.Focus()
                Exit Sub
            End If

            With _AccessID
                .ReferenceAutoID = _ReferenceAutoID
                .RFIDH = txtRFIDH.Text.Trim
                .RFIDD = txtRFIDD.Text.Trim
                .Barcode = txtBarcode.Text.Trim
                .ReferenceNumber = txtReferenceNumber.Text.Trim
                ' Clearing the flag makes the row show again when the form is next opened, since
                ' FormLoad skips rows marked removed.
                .IsDeleted = False
                .Update()
            End With
            DisplayStatusMessage("Access ID Saved Successfully", lblStatus, Color.Green, False)
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub RemoveData(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblRemove.Click
        Try
            lblStatus.Text = Nothing
            ' After a removal IsDeleted is True, so a second remove reports that there is nothing
            ' left.
            If _AccessID.AccessIDAutoID = Nothing Or _AccessID.IsDeleted Then
                DisplayStatusMessage("No Access ID to remove", lblStatus, Color.Red)
                Exit Sub
            End If
            Dim Message As New MessageBox2("Do you want to Remove this Access ID ?", lblTitle.Text, MessageBox2.MessageIcons.Question, False, 5, Nothing, False)
            Message.ShowDialog()
            ' Only SELECT_CLOSE goes on; any other result of the dialog leaves the row untouched.
            If Message.GetResults <> DLLObjects.MyReturnType.SELECT_CLOSE Then Exit Sub

            _AccessID.Delete(_AccessID.AccessIDAutoID)
            ' Marks the object as well, so it matches the row and a later save here clears the
            ' flag again.
            _AccessID.IsDeleted = True
            ' Emptying txtRFIDH fires RFIDHChanged, whose parse fails on the empty text and so
            ' also clears txtRFIDD.
            txtRFIDH.Text = Nothing
            txtBarcode.Text = Nothing
            txtReferenceNumber.Text = Nothing
            DisplayStatusMessage("Access ID Removed Successfully", lblStatus, Color.Green, False)
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub LostFocusForTextBox(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRFIDH.LostFocus, txtBarcode.LostFocus, txtReferenceNumber.LostFocus
        Skin.SetHoverColor(sender, Skin20.FocusType.LostFocus)
    End Sub

    Private Sub GotFocusForTextBox(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRFIDH.GotFocus, txtBarcode.GotFocus, txtReferenceNumber.GotFocus
        Skin.SetHoverColor(sender, Skin20.FocusType.GotFocus)
    End Sub

    Private Sub CloseForm(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblExit.Click
        Me.Close()
    End Sub

End Class
