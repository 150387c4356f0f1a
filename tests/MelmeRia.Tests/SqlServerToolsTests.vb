''' <summary>The SQL Server tools (backup, table list and code generator, synchronize) on the stand-in.</summary>
Public Class SqlServerToolsTests
    <Fact>
    Public Sub BackupLeavesACopyOfTheDatabaseInTheChosenFolder()
        Start()
        Dim Target As String = Path.Combine(Folder, "Backups")
        ' The folder is emptied so that Single() below can only find a file written by this test.
        If Directory.Exists(Target) Then Directory.Delete(Target, True)
        Directory.CreateDirectory(Target)
        Dim Status As String = Nothing, Refused As String = Nothing
        OpenScreen(Of DatabaseBackup)("lblDatabaseBackup", Sub(f)
                                                                f.txtBackupPath.Text = Target
                                                                Raise(f, "DoBackup")
                                                                Status = f.lblStatus.Text
                                                                f.txtBackupPath.Text = Path.Combine(Target, "Missing")
                                                                ' A folder that does not exist is refused, and the
                                                                ' refusal leaves no second file.
                                                                Raise(f, "DoBackup")
                                                                Refused = f.lblStatus.Text
                                                            End Sub)
        ' Single throws unless exactly one file exists, so this confirms that only the first
        ' backup wrote anything.
        Dim Copy As String = Directory.GetFiles(Target).Single()
        ' The copy's name is the database name, then twelve digits, then ".bak".
        Assert.Matches("BRIMEZA\d{12}\.bak$", Copy)
        Assert.Contains("Completed", Status)
        Assert.StartsWith("The Backup of Database 'BRIMEZA' Failed", Refused)
        ' The copy is opened as its own Jet database. Reading the administrator's title from it
        ' shows that it holds the data.
        Dim Backup As New DB30("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Copy)
        Backup.Connect()
        Assert.Equal("Administrator", Backup("SELECT UserTitle FROM ST_UP_UserInfo20").Rows(0)(0))
        Assert.Equal("", Errors())
    End Sub

    <Fact>
    Public Sub TheCodeGeneratorListsTheTablesAndPutsAClassForTheChosenOneOnTheClipboard()
        Start()
        ' This extra table checks that the list includes tables added after setup.
        DB.Execute("CREATE TABLE ST_Extra (ExtraAutoID TEXT PRIMARY KEY, IsDeleted BIT)")
        ' Clearing the clipboard first means any text read afterwards came from the generator.
        Clipboard.Clear()
        Dim Listed As New List(Of String)
        Using New Answer(Of ShowChoice)(Sub(f)
                                             ' The titles are read before a choice is made, so
                                             ' they are the full table list.
                                             Listed.AddRange(f.dgvSearchResult.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("colResultTitle").Value.ToString))
                                             f.txtSearch.Text = "ST_Query"
                                             ' Returning ST_Query makes the generator produce that
                                             ' table's class.
                                             Raise(f, "RerutnValueFromGrid")
                                         End Sub)
            OpenScreen(Of RalbeVelFrameWorkManagementStudio)("lblManagementStudio", Sub(f) Click(f.lblCodeGenerator))
        End Using
        Assert.Contains("ST_Membership", Listed)
        Assert.Contains("ST_Extra", Listed)
        Assert.DoesNotContain("sysobjects", Listed)
        Dim Code As String = Clipboard.GetText()
        ' The class name drops the "ST_" prefix. Each column becomes a property, and the generated
        ' query selects by the AutoID key.
        Assert.Contains("Public Class Query", Code)
        Assert.Contains("Public Property QueryString() As String", Code)
        Assert.Contains("WHERE QueryAutoID = '", Code)
        Assert.Contains("Class Generated Successfully for 'ST_Query'", Messages)
        Assert.Equal("", Errors())
    End Sub

    <Fact>
    Public Sub SynchronizeReportsTheDifferencesThenAddsTheMissingTableAndColumnAndCopiesTheFrameworkTables()
        Start()
        ' The other database gets a table the main one lacks, a new column on ST_Receipt, and rows
        ' in two framework tables. These are the differences the synchronize must find.
        MakeDatabase(Path.Combine(Folder, "DATABASE", "OTHER.mdb"),
            "CREATE TABLE ST_Extra (ExtraAutoID TEXT PRIMARY KEY, SerialNumber INTEGER, ExtraTitle VARCHAR(40), IsDeleted BIT DEFAULT 0);" &
            "CREATE TRIGGER ST_Extra_SerialNumber AFTER INSERT ON ST_Extra WHEN NEW.SerialNumber IS NULL BEGIN UPDATE ST_Extra SET SerialNumber = 7 WHERE rowid = NEW.rowid; END;" &
            "INSERT INTO ST_Extra (ExtraAutoID, ExtraTitle) VALUES ('E1', 'One');" &
            "ALTER TABLE ST_Receipt ADD COLUMN Remark VARCHAR(40);" &
            "INSERT INTO ST_Query VALUES ('Q1', '0', 1, 'Members', 'SELECT * FROM ST_ContactManager', 'All members', 0, 0);" &
            "INSERT INTO ST_UP_AccessRights VALUES ('R1', '0', 'Backup', 1, 'May back up', 0);")
        ' Removing any saved settings file makes the screen start from what is typed below.
        File.Delete(Path.Combine(Environment.CurrentDirectory, "SYNCHRONIZE.SETTINGS"))
        Dim Report As String = Nothing, Done As String = Nothing, Again As String = Nothing
        OpenScreen(Of SynchronizeDatabase)("lblSynchronizeDatabase", Sub(f)
                                                                          f.txtSQLServerName.Text = "(local)\SQLExpress"
                                                                          f.txtUserName.Text = "sa"
                                                                          f.txtPassword.Text = "secret"
                                                                          ' "OTHER" matches the database file created above.
                                                                          f.txtDatabaseName.Text = "OTHER"
                                                                          Raise(f, "cmdVerify_Click")
                                                                          Report = f.txtLog.Text
                                                                          f.chkUpdateSystemTable.Checked = True
                                                                          ' With system tables included, the synchronize
                                                                          ' applies the differences and copies the framework
                                                                          ' tables.
                                                                          Raise(f, "lblSelect_Click")
                                                                          Done = f.txtLog.Text
                                                                          Raise(f, "cmdVerify_Click")
                                                                          Again = f.txtLog.Text
                                                                      End Sub)
        Assert.Contains("TABLE: ST_Extra" & vbCrLf & "TABLE NOT AVAILABLE", Report)
        Assert.Contains("Remark [ varchar(510) ] UNAVAILABLE", Report)
        ' The two mismatches are the missing table and the missing column.
        Assert.EndsWith("2 Mismatch Found", Report)
        Assert.Contains("ST_Extra Created Sucessfully", Done)
        Assert.EndsWith("AccessRight Table Updated" & vbCrLf & vbCrLf & "DONE With 2 Updates", Done)
        ' Verifying again after the updates finds nothing left to change.
        Assert.EndsWith(vbCrLf & "0 Mismatch Found", Again)
        DB.Execute("INSERT INTO ST_Extra (ExtraAutoID, ExtraTitle) VALUES ('E2', 'Two')")
        ' In the created table, SerialNumber holds 1 for the copied row and 2 for the new one, not
        ' the 7 set by the source trigger.
        Assert.Equal("One 1|Two 2", String.Join("|", DB("SELECT ExtraTitle, SerialNumber FROM ST_Extra ORDER BY ExtraAutoID").Rows.Cast(Of DataRow).Select(Function(r) r(0) & " " & r(1))))
        ' The created table keeps ExtraAutoID as its key.
        Assert.Equal("ExtraAutoID", DB("SELECT COLUMN_NAME FROM INFORMATION_SCHEMA.KEY_COLUMN_USAGE WHERE TABLE_NAME='ST_Extra'").Rows(0)(0))
        Assert.Equal("Members", DB("SELECT QueryTitle FROM ST_Query").Rows(0)(0))
        Assert.Equal("Backup", DB("SELECT AccessRightTitle FROM ST_UP_AccessRights").Rows(0)(0))
        Assert.Equal("", Errors())
    End Sub
End Class
