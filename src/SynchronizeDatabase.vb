Public Class SynchronizeDatabase
    Private _MyFile As New MyFile20
    Private _MyFileName As String = Environment.CurrentDirectory & "\SYNCHRONIZE.SETTINGS"
    Private bNewOperation As Boolean = True

    ''' <summary>
    ''' A Nothing or empty path keeps the default settings file in the current directory.
    ''' </summary>
    Public Sub New(Optional ByVal MyFilePath As String = Nothing)
        'Call the New() constructor for Windows Form Designer support
        InitializeComponent()

        'Supply the path name to the My File which stores the text displayed on the form
        If MyFilePath <> Nothing Then _MyFileName = MyFilePath
    End Sub

    Private Sub SynchronizeDatabase_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sFormSettings() As String

        Try
            ApplySkin()

            'Show the context-sensitive data for this control - basically the default text
            If System.IO.File.Exists(_MyFileName) Then
                'Read the contents of the file into an array
                sFormSettings = (_MyFile.Read(_MyFileName).Split(ControlChars.CrLf))
                txtSQLServerName.Text = sFormSettings(0)
                txtUserName.Text = sFormSettings(1)
                txtPassword.Text = sFormSettings(2)
                txtDatabaseName.Text = sFormSettings(3)

                ' From here on the text boxes hold encrypted values, which DatabaseOperations must
                ' decrypt before use.
                bNewOperation = False
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ApplySkin()
        Skin.SkinForm(Me)
        Skin.SkinTitle(lblTitle, Nothing)
        Skin.SkinPanel(pnlServer, Nothing)
        txtLog.BackColor = CType(Skin.NarrationColor, System.Drawing.Color)
    End Sub

    Private Sub cmdVerify_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdVerify.Click
        DatabaseOperations(False)   'Synchronize Database is False because we only need to detect schemas
    End Sub

    Private Sub lblSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSelect.Click
        DatabaseOperations(True)    'Synchronize Database is true because we need to synchronize schemas
    End Sub

    Private Sub DatabaseOperations(ByVal bSynchronize As Boolean)
        Dim objSQL As SynchronizeDB
        Dim strConnection As String
        Dim sUserName As String                                'Your SQL Server User Name
        Dim sPassword As String                                'Your SQL Server Password
        Dim sSQLServer As String                               'Your SQL Server Name
        Dim sDatabaseName As String                            'Your Database Name

        Try
            'User didn't fill out the Data as required
            lblStatus.Text = Nothing

            'THE BUSY ICON 
            Cursor.Current = Cursors.WaitCursor

            ' Each check stops at the first failing field, so nothing connects until all four
            ' pass.
            If ValidateTextInput(txtSQLServerName, "Specify SQL Server Name", lblStatus, InputType.TEXT) = False Then Exit Sub
            If ValidateTextInput(txtUserName, "Enter SQL User Name", lblStatus, InputType.TEXT) = False Then Exit Sub
            If ValidateTextInput(txtPassword, "Enter SQL Password", lblStatus, InputType.TEXT) = False Then Exit Sub
            If ValidateTextInput(txtDatabaseName, "Specify SQL Database Name", lblStatus, InputType.TEXT) = False Then Exit Sub

            strConnection = Nothing
            sUserName = Nothing
            sPassword = Nothing
            sSQLServer = Nothing
            sDatabaseName = Nothing

            'SPECIFY THE STRING TO CONNECT TO THE DATABASE
            If bNewOperation = True Then
                sUserName = txtUserName.Text.Trim
                sPassword = txtPassword.Text.Trim
                sSQLServer = txtSQLServerName.Text.Trim
                sDatabaseName = txtDatabaseName.Text.Trim
            Else
                ' These boxes were filled from the settings file, so they hold text encrypted with
                ' the same key used when saving.
                sUserName = Decrypt(txtUserName.Text.Trim, "ENCRYPTION_KEY")            'Your SQL Server User Name
                sPassword = Decrypt(txtPassword.Text.Trim, "ENCRYPTION_KEY")            'Your SQL Server Password
                sSQLServer = Decrypt(txtSQLServerName.Text.Trim, "ENCRYPTION_KEY")      'Your SQL Server Name
                sDatabaseName = Decrypt(txtDatabaseName.Text.Trim, "ENCRYPTION_KEY")    'Your Database Name
            End If

            ' Persist Security Info=False keeps the password out of the connection's
            ' ConnectionString once it is open.
            strConnection = "Provider=SQLOLEDB;Persist Security Info=False;User ID=" & sUserName & ";Initial Catalog=" & sDatabaseName & ";Data Source=" & sSQLServer & ";Password=" & sPassword & ""

            objSQL = New SynchronizeDB(strConnection)

            txtLog.Text = objSQL.DoDatabaseOperations(bSynchronize, chkUpdateSystemTable.Checked)

            If txtLog.Text <> "ERROR" Then
                ' Settings are saved only when the log is not exactly "ERROR". The values are
                ' stored encrypted, so the next load decrypts them.
                _MyFile.Write(_MyFileName, Encrypt(sSQLServer, "ENCRYPTION_KEY") & ControlChars.CrLf & Encrypt(sUserName, "ENCRYPTION_KEY") & ControlChars.CrLf & Encrypt(sPassword, "ENCRYPTION_KEY") & ControlChars.CrLf & Encrypt(sDatabaseName, "ENCRYPTION_KEY"))
            End If
        Catch ex As Exception
            ShowError(Err)
        End Try

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub lblReturn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblReturn.Click
        Me.Close()
    End Sub
End Class
