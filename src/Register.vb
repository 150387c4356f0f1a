''' <summary>
''' Runs product activation and renewal on a single form. On load, it shows how much of the demo has
''' been used, may close itself straight away, and switches to renewal wording when the license asks
''' for renewal. Register fetches an encrypted connection string over HTTP, decrypts it, and checks
''' the entered PIN against an OPEN activation row. It then builds a new license key valid for
''' twelve months and saves it locally, before marking the row USED (and, when renewing, marking the
''' old key's row RENEWED). SetEvaluationPercenage must be set before the form loads, because the
''' load handler reads it.
''' </summary>
Public Class Register

    ''' <summary>
    ''' The default numbering gives OPEN=0, USED=1 and RENEWED=4. These numbers are pasted into SQL
    ''' as ActivationStatusID, so reordering the members would change the stored meaning.
    ''' </summary>
    Public Enum ActivationStatus
        OPEN
        USED
        EXPIRED
        SURRENDERED
        RENEWED
    End Enum
    ''' <summary>
    ''' Used as a 0–100 figure: it sizes the progress bar, and values under 100 allow the automatic
    ''' skip.
    ''' </summary>
    Private _EvaluationPercenage As Double
    Public WriteOnly Property SetEvaluationPercenage() As Double
        Set(ByVal value As Double)
            _EvaluationPercenage = value
        End Set
    End Property
    Private _Waiting As New Waiting
    Public Sub Register_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ApplySkin()

        txtProductKey.Text = License.Info.LicenseKey
        ' The bar's width scales with the background label, e.g. 40% of a 300-pixel background
        ' gives 40 * 3 = 120 pixels.
        lblProgressBar.Width = _EvaluationPercenage * (lblProgressBarBG.Width / 100)
        lblStatusText.Text = Format(_EvaluationPercenage, "0.00") & "% Demo Evaluated"

        ' When both config flags are set and the evaluation isn't used up, the form closes itself
        ' through the same handler the Skip button uses.
        If MyLoginConfig.AUTO_LOGIN_WORKSTATION_LOGON_ID AndAlso (MyLoginConfig.SkipRegistration And _EvaluationPercenage < 100) Then SkipRegistration(Nothing, Nothing)
        Application.DoEvents()

        ' When renewing, the customer name is taken later from the existing activation row. The
        ' placeholder text here also gets past the empty-name check in RegisterProduct.
        If License.Info.IsRenwalRequired Then
            cmdRegister.Text = "&Renew Now"
            txtCustomerName.Enabled = False
            txtCustomerName.Text = "Registered Customer"
        End If

    End Sub

    Private Sub ApplySkin()
        Skin.SkinForm(Me)
        Skin.SkinPanel(pnlHeader, Nothing)
        Skin.SkinPanel(pnlFooter, Nothing)
        Skin.SkinButton(cmdSkip, Nothing)
        Skin.SkinButton(cmdRegister, Nothing)

        Skin.SkinSubTitle(lblActivationPIN, Nothing)
        Skin.SkinSubTitle(lblCustomerName, Nothing)
        Skin.SkinSubTitle(lblMobileNumber, Nothing)

        pnlHeader.BackColor = Skin.MySkin.GridSelectedBackGroundColor
        lblMessage1.ForeColor = Skin.MySkin.GridSelectedForeColor

        pnlFooter.BackColor = Skin.MySkin.GridSelectedBackGroundColor
        lblMessage2.ForeColor = Skin.MySkin.GridSelectedForeColor

        lblStatusText.ForeColor = Skin.MySkin.SubTitleColor
    End Sub

    Private Sub Register_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
        End Select
    End Sub

    Public Sub RegisterProduct(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRegister.Click
        Try
            ' In VB string comparison an empty text box equals Nothing, so each check stops on an
            ' empty field and focuses it.
            If txtActivationPIN.Text = Nothing Then
                lblStatusText.Text = "Please Enter Activation PIN"
                txtActivationPIN.Focus()
                Exit Sub
            End If

            If txtCustomerName.Text = Nothing Then
                lblStatusText.Text = "Please Enter Name"
                txtCustomerName.Focus()
                Exit Sub
            End If

            If txtMobileNumber.Text = Nothing Then
                lblStatusText.Text = "Please Enter Mobile Number"
                txtMobileNumber.Focus()
                Exit Sub
            End If

            ' From here on, every exit path, including the Catch, hides this wait indicator again.
            ShowWait(_Waiting, True, "Activating Please Wait")

            'Contact Registration Server
            Dim myWebRequest As System.Net.WebRequest = Nothing
            Dim myWebResponse As System.Net.HttpWebResponse = Nothing
            Dim myResponseStream As System.IO.Stream
            Dim encode As System.Text.Encoding
            Dim readStream As System.IO.StreamReader
            Dim URL, MSG As String
            Dim DatabaseConnectionString As String = Nothing
            Dim ValidUpToDateTime As Date
            URL = "http://registration.example/url/RegistrationURL.html"
            myWebRequest = System.Net.WebRequest.Create(URL)
            myWebResponse = CType(myWebRequest.GetResponse(), System.Net.HttpWebResponse)
            myResponseStream = myWebResponse.GetResponseStream()
            encode = System.Text.Encoding.GetEncoding("utf-8")
            readStream = New System.IO.StreamReader(myResponseStream, encode)
            ' The response body is treated as the encrypted connection string. It is trimmed so
            ' that surrounding whitespace or line breaks don't reach Decrypt.
            DatabaseConnectionString = readStream.ReadToEnd()
            DatabaseConnectionString = DatabaseConnectionString.Trim
            readStream.Close()
            myResponseStream.Close()
            If Not myWebResponse Is Nothing Then
                myWebResponse.Close()
            End If

            DatabaseConnectionString = Decrypt(DatabaseConnectionString, "YOUR_DECRYPTION_KEY")

            Dim iDB As New DB30(DatabaseConnectionString)
            iDB.Connect()
            ' If the connection didn't open, the method returns without changing the status text.
            If iDB.DBConnection.State <> ConnectionState.Open Then
                ShowWait(_Waiting, False, "Please Wait ...")
                Exit Sub
            End If

            ' Only non-deleted OPEN rows match, so a PIN that is already used counts as invalid.
            ' NOW() returns the database's clock, which becomes the starting point for validity.
            Dim mySQL As String = "SELECT TOP 1 *,NOW() AS MyDate FROM tblActivation WHERE IsDeleted=0 AND " & _
                                  "ActivationStatusID=" & ActivationStatus.OPEN & " AND IsDeleted=0 AND PINNumber='" & txtActivationPIN.Text.Replace("'", "''") & "'"
            Dim dt As DataTable = iDB.ExecuteQuery(mySQL)
            If dt.Rows.Count = 0 Then
                lblStatusText.Text = "Invalid Activation PIN"
                ShowWait(_Waiting, False, "Please Wait ...")
                Exit Sub
            End If

            Dim rdt As New DataTable
            ' Looks up the row that issued the current key to carry its customer name and expiry
            ' forward. If no row is found, Rows(0) throws and the Catch reports it.
            If License.Info.IsRenwalRequired Then   'RENEWING
                'CHECK CORRECT KEY
                mySQL = "SELECT TOP 1 * FROM tblActivation WHERE RegistrationKey='" & License.Info.LicenseKey & "' AND IsDeleted=0"
                rdt = iDB.ExecuteQuery(mySQL)
                txtCustomerName.Text = rdt.Rows(0)("CustomerName").ToString
            End If

            ' A new activation runs twelve months from the database time. A renewal runs twelve
            ' months past the previous expiry, so a key with three months left gets about fifteen
            ' months.
            ValidUpToDateTime = CType(dt.Rows(0)("MyDate"), Date).AddMonths(12)
            If rdt.Rows.Count > 0 Then ValidUpToDateTime = rdt.Rows(0)("ValidUpToDateTime").AddMonths(12)

            Dim MyOldLicenseKey, MyNewLicenseKey As String
            MyOldLicenseKey = License.Info.LicenseKey
            MyNewLicenseKey = License.GenerateNewLiceseKey(ApplicationInfo.ApplicationID, ValidUpToDateTime, 1, License.Info.AvailableModules)
            ' The local license is replaced before the activation row is written.
            License.UpdateLicenseKey(MyNewLicenseKey)


            ' Records on the PIN's row the expiry, this machine's MAC address, the previous key as
            ' ClientKey and the new key as RegistrationKey.
            mySQL = "UPDATE tblActivation SET ActivationStatusID=" & ActivationStatus.USED & _
                    ",ValidUpToDateTime='" & FormatText(ValidUpToDateTime, FormatType.DATE_TIME, 0) & _
                    "',ActivationDateTime=GETDATE()," & _
                    "ApplicationTitle='" & ApplicationInfo.ApplicationTitle & _
                    "',CustomerName='" & txtCustomerName.Text.Trim.Replace("'", "''") & _
                    "',CustomerMobile='" & txtMobileNumber.Text.Trim.Replace("'", "''") & _
                    "',MACAddress='" & License.GetMACAddress(Nothing) & _
                    "',ClientKey='" & txtProductKey.Text & _
                    "',RegistrationKey='" & MyNewLicenseKey & _
                    "',ApplicationID='" & ApplicationInfo.ApplicationID & _
                    "' WHERE ActivationAutoID='" & dt.Rows(0)("ActivationAutoID") & "'"
            If License.Info.IsRenwalRequired Then
                ' Appended to the same batch, so a single Execute call sends both updates.
                mySQL &= ";UPDATE tblActivation SET ActivationStatusID=" & ActivationStatus.RENEWED & " WHERE RegistrationKey='" & MyOldLicenseKey & "'"
            End If
            iDB.Execute(mySQL)

            lblStatusText.Text = "Register Sucessfully!!!"
            MSG = "Congratulations!" & vbCrLf & _
                  "Product has been registered successfully!!" & vbCrLf & _
                  "Thank You!!!"
            If License.Info.IsRenwalRequired Then
                MSG = "Congratulations!" & vbCrLf & _
                      "Product has been renewed successfully!!" & vbCrLf & _
                      "Thank You!!!"
            End If
            Dim M As New MessageBox2(MSG, "", MessageBox2.MessageIcons.Help, True, 5, Nothing, False)
            M.ShowDialog()

            ShowWait(_Waiting, False, "Please Wait ...")
            ' The form closes only on success; after an error it stays open so the user can retry.
            Me.Close()
        Catch ex As Exception
            ShowWait(_Waiting, False, "Please Wait ...")
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Also called from Register_Load with Nothing arguments, so it must not use sender or e.
    ''' </summary>
    Public Sub SkipRegistration(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSkip.Click
        Me.Close()
    End Sub

End Class
