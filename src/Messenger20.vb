' Stores email and SMS settings as single pipe-delimited lines in config files, and uses them to
' send mail over SMTP and text messages either through an HTTP URL template or a GSM modem on a
' serial port. EmailSetting10 and SMSSetting10 each load their file in the constructor, fall back
' to defaults when the file is missing or malformed, and rewrite it in Update. Messenger20 loads
' both at construction. SendSMS and SendMail show the matching settings dialog when no valid file
' was found, then re-read it. Modem traffic goes through ATCommand, which writes a command and
' polls a field filled by the serial DataReceived handler. MyFile20 reads, writes and appends
' UTF-8 text files.
Imports System.Net.Mail
Imports System.Threading
Imports MelmeRia.RalbeVel20Functions
Imports System.Net
Imports System.IO
Imports System.Management
Imports System.Text
Imports System.Data.OleDb
Imports System.IO.Ports

'------------------------------------------------------------------
'Purpose: Various Messenger utilities for RalbeVel Messenger
'   (E-mail, SMS, Desktop Alarm, etc)    
'
'Revision History:
'   22th March 2016 First Coded
'----------------------------------------------------------------
Public Class EmailSetting10
    ''' <summary>
    ''' Holds one email configuration, in the same order as the seven pipe-separated fields of
    ''' Email.Config.
    ''' </summary>
    Public Structure EmailParameters
        Dim SenderTitle As String
        Dim SenderEmail As String
        Dim Password As String
        Dim ReplyTo As String
        Dim SMTPHost As String
        Dim SMTPPort As Integer
        Dim CC As String
    End Structure
    ''' <summary>
    ''' Public field, so callers may set members directly before calling Update; Settings gives the
    ''' same structure.
    ''' </summary>
    Public EmailSettings As EmailParameters
    Const delimeter As String = "|"

    ''' <summary>
    ''' Full path of the config file, fixed in the constructor and used by both SetValues and
    ''' Update.
    ''' </summary>
    Private _FileName As String = Nothing
    ''' <summary>
    ''' True only after a complete parse of the file or a successful Update; ResetValues clears it.
    ''' </summary>
    Private _SettingFound As Boolean = False

    ''' <summary>
    ''' Returns a copy of the structure, so a caller must assign a whole changed structure back and
    ''' then call Update to persist it.
    ''' </summary>
    Public Property Settings As EmailParameters
        Get
            Return EmailSettings
        End Get
        Set(value As EmailParameters)
            EmailSettings = value
        End Set
    End Property

    Public ReadOnly Property SettingFound As Boolean
        Get
            Return _SettingFound
        End Get
    End Property

    ''' <summary>
    ''' The file path is chosen and loaded here, so a new instance always reflects the current file
    ''' contents.
    ''' </summary>
    Sub New(Optional ByVal _BaseDirectoryPath As String = Nothing)
        Try
            If _BaseDirectoryPath = Nothing Then
                _FileName = Application.StartupPath & "\Email.Config"
            Else
                If Directory.Exists(_BaseDirectoryPath) = False Then _
                Directory.CreateDirectory(_BaseDirectoryPath)
                ' The base path is joined with no separator, so it needs a trailing backslash for
                ' Email.Config to land inside that folder.
                _FileName = _BaseDirectoryPath & "Email.Config"
            End If
            If Not File.Exists(_FileName) Then
                ResetValues()
            Else
                SetValues()
            End If

        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
    Private Sub SetValues()
        ' Set before parsing so a good file leaves it True; any exception falls through to
        ' ResetValues, which sets it back to False.
        _SettingFound = True
        Try
            Dim SText As String = Nothing
            Dim oReadStream As New StreamReader(_FileName)
            SText = oReadStream.ReadToEnd.Trim
            oReadStream.Close() : oReadStream = Nothing

            ' A file with fewer than seven fields makes a later Tokens index throw, which sends
            ' control to ResetValues rather than leaving a half-filled structure.
            Dim Tokens() As String = SText.Split(delimeter)
            EmailSettings.SenderTitle = Tokens(0).ToString.Trim
            EmailSettings.SenderEmail = Tokens(1).ToString.Trim
            EmailSettings.Password = Tokens(2).ToString.Trim
            EmailSettings.ReplyTo = Tokens(3).ToString.Trim
            EmailSettings.SMTPHost = Tokens(4).ToString.Trim
            ' Val reads leading digits, so "587" gives 587, "587x" gives 587 and a non-numeric
            ' port gives 0.
            EmailSettings.SMTPPort = CType(Val(Tokens(5).ToString.Trim()), Integer)
            EmailSettings.CC = Tokens(6).ToString.Trim

        Catch ex As Exception
            ResetValues()
        End Try
    End Sub
    Private Sub ResetValues()
        _SettingFound = False
        Try
            EmailSettings.SenderTitle = Nothing
            EmailSettings.SenderEmail = Nothing
            EmailSettings.Password = Nothing
            EmailSettings.ReplyTo = Nothing
            EmailSettings.SMTPHost = Nothing
            ' Port 25 is the standard SMTP port and is the only non-empty default.
            EmailSettings.SMTPPort = 25
            EmailSettings.CC = Nothing
        Catch ex As Exception
            ShowError(Err)
        End Try

    End Sub
    ''' <summary>
    ''' Serialises all seven fields in parse order and overwrites the file, so a field containing
    ''' "|" would shift every later field on the next load.
    ''' </summary>
    Public Sub Update()
        Dim SText As String = Nothing
        Dim DataStream As StreamWriter
        Try
            SText = (EmailSettings.SenderTitle & delimeter _
                & EmailSettings.SenderEmail & "|" _
                & EmailSettings.Password & "|" _
                & EmailSettings.ReplyTo & "|" _
                & EmailSettings.SMTPHost & "|" _
                & EmailSettings.SMTPPort & "|" _
                & EmailSettings.CC).ToString

            DataStream = File.CreateText(_FileName)
            DataStream.WriteLine(SText)
            DataStream.Flush()
            DataStream.Close()
            ' Only reached after the write succeeded, so SettingFound turns True even when the
            ' constructor found no file.
            _SettingFound = True
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
End Class
''' <summary>
''' Holds the SMS configuration in a six-field pipe-delimited SMS.Config, loaded and saved the same
''' way as the email settings.
''' </summary>
Public Class SMSSetting10
    Public Structure SMSParameters
        Dim Priority As String
        Dim COMPort As String
        Dim SMSString As String
        Dim ResponceRequired As String
        Dim SMSInterval As Integer
        Dim RefreshRate As Integer
    End Structure
    Public SMSSetting As SMSParameters
    Private _FileName As String = Nothing
    Private _SettingFound As Boolean = False
    Const delimeter As String = "|"

    Public Property Settings As SMSParameters
        Get
            Return SMSSetting
        End Get
        Set(value As SMSParameters)
            SMSSetting = value
        End Set
    End Property

    Public ReadOnly Property SettingFound As Boolean
        Get
            Return _SettingFound
        End Get
    End Property
    Sub New(Optional ByVal _BaseDirectoryPath As String = Nothing)
        Try
            If _BaseDirectoryPath = Nothing Then
                _FileName = Application.StartupPath & "\SMS.Config"
            Else
                If Directory.Exists(_BaseDirectoryPath) = False Then _
                Directory.CreateDirectory(_BaseDirectoryPath)
                ' As with the email file, the base path needs its own trailing separator.
                _FileName = _BaseDirectoryPath & "SMS.Config"
            End If
            If Not File.Exists(_FileName) Then
                ResetValues()
            Else
                SetValues()
            End If

        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
    Private Sub SetValues()
        _SettingFound = True
        Try
            Dim SText As String = Nothing
            Dim oReadStream As New StreamReader(_FileName)
            SText = oReadStream.ReadToEnd.Trim
            oReadStream.Close() : oReadStream = Nothing
            ' Six fields are expected, for example "W|AUTO||NO|2|2", which is what ResetValues
            ' plus Update would write.
            Dim Tokens() As String = SText.Split(delimeter)
            SMSSetting.Priority = Tokens(0).ToString.Trim()
            SMSSetting.COMPort = Tokens(1).ToString.Trim()
            SMSSetting.SMSString = Tokens(2).ToString.Trim()
            SMSSetting.ResponceRequired = Tokens(3).ToString.Trim()
            ' Val turns a blank or non-numeric interval into 0 instead of throwing.
            SMSSetting.SMSInterval = CType(Val(Tokens(4).ToString()), Integer)
            SMSSetting.RefreshRate = CType(Val(Tokens(5).ToString()), Integer)
        Catch ex As Exception
            ResetValues()
        End Try
    End Sub
    Private Sub ResetValues()
        _SettingFound = False
        Try
            ' Any Priority other than "WEB" selects the modem path in Messenger20, and "AUTO"
            ' makes InitModem search for the port by device caption.
            SMSSetting.Priority = "W"
            SMSSetting.COMPort = "AUTO"
            SMSSetting.SMSString = Nothing
            SMSSetting.ResponceRequired = "NO"
            SMSSetting.SMSInterval = 2
            SMSSetting.RefreshRate = 2
        Catch ex As Exception
            ShowError(Err)
        End Try

    End Sub
    Public Sub Update()
        Dim SText As String = Nothing
        Dim DataStream As StreamWriter
        Try
            ' The field order must match SetValues; the SMS template goes in the third field, so
            ' it must not contain "|".
            SText = (SMSSetting.Priority & "|" _
                                              & SMSSetting.COMPort & "|" _
                                              & SMSSetting.SMSString & "|" _
                                              & SMSSetting.ResponceRequired & "|" _
                                              & SMSSetting.SMSInterval & "|" _
                                              & SMSSetting.RefreshRate).ToString

            DataStream = File.CreateText(_FileName)
            DataStream.WriteLine(SText)
            DataStream.Flush()
            DataStream.Close()
            _SettingFound = True
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
End Class
''' <summary>
''' Sends SMS and email using the settings files in the startup folder, keeping one serial port open
''' across SMS sends.
''' </summary>
Public Class Messenger20
    Private objSMSSetting As SMSSetting10
    Private objEmailSeting As EmailSetting10
    Private _EmailSettingFound As Boolean = False
    Private _SMSSettingFound As Boolean = False
    ''' <summary>
    ''' WithEvents wires MyGSMDataReceived to this port whenever a new SerialPort is assigned in
    ''' InitModem.
    ''' </summary>
    Private WithEvents MySerialPort As SerialPort
    Private bSerialPortInitilized As Boolean = False
    ''' <summary>
    ''' Nothing in this class calls Set, so after the first wait consumes the initial signal every
    ''' WaitOne simply times out and acts as a short sleep.
    ''' </summary>
    Private Pause As New AutoResetEvent(True)
    ''' <summary>
    ''' Written by the DataReceived handler on a serial-port thread and polled by ATCommand; Nothing
    ''' means no reply yet.
    ''' </summary>
    Private _Responce As String = Nothing
    ''' <summary>
    ''' Cleared at the start of each SendSMS and set by either send routine on failure, which is how
    ''' SendSMS reports success.
    ''' </summary>
    Private _SendFailed As Boolean = False

    ''' <summary>
    ''' Both settings objects read from the startup folder; the found flags are cached so the send
    ''' methods know whether to show a dialog first.
    ''' </summary>
    Sub New()
        objSMSSetting = New SMSSetting10(Nothing)
        objEmailSeting = New EmailSetting10(Nothing)

        _EmailSettingFound = objEmailSeting.SettingFound
        _SMSSettingFound = objSMSSetting.SettingFound

    End Sub

#Region " Serial Port Initilization "
    ''' <summary>
    ''' Opens the port and puts the modem in a known state; returns False on any exception, such as
    ''' a port that can't be opened or a command timeout.
    ''' </summary>
    Public Function InitModem() As Boolean
        Try
            If objSMSSetting.SMSSetting.Priority = "WEB" Then Return False
            Dim ModemComPort As String = objSMSSetting.SMSSetting.COMPort
            ' GetCOMPortName returns a name like "COM5" for a device whose caption contains the
            ' given text, or Nothing when none matches.
            If ModemComPort.ToUpper = "AUTO" Then ModemComPort = GetCOMPortName("PC UI Interface")

            MySerialPort = New SerialPort()
            With MySerialPort
                .PortName = ModemComPort 'Indian GSM Modem
                .BaudRate = 9600
                .Parity = Parity.None
                .DataBits = 8
                .StopBits = StopBits.One
                ' RTS/CTS handshaking with both DTR and RTS raised, at 9600 baud 8N1.
                .Handshake = Handshake.RequestToSend
                .DtrEnable = True
                .RtsEnable = True
                .NewLine = vbCrLf
            End With
            MySerialPort.Open()
            ' Plain AT checks the modem answers; ATE0 turns off echo so replies are not mixed with
            ' the command text.
            ATCommand("AT")
            ATCommand("ATE0")
            ' Text mode is required for the plain-text body that SendModemSMS writes after
            ' AT+CMGS.
            ATCommand("AT+CMGF=1")
            ' Selects SIM storage for messages.
            ATCommand("AT+CPMS=""SM""")
            ' Only set after all four commands got a reply, so a failed start is retried on the
            ' next SendSMS.
            bSerialPortInitilized = True
        Catch ex As Exception
            bSerialPortInitilized = False
            Return False
        End Try
        Return True
    End Function
#End Region
    ''' <summary>
    ''' Returns True only if the chosen route raised no error; the web route counts as success once
    ''' the HTTP request returns.
    ''' </summary>
    Public Function SendSMS(ByVal MobileNumber As String, ByVal MessegeString As String) As Boolean
        Try
            If _SMSSettingFound = False Then
                Dim oSMSSetting As New SMSSetting()
                oSMSSetting.ShowDialog()

                ' Re-reads SMS.Config from the startup folder after the dialog closes; if it is
                ' still missing or malformed the send is abandoned.
                objSMSSetting = New SMSSetting10

                _SMSSettingFound = objSMSSetting.SettingFound
                If _SMSSettingFound = False Then Return False
            End If

            _SendFailed = False
            If objSMSSetting.SMSSetting.Priority = "WEB" Then
                SendWebSMS(MobileNumber, MessegeString)
            Else
                ' The modem is opened lazily on the first modem send and then reused; a failed
                ' open returns False without trying to send.
                If bSerialPortInitilized = False AndAlso InitModem() = False Then Return False
                SendModemSMS(MobileNumber, MessegeString)
            End If

            ' A blank web template makes SendWebSMS return early without setting _SendFailed, so
            ' this still yields True.
            Return Not _SendFailed
        Catch ex As Exception
            ' After an exception the function falls off its end and returns the default False.
            ShowError(Err)
        End Try
    End Function
#Region " Serial Port "
    ''' <summary>
    ''' Sends one command and blocks until the first chunk of a reply arrives or a minute passes.
    ''' </summary>
    Public Sub ATCommand(ByVal MyCommand As String, Optional ByVal WaitForResponce As Boolean = True)
        MyCommand &= vbCrLf
        _Responce = Nothing
        ' Clearing the input buffer stops an earlier, late reply from being taken as the answer to
        ' this command.
        MySerialPort.DiscardOutBuffer()
        MySerialPort.DiscardInBuffer()
        MySerialPort.Write(MyCommand)
        If WaitForResponce = True Then
            ' The wait ends when MyGSMDataReceived stores some text, and the first chunk, even
            ' part of a reply, ends it; a modem silent for a minute ends it with an error.
            ' DoEvents keeps the form responsive in the meantime.
            Dim Deadline As Date = Now.AddMinutes(1)
            While _Responce = Nothing
                If Now > Deadline Then Throw New TimeoutException("The modem did not answer " & MyCommand.Trim)
                Pause.WaitOne(100)
                Application.DoEvents()
            End While
        Else
            ' Without waiting, a fixed 200 ms pause gives the modem time before the next command.
            Pause.WaitOne(200)
        End If
        ' Cleared so a chunk arriving after the wait is not read as the next command's reply,
        ' unless it arrives after the next call resets it.
        _Responce = Nothing
    End Sub
    Private Sub MyGSMDataReceived(ByVal sender As Object, ByVal e As Ports.SerialDataReceivedEventArgs) Handles MySerialPort.DataReceived
        Dim MySerialPortTemp = CType(sender, SerialPort)
        ' ReadExisting returns whatever bytes are buffered, which may be only part of the modem's
        ' reply.
        _Responce = MySerialPortTemp.ReadExisting()
    End Sub

#End Region

    ''' <summary>
    ''' Fills the URL template with the number and message and performs a GET; the response body is
    ''' read but not inspected, so only an exception marks failure.
    ''' </summary>
    Private Sub SendWebSMS(ByVal MobileNumber As String, ByVal MessegeString As String)
        Try
            Dim ENCODER As System.Text.Encoding
            Dim webStream As System.IO.Stream
            Dim objReader As System.IO.StreamReader
            Dim responseString As String
            Dim objRequest As WebRequest = Nothing
            Dim objResponse As HttpWebResponse = Nothing

            responseString = Nothing
            Dim SMSWebAddress As String = objSMSSetting.SMSSetting.SMSString
            If SMSWebAddress.Trim = Nothing Then Exit Sub
            ' Placeholders are replaced literally, so the caller's text goes into the URL exactly
            ' as given.
            SMSWebAddress = SMSWebAddress.Replace("$MESSAGE_STRING$", MessegeString)
            SMSWebAddress = SMSWebAddress.Replace("$MOBILE_NUMBER$", MobileNumber)

            objRequest = HttpWebRequest.Create(SMSWebAddress)
            objResponse = CType(objRequest.GetResponse(), HttpWebResponse)
            webStream = objResponse.GetResponseStream()
            ' The response body is decoded as UTF-8 whatever charset the server declares.
            ENCODER = System.Text.Encoding.GetEncoding("utf-8")
            objReader = New System.IO.StreamReader(webStream, ENCODER)

            responseString = objReader.ReadToEnd()
            objReader.Close()
            webStream.Close()
            If (Not (objResponse Is Nothing)) Then
                objResponse.Close()
            End If
        Catch ex As Exception
            _SendFailed = True
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the GSM text-mode sequence: AT+CMGS with the number, then the body ended by Ctrl+Z,
    ''' character 26.
    ''' </summary>
    Private Sub SendModemSMS(ByVal MobileNumber As String, ByVal MessegeString As String)
        Try
            ' If the port has been closed, nothing is sent and no failure is recorded.
            If MySerialPort.IsOpen Then
                ATCommand("AT")
                ' The modem normally answers this with a prompt, which ends the wait so the body
                ' can follow.
                ATCommand("AT+CMGS=""" & MobileNumber & """")
                ATCommand(MessegeString & Char.ConvertFromUtf32(26), True)
            End If
        Catch ex As Exception
            _SendFailed = True
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True once the message is queued; delivery happens asynchronously, so SMTP failures
    ''' after queueing are not reported here.
    ''' </summary>
    Public Function SendMail(_Recipient As String, _Subject As String, _MessegeString As String, Optional _AttachmentFileName As String = Nothing) As Boolean
        Try
            If _EmailSettingFound = False Then
                Dim oEmailSetting As EmailSetting = New EmailSetting()
                oEmailSetting.ShowDialog()

                ' Re-reads Email.Config from the startup folder after the dialog closes.
                objEmailSeting = New EmailSetting10

                _EmailSettingFound = objEmailSeting.SettingFound
                If _EmailSettingFound = False Then Return False
            End If


            Dim _MailMessage As System.Net.Mail.MailMessage = _
                New System.Net.Mail.MailMessage(objEmailSeting.EmailSettings.SenderEmail, _
                                                _Recipient, _
                                                _Subject, _
                                                _MessegeString)

            ' The CC field is passed to MailAddressCollection.Add, which accepts a comma-separated
            ' list of addresses.
            If objEmailSeting.EmailSettings.CC <> Nothing Then
                _MailMessage.CC.Add(objEmailSeting.EmailSettings.CC)

            End If
            _MailMessage.BodyEncoding = System.Text.Encoding.UTF8
            ' The body is always sent as HTML, so plain-text line breaks are not shown as breaks.
            _MailMessage.IsBodyHtml = True
            If _AttachmentFileName <> Nothing Then
                _MailMessage.Attachments.Add(New Attachment(_AttachmentFileName))
            End If

            Dim _SmtpClient As System.Net.Mail.SmtpClient = _
               New System.Net.Mail.SmtpClient(objEmailSeting.EmailSettings.SMTPHost, _
                                              objEmailSeting.EmailSettings.SMTPPort)

            ' The sender address doubles as the SMTP user name.
            _SmtpClient.Credentials = New System.Net.NetworkCredential(objEmailSeting.EmailSettings.SenderEmail, objEmailSeting.EmailSettings.Password)
            ' SendAsync still needs the message and client, so both are disposed only when the
            ' send completes, successfully or not.
            AddHandler _SmtpClient.SendCompleted, Sub(s, e)
                                                      _MailMessage.Dispose()
                                                      _SmtpClient.Dispose()
                                                  End Sub
            _SmtpClient.SendAsync(_MailMessage, Me)
            Return True
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Function

    ''' <summary>
    ''' Queries WMI for working Plug and Play devices and returns "COMn" from the first caption
    ''' whose text before " (COM" contains the search string.
    ''' </summary>
    Public Function GetCOMPortName(ByVal sCompareString As String) As String
        Try
            Dim ReturnCOM As String = Nothing
            Dim objMos As ManagementObjectSearcher
            Dim objMgmtscope As Management.ManagementScope
            Dim objMgmtquery As Management.ObjectQuery
            Dim msOptions As Management.ConnectionOptions
            ' build connection options
            msOptions = New Management.ConnectionOptions
            msOptions.Impersonation = _
                ImpersonationLevel.Impersonate
            msOptions.Authentication = _
                AuthenticationLevel.Default
            msOptions.EnablePrivileges = True


            ' build management scope object for this machine
            objMgmtscope = New Management.ManagementScope
            ' Connects to the root\CIMV2 namespace of the local machine by name.
            objMgmtscope.Path = New Management.ManagementPath( _
                "\\" & System.Environment.MachineName & "\root\CIMV2")
            objMgmtscope.Options = msOptions

            ' connect using options
            objMgmtscope.Connect()


            'Win32_PnPEntity
            'http://msdn.microsoft.com/en-us/library/aa394353(v=vs.85).aspx
            ' Define the query to search for devices that work without errors
            objMgmtquery = New Management.ObjectQuery("SELECT * FROM Win32_PnPEntity WHERE ConfigManagerErrorCode = 0")

            objMos = New ManagementObjectSearcher(objMgmtscope, objMgmtquery)

            Using objMos
                Dim pnpEntity As ManagementObject
                Dim pnpCaption
                Dim sCaption As String = Nothing
                ' Returns at the first match, so with two matching devices the result depends on
                ' WMI enumeration order.
                For Each pnpEntity In objMos.Get()
                    If pnpEntity IsNot Nothing Then
                        pnpCaption = pnpEntity("Caption")
                        If pnpCaption IsNot Nothing Then
                            sCaption = pnpCaption.ToString()
                            If sCaption.Contains("(COM") Then
                                ' InStr is 1-based: for "PC UI Interface (COM5)" it gives 16, and
                                ' Substring(0, 16) is "PC UI Interface " before trimming.
                                Dim iIndex As Integer = InStr(sCaption, " (COM")
                                If sCaption.Substring(0, iIndex).Trim.Contains(sCompareString) Then
                                    ' Takes the text from the last "(COM", "(COM5)", and strips
                                    ' the brackets to leave "COM5".
                                    ReturnCOM = sCaption.Substring(sCaption.LastIndexOf("(COM")).Replace("(", String.Empty).Replace(")", String.Empty)
                                    Return ReturnCOM
                                End If
                            End If

                        End If
                    End If
                Next
            End Using

        Catch ex As Exception
            ShowError(Err)
        End Try
    End Function

    ''' <summary>
    ''' Closes the modem port; safe to call when InitModem never ran because the port is still
    ''' Nothing.
    ''' </summary>
    Public Sub Dispose()
        If MySerialPort Is Nothing Then Exit Sub
        Try
            MySerialPort.Close()
            MySerialPort.Dispose()
        Catch ex As Exception
            ShowMessage(MessageIconType.ErrorMessage, "Messenger20.Dispose: " & Err.Description, "RalbeVel Messenger 2.0", True, False)
        End Try
    End Sub
End Class
#Region " Books Utilities "
''' <summary>
''' Plain UTF-8 file helpers that neither catch nor report errors, so exceptions reach the caller.
''' </summary>
Public Class MyFile20
#Region " Private Function(s) "
    ''' <summary>
    ''' Decodes the file in chunks with one Decoder, so a multi-byte character split across two
    ''' reads is still decoded correctly.
    ''' </summary>
    Public Function Read(FileName As String) As String
        Dim DataStream As FileStream
        DataStream = File.OpenRead(FileName)
        Dim sb As New System.Text.StringBuilder
        ' VB array bounds are upper indices, so this buffer holds 1025 bytes and the char buffer
        ' is sized for the most chars those can yield.
        Dim b() As Byte = New Byte(1024) {}
        Dim temp As New UTF8Encoding(True)
        Dim dec As Decoder = temp.GetDecoder()
        Dim c() As Char = New Char(temp.GetMaxCharCount(b.Length)) {}
        Dim iRead As Integer = DataStream.Read(b, 0, b.Length)
        While iRead > 0
            ' Passing False keeps any incomplete trailing byte sequence inside the decoder for the
            ' next chunk.
            sb.Append(c, 0, dec.GetChars(b, 0, iRead, c, 0, False))
            iRead = DataStream.Read(b, 0, b.Length)
        End While
        ' The final call with flush True emits anything still held by the decoder.
        sb.Append(c, 0, dec.GetChars(b, 0, 0, c, 0, True))
        DataStream.Close()
        ' Removes the byte-order mark, which the decoder passes through as U+FEFF.
        If sb.Length > 0 AndAlso sb(0) = ChrW(&HFEFF) Then sb.Remove(0, 1)
        Return sb.ToString
    End Function
    Public Sub Write(FileName As String, TextString As String)
        If System.IO.File.Exists(FileName) Then
            System.IO.File.Delete(FileName)
        End If
        ' The round trip through UTF-8 bytes replaces unpaired surrogates with U+FFFD before
        ' writing.
        TextString = Encoding.UTF8.GetString(Encoding.UTF8.GetBytes(TextString))

        ' Encoding.UTF8 makes the writer emit a byte-order mark at the start of the new file.
        Dim objSW As New StreamWriter(FileName, False, Encoding.UTF8)
        objSW.Write(TextString)
        objSW.Close()
    End Sub
    ''' <summary>
    ''' Creates the file through Write when absent, so the only byte-order mark in the file comes
    ''' from that first write.
    ''' </summary>
    Public Sub Append(FileName As String, TextString As String)
        If File.Exists(FileName) = False Then
            Write(FileName, TextString)
            Exit Sub
        End If
        Dim DataStream As FileStream
        DataStream = File.OpenWrite(FileName)
        ' OpenWrite starts at offset 0, so seeking to the end is what makes this an append rather
        ' than an overwrite.
        DataStream.Seek(0, SeekOrigin.End)
        ' GetBytes never adds a byte-order mark, so appended text carries none.
        Dim b() As Byte = New UTF8Encoding(True).GetBytes(TextString)
        DataStream.Write(b, 0, b.Length)
        DataStream.Close()
    End Sub


#End Region

End Class
#End Region
