Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' From ContactsManager Ctrl+M the Messenger sends SMS through a web gateway and
''' e-mail through SMTP to receivers on 127.0.0.1, set up in the SMS and e-mail settings forms.
''' </summary>
Public Class MessengerTests
    Implements IDisposable
    ' Beside the program, which under the test host is the host's own folder: removed after each test.
    Private ReadOnly SMSConfig As String = Application.StartupPath & "\SMS.Config"
    Private ReadOnly EmailConfig As String = Application.StartupPath & "\Email.Config"

    ''' <summary>
    ''' Start gives each test a fresh database and the administrator's login. The config files are
    ''' then deleted so that every settings form opens without saved values, and two customers are
    ''' added, in the opposite order to the one the tests expect them to be sent in.
    ''' </summary>
    Public Sub New()
        Start()
        File.Delete(SMSConfig) : File.Delete(EmailConfig)
        For Each Contact As String In {"Ravi Kale|9876500002|ravi@example.com", "Asha Patil|9876500001|asha@example.com"}
            Dim Part() As String = Contact.Split("|"c)
            ' The CUSTOMER subtype matches the one the ContactsManager in InMessenger is opened
            ' with, so both rows appear in its Messenger.
            Dim Row As New clsContactManager(Nothing) With {.ContactTitle = Part(0), .Mobile = Part(1), .EMailAddress = Part(2), .ContactSubTypeID = clsContactManager.ContactSubType.CUSTOMER}
            Row.Update()
        Next
    End Sub

    <Fact>
    Public Sub SMSGoesToTheGatewayOncePerTickedContact()
        Using Gateway As New Receiver(False)
            ' Receiver(False) answers HTTP, and its port is chosen at run time, so the gateway URL
            ' is saved freshly in each test.
            SaveSMSSetting("http://127.0.0.1:" & Gateway.Port & "/send?to=$MOBILE_NUMBER$&text=$MESSAGE_STRING$")
            InMessenger(Sub(f)
                            f.txtSMSBox.Text = "Hello $RECIPIENT$"
                            Raise(f, "SendSMS")
                        End Sub)
            ' Each received entry is a request line such as "GET /send?... HTTP/1.1". Splitting it
            ' on spaces and taking item 1 gives the path and query, and unescaping it lets the
            ' encoded spaces compare with plain text. No wait loop is used, so the requests must
            ' already have arrived when InMessenger returns.
            Assert.Equal({"/send?to=9876500001&text=Hello Asha Patil", "/send?to=9876500002&text=Hello Ravi Kale"}, Gateway.Received.Select(Function(r) Uri.UnescapeDataString(r.Split(" "c)(1))))
        End Using
        ' Messages holds the text of each MessageBox2 shown since FreshInstall. Errors is "" only
        ' when the error log is missing or empty.
        Assert.Empty(Messages)
        Assert.Equal("", Errors())
    End Sub

    <Fact>
    Public Sub EachTickedContactGetsOneMailWithItsPlaceholdersAndTheAttachment()
        Dim Attachment As String = Path.Combine(Folder, "notice.txt")
        File.WriteAllText(Attachment, "The pool opens at six.")
        Using Server As New Receiver(True)
            SaveEmailSetting(Server.Port)
            InMessenger(Sub(f)
                            f.txtSubject.Text = "Club notice"
                            f.txtEmailBox.Text = "Dear $RECIPIENT$ ($MOBILE_NUMBER$, $EMAIL_ADDRESS$)"
                            ' What the file dialog of the attachment button keeps.
                            GetType(Messenger).GetField("sAttachementPath", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(f, Attachment)
                            Raise(f, "SendMail")
                        End Sub)
            ' Mail may arrive after InMessenger returns, so the test polls every 100 ms for up to
            ' 10 s.
            Dim Waited As Stopwatch = Stopwatch.StartNew
            Do While Server.Received.Count < 2 AndAlso Waited.ElapsedMilliseconds < 10000
                Threading.Thread.Sleep(100)
            Loop
            Assert.Equal(2, Server.Received.Count)
            ' This is the order the two mails are expected in, so index i of Received pairs with
            ' recipient i.
            Dim Recipient() As String = {"Asha Patil|9876500001|asha@example.com", "Ravi Kale|9876500002|ravi@example.com"}
            For i As Integer = 0 To 1
                Dim Part() As String = Recipient(i).Split("|"c), Mail As String = Server.Received(i)
                Assert.Contains("To: " & Part(2), Mail)
                Assert.Contains("Subject: Club notice", Mail)
                Assert.Contains("filename=notice.txt", Mail)
                ' The body and the attachment come base64-encoded, each after its part's headers.
                Dim Parts = Text.RegularExpressions.Regex.Matches(Mail, "base64\r\n(?:[^\r\n]+\r\n)*\r\n((?:[^\r\n]+\r\n)+)").Cast(Of Text.RegularExpressions.Match).Select(Function(m) Text.Encoding.UTF8.GetString(Convert.FromBase64String(m.Groups(1).Value)).TrimStart(ChrW(&HFEFF)))
                ' The body is expected with all three placeholders replaced by that contact's
                ' fields, followed by the attachment's text. TrimStart drops a byte order mark
                ' that the decoded part may begin with.
                Assert.Equal({"Dear " & Part(0) & " (" & Part(1) & ", " & Part(2) & ")", "The pool opens at six."}, Parts)
            Next
        End Using
        Assert.Empty(Messages)
        Assert.Equal("", Errors())
    End Sub

    <Fact>
    Public Sub TheSettingsFormsCheckStoreAndReloadTheirFiles()
        ' A sender with no ".com" gives the address message, which checks the address before the
        ' password.
        Dim Mail As EmailSetting = SaveEmailSetting(2525, "office@example")
        Assert.Equal("Please Enter Valid Email Address.", Mail.lblStatus.Text)
        ' Once the address is valid, the empty password is the next check to fail.
        Mail.txtSenderEmail.Text = "office@example.com" : Mail.txtPassword.Text = ""
        Raise(Mail, "UpdateEmailSetting")
        Assert.Equal("Please Enter Password.", Mail.lblStatus.Text)
        ' Neither rejected save wrote the file.
        Assert.False(File.Exists(EmailConfig))
        Mail.Close()
        ' A valid save, then a new form that must reload every field from the file. CC was never
        ' filled, so it comes back empty.
        SaveEmailSetting(2525).Close()
        Mail = New EmailSetting : Mail.Show()
        Assert.Equal({"Club", "office@example.com", "secret", "office@example.com", "127.0.0.1", "2525", ""}, {Mail.txtSenderTitle.Text, Mail.txtSenderEmail.Text, Mail.txtPassword.Text, Mail.txtReplyEmail.Text, Mail.txtSMTPHost.Text, Mail.txtSMTPPort.Text, Mail.txtCC.Text})
        Mail.Close()

        SaveSMSSetting("http://127.0.0.1:8765/?to=$MOBILE_NUMBER$&text=$MESSAGE_STRING$")
        Dim SMS As New SMSSetting : SMS.Show()
        Assert.Equal({"WEB", "http://127.0.0.1:8765/?to=$MOBILE_NUMBER$&text=$MESSAGE_STRING$"}, {SMS.cmbPriority.Text, SMS.txtSMSString.Text})
        ' SaveSMSSetting never touches chkAuto, so the ticked state here is the form's default,
        ' and it was stored as AUTO.
        Assert.True(SMS.chkAuto.Checked)
        SMS.Close()
        ' The file is read after Close, and the whole pipe-separated line is compared.
        Assert.Equal("WEB|AUTO|http://127.0.0.1:8765/?to=$MOBILE_NUMBER$&text=$MESSAGE_STRING$|NO|2|2", File.ReadAllText(SMSConfig).Trim)
        Assert.Equal("", Errors())
    End Sub

    <Fact>
    Public Sub SMSSettingsWithAFixedPortReopenWithThePortToChoose()
        Dim SMS As New SMSSetting : SMS.Show()
        ' With no config file, unticking auto and saving stores a fixed port.
        SMS.chkAuto.Checked = False
        Raise(SMS, "UpdateSMSSetting")
        SMS.Close()
        SMS = New SMSSetting : SMS.Show()
        ' On reopening, the box stays unticked and the port list is enabled.
        Assert.Equal({False, True}, {SMS.chkAuto.Checked, SMS.cmbCOMPort.Enabled})
        SMS.Close()
        Assert.Equal("", Errors())
    End Sub

    ''' <summary>
    ''' xUnit makes a new instance for each test and disposes it afterwards, so no config file
    ''' reaches the next test.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        File.Delete(SMSConfig) : File.Delete(EmailConfig)
    End Sub

    Private Sub SaveSMSSetting(ByVal Url As String)
        Dim Form As New SMSSetting : Form.Show()
        Form.cmbPriority.Text = "WEB" : Form.txtSMSString.Text = Url
        Raise(Form, "UpdateSMSSetting")
        Assert.Equal("SMS Setting Updated Successfully.", Form.lblStatus.Text)
        Form.Close()
    End Sub

    ''' <summary>The e-mail settings form, filled in and its update clicked; it is left open.</summary>
    Private Function SaveEmailSetting(ByVal Port As Integer, Optional ByVal Sender As String = "office@example.com") As EmailSetting
        ' The form is shown before it is filled, so whatever its Load puts in the fields is
        ' overwritten.
        Dim Form As New EmailSetting : Form.Show()
        Form.txtSenderTitle.Text = "Club" : Form.txtSenderEmail.Text = Sender : Form.txtPassword.Text = "secret"
        ' The Integer port becomes the box's text by implicit conversion.
        Form.txtReplyEmail.Text = "office@example.com" : Form.txtSMTPHost.Text = "127.0.0.1" : Form.txtSMTPPort.Text = Port
        Raise(Form, "UpdateEmailSetting")
        Return Form
    End Function

    ''' <summary>
    ''' ContactsManager Ctrl+M: the Messenger on every contact, all ticked; Act sends, then it is
    ''' closed. A plain MessageBox (Mono's MessageBoxForm) is closed too; errors are in the log.
    ''' </summary>
    Private Sub InMessenger(ByVal Act As Action(Of Messenger))
        ' The Using block disposes both Answers once the key handler returns. A failure inside Act
        ' is rethrown then, and it fails the test.
        Using Boxes As New Answer(Of Form)(Sub(f) If f.GetType.Name = "MessageBoxForm" Then f.Close()),
              Send As New Answer(Of Messenger)(Sub(f)
                                                   ' Checking "select all" ticks every listed contact
                                                   ' before Act sends.
                                                   f.chkSelectAll.CheckState = CheckState.Checked
                                                   Act(f)
                                                   f.Close()
                                               End Sub)
            Dim Contacts As New ContactsManager(clsContactManager.ContactSubType.CUSTOMER)
            Contacts.Show()
            ' The Messenger is not created here. The Send answer picks it up from the timer once
            ' it is visible.
            Raise(Contacts, "KeyOperations", New KeyEventArgs(Keys.Control Or Keys.M))
            Contacts.Close()
        End Using
    End Sub

    ''' <summary>
    ''' A server on 127.0.0.1 that keeps what it gets: the request line of each HTTP GET, or each
    ''' SMTP message (headers and body as sent).
    ''' </summary>
    Private Class Receiver
        Implements IDisposable
        ''' <summary>
        ''' The server thread adds entries under SyncLock on this list.
        ''' </summary>
        Public ReadOnly Received As New List(Of String)
        Public ReadOnly Port As Integer
        ''' <summary>
        ''' Port 0 lets the system pick a free port, which is read back once the listener has
        ''' started.
        ''' </summary>
        Private ReadOnly Listener As New TcpListener(IPAddress.Loopback, 0)

        Public Sub New(ByVal Smtp As Boolean)
            Listener.Start()
            Port = DirectCast(Listener.LocalEndpoint, IPEndPoint).Port
            ' The thread is a background thread, so it cannot keep the test process alive.
            Dim Server As New Threading.Thread(Sub() Serve(Smtp)) With {.IsBackground = True}
            Server.Start()
        End Sub

        ''' <summary>
        ''' Clients are served one at a time. When Dispose stops the listener, the blocked accept
        ''' throws, the empty Catch swallows it, and the thread ends.
        ''' </summary>
        Private Sub Serve(ByVal Smtp As Boolean)
            Try
                Do
                    ' AutoFlush sends each reply before the next read, and CRLF is the line ending
                    ' both protocols use.
                    Using Client As TcpClient = Listener.AcceptTcpClient(), Reader As New StreamReader(Client.GetStream), Writer As New StreamWriter(Client.GetStream) With {.AutoFlush = True, .NewLine = vbCrLf}
                        If Smtp Then Talk(Reader, Writer) Else Reply(Reader, Writer)
                    End Using
                Loop
            Catch ex As Exception
            End Try
        End Sub

        Private Sub Reply(ByVal Reader As StreamReader, ByVal Writer As StreamWriter)
            Dim Request As String = Reader.ReadLine()
            ' Headers are skipped up to the blank line. At end of stream ReadLine gives Nothing,
            ' and Nothing = "" is True in VB, so the loop also stops there.
            Do Until Reader.ReadLine() = ""
            Loop
            ' Content-Length 2 is the length of the "OK" body.
            Writer.Write("HTTP/1.0 200 OK" & vbCrLf & "Content-Length: 2" & vbCrLf & vbCrLf & "OK")
            SyncLock Received : Received.Add(Request) : End SyncLock
        End Sub

        Private Sub Talk(ByVal Reader As StreamReader, ByVal Writer As StreamWriter)
            ' An SMTP client waits for the 220 greeting before its first command.
            Writer.WriteLine("220 ready")
            Dim Line As String = Reader.ReadLine()
            ' Every command other than DATA, such as EHLO, MAIL FROM or RCPT TO, simply gets 250.
            Do Until Line Is Nothing OrElse Line.StartsWith("QUIT")
                If Line = "DATA" Then
                    Writer.WriteLine("354 go on")
                    Dim Mail As New Text.StringBuilder
                    Line = Reader.ReadLine()
                    ' A line holding only "." ends the message, and the lines before it are kept
                    ' as sent.
                    Do Until Line Is Nothing OrElse Line = "."
                        Mail.Append(Line).Append(vbCrLf)
                        Line = Reader.ReadLine()
                    Loop
                    SyncLock Received : Received.Add(Mail.ToString) : End SyncLock
                End If
                ' After DATA, this 250 acknowledges the whole message.
                Writer.WriteLine("250 OK")
                Line = Reader.ReadLine()
            Loop
            Writer.WriteLine("221 bye")
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            ' Stopping the listener unblocks AcceptTcpClient with an exception, which ends Serve.
            Listener.Stop()
        End Sub
    End Class
End Class
