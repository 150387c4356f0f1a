Imports System.Data.OleDb
Imports System.Windows.Forms

''' <summary>
''' Wraps one OleDbConnection that every member shares. The loaders open it when they need it, and
''' readers opened with CloseConnection close it again when they are closed. Most members catch
''' their own exceptions, report them through ShowError or ShowMessage, and hand back an empty or
''' default result instead of throwing.
''' </summary>
Public Class DB30
    ''' <summary>
    ''' This is the only connection the class uses, so a reader left open by one caller keeps it
    ''' busy for the next call. Closing such a reader also closes the connection for everyone.
    ''' </summary>
    Private _SQLConnection As New OleDbConnection
    ''' <summary>
    ''' The constructor only stores this value. It reaches the connection only when Connect copies
    ''' it in.
    ''' </summary>
    Private _ConnectionString As String = Nothing
    ''' <summary>
    ''' Only a failed Connect sets this to False, and no member sets it back to True.
    ''' </summary>
    Public IsValid As Boolean = True

    ''' <summary>
    ''' Returns the shared connection object itself, so anything a caller does to it affects every
    ''' later call on this instance.
    ''' </summary>
    ReadOnly Property DBConnection As OleDbConnection
        Get
            Return _SQLConnection
        End Get
    End Property
 
    ''' <summary>
    ''' Connect must run before any other member. The other members only call Open, and an
    ''' OleDbConnection with no connection string cannot open.
    ''' </summary>
    Sub New(ConnectionString As String)
        _ConnectionString = ConnectionString
    End Sub
    ''' <summary>
    ''' Setting ConnectionString on a connection that is already open throws. A second Connect on an
    ''' open connection therefore ends in the catch and also sets IsValid to False.
    ''' </summary>
    Sub Connect()
        Try
            _SQLConnection.ConnectionString = _ConnectionString
            _SQLConnection.Open()
        Catch ex As Exception
            IsValid = False
            ShowError(Err)
        End Try
    End Sub
    Sub Close()
        Try
            _SQLConnection.Close()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
    ''' <summary>
    ''' The backup file name is BackupPath, then the database name, then twelve timestamp digits,
    ''' joined with no separator. BackupPath therefore needs its own trailing backslash.
    ''' </summary>
    Sub Backup(BackupPath As String)
        Try
            ' For example, "D:\Bak\" with database "Shop" gives "D:\Bak\Shop" followed by the
            ' yyMMddHHmmss digits. Without the trailing slash, the name would run on from the
            ' folder name.
            Dim DBName As String = BackupPath & _SQLConnection.Database.ToString & Format(Date.Now, "yyMMddHHmmss")
            Dim cmd As OleDbCommand
            ' The statement goes to the provider as written. It only succeeds where the connected
            ' engine accepts BACKUP DATABASE ... TO DISK.
            Dim SqlStr As String = "BACKUP DATABASE " & _SQLConnection.Database.ToString & " TO DISK ='" & DBName & "'"
            ' The folder is created before the command runs, so the engine has somewhere to write
            ' the file.
            If Not IO.Directory.Exists(BackupPath) Then IO.Directory.CreateDirectory(BackupPath)
            If _SQLConnection.State <> ConnectionState.Open Then _SQLConnection.Open()
            cmd = New OleDbCommand(SqlStr, _SQLConnection)
            cmd.ExecuteNonQuery()
            ' The message shows only the trimmed folder, not the full file name built above.
            MessageBox.Show("Backup Completed Suceessfully" & vbCrLf & BackupPath.Trim(), "RalbeVel DB", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
    ''' <summary>
    ''' Default property, so an instance can be indexed with a query string to get a DataTable.
    ''' After the reader closes, the connection is closed. On error the table comes back empty, or
    ''' holds whatever rows loaded before the failure.
    ''' </summary>
    Default ReadOnly Property LoadDataTable(ByVal MySQL As String) As DataTable
        Get
            Dim MyTable As New DataTable
            Try
                ' The empty Then branch means Open is called only when the state is Closed. Any
                ' other state is used as it is.
                If _SQLConnection.State <> ConnectionState.Closed Then
                Else
                    _SQLConnection.Open()
                End If
                Dim MyCommand As New OleDbCommand(MySQL, _SQLConnection)
                Dim MyDataReader As OleDbDataReader
                ' CloseConnection ties the connection to this reader, so the Close call below also
                ' closes the shared connection.
                MyDataReader = MyCommand.ExecuteReader(CommandBehavior.CloseConnection)
                MyTable.Load(MyDataReader)
                MyDataReader.Close()
            Catch ex As Exception
                ShowError(Err)
            End Try
            Return MyTable
        End Get
    End Property
    ''' <summary>
    ''' Returns a live reader that the caller must close, which also closes the shared connection.
    ''' On any error it returns Nothing without reporting, so callers must test for Nothing before
    ''' calling Read.
    ''' </summary>
    ReadOnly Property LoadDataReader(ByVal MySQL As String) As OleDbDataReader
        Get
            Try
                If _SQLConnection.State <> ConnectionState.Closed Then
                Else
                    _SQLConnection.Open()
                End If
                Dim MyCommand As New OleDbCommand(MySQL, _SQLConnection)
                Return MyCommand.ExecuteReader(CommandBehavior.CloseConnection)
            Catch ex As Exception
                Return Nothing
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Get datareader using Source Table, Filter and Sort Condition in form of string from previous function.
    ''' </summary>
    ''' <param name="sTableName">Source Table</param>
    ''' <param name="sCondition">First Function Return String</param>
    ''' <param name="sSortBy">First Function String</param>
    ''' <param name="iResultCount">Need Top Count</param>
    ''' <returns>Datareader of selected record</returns>
    ''' <remarks>Make sure before changing criteria no injection in string compiled in 1st function</remarks>

    Public Function BindData(ByVal sTableName As String, Optional ByVal sCondition As String = Nothing, Optional ByVal sSortBy As String = Nothing, Optional ByVal iResultCount As Integer = 25) As OleDbDataReader
        ' Picks one of four SELECT TOP shapes depending on which of sCondition and sSortBy are
        ' empty. Every shape keeps rows whose IsDeleted is 0 or NULL. In VB a String compared with
        ' Nothing also equals "", so empty strings count as missing.
        Dim MySQL As String = Nothing
        Try
            If sCondition = Nothing And sSortBy <> Nothing Then
                ' For example, BindData("Items", , "Name", 10) builds "SELECT TOP 10 * FROM Items
                ' WHERE (IsDeleted=0 OR IsDeleted IS NULL) ORDER BY Name".
                MySQL = "SELECT TOP " & iResultCount & " * FROM " & sTableName & " WHERE (IsDeleted=0 OR IsDeleted IS NULL) ORDER BY " & sSortBy & ""
            ElseIf sSortBy = Nothing And sCondition <> Nothing Then
                MySQL = "SELECT TOP " & iResultCount & " * FROM " & sTableName & " WHERE (" & sCondition & ") AND (IsDeleted=0 OR IsDeleted IS NULL) "
            ElseIf sSortBy = Nothing And sCondition = Nothing Then
                MySQL = "SELECT TOP " & iResultCount & " * FROM " & sTableName & " WHERE (IsDeleted=0 OR IsDeleted IS NULL) "
            Else
                ' Both parts are present here. sCondition is wrapped in brackets so an OR inside
                ' it cannot escape the soft-delete filter.
                MySQL = "SELECT TOP " & iResultCount & " * FROM " & sTableName & " WHERE (" & sCondition & ") AND (IsDeleted=0 OR IsDeleted IS NULL) ORDER BY " & sSortBy & " "
            End If
        Catch ex As Exception
            ShowError(Err)
        End Try
        ' The result is Nothing whenever LoadDataReader fails, and the caller closes the reader.
        Return LoadDataReader(MySQL)
    End Function
    ''' <summary>
    ''' When MySQL is supplied, TableName and Criteria are ignored and the query is used as given.
    ''' </summary>
    Sub PopulateCombo(ByVal MyCombo As ComboBox, ByVal TableName As String, ByVal TextField As String, ByVal ValueField As String, Optional ByVal Criteria As String = Nothing, Optional ByVal MySQL As String = Nothing)
        Try
            If MySQL = Nothing Then
                ' For example, ("City", "CityName", "CityID") gives "SELECT CityName,CityID FROM
                ' City WHERE IsDeleted=0 ORDER BY CityName". Unlike BindData, rows with a NULL
                ' IsDeleted are left out.
                MySQL = "SELECT " & TextField & "," & ValueField & " FROM " & TableName & " WHERE IsDeleted=0"
                If Criteria <> Nothing Then MySQL = MySQL & " AND " & Criteria
                MySQL = MySQL & " ORDER BY " & TextField
            End If
            ' The table is loaded through the default property, which closes the connection
            ' afterwards.
            MyCombo.DataSource = Me.LoadDataTable(MySQL)
            MyCombo.ValueMember = ValueField
            MyCombo.DisplayMember = TextField
            ' An empty result leaves the combo with no selection. Otherwise the first item, which
            ' is the first in TextField order, is selected.
            If MyCombo.Items.Count > 0 Then MyCombo.SelectedIndex = 0
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
    ''' <summary>
    ''' Filters and sorts in memory, so Criteria and SortColoumn use DataTable.Select expression
    ''' syntax rather than SQL. MyTable itself is not changed.
    ''' </summary>
    Sub PopulateCombo(ByVal MyCombo As ComboBox, ByVal MyTable As DataTable, ByVal TextField As String, ByVal ValueField As String, Optional ByVal Criteria As String = Nothing, Optional ByVal SortColoumn As String = Nothing)
        Try
            MyCombo.DataSource = FilterDataTable(MyTable, Criteria, SortColoumn)
            MyCombo.ValueMember = ValueField
            MyCombo.DisplayMember = TextField
            If MyCombo.Items.Count > 0 Then MyCombo.SelectedIndex = 0
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the number of affected rows. On error the function value keeps its default of 0, and
    ''' the connection is left open on success.
    ''' </summary>
    Public Function Execute(ByVal Query As String) As Integer
        Try
            If _SQLConnection.State <> ConnectionState.Open Then _SQLConnection.Open()
            Dim MyCommand As New OleDbCommand(Query, _SQLConnection)
            Execute = MyCommand.ExecuteNonQuery()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Function
    Public Function ExecuteQuery(ByVal Query As String) As DataTable
        Dim MyTable As New DataTable
        Try
            Try
                ' Fill opens a closed connection for the call and returns it to the state it was
                ' in before. The outer catch only sees errors that the inner one lets through.
                Dim DataAdapter As New OleDbDataAdapter(Query, _SQLConnection)
                DataAdapter.Fill(MyTable)
            Catch ex As Exception
                ShowError(Err)
            End Try
        Catch ex As Exception
            ShowError(Err)
        End Try
        Return MyTable
    End Function
    ''' <summary>
    ''' Adds the offset in minutes to the database's NOW(). For example, an offset of 30 returns the
    ''' database time plus half an hour.
    ''' </summary>
    ReadOnly Property GetDateTime(Optional _TimeDifferenceMinutes As Double = 0) As DateTime
        Get
            Dim DBDate As DateTime
            Dim DataReader As OleDbDataReader = LoadDataReader("SELECT NOW() AS MyDateTime")
            ' Without an answer from the database, the machine's clock gives the time, as Jet's NOW() does.
            If DataReader Is Nothing Then Return DateAdd(DateInterval.Minute, _TimeDifferenceMinutes, Now)
            ' If no row is read, DBDate keeps the default value of a DateTime.
            If DataReader.Read Then
                DBDate = DateAdd(DateInterval.Minute, _TimeDifferenceMinutes, DataReader!MyDateTime)
            End If
            ' Closing the reader also closes the shared connection, because of CloseConnection.
            DataReader.Close()
            Return DBDate
        End Get
    End Property

    ''' <summary>
    ''' Export DataTable in Path Under Report Folder.
    ''' </summary>
    ''' <param name="_DataTable">Data Table</param>
    ''' <param name="FileName">Full Path or File Name</param>
    ''' <param name="CSVTitle">Report Title</param>
    ''' <param name="CSVDescription">Report Description</param>
    ''' <param name="OpenFile">Automatically Open a CSV Format file</param>
    ''' <param name="AutoFormat">Formate Datetime Format and Remove Line Delimeters</param>
    ''' <param name="AddHeader">Add Coloumn Name of Datatable as Header</param>
    Public Sub ExportCSV(_DataTable As DataTable, FileName As String, Optional CSVTitle As String = Nothing, Optional CSVDescription As String = Nothing, Optional OpenFile As Boolean = False, Optional AutoFormat As Boolean = True, Optional AddHeader As Boolean = True)
        Try
            Dim CSVString As New System.Text.StringBuilder
            Try
                If CSVTitle <> Nothing Then CSVString.Append(CSVTitle & vbCrLf)
                If CSVDescription <> Nothing Then CSVString.Append(CSVDescription & vbCrLf)
                
                ' Each field is written as value, then a closing quote, then a comma and an
                ' opening quote. This leading quote opens the first field.
                CSVString.Append(Chr(34))
                
                'Add Column Name as Header
                If AddHeader Then
                    For Each DataC As DataColumn In _DataTable.Columns
                        CSVString.Append(DataC.ColumnName & Chr(34) & "," & Chr(34))
                    Next
                    ' Dropping the trailing comma and quote turns columns A and B into "A","B".
                    ' The line break and a new opening quote then start the next line.
                    CSVString.Remove(CSVString.Length - 2, 2)
                    CSVString.Append(vbCrLf & Chr(34))
                End If
                
                ''Add Coloumns One By One For Each Rows
                For Each DataR As DataRow In _DataTable.Rows
                    For Each DataCol As DataColumn In _DataTable.Columns
                        If DataCol.DataType.ToString.ToUpper = "System.DateTime".ToUpper And AutoFormat = True Then
                            ' DateTime columns, matched by type name regardless of case, lose
                            ' their time part when AutoFormat is True.
                            CSVString.Append(Format(DataR(DataCol), "dd MMM yyyy") & Chr(34) & "," & Chr(34))
                        Else
                            ' Appending "" turns a DBNull into an empty text. Doubling each quote
                            ' keeps quotes inside a value from ending the field early.
                            CSVString.Append(Replace(DataR(DataCol) & "", Chr(34), Chr(34) & Chr(34)) & Chr(34) & "," & Chr(34))
                        End If
                    Next
                    CSVString.Remove(CSVString.Length - 2, 2)
                    CSVString.Append(vbCrLf & Chr(34))
                Next
                ' Removes the carriage return, line feed and the opening quote added after the
                ' last line, so the text ends on the last field's closing quote.
                CSVString.Remove(CSVString.Length - 3, 3)
            Catch ex As Exception
                ShowMessage(MessageIconType.ErrorMessage, "DB30.ExportCSV(Generate): " & Err.Description, "RalbeVel DB 3.0", True, False)
                Exit Sub
            End Try

            Dim MyExportFile As String = Nothing
            Try
                ' Any backslash means FileName is used as a full path. Otherwise slashes are
                ' stripped and the file goes into the Reports folder under GetApplicationPath(),
                ' joined with no separator added.
                If FileName.Contains("\") Then
                    MyExportFile = FileName
                Else
                    If Not IO.Directory.Exists(GetApplicationPath() & "Reports") Then IO.Directory.CreateDirectory(GetApplicationPath() & "Reports")
                    ' For example, "a/b.csv" becomes "ab.csv" and is written as
                    ' GetApplicationPath() & "Reports\ab.csv".
                    FileName = FileName.Replace("/", "").Replace("\", "")
                    MyExportFile = GetApplicationPath() & "Reports\" & FileName
                End If
               
                Dim MyFileHandler As New MyFile20
                MyFileHandler.Write(MyExportFile, CSVString.ToString)
            Catch ex As Exception
                ' Every write failure shows this same text, whatever caused it, and execution
                ' carries on to the open step.
                ShowMessage(MessageIconType.ErrorMessage, "File Already Open, Kindly Close the File and Rerun the Report.", "Error Generating CSV Report", False, False)
            End Try
           
            Try
                ' Opens the file through its associated program, and any failure is ignored. The
                ' open is still attempted after a failed write, because MyExportFile is already
                ' set.
                If OpenFile Then Process.Start(MyExportFile)
                Exit Sub
            Catch ex As Exception

            End Try
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub


    ''' <summary>
    ''' Writes unquoted data rows in which every character other than a letter, digit, hyphen or
    ''' slash becomes a space. Commas, quotes and line breaks inside values therefore cannot split a
    ''' field or a row.
    ''' </summary>
    Public Sub ExportCommaSeparatedFile(_DataTable As DataTable, FileName As String, Optional CSVTitle As String = Nothing, Optional CSVDescription As String = Nothing, Optional OpenFile As Boolean = False, Optional AutoFormat As Boolean = True, Optional AddHeader As Boolean = True)
        Try
            Dim CSVString As New System.Text.StringBuilder
            Try
                If CSVTitle <> Nothing Then CSVString.Append(CSVTitle & vbCrLf)
                If CSVDescription <> Nothing Then CSVString.Append(CSVDescription & vbCrLf)

                'Add Column Name as Header
                If AddHeader Then
                    ' Only the header is quoted, using the same opening-quote scheme as ExportCSV.
                    ' It is started only when AddHeader is True.
                    CSVString.Append(Chr(34))
                    For Each DataC As DataColumn In _DataTable.Columns
                        CSVString.Append(DataC.ColumnName & Chr(34) & "," & Chr(34))
                    Next
                    CSVString.Remove(CSVString.Length - 2, 2)
                    CSVString.Append(vbCrLf)
                End If

                Dim CellText As String = Nothing
                ''Add Coloumns One By One For Each Rows
                For Each DataR As DataRow In _DataTable.Rows
                    For Each DataCol As DataColumn In _DataTable.Columns
                        If DataCol.DataType.ToString.ToUpper = "System.DateTime".ToUpper And AutoFormat = True Then
                            CellText = Format(DataR(DataCol), "dd MMM yyyy")
                            ' Format "dd MMM yyyy" leaves only spaces to replace, so the date text
                            ' keeps its shape.
                            CellText = System.Text.RegularExpressions.Regex.Replace(CellText, "[^A-Za-z0-9\-/]", " ")
                            CSVString.Append(CellText + ",")
                        Else
                            CellText = DataR(DataCol).ToString.Trim
                            ' For example, "Smith, J." trims and becomes "Smith  J ", and "3.50"
                            ' becomes "3 50".
                            CellText = System.Text.RegularExpressions.Regex.Replace(CellText, "[^A-Za-z0-9\-/]", " ")
                            CSVString.Append(CellText + ",")
                        End If
                    Next
                    ' Removes the trailing comma. Each row, the last included, ends with a line
                    ' break.
                    CSVString.Remove(CSVString.Length - 1, 1)
                    CSVString.Append(vbCrLf)
                Next
            Catch ex As Exception
                ShowMessage(MessageIconType.ErrorMessage, "DB30.ExportCSV(Generate): " & Err.Description, "RalbeVel DB 3.0", True, False)
                Exit Sub
            End Try

            Dim MyExportFile As String = Nothing
            Try
                If FileName.Contains("\") Then
                    MyExportFile = FileName
                Else
                    If Not IO.Directory.Exists(GetApplicationPath() & "Reports") Then IO.Directory.CreateDirectory(GetApplicationPath() & "Reports")
                    FileName = FileName.Replace("/", "").Replace("\", "")
                    MyExportFile = GetApplicationPath() & "Reports\" & FileName
                End If
                Dim MyFileHandler As New MyFile20
                MyFileHandler.Write(MyExportFile, CSVString.ToString)

            Catch ex As Exception
                ShowMessage(MessageIconType.ErrorMessage, "File Already Open, Kindly Close the File and Rerun the Report.", "Error Generating CSV Report", False, False)
            End Try

            Try
                ' Failure to open the file is ignored, as in ExportCSV.
                If OpenFile Then Process.Start(MyExportFile)
            Catch ex As Exception

            End Try


        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
    ''' <summary>
    ''' Returns True when another row that is not deleted and has a different key already holds
    ''' CheckValue in CheckField. On error it reports the error and returns False.
    ''' </summary>
    Public Function CheckUnique(ByVal TableName As String, ByVal PrimaryKey As String, ByVal PrimaryKeyValue As String, ByVal CheckField As String, ByVal CheckValue As Object, Optional ByVal Condition As String = Nothing) As Boolean
        Dim IsDuplicate As Boolean = False
        Try
            Dim MySQL As String = Nothing
            ' OleDb binds ? markers by position, so CheckValue fills the first and PrimaryKeyValue
            ' the second.
            MySQL = "SELECT COUNT(" & PrimaryKey & ") AS MyCount FROM " & TableName & " WHERE " & CheckField & "=? AND " & PrimaryKey & "<>? AND (IsDeleted=0)"
            ' Condition is added after the two markers. It must contain no ? of its own, because
            ' only two values are passed.
            If Condition <> Nothing Then
                MySQL = MySQL & " AND (" & Condition & ")"
            End If
            ' Appending "" turns a Nothing key into "". For a new record, key<>"" then matches
            ' every row, so any existing match counts as a duplicate.
            Dim MyCountTable As DataTable = LoadParameterTable(MySQL, CheckValue, PrimaryKeyValue & "")
            If MyCountTable.Rows.Count > 0 Then
                ' Val reads the count text. Any count above 0, such as 2 for two other rows, marks
                ' a duplicate.
                If Val(MyCountTable.Rows(0)("MyCount").ToString) > 0 Then
                    IsDuplicate = True
                End If
            End If
        Catch ex As Exception
            ShowError(Err)
        End Try
        Return IsDuplicate
    End Function
    ''' <summary>
    ''' Encapsulate Condition with bracket for Multiple OR Condition
    ''' </summary>
    ''' <param name="TableName">Source Table</param>
    ''' <param name="PrimaryKey">PrimaryKey of Source Table</param>
    ''' <param name="PrimaryKeyValue">Primary Value Try to add.  </param>
    ''' <param name="Condition">Condition of Check based on Single other Fields.</param>
    Public Function CheckUnique(ByVal TableName As String, ByVal PrimaryKey As String, ByVal PrimaryKeyValue As String, ByVal Condition As String) As Boolean
        ' Wraps Condition in brackets so a multi-part OR stays grouped. For example, "Code='A' OR
        ' Name='B'" becomes "... AND (Code='A' OR Name='B')".
        Dim IsDuplicate As Boolean = False
        Try
            Dim MySQL As String = Nothing
            MySQL = "SELECT COUNT(" & PrimaryKey & ") AS MyCount FROM " & TableName & " WHERE " & PrimaryKey & "<>? AND (IsDeleted=0) AND (" & Condition & ")"
            Dim MyCountTable As DataTable = LoadParameterTable(MySQL, PrimaryKeyValue & "")
            If MyCountTable.Rows.Count > 0 Then
                If Val(MyCountTable.Rows(0)("MyCount").ToString) > 0 Then
                    IsDuplicate = True
                End If
            End If
        Catch ex As Exception
            ShowError(Err)
        End Try
        Return IsDuplicate
    End Function
    Public Function CheckDuplicateTitle(ByVal TitleString As String, ByVal TableName As String, ByVal ColumnName As String, ByVal PrimaryKeyColumnName As String, ByVal PrimaryKeyValue As String) As Boolean
        Try
            ' A blank or whitespace-only title is never a duplicate, and no query runs for it.
            If TitleString.Trim = Nothing Then Return (False)
            Dim SearchStr() = TitleString.Trim.Split(" ")
            ' The first pass asks the database only for rows that contain the first word. The
            ' exact comparison happens in memory below.
            Dim SQL As String = "SELECT " & ColumnName & " FROM " & TableName & " WHERE " & ColumnName & " LIKE '%' & ? & '%' AND " & PrimaryKeyColumnName & "<>? AND IsDeleted=0"
            Dim MyReader As DataTable = LoadParameterTable(SQL, SearchStr(0).Trim, PrimaryKeyValue & "")
            If MyReader.Rows.Count = 0 Then Return (False)
            ' Both sides pass through FormatString and ToUpper before comparing, so differences
            ' these two remove do not count. For example, "Green Tea" sends "Green", gets "green
            ' tea" and "Greenhouse", and matches only the first.
            TitleString = FormatString(TitleString)
            TitleString = TitleString.ToUpper
            Dim CatTitle As String = Nothing
            For Each SourceRow As DataRow In MyReader.Rows
                CatTitle = FormatString(SourceRow(ColumnName))
                CatTitle = CatTitle.ToUpper
                ' The first equal title returns True. If an error is reported, the function falls
                ' through and returns the default False.
                If CatTitle = TitleString Then Return (True)
            Next
            Return (False)
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Function
    Function GetRowCount(ByVal _TableName As String, Optional ByVal _Condtion As String = Nothing) As Double
        Dim Count As Double = 0
        Try
            Dim SQL As String
            ' Builds the count query with the WHERE clause only when a condition is given. For
            ' example, ("Orders", "Paid=1") counts only rows where Paid=1.
            If _Condtion = Nothing Then SQL = "SELECT IIF(IsNull(COUNT(*)),0,COUNT(*)) As MyCount FROM " & _TableName Else SQL = "SELECT IIF(IsNull(COUNT(*)),0,COUNT(*)) As MyCount FROM " & _TableName & " WHERE " & _Condtion
            Dim MyDataReader As OleDbDataReader = LoadDataReader(SQL)
            ' If LoadDataReader returned Nothing, Read throws and the catch reports it, so the
            ' count stays 0.
            If MyDataReader.Read Then
                Count = MyDataReader("MyCount")
            End If
            MyDataReader.Close()
        Catch ex As Exception
            ShowError(Err)
        End Try
        Return Count
    End Function

    Public Function GetMaxValue(ByVal TableName As String, ByVal ColumnName As String, Optional ByVal Condition As String = Nothing) As Double
        Dim MaxCode As Double = 0
        Try
            Dim SqlStr As String = Nothing
            If Condition = Nothing Then
                ' The IIF turns the NULL that MAX gives on an empty table into 0. For example,
                ' values 3 and 9 give 9, and no rows give 0. This query has no IsDeleted filter.
                SqlStr = "SELECT IIF(ISNULL(MAX(" & ColumnName & ")),0,MAX(" & ColumnName & ")) AS MyValue FROM " & TableName & ""
            Else
                SqlStr = "SELECT IIF(ISNULL(MAX(" & ColumnName & ")),0,MAX(" & ColumnName & ")) AS MyValue FROM " & TableName & " WHERE " & Condition
            End If
            Dim MyDataTable As DataTable = DB.ExecuteQuery(SqlStr)
            If MyDataTable.Rows.Count = 0 Then Return (0)
            ' The value is converted to Double. A non-numeric value throws, and the catch leaves
            ' MaxCode at 0.
            MaxCode = MyDataTable.Rows(0)("MyValue")
        Catch ex As Exception
            ShowError(Err)
        End Try
        Return (MaxCode)
    End Function
    ''' <summary>
    ''' Returns the first column of the first matching row that is not deleted, or Nothing when
    ''' there is no match or an error.
    ''' </summary>
    Public Function GetValue(ByVal TableName As String, ByVal ColumnName As String, ByVal Condition As String) As Object
        Dim Retval As Object = Nothing
        Try
            Dim SqlStr As String
            ' AND binds tighter than OR, so a Condition containing OR must bring its own brackets.
            ' Otherwise "A=1 OR B=2" skips the IsDeleted check for rows where A=1.
            SqlStr = "SELECT " & ColumnName & " FROM " & TableName & " WHERE " & Condition & " AND IsDeleted=0"
            Dim MyDataTable As DataTable = DB.ExecuteQuery(SqlStr)
            If MyDataTable.Rows.Count = 0 Then Return (Retval)
            Retval = MyDataTable.Rows(0)(0)
        Catch ex As Exception
            ShowError(Err)
        End Try
        Return (Retval)
    End Function
    ''' <summary>
    ''' Returns the first matching row that is not deleted, or Nothing. The row still belongs to its
    ''' DataTable, so every column stays reachable by name.
    ''' </summary>
    Public Function GetRow(ByVal TableName As String, ByVal Condition As String) As DataRow
        Dim Retval As DataRow = Nothing
        Try
            Dim SqlStr As String
            SqlStr = "SELECT * FROM " & TableName & " WHERE " & Condition & " AND IsDeleted=0"
            Dim MyDataTable As DataTable = DB.ExecuteQuery(SqlStr)
            If MyDataTable.Rows.Count = 0 Then Return (Retval)
            Retval = MyDataTable.Rows(0)
        Catch ex As Exception
            ShowError(Err)
        End Try
        Return (Retval)
    End Function

    ''' <summary>
    ''' Binds Values to the ? markers in the order given, since OleDb ignores the name "?".
    ''' AddWithValue takes each parameter's type from the value passed.
    ''' </summary>
    Public Function LoadParameterTable(ByVal MySQL As String, ByVal ParamArray Values() As Object) As DataTable
        Dim MyTable As New DataTable
        Try
            Dim MyCommand As New OleDbCommand(MySQL, _SQLConnection)
            For Each Value As Object In Values
                MyCommand.Parameters.AddWithValue("?", Value)
            Next
            Dim DataAdapter As New OleDbDataAdapter(MyCommand)
            ' Fill opens the connection for this call if it is closed and then puts it back in its
            ' earlier state.
            DataAdapter.Fill(MyTable)
        Catch ex As Exception
            ShowError(Err)
        End Try
        Return MyTable
    End Function

    ''' <summary>
    ''' Filter DataTable as Per Condition and Sort as Per Field
    ''' </summary>
    Public Function FilterDataTable(ByVal dtSourceTable As DataTable, ByVal sFilterCondition As String, ByVal sSortColoumn As String) As DataTable
        ' Clone copies only the columns and constraints, so rows are added one by one below. A
        ' filter or sort that Select cannot parse throws to the caller, because this method has no
        ' catch.
        Dim dtFilteredTable As DataTable = dtSourceTable.Clone
        For Each srcRow As DataRow In dtSourceTable.Select(sFilterCondition, sSortColoumn)
            ' ImportRow copies the row's values into the new table and leaves the source table
            ' unchanged.
            dtFilteredTable.ImportRow(srcRow)
        Next
        Return dtFilteredTable
    End Function
End Class
