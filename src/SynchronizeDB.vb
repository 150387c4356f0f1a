' Compares the user tables of a source database, opened from its own connection string, with the
' tables reached through DB, reports each missing table and each missing or differing column, and
' on request applies the changes through DB. The constructor opens the source connection.
' DoDatabaseOperations then walks every source table. A missing table goes to CreateTable, which
' copies its columns and rows and then restores the primary key and identity column. An existing
' table has its columns compared through the sysobjects and syscolumns catalogues, and GetDataType
' turns their numeric type codes into the names used in the report and in the generated ALTER
' TABLE statements. When both flags are set, the method also replaces the rows of ST_Query and
' ST_UP_AccessRights in DB with copies of the source rows.
Imports System.Text
Public Class SynchronizeDB

    ''' <summary>
    ''' Every read about source tables and source rows goes through this connection, while every
    ''' change is sent through DB.
    ''' </summary>
    Dim SourceDB As DB30
    ''' <summary>
    ''' Becomes True only after Connect has returned without throwing.
    ''' </summary>
    Dim bConnected As Boolean = False
    Sub New(ByVal SourceConnectionString As String)
        SourceDB = New DB30(SourceConnectionString)
        ' The connection is opened at construction, so an exception from Connect propagates out of
        ' New and no instance is produced.
        SourceDB.Connect()
        bConnected = True
    End Sub


    ''' <summary>
    ''' Compares every user table in the source database with the working database (DB). When
    ''' bSynchronize is False it only reports differences. When it is True it also applies them. It
    ''' returns the report text, or "ERROR" if any step throws.
    ''' </summary>
    Public Function DoDatabaseOperations(ByVal bSynchronize As Boolean, Optional ByVal UpdateSTTables As Boolean = False) As String
        ' Holds the report for tables with at least one difference. sbTableResult below keeps one
        ' table's lines until it is known whether that table had any.
        Dim sbResult As New System.Text.StringBuilder()

        'Read mydatabases all tables 
        Dim MTables As DataTable
        Dim DBTables As DataTable
        Dim TableCount As Integer
        Dim CreateCount As Integer
        Dim myQuery As String
        Dim FilteredColumnsData As DataRow()
        Dim CreateColumns As Integer

        Dim MyTableColumns As DataTable
        Dim DBTableColumns As DataTable
        Dim myMatchQuery As String
        Dim MatchColumnLength As Integer
        Dim MatchCreateQuery As String
        Dim MatchCreateQueryResult As Integer
        Dim MatchUpdateQuery As String
        Dim MatchUpdateQueryResult As Integer
        Dim sbTableResult As StringBuilder
        Try

            ' Object ids differ between the two databases. Tables are therefore matched by name,
            ' and each side's own id is used only to query that side's syscolumns.
            myQuery = "SELECT id AS MyID,NAME AS MyTableName,xType FROM sysobjects WHERE xtype IN('U')"

            DBTables = SourceDB.ExecuteQuery(myQuery)
            ' The same catalogue query runs on both databases. Only user tables (xtype 'U') are
            ' compared, so views are neither copied nor altered.
            MTables = DB.ExecuteQuery(myQuery)
            ' TableCount sums differences, not tables. A missing table adds 1 and each missing or
            ' differing column adds 1, so a table lacking two columns adds 2.
            TableCount = 0
            CreateCount = 0
            For Each MyDBTableRow As DataRow In DBTables.Rows
                CreateColumns = 0

                sbTableResult = New System.Text.StringBuilder()

                'check table availability
                FilteredColumnsData = MTables.Select("MyTableName='" & MyDBTableRow("MyTableName").ToString & "'")

                ' The name filter on MTables yields an empty array when DB has no table of that
                ' name. DataTable.Select compares strings case-insensitively by default.
                If FilteredColumnsData.Length = 0 Then ' table nt available 

                    sbTableResult.Append("TABLE NOT AVAILABLE" & vbCrLf)
                    If bSynchronize Then
                        ' In report-only mode the missing table is only listed. Either way it
                        ' counts as one difference, and its columns are not compared.
                        CreateTable(MyDBTableRow("MyTableName").ToString)
                        sbTableResult.Append(MyDBTableRow("MyTableName").ToString & " Created Sucessfully " & vbCrLf & vbCrLf)
                    End If
                    CreateColumns += 1
                Else ' table availiable then check columns

                    ' Precision and scale are fetched only on the source side. They are needed to
                    ' write decimal and numeric types but take no part in the comparison.
                    myMatchQuery = "SELECT NAME AS MyColumnName, xType as MyType, [length] AS MyLength, xprec AS MyPrec, xscale AS MyScale " & _
                                        " FROM syscolumns WHERE id=" & MyDBTableRow("MyID")
                    MyTableColumns = SourceDB.ExecuteQuery(myMatchQuery)

                    ' FilteredColumnsData(0) must be read here, before the column loop, because
                    ' the loop reuses the same variable for its column matches.
                    myMatchQuery = "SELECT NAME AS MyColumnName, xtype as MyType, [length] AS MyLength " & _
                                       " FROM syscolumns WHERE id=" & FilteredColumnsData(0)("MyID")

                    DBTableColumns = DB.ExecuteQuery(myMatchQuery)
                    For Each MyTableColumnRow As DataRow In MyTableColumns.Rows

                        FilteredColumnsData = DBTableColumns.Select("MyColumnName='" & MyTableColumnRow("MyColumnName") & "'")

                        ' syscolumns.length is in bytes. For nvarchar and nchar each character
                        ' takes two bytes, so the value is halved: an nvarchar(50) column is
                        ' stored as 100 and becomes 50 in the generated statement.
                        MatchColumnLength = Val(MyTableColumnRow("MyLength").ToString)

                        ' GetDataType takes an Integer, so the code text produced by ToString is
                        ' converted back to a number for the call.
                        If (GetDataType(MyTableColumnRow("MyType").ToString).StartsWith("nva")) Or (GetDataType(MyTableColumnRow("MyType").ToString).StartsWith("nch")) Then
                            MatchColumnLength = MatchColumnLength / 2

                        End If

                        If FilteredColumnsData.Length = 0 Then ' colmn not available then create that

                            ' The report shows the raw byte length, so the same nvarchar(50)
                            ' column appears as (100) here while the statement uses 50.
                            sbTableResult.Append(MyTableColumnRow("MyColumnName") & " [ " & GetDataType(MyTableColumnRow("MyType")) & "(" & MyTableColumnRow("MyLength") & ") ] UNAVAILABLE" & vbCrLf)

                            Select Case GetDataType(MyTableColumnRow("MyType"))
                                ' Fixed-size types are written without a length. Decimal and numeric
                                ' get their precision and scale. Every other type, including unknown
                                ' codes mapped to "", gets the character length from above.
                                Case "image", "text", "ntext", "uniqueidentifier", "tinyint", "smallint", "int", "smalldatetime", "real", "money", "datetime", "float", "sql_variant", "bit", "smallmoney", "bigint", "timestamp", "sysname", "xml"
                                    MatchCreateQuery = "ALTER TABLE " & MyDBTableRow("MyTableName") & " ADD " & MyTableColumnRow("MyColumnName") & " " & GetDataType(MyTableColumnRow("MyType"))
                                Case "decimal", "numeric"
                                    MatchCreateQuery = "ALTER TABLE " & MyDBTableRow("MyTableName") & " ADD " & MyTableColumnRow("MyColumnName") & " " & GetDataType(MyTableColumnRow("MyType")) & "(" & MyTableColumnRow("MyPrec").ToString & "," & MyTableColumnRow("MyScale").ToString & ")"
                                Case Else
                                    ' For example, a source varchar column Name of length 20 in
                                    ' table T gives ALTER TABLE T ADD Name varchar(20).
                                    MatchCreateQuery = "ALTER TABLE " & MyDBTableRow("MyTableName") & " ADD " & MyTableColumnRow("MyColumnName") & " " & GetDataType(MyTableColumnRow("MyType")) & "(" & MatchColumnLength & ")"
                            End Select

                            If bSynchronize Then
                                ' In report-only mode the statement is built but not run.
                                MatchCreateQueryResult = DB.Execute(MatchCreateQuery)
                                sbTableResult.Append("New Column Updated Sucessfully " & vbCrLf & vbCrLf)
                            End If
                            CreateColumns += 1

                        ElseIf (Not FilteredColumnsData(0)("MyType") = MyTableColumnRow("MyType")) Or (Not FilteredColumnsData(0)("MyLength") = MyTableColumnRow("MyLength")) Then
                            'found column mismatch

                            sbTableResult.Append(MyTableColumnRow("MyColumnName") & " [ " & GetDataType(MyTableColumnRow("MyType")) & "(" & MyTableColumnRow("MyLength") & ") ] MISMATCHED" & vbCrLf)

                            ' Reached when the column exists on both sides but the type code or
                            ' the byte length differs. Precision and scale are not compared. The
                            ' ALTER COLUMN statement follows the same three type rules as the add
                            ' case.
                            Select Case GetDataType(MyTableColumnRow("MyType"))
                                Case "image", "text", "ntext", "uniqueidentifier", "tinyint", "smallint", "int", "smalldatetime", "real", "money", "datetime", "float", "sql_variant", "bit", "smallmoney", "bigint", "timestamp", "sysname", "xml"
                                    MatchUpdateQuery = "ALTER TABLE " & MyDBTableRow("MyTableName") & " ALTER COLUMN " & MyTableColumnRow("MyColumnName") & " " & GetDataType(MyTableColumnRow("MyType"))
                                Case "decimal", "numeric"
                                    MatchUpdateQuery = "ALTER TABLE " & MyDBTableRow("MyTableName") & " ALTER COLUMN " & MyTableColumnRow("MyColumnName") & " " & GetDataType(MyTableColumnRow("MyType")) & "(" & MyTableColumnRow("MyPrec").ToString & "," & MyTableColumnRow("MyScale").ToString & ")"
                                Case Else
                                    MatchUpdateQuery = "ALTER TABLE " & MyDBTableRow("MyTableName") & " ALTER COLUMN " & MyTableColumnRow("MyColumnName") & " " & GetDataType(MyTableColumnRow("MyType")) & "(" & MatchColumnLength & ")"
                            End Select

                            If bSynchronize Then
                                ' As with added columns, the statement runs only when bSynchronize
                                ' is True.
                                MatchUpdateQueryResult = DB.Execute(MatchUpdateQuery)
                                sbTableResult.Append("Updated Sucessfully " & vbCrLf & vbCrLf)
                            End If
                            CreateColumns += 1
                        End If
                    Next
                End If

                ' A table with no difference leaves nothing in the report.
                If CreateColumns > 0 Then
                    TableCount += CreateColumns

                    sbResult.Append("TABLE: " & MyDBTableRow("MyTableName") & vbCrLf)
                    sbResult.Append(sbTableResult.ToString & vbCrLf)

                End If
            Next


            ' The ST_ copies run only when both flags are set. With UpdateSTTables alone, the
            ' method only reports.
            If UpdateSTTables And bSynchronize Then
                'perform st_xxx tables updation
                'Query Table
                'AccessRight Table

                '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
                ' ST_QUERY TABLE
                '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
                Dim sbQuery As New System.Text.StringBuilder
                Dim myUpdateQuery As String = Nothing
                Dim UpdateTables As DataTable
                Dim UpdateTableRow As DataRow

                'Delete Existing
                myUpdateQuery = "DELETE FROM ST_Query"
                ' The delete runs before the source rows are read. If a later step throws,
                ' ST_Query stays empty and the method returns ERROR.
                DB.Execute(myUpdateQuery)

                'build query
                myUpdateQuery = "SELECT * FROM " & SourceDB.DBConnection.Database.ToString & ".dbo.ST_Query"

                'execute select
                UpdateTables = SourceDB.ExecuteQuery(myUpdateQuery)

                'assign NULL to update query  string
                myUpdateQuery = Nothing

                ' Quotes are replaced before the values are spliced into literals. The ids and the
                ' title get a backtick and the description an acute accent, while QueryString
                ' doubles each quote so the stored SQL text keeps its real quotes. These edits
                ' change only the rows of the in-memory DataTable.
                For Each UpdateTableRow In UpdateTables.Rows

                    'replace single quotes in the table data

                    'update query auto id
                    If Not UpdateTableRow("QueryAutoID").ToString = Nothing Then UpdateTableRow("QueryAutoID") = UpdateTableRow("QueryAutoID").ToString.Replace("'", "`")

                    'update application auto id
                    If Not UpdateTableRow("ApplicationAutoID").ToString = Nothing Then UpdateTableRow("ApplicationAutoID") = UpdateTableRow("ApplicationAutoID").ToString.Replace("'", "`")

                    'update query title
                    If Not UpdateTableRow("QueryTitle").ToString = Nothing Then UpdateTableRow("QueryTitle") = UpdateTableRow("QueryTitle").ToString.Replace("'", "`")

                    'update query string
                    If Not UpdateTableRow("QueryString").ToString = Nothing Then UpdateTableRow("QueryString") = UpdateTableRow("QueryString").ToString.Replace("'", "''")

                    'update query description
                    If Not UpdateTableRow("Description").ToString = Nothing Then UpdateTableRow("Description") = UpdateTableRow("Description").ToString.Replace("'", "´")

                    'build update query
                    myUpdateQuery = "INSERT INTO [ST_Query]" & _
                                        "(QueryAutoID,ApplicationAutoID,QueryID,QueryTitle,QueryString,Description,IsIgnored,IsDeleted)" & _
                                        " VALUES('" & UpdateTableRow("QueryAutoID").ToString & "','" & _
                                        UpdateTableRow("ApplicationAutoID").ToString & "'," & _
                                        UpdateTableRow("QueryID") & ",'" & _
                                        UpdateTableRow("QueryTitle").ToString & "','" & _
                                        UpdateTableRow("QueryString").ToString & "','" & _
                                        UpdateTableRow("Description") & "','" & _
                                        UpdateTableRow("IsIgnored") & "'," & _
                                        UpdateTableRow("IsDeleted") & ");"

                    ' QueryID and IsDeleted are written without quotes and the other values inside
                    ' quotes. Each INSERT ends with a semicolon, so all rows reach DB in a single
                    ' Execute call.
                    sbQuery.Append(myUpdateQuery)
                Next

                myUpdateQuery = sbQuery.ToString
                ' In Visual Basic a String compared with Nothing is equal when it is empty, so an
                ' empty source table sends no statement.
                If Not myUpdateQuery = Nothing Then DB.Execute(myUpdateQuery)
                sbResult.Append(vbCrLf & vbCrLf & "Query Table Updated")

                '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
                ' AccessRight Table  ST_UP_AccessRights
                '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
                Dim sbAccessRight As New System.Text.StringBuilder
                Dim AccessRightTable As DataTable
                Dim AccessRightRow As DataRow

                'Delete Existing
                myUpdateQuery = Nothing
                myUpdateQuery = "DELETE FROM ST_UP_AccessRights"
                ' The same order as for ST_Query applies here: clear DB's rows, read the source
                ' rows, then rebuild them as one batch of INSERTs.
                DB.Execute(myUpdateQuery)

                'build query
                myUpdateQuery = "SELECT * FROM " & SourceDB.DBConnection.Database.ToString & ".dbo.ST_UP_AccessRights"

                'execute select
                AccessRightTable = SourceDB.ExecuteQuery(myUpdateQuery)

                'assign NULL to update query  string
                myUpdateQuery = Nothing

                ' Here every text column gets an acute accent in place of a quote. AccessRightID
                ' and IsDeleted are written without quotes.
                For Each AccessRightRow In AccessRightTable.Rows

                    'replace single quote ' with ´ from all table data

                    'update AccessRightAutoID
                    If Not AccessRightRow("AccessRightAutoID").ToString = Nothing Then AccessRightRow("AccessRightAutoID") = AccessRightRow("AccessRightAutoID").ToString.Replace("'", "´")

                    'update ApplicationAutoID
                    If Not AccessRightRow("ApplicationAutoID").ToString = Nothing Then AccessRightRow("ApplicationAutoID") = AccessRightRow("ApplicationAutoID").ToString.Replace("'", "´")

                    'update access right title
                    If Not AccessRightRow("AccessRightTitle").ToString = Nothing Then AccessRightRow("AccessRightTitle") = AccessRightRow("AccessRightTitle").ToString.Replace("'", "´")

                    'update access right description
                    If Not AccessRightRow("AccessRightDescription").ToString = Nothing Then AccessRightRow("AccessRightDescription") = AccessRightRow("AccessRightDescription").ToString.Replace("'", "´")

                    myUpdateQuery = "INSERT INTO [ST_UP_AccessRights](AccessRightAutoID,ApplicationAutoID,AccessRightTitle,AccessRightID,AccessRightDescription,IsDeleted)" & _
                                                " VALUES('" & AccessRightRow("AccessRightAutoID").ToString & "','" & _
                                                AccessRightRow("ApplicationAutoID").ToString & "','" & _
                                                AccessRightRow("AccessRightTitle").ToString & "'," & _
                                                AccessRightRow("AccessRightID") & ",'" & _
                                                AccessRightRow("AccessRightDescription").ToString & "'," & _
                                                AccessRightRow("IsDeleted") & ");"


                    sbAccessRight.Append(myUpdateQuery)
                Next
                myUpdateQuery = sbAccessRight.ToString
                If Not myUpdateQuery = Nothing Then DB.Execute(myUpdateQuery)

                sbResult.Append(vbCrLf & vbCrLf & "AccessRight Table Updated")

            End If

            ' Both messages print TableCount, so the same number reads as updates when changes
            ' were applied and as mismatches when they were only reported.
            If bSynchronize = True Then
                sbResult.Append(vbCrLf & vbCrLf & "DONE With " & TableCount.ToString & " Updates")
            Else
                sbResult.Append(vbCrLf & vbCrLf & TableCount.ToString & " Mismatch Found")
            End If

        Catch ex As Exception
            ' Any exception, including one rethrown by CreateTable, discards the partial report.
            ' Statements already executed are not undone here.
            Return "ERROR"
        End Try

        Return sbResult.ToString()

    End Function


    ''' <summary>
    ''' Maps a syscolumns xtype code to the type name used in the report and in generated
    ''' statements. Select Case returns the first matching case, and a code with no case falls
    ''' through to the empty string in dataType. Callers then send that empty name to the length
    ''' branch.
    ''' </summary>
    Private Function GetDataType(ByVal MyType As Integer) As String
        'image (34), text (35), uniqueidentifier (36), tinyint (48), smallint (52), int (56), smalldatetime (58), 
        'real (59), money (60), datetime (61), float (62), sql_variant (98), ntext (99), bit (104), decimal (106), 
        'numeric (108), smallmoney (122), bigint (127), varbinary (165), varchar (167), binary (173), char (175), 
        'timestamp (189), nvarchar (231), sysname (231), nchar (239), xml (241). 

        Dim dataType As String = ""
        Try

            Select Case MyType

                Case 34
                    Return "image"
                Case 35
                    Return "text"
                Case 36
                    Return "uniqueidentifier"
                Case 48
                    Return "tinyint"
                Case 52
                    Return "smallint"
                Case 56
                    Return "int"
                Case 58
                    Return "smalldatetime"
                Case 59
                    Return "real"
                Case 60
                    Return "money"
                Case 61
                    Return "datetime"
                Case 62
                    Return "float"
                Case 98
                    Return "sql_variant"
                Case 99
                    Return "ntext"
                Case 104
                    Return "bit"
                Case 106
                    Return "decimal"
                Case 108
                    Return "numeric"
                Case 122
                    Return "smallmoney"
                Case 127
                    Return "bigint"
                Case 165
                    Return "varbinary"
                Case 167
                    Return "varchar"
                Case 173
                    Return "binary"
                Case 175
                    Return "char"
                Case 189
                    Return "timestamp"
                Case 231
                    Return "nvarchar"
                Case 231
                    Return "sysname"
                Case 239
                    Return "nchar"
                Case 241
                    Return "xml"
            End Select

        Catch ex As Exception
            ' After the error is shown, the method falls through and returns the empty dataType.
            RalbeVel20Functions.ShowError(Err)
        End Try

        Return dataType
    End Function

    ''' <summary>
    ''' Copies a source table into DB by name, then restores the primary key and the identity
    ''' column.
    ''' </summary>
    Private Sub CreateTable(ByVal TableName As String)
        ' Errors in any step are passed on to the caller, so a failed step is not reported as a
        ' created table.
        Try
            ' SELECT INTO creates the table from the source's columns and copies every row, but
            ' SQL Server does not carry over the primary key or other constraints, so the key is
            ' added next. The three-part name is resolved on DB's server, so the source database
            ' must be reachable from it.
            Dim mySQL As String = "SELECT * INTO " & TableName & " FROM " & SourceDB.DBConnection.Database.ToString & ".dbo." & TableName
            Dim PrimaryColumnQuery As New DataTable

            DB.Execute(mySQL)

            'get primary keys and update table 
            mySQL = "" & _
            "SELECT column_name " & _
            "FROM INFORMATION_SCHEMA.KEY_COLUMN_USAGE " & _
            "WHERE OBJECTPROPERTY(OBJECT_ID(constraint_name), 'IsPrimaryKey') = 1 " & _
                "AND table_name = '" & TableName.Replace("'", "''") & "' ORDER BY ordinal_position"

            ' Key columns are read from the source by table name and ordered by their position in
            ' the key.
            PrimaryColumnQuery = SourceDB.ExecuteQuery(mySQL)

            ' Every key column returned by the source query is used for the new key, in key order.
            If PrimaryColumnQuery.Rows.Count > 0 Then
                Dim KeyColumns As New StringBuilder
                For Each KeyRow As DataRow In PrimaryColumnQuery.Rows
                    If KeyColumns.Length > 0 Then KeyColumns.Append(",")
                    KeyColumns.Append(KeyRow.Item("column_name").ToString)
                Next
                ' For a source key on OrderID and then LineNo, this gives ALTER TABLE T ADD
                ' PRIMARY KEY (OrderID,LineNo);
                mySQL = "ALTER TABLE " & TableName & " ADD PRIMARY KEY (" & KeyColumns.ToString & ");"
                DB.Execute(mySQL)
            End If

            'Check ID Column and do alteration
            mySQL = "" & _
            "SELECT COLUMN_NAME ,TABLE_SCHEMA ,IDENT_INCR(TABLE_NAME) AS Increment,IDENT_CURRENT(TABLE_NAME) AS Current_Identity " & _
            "FROM " & _
            "INFORMATION_SCHEMA.COLUMNS " & _
            "WHERE COLUMNPROPERTY(" & _
            "OBJECT_ID(TABLE_NAME),COLUMN_NAME,'IsIdentity" & _
            "') = 1 AND TABLE_NAME='" & TableName.Replace("'", "''") & "'"

            ' The identity column and its increment are read from the source. Only the first row
            ' returned is used below.
            PrimaryColumnQuery = SourceDB.ExecuteQuery(mySQL)

            ' SELECT INTO normally keeps the identity property, and then the copied column and its
            ' values are left as they are. Only when the copy lacks it is the column dropped and
            ' re-added as int identity with seed 1 and the source increment. SQL Server numbers
            ' existing rows afresh on the re-add, so the copied values are replaced.
            Dim CopyKeptIdentity As Boolean = False
            If PrimaryColumnQuery.Rows.Count > 0 Then
                mySQL = "SELECT COLUMNPROPERTY(OBJECT_ID('" & TableName.Replace("'", "''") & "'),'" & PrimaryColumnQuery.Rows(0).Item("COLUMN_NAME").ToString.Replace("'", "''") & "','IsIdentity') AS IsIdentity"
                ' COLUMNPROPERTY is asked of DB's copy. A result of 1 means the identity survived
                ' the copy, while 0 or NULL, which Val turns into 0, leaves CopyKeptIdentity
                ' False.
                CopyKeptIdentity = (Val(DB.ExecuteQuery(mySQL).Rows(0).Item("IsIdentity").ToString) = 1)
            End If
            If PrimaryColumnQuery.Rows.Count > 0 And Not CopyKeptIdentity Then

                'drop existing column
                mySQL = "ALTER TABLE " & TableName & " DROP COLUMN " & PrimaryColumnQuery.Rows(0).Item("COLUMN_NAME").ToString
                DB.Execute(mySQL)

                ' The column is re-added as int whatever its source type. With a source increment
                ' of 5, this gives int identity(1,5).
                mySQL = "ALTER TABLE " & TableName & " ADD " & PrimaryColumnQuery.Rows(0).Item("COLUMN_NAME").ToString & " int identity(1," & PrimaryColumnQuery.Rows(0).Item("Increment").ToString & ")"
                DB.Execute(mySQL)

            End If
            
        Catch ex As Exception
            Throw
        End Try
    End Sub

End Class
