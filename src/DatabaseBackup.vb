''' <summary>
''' Writes a full backup of the shared connection's database to a .bak file in a folder the user
''' types or picks. The database name is read from the connection when the form is constructed,
''' shown on load, and used by DoBackup, which both the Enter key and a click on lblSelect run. Each
''' attempt's outcome is written to lblStatus, and clicking that label shows the same text in a
''' message box.
''' </summary>
Public Class DatabaseBackup


    ''' <summary>
    ''' Captured at construction, so a later change of database on the shared connection is not
    ''' reflected here.
    ''' </summary>
    Private _DatabaseName As String = DLLObjects.DB.DBConnection.Database


    Public Sub New()
        InitializeComponent()
        ApplySkin()
    End Sub

    Private Sub ApplySkin()

        DLLObjects.Skin.SkinForm(Me)
        DLLObjects.Skin.SkinTitle(lblTitle, Nothing)
        DLLObjects.Skin.SkinTitle(lblDatabaseName, Nothing)
        DLLObjects.Skin.SkinSubTitle(lblCaption, Nothing)

        lblStatus.BackColor = DLLObjects.Skin.MySkin.TextNarrationColor
    End Sub

    Public Sub FormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblDatabaseName.Text = _DatabaseName
    End Sub

    ' Close the form if the user clicks on ESC Key.
    Public Sub KeyOperations(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
            Case Keys.Return
                ' DoBackup uses neither sender nor e, so passing Nothing is enough.
                DoBackup(Nothing, Nothing)
        End Select
    End Sub

    Public Sub lblStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStatus.Click
        Dim objMessage As New MessageBox2(lblStatus.Text, Me.Text, MessageBox2.MessageIcons.Warning, False, 5, Nothing, False)
        objMessage.ShowDialog()
    End Sub


    Private Sub DoBackup(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSelect.Click
        Dim strSQL As String
        Dim strBackupTo As String
        Dim objBackupFolder As FolderBrowserDialog

        Try
            If _DatabaseName = Nothing Then
                Exit Sub
            End If

            strBackupTo = Nothing

            ' A blank box opens a folder dialog, and the chosen path is written back so the next
            ' attempt reuses it.
            If txtBackupPath.Text.Trim = Nothing Then
                objBackupFolder = New FolderBrowserDialog
                objBackupFolder.ShowDialog()
                strBackupTo = objBackupFolder.SelectedPath
                txtBackupPath.Text = strBackupTo
            Else
                strBackupTo = txtBackupPath.Text.Trim
            End If

            ' Cancelling the new dialog leaves SelectedPath empty, which ends the attempt without
            ' a message.
            If strBackupTo = Nothing Then Exit Sub

            ' Add backup file name to the folder path.
            strSQL = Nothing

            If strBackupTo.EndsWith("\") Then
            Else
                strBackupTo &= "\"
            End If

            ' For database Sales and folder C:\Bk the file becomes C:\Bk\Sales followed by twelve
            ' digits (year to seconds) and .bak.
            strBackupTo &= (_DatabaseName & Format(Date.Now, "yyMMddHHmmss.bak"))

            ' Doubling ] keeps the name one bracketed identifier, and doubling ' keeps the path
            ' one string literal.
            strSQL = "BACKUP DATABASE [" & _DatabaseName.Replace("]", "]]") & "] TO DISK ='" & strBackupTo.Replace("'", "''") & "'"
            ' DB.Execute would show and swallow a refusal, so the command runs here and a refusal
            ' reaches the Catch below.
            If DLLObjects.DB.DBConnection.State <> ConnectionState.Open Then DLLObjects.DB.DBConnection.Open()
            ' The connection is opened only if needed and is left open afterwards.
            Using cmdBackup As New OleDb.OleDbCommand(strSQL, DLLObjects.DB.DBConnection)
                cmdBackup.ExecuteNonQuery()
            End Using
            lblStatus.Text = "The Backup of Database '" & _DatabaseName & "' Completed Sucessfully" & vbNewLine & "@ " & strBackupTo
            Beep()
            ' Only reached after the backup runs without throwing.
            lblSelect.Enabled = False

        Catch excError As Exception
            ' lblSelect stays enabled here, so the user can retry.
            lblStatus.Text = "The Backup of Database '" & _DatabaseName & "' Failed" & vbNewLine & excError.Message
        End Try
    End Sub

    Private Sub lblReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblReturn.Click
        Me.Close()
    End Sub
End Class
