''' <summary>
''' A Windows form that shows a table of recipients supplied through SetParameters, lets the user
''' filter, sort and tick rows, and sends either an email or an SMS to the ticked ones.
''' SetParameters must be assigned before the form is shown, because the load handler and Search
''' read the stored table directly and would otherwise fail into ShowError. To send, GetRecipient
''' copies the ticked grid rows into a new table, the send handler adds message columns to it, and a
''' modal ShowProgress dialog receives it in SEND_MAIL or SEND_SMS mode. The attachment path picked
''' by AddAttachment is kept in a field and copied into every mail row.
''' </summary>
Public Class Messenger

#Region "Variables & Procedures"
    ''' <summary>
    ''' Holds the full, unfiltered recipient table. Search always filters from this table, so each
    ''' new search starts from every row rather than narrowing the previous result.
    ''' </summary>
    Dim _dtLoadRecipientDetails As DataTable
    ''' <summary>
    ''' Shared between AddAttachment and SendMail. Nothing means no attachment is sent.
    ''' </summary>
    Dim sAttachementPath As String = Nothing

    ''' <summary>
    ''' The table must have RecipientNumber, RecipientName, MobileNumber and EmailAddress columns,
    ''' since Search filters on those four names.
    ''' </summary>
    Public WriteOnly Property SetParameters() As DataTable
        Set(ByVal dtRecipient As DataTable)
            _dtLoadRecipientDetails = dtRecipient
        End Set
    End Property
#End Region '******************** ENDS HERE ********************'

#Region "Form Method"
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ApplySkin()
    End Sub

    ''' <summary>
    ''' Any failure is reported through ShowError, and the remaining controls are left unskinned.
    ''' </summary>
    Private Sub ApplySkin()
        Try
            DLLObjects.Skin.SkinForm(Me)
            DLLObjects.Skin.SkinPanel(Me.pnlMessenger, Nothing)
            DLLObjects.Skin.SkinTitle(Me.lblTitle, Nothing)
            DLLObjects.Skin.SkinGrid(Me.dgvSearchResult, Nothing)
            DLLObjects.Skin.SkinCellHeader(Me.lblRecipientNumber, Nothing)
            DLLObjects.Skin.SkinCellHeader(Me.lblCaption, Nothing)
            DLLObjects.Skin.SkinCellHeader(Me.lblMobileNumber, Nothing)
            DLLObjects.Skin.SkinCellHeader(Me.lblRecipientName, Nothing)
            DLLObjects.Skin.SkinCellHeader(Me.lblEmailAddress, Nothing)
        Catch Ex As Exception
            ShowError(Err)
        End Try
    End Sub

#End Region '******************** ENDS HERE ********************'

#Region "Form Events"

    ''' <summary>
    ''' SetDataToGrid moves focus to the grid, and the next line then moves it to the search box, so
    ''' the form opens ready for typing a search.
    ''' </summary>
    Private Sub FormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            SetDataToGrid()
            Me.txtSearch.Focus()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub KeyOperations(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                ' Comparison binds tighter than And, so with Ctrl held this is True And Keys.F,
                ' which is Keys.F, and Ctrl+F matches. Without Ctrl it is 0, which no real key
                ' code matches.
                Case e.Modifiers = Keys.Control And Keys.F
                    Search(Nothing, Nothing)
                ' Ctrl+Q is built the same way as Ctrl+F, and Escape closes the form regardless of
                ' modifiers.
                Case e.Modifiers = Keys.Control And Keys.Q, Keys.Escape
                    Me.Close()
                Case Keys.F3
                    Me.txtSearch.Focus()
                Case Keys.F4
                    Me.dgvSearchResult.Focus()
                Case Keys.F6
                    Me.txtSMSBox.Focus()
                Case Keys.F7
                    Me.txtEmailBox.Focus()
            End Select
        Catch Ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub SetDataToGrid()
        Try
            ' An empty table leaves the grid unbound and the count label unchanged.
            If _dtLoadRecipientDetails.Rows.Count = 0 Then Exit Sub

            Me.dgvSearchResult.DataSource = _dtLoadRecipientDetails
            Me.dgvSearchResult.Focus()
            Me.lblResultCount.Text = Me.dgvSearchResult.RowCount.ToString()
        Catch Ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Only rows currently in the grid are ticked or cleared, so after a search this affects just
    ''' the filtered rows.
    ''' </summary>
    Private Sub SelectAll(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSelectAll.CheckStateChanged
        Try
            For Each dgvrRow As DataGridViewRow In dgvSearchResult.Rows
                dgvrRow.Cells("colSelect").Value = chkSelectAll.Checked
            Next
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub SendMail(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSendMail.Click
        Try
            Me.lblStatus.Text = Nothing

            ' Comparing a string with Nothing treats Nothing as an empty string, so a subject made
            ' only of spaces is rejected.
            If Me.txtSubject.Text.Trim() = Nothing Then
                Me.lblStatus.ForeColor = Drawing.Color.Red
                Me.lblStatus.Text = "Please Enter Subject."
                Me.txtSubject.Focus()
                Exit Sub
            End If

            If Me.txtEmailBox.Text.Trim() = Nothing Then
                Me.lblStatus.ForeColor = Drawing.Color.Red
                Me.lblStatus.Text = "Please Enter Email Text."
                Me.txtEmailBox.Focus()
                Exit Sub
            End If

            ' GetRecipient returns a new table on every call, so the columns added below never
            ' reach the source table.
            Dim dtRecipient As DataTable = GetRecipient()

            ' With no ticked and reachable recipients, the method exits silently, without a status
            ' message.
            If dtRecipient.Rows.Count = 0 Then Exit Sub

            dtRecipient.Columns.Add("MessegeString")
            dtRecipient.Columns.Add("AttachmentPath")
            dtRecipient.Columns.Add("Subject")

            For Each dgvrRow As DataRow In dtRecipient.Rows
                dgvrRow("MessegeString") = Me.txtEmailBox.Text.Trim.ToString()
                dgvrRow("Subject") = Me.txtSubject.Text.Trim.ToString()
                ' The check is false for both Nothing and an empty path, and AttachmentPath then
                ' stays DBNull for that row.
                If sAttachementPath <> Nothing Then
                    dgvrRow("AttachmentPath") = sAttachementPath.ToString()
                End If
            Next

            ' ShowDialog blocks until the progress form closes, and the form is disposed only
            ' after that.
            Dim frmProgress As New ShowProgress
            frmProgress.SetRecipient = dtRecipient
            frmProgress.SetMode = ShowProgress.SendMode.SEND_MAIL
            frmProgress.ShowDialog()
            frmProgress.Dispose()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub SendSMS(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSendSMS.Click
        Try
            Me.lblStatus.Text = Nothing
            If Me.txtSMSBox.Text.Trim() = Nothing Then
                Me.lblStatus.ForeColor = Drawing.Color.Red
                Me.lblStatus.Text = "Please Enter SMS Text."
                Me.txtSMSBox.Focus()
                Exit Sub
            End If
            Dim dtRecipient As DataTable = GetRecipient()

            If dtRecipient.Rows.Count = 0 Then Exit Sub

            dtRecipient.Columns.Add("MessegeString")

            ' Every row gets the same text. The SMS table has no Subject or AttachmentPath
            ' columns.
            For Each dgvrRow As DataRow In dtRecipient.Rows
                dgvrRow("MessegeString") = Me.txtSMSBox.Text.Trim.ToString()
            Next

            Dim frmProgress As New ShowProgress
            frmProgress.SetRecipient = dtRecipient
            frmProgress.SetMode = ShowProgress.SendMode.SEND_SMS
            frmProgress.ShowDialog()
            frmProgress.Dispose()
        Catch Ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub LostFocusForTextBox(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSMSBox.LostFocus, txtSearch.LostFocus, txtSubject.LostFocus, txtEmailBox.LostFocus
        DLLObjects.Skin.SetHoverColor(sender, Skin20.FocusType.LostFocus)
    End Sub

    Private Sub GotFocusForTextBox(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSMSBox.GotFocus, txtSearch.GotFocus, txtSubject.GotFocus, txtEmailBox.GotFocus
        DLLObjects.Skin.SetHoverColor(sender, Skin20.FocusType.GotFocus)
    End Sub

    ''' <summary>
    ''' Collects ticked rows that have a non-blank mobile number or a non-blank email address. For
    ''' example, a ticked row with an empty mobile number and an email address is included, and a
    ''' ticked row with both blank is skipped. If an error occurs, the rows gathered so far are
    ''' still returned after ShowError.
    ''' </summary>
    Private Function GetRecipient() As DataTable
        Dim dtSelected As New DataTable
        Try
            Dim dgvrNewRow As DataRow

            dtSelected.Columns.Add("RecipientNumber")
            dtSelected.Columns.Add("RecipientName")
            dtSelected.Columns.Add("MobileNumber")
            dtSelected.Columns.Add("EmailAddress")

            For Each dgvRow As DataGridViewRow In dgvSearchResult.Rows
                If dgvRow.Cells("colSelect").Value And (dgvRow.Cells("colMobileNumber").Value.ToString.Trim <> Nothing Or dgvRow.Cells("colEmailAddress").Value.ToString.Trim <> Nothing) Then
                    dgvrNewRow = dtSelected.NewRow()
                    dgvrNewRow("RecipientNumber") = dgvSearchResult("colRecipientNumber", dgvRow.Index).Value.ToString()
                    dgvrNewRow("RecipientName") = dgvSearchResult("colRecipientName", dgvRow.Index).Value.ToString()
                    dgvrNewRow("MobileNumber") = dgvSearchResult("colMobileNumber", dgvRow.Index).Value.ToString()
                    dgvrNewRow("EmailAddress") = dgvSearchResult("colEmailAddress", dgvRow.Index).Value.ToString()
                    dtSelected.Rows.Add(dgvrNewRow)
                End If
            Next
        Catch ex As Exception
            ShowError(Err)
        End Try
        Return dtSelected
    End Function

    ''' <summary>
    ''' Enter in the search box runs the same search as the Search label and Ctrl+F.
    ''' </summary>
    Private Sub txtSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Enter
                    Search(Nothing, Nothing)
            End Select
        Catch Ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub Search(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSearch.Click
        Try
            If _dtLoadRecipientDetails.Rows.Count = 0 Then Exit Sub

            ' Clone copies only the schema, and ImportRow then copies each matching row into it,
            ' so the source table is never changed.
            Dim dtFilter As DataTable = _dtLoadRecipientDetails.Clone()

            ' A row matches when the search text appears anywhere in any of the four columns,
            ' because '*' wildcards wrap it on both sides. For example, "98" matches a mobile
            ' number of 9876543210.
            For Each dgvrRow As DataRow In _dtLoadRecipientDetails.Select("RecipientNumber LIKE '*" & EscapeFilterText(Me.txtSearch.Text.Trim()) & "*' OR RecipientName LIKE '*" & EscapeFilterText(Me.txtSearch.Text.Trim()) & "*' OR MobileNumber LIKE '*" & EscapeFilterText(Me.txtSearch.Text.Trim()) & "*' OR EmailAddress LIKE '*" & EscapeFilterText(Me.txtSearch.Text.Trim()) & "*' ", "")
                dtFilter.ImportRow(dgvrRow)
            Next

            ' Set Data to Grid
            Me.dgvSearchResult.DataSource = dtFilter
            ' When nothing matches, focus returns to the search box so the user can retype.
            If dtFilter.Rows.Count > 0 Then
                Me.dgvSearchResult.Focus()
            Else
                Me.txtSearch.Focus()
            End If

            ' Set Record Count
            Me.lblResultCount.Text = Me.dgvSearchResult.RowCount.ToString()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub SMSSetting(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSMSSetting.Click
        Try
            Dim frmSMSSetting As New SMSSetting
            frmSMSSetting.ShowDialog()
            frmSMSSetting.Dispose()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the other handlers, this one reports errors through ShowMessage with the method name
    ''' prefixed to the description.
    ''' </summary>
    Private Sub EmailSetting(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblEmailSetting.Click
        Try
            Dim frmEmailSetting As New EmailSetting
            frmEmailSetting.ShowDialog()
            frmEmailSetting.Dispose()
        Catch ex As Exception
            ShowMessage(MessageIconType.ErrorMessage, "Messenger.EmailSetting: " & Err.Description, "RalbeVel Messenger", True, False)
        End Try
    End Sub

    Private Sub AddAttachment(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAttachment.Click
        Try
            Dim opfdAttachmentPath As New OpenFileDialog
            ' Cancelling the dialog clears any previously chosen attachment, and the tooltip below
            ' then becomes blank.
            If opfdAttachmentPath.ShowDialog() = DialogResult.OK Then
                sAttachementPath = opfdAttachmentPath.FileName()
            Else
                sAttachementPath = Nothing
            End If
            opfdAttachmentPath.Dispose()

            ttMessenger.SetToolTip(cmdAttachment, sAttachementPath)
        Catch Ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub txtSMSBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSMSBox.KeyPress
        Try
            ' The number of 160-character SMS parts is Int(length / 160) + 1. For example, 159
            ' characters give 1 and 160 give 2. KeyPress fires before the typed character is
            ' added, so the count reflects the text as it was before this key.
            lblCount.Text = Int(txtSMSBox.Text.Trim.ToString.Length / 160) + 1
        Catch ex As Exception
            lblCount.Text = Nothing
        End Try
    End Sub

    Private Sub Sorting(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblRecipientNumber.Click, lblRecipientName.Click, lblMobileNumber.Click, lblEmailAddress.Click
        ' The column is looked up by the clicked label's Tag. The sort is always ascending, so
        ' clicking again does not reverse it.
        dgvSearchResult.Sort(dgvSearchResult.Columns.Item(DirectCast(sender, Label).Tag), System.ComponentModel.ListSortDirection.Ascending)
    End Sub

    Private Sub dgvSearchResult_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSearchResult.CellContentClick
        Try
            Me.lblStatus.Text = Nothing

            ' Column 0 is treated as the tick box, and its value is flipped by hand on each
            ' content click. A value that is not True, including an unset cell, becomes True.
            If dgvSearchResult.CurrentCell.ColumnIndex = 0 Then
                If dgvSearchResult.CurrentCell.Value = True Then
                    dgvSearchResult.CurrentCell.Value = False
                Else
                    dgvSearchResult.CurrentCell.Value = True
                End If
            End If

        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub ExitMessenger(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblExit.Click
        Me.Close()
    End Sub

#End Region '******************** ENDS HERE ********************'

End Class
