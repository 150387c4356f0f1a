''' <summary>
''' Sends a batch of messages, one recipient per timer tick, by mail or SMS through a Messenger20
''' instance while showing progress. The caller sets the mode and recipient table before the form
''' loads. Load creates the messenger, initialises the modem only for SMS, records the row count and
''' starts the timer. Each free tick takes row 0, fills its placeholders, sends it and removes the
''' row, so an empty table ends the run. Every close path stops the timer and disposes the
''' messenger.
''' </summary>
Public Class ShowProgress

    Public Enum SendMode
        SEND_MAIL
        SEND_SMS
    End Enum

    Private objMessenger As Messenger20
    Private iTotalCount As Integer = 0
    Private iCounter As Integer = 0
    Private MessegeStringFormat As String = Nothing
    Private iOperationMode As SendMode = SendMode.SEND_MAIL
    Private _dtRecipients As DataTable

    ''' <summary>
    ''' Must be set before Load, which reads the mode once to decide whether to initialise the
    ''' modem.
    ''' </summary>
    Public WriteOnly Property SetMode() As SendMode
        Set(ByVal value As SendMode)
            iOperationMode = value
        End Set
    End Property

    ''' <summary>
    ''' The assigned DataTable itself is emptied, because rows are removed as they are processed.
    ''' </summary>
    Public WriteOnly Property SetRecipient() As DataTable
        Set(ByVal value As DataTable)
            _dtRecipients = value
        End Set
    End Property


    Private Sub ProgressLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            objMessenger = New Messenger20
            If iOperationMode = SendMode.SEND_SMS Then objMessenger.InitModem()

            ' The total is fixed here, so progress stays measured against the original count while
            ' rows are removed.
            iTotalCount = _dtRecipients.Rows.Count
            iCounter = 0
            tmrProgress.Enabled = True
            tmrProgress.Start()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub


    Private Function ProgressBar(ByVal _TotalSize As Integer, ByVal _Counter As Integer) As Integer

        Try
            ' For example, 3 of 8 gives 37.5, which VB rounds to 38 on conversion to Integer.
            pbProgressBar.Value = (_Counter / _TotalSize) * 100
            lblPercentage.Text = pbProgressBar.Value.ToString + " %"
            Application.DoEvents()

        Catch ex As Exception

        End Try

    End Function

    Private Sub SendToRecipient()

        ' This blocks re-entry from ticks, including any that DoEvents dispatches during the
        ' progress update.
        Busy = True

        Try
            ' An empty table means every row has been handled, or that none were supplied at load.
            If _dtRecipients.Rows.Count = 0 Then

                tmrProgress.Stop()
                lblStatus.Text = "DONE"
                cmdOK.Enabled = True
                pbProgressBar.Value = 100

                If chkClose.Checked = True Then
                    objMessenger.Dispose()
                    objMessenger = Nothing
                    Me.Close()
                End If

                Exit Sub
            End If

            Dim objRow As DataRow = _dtRecipients.Rows(0)
            Dim xMessege As String = Nothing
            xMessege = objRow("MessegeString").ToString()
            ' The replacements are literal and case-sensitive, so only these exact tokens are
            ' filled.
            xMessege = xMessege.Replace("$RECIPIENT$", objRow("RecipientName").ToString)
            xMessege = xMessege.Replace("$MOBILE_NUMBER$", objRow("MobileNumber").ToString)
            xMessege = xMessege.Replace("$EMAIL_ADDRESS$", objRow("EmailAddress").ToString)
            xMessege = xMessege.Replace("$REFERENCE$", objRow("RecipientNumber").ToString)


            If iOperationMode = SendMode.SEND_MAIL Then

                ' VB treats Nothing as an empty string here, so a blank address skips the send,
                ' but the row is still counted and removed.
                If objRow("EmailAddress").ToString <> Nothing Then
                    objMessenger.SendMail(objRow("EmailAddress").ToString, objRow("Subject").ToString, xMessege.ToString, objRow("AttachmentPath").ToString)
                End If

            Else
                If objRow("MobileNumber").ToString <> Nothing Then
                    objMessenger.SendSMS(objRow("MobileNumber").ToString, xMessege.ToString)
                End If

            End If

            iCounter += 1
            ProgressBar(iTotalCount, iCounter)
            lblStatus.Text = "Sending " & iCounter & " / " & iTotalCount
            ' Row 0 is removed after its send returns; a row whose send throws is removed in
            ' the Catch below, so the run moves on to the next recipient.
            _dtRecipients.Rows.Remove(objRow)

        Catch ex As Exception
            ShowError(Err)
            If _dtRecipients IsNot Nothing AndAlso _dtRecipients.Rows.Count > 0 Then _dtRecipients.Rows.RemoveAt(0)
        End Try

        Busy = False
    End Sub

    Private Sub tmrProgress_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrProgress.Tick
        If Busy = False Then
            Call SendToRecipient()
        End If
    End Sub

    Private Sub StopOperationAndClose(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        tmrProgress.Stop()
        objMessenger.Dispose()
        objMessenger = Nothing
        Me.Close()
    End Sub

    ''' <summary>
    ''' The null check matters because the OK button disposes the messenger and clears it before
    ''' closing, which raises this event.
    ''' </summary>
    Private Sub ProgressFormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        tmrProgress.Stop()
        If objMessenger IsNot Nothing Then
            objMessenger.Dispose()
            objMessenger = Nothing
        End If
    End Sub

    ''' <summary>
    ''' This flag is shared between the timer handler and SendToRecipient.
    ''' </summary>
    Private Busy As Boolean = False

End Class
