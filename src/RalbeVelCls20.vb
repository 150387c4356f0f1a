#Region " Imports "

Imports System.Data.OleDb
Imports CS = MelmeRia.MyTables30.TableInfo
Imports System.Drawing.Printing
#End Region

#Region " Classes "

#Region " My Tables 30 "

''' <summary>
''' Keeps one master table and its detail tables in a single DataSet, with each table's settings
''' held in the TableInformation collection and each detail table filtered by a value read from the
''' loaded master row.
''' </summary>
Public Class MyTables30

#Region " Members "

    ''' <summary>
    ''' One-based Collection of TableInfo structures, in the order they were added; Query relies on
    ''' positions in it to write back updated detail entries.
    ''' </summary>
    Private TableInformation As New Collection
    Private _SQLConnection As OleDbConnection
    Private _DataAdapter As OleDbDataAdapter
    Private _SqlCommandBuilder As OleDbCommandBuilder
    Private _DataSet As DataSet

    Private _SelectedRow As DataRow
    Private _SelectedRows() As DataRow

    Private _BindCount As Double = 0
    Private _KeyValue As String

#End Region

#Region " Classes and Structre "

    Public Enum TableType
        MASTER = -1
        DETAIL = 0
    End Enum
    ''' <summary>
    ''' Per-table settings. DefaultQuery is reused both for loading data and as the schema source
    ''' for the command builder in UpdateTable.
    ''' </summary>
    Public Structure TableInfo
        Public GUID As String
        Public TableName As String
        Public ReferenceKey As String
        Public PrimaryKey As String
        Public DefaultQuery As String
        Public SortBy As String
        ''' <summary>
        ''' Set only for detail tables, by Query, to the number of rows fetched.
        ''' </summary>
        Public Count As Double
        Public IsMasterTable As Boolean
        Public IsUpdateble As Boolean
    End Structure
#End Region

#Region " Purposes "


#End Region

#Region " Methods and Functions "

    Public Sub New(ByVal _DBConnection As OleDbConnection)
        _SQLConnection = _DBConnection
    End Sub
    ''' <summary>
    ''' Primary key of the current master row, as set by Query or GetRow; Nothing after a Query that
    ''' finds no master row.
    ''' </summary>
    ReadOnly Property KeyValue()
        Get
            Return _KeyValue
        End Get
    End Property
    Public Sub AddTable(ByVal TableType As TableType, ByVal TableName As String, ByVal PrimaryKey As String, ByVal ReferenceKey As String, ByVal OrderBy As String, Optional ByVal Updateble As Boolean = True)
        Dim MyTableInfo As New TableInfo()
        MyTableInfo.GUID = Guid.NewGuid.ToString
        MyTableInfo.TableName = TableName
        MyTableInfo.PrimaryKey = PrimaryKey
        MyTableInfo.ReferenceKey = ReferenceKey
        ' MASTER is -1 and DETAIL is 0, so CBool gives True for a master table and False for a
        ' detail table.
        MyTableInfo.IsMasterTable = CBool(TableType)
        MyTableInfo.SortBy = OrderBy
        MyTableInfo.IsUpdateble = Updateble
        Select Case TableType
            Case TableType.MASTER
                ' Without a condition, the master load takes a single row that is not
                ' soft-deleted.
                MyTableInfo.DefaultQuery = "SELECT TOP 1 * FROM " & TableName & " WHERE (IsDeleted=0 OR IsDeleted is NULL)"
            Case TableType.DETAIL
                ' The literal varReferenceKey is a placeholder that Query swaps for the master
                ' row's ReferenceKey value, so detail queries can't run on their own.
                MyTableInfo.DefaultQuery = "SELECT * FROM " & TableName &
                                           " WHERE " & ReferenceKey & "='" & "varReferenceKey" &
                                           "' AND (IsDeleted=0 OR IsDeleted IS NULL)" & " ORDER BY " & OrderBy
        End Select
        TableInformation.Add(MyTableInfo)
    End Sub

    ''' <summary>
    ''' Rebuilds the whole DataSet. Master tables are filled first, then each detail table is filled
    ''' using the ReferenceKey value from the first master row.
    ''' </summary>
    Public Sub Query(Optional ByVal _Condition As String = Nothing)
        Try
            Dim MyTableInfo, ChildTable As TableInfo
            _DataSet = New DataSet()
            _KeyValue = Nothing

            Dim _MasterKeyValue As String = Nothing
            Dim SQLString As String = Nothing
            For Each MyTableInfo In TableInformation
                If MyTableInfo.IsMasterTable = True Then

                    ' With a condition, all matching master rows are loaded in SortBy order
                    ' instead of the single default row; KeyValue still comes from the first row.
                    If _Condition <> Nothing Then SQLString = "SELECT * FROM " & MyTableInfo.TableName &
                                                              " WHERE (IsDeleted=0 OR IsDeleted IS NULL)" &
                                                              " AND (" & _Condition & ")" &
                                                              " ORDER BY " & MyTableInfo.SortBy.ToString Else SQLString = MyTableInfo.DefaultQuery
                    _DataAdapter = New OleDbDataAdapter(SQLString, _SQLConnection)
                    _DataAdapter.Fill(_DataSet, MyTableInfo.TableName)

                    If _DataSet.Tables(MyTableInfo.TableName).Rows.Count > 0 Then

                        _KeyValue = _DataSet.Tables(MyTableInfo.TableName).Rows(0)(MyTableInfo.PrimaryKey).ToString
                        ' Detail tables are matched on the master's ReferenceKey column, not its
                        ' PrimaryKey. For example, a master value of A'B becomes A''B in the
                        ' detail WHERE clause.
                        _MasterKeyValue = _DataSet.Tables(MyTableInfo.TableName).Rows(0)(MyTableInfo.ReferenceKey).ToString

                    End If

                End If
            Next
            Dim sqlCommand As New OleDbCommand
            sqlCommand.Connection = _SQLConnection
            sqlCommand.CommandType = CommandType.Text
            ' Reuses the adapter created for the master fill and only swaps its select command
            ' text for each detail table.
            _DataAdapter.SelectCommand = sqlCommand
            For ChildIndex As Integer = 1 To TableInformation.Count
                ChildTable = CType(TableInformation(ChildIndex), TableInfo)
                If Not ChildTable.IsMasterTable Then
                    ' If no master row was found, _MasterKeyValue stays Nothing when it is
                    ' substituted into the detail query.
                    sqlCommand.CommandText = ChildTable.DefaultQuery.Replace("varReferenceKey", Replace(_MasterKeyValue, "'", "''"))
                    _DataAdapter.Fill(_DataSet, ChildTable.TableName.ToString)
                    ChildTable.Count = _DataSet.Tables(ChildTable.TableName.ToString).Rows.Count
                    ' TableInfo is a structure, so ChildTable is a copy. The updated copy is
                    ' inserted before position ChildIndex, and the old entry, now at ChildIndex +
                    ' 1, is removed so the order is kept.
                    TableInformation.Add(ChildTable, , ChildIndex)
                    TableInformation.Remove(ChildIndex + 1)
                End If
            Next

        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the matching, non-deleted rows into a clone of the table, so edits made through the
    ''' returned view don't reach _DataSet. BindCount returns the number of rows copied.
    ''' </summary>
    Public Function BindView(ByVal TableName As String, ByVal SortBy As String, ByRef BindCount As Double, Optional ByVal FilterCondition As String = Nothing) As DataView
        Dim MyView As New DataView()
        Dim Condition As DataRow()
        Dim MyRow As DataRow
        Try
            ' Soft-deleted rows are always left out, whether or not a filter is given.
            If FilterCondition = Nothing Then FilterCondition = "(IsDeleted=0 OR IsDeleted IS NULL)" Else FilterCondition = "(" & FilterCondition & ") AND (IsDeleted=0 OR IsDeleted IS NULL)"
            MyView.Table = _DataSet.Tables(TableName).Clone
            Condition = _DataSet.Tables(TableName).Select(FilterCondition, SortBy)
            For Each MyRow In Condition
                MyView.Table.ImportRow(MyRow)
            Next
            BindCount = MyView.Table.Rows.Count
        Catch ex As Exception
            ShowError(Err)
        End Try

        Return MyView
    End Function

    Public Function GetRow(ByVal TableName As String, Optional ByVal PrimarykeyValue As String = Nothing) As DataRow
        Dim SelectedRow As DataRow = Nothing
        Dim MyTableInfo As TableInfo = SelectTable(TableName)
        Try
            ' With no key, a blank row is made. For a master table, Query is first run with
            ' PrimaryKey='' so that only empty-key master rows are loaded and the detail tables
            ' are refreshed to match.
            If PrimarykeyValue = Nothing Or PrimarykeyValue = Nothing Then

                If MyTableInfo.IsMasterTable = True Then Me.Query(MyTableInfo.PrimaryKey & "=''")
                SelectedRow = AddNewRow(TableName)
            Else
                _SelectedRows = Nothing
                _SelectedRows = _DataSet.Tables(TableName).Select(MyTableInfo.PrimaryKey & "='" & Replace(PrimarykeyValue, "'", "''") & "'")
                ' If the key is not in the table, a new row is made that carries the requested
                ' key. New rows are not yet in the table; UpdateRow adds them.
                If _SelectedRows.Length > 0 Then SelectedRow = _SelectedRows(0) Else SelectedRow = AddNewRow(TableName, PrimarykeyValue)
            End If
            ' Choosing a master row makes its key the current KeyValue.
            If MyTableInfo.IsMasterTable Then _KeyValue = CStr(SelectedRow(MyTableInfo.PrimaryKey))
        Catch ex As Exception
            ShowError(Err)
        End Try
        Return SelectedRow
    End Function
    Public Function FindRow(ByVal TableName As String, ByVal Condition As String, Optional ByVal AddRow As Boolean = False) As DataRow
        Dim SelectedRow As DataRow = Nothing
        Try
            _SelectedRows = Nothing
            _SelectedRows = _DataSet.Tables(TableName).Select(Condition)
            ' Returns the first match. Otherwise it returns Nothing, or a detached new row with a
            ' fresh GUID key when AddRow is set.
            If _SelectedRows.Length > 0 Then SelectedRow = _SelectedRows(0) : Return SelectedRow
            If AddRow Then SelectedRow = AddNewRow(TableName, Nothing)
        Catch ex As Exception
            ShowError(Err)
        End Try
        Return SelectedRow
    End Function
    ''' <summary>
    ''' Builds a row from the table's schema but leaves it detached. It fills the primary key (a new
    ''' GUID when none is given) and marks the row as not deleted.
    ''' </summary>
    Private Function AddNewRow(ByVal TableName As String, Optional ByVal sGUID As String = Nothing) As DataRow
        Dim NewRow As DataRow
        NewRow = _DataSet.Tables(TableName).NewRow
        Try
            Dim MyTableInfo As TableInfo = SelectTable(TableName)
            If sGUID = Nothing Then sGUID = System.Guid.NewGuid.ToString
            NewRow(MyTableInfo.PrimaryKey) = sGUID
            NewRow("IsDeleted") = 0
        Catch ex As Exception
            ShowMessage(MessageIconType.ErrorMessage, "MyTables30.AddNewRow: " & Err.Description, "RalbeVel My Tables 3.0", True, False)
        End Try
        Return NewRow
    End Function
    ''' <summary>
    ''' Merges a row into the in-memory table. If a row with the same primary key exists, every
    ''' column is copied onto it; otherwise the given row is added. It only saves to the database
    ''' when bUpdateTable is set.
    ''' </summary>
    Public Sub UpdateRow(ByVal TableName As String, ByVal MyDataRow As DataRow, Optional ByVal bUpdateTable As Boolean = False)
        Dim _FoundExistingRow As Boolean
        Dim _ExistingDataRow As DataRow
        Dim _Column As DataColumn
        Try
            Dim MyTableInfo As TableInfo = SelectTable(TableName)
            _FoundExistingRow = False
            For Each _ExistingDataRow In _DataSet.Tables(TableName).Rows
                ' Compares the key values as Object, which relies on late binding.
                If _ExistingDataRow(MyTableInfo.PrimaryKey) = MyDataRow(MyTableInfo.PrimaryKey) Then
                    For Each _Column In _DataSet.Tables(TableName).Columns
                        _ExistingDataRow(_Column.ColumnName) = MyDataRow(_Column.ColumnName)
                    Next
                    _FoundExistingRow = True
                    Exit For
                End If
            Next
            If Not _FoundExistingRow Then _DataSet.Tables(TableName).Rows.Add(MyDataRow)
            If bUpdateTable Then UpdateTable(TableName)
        Catch ex As Exception
            ShowMessage(MessageIconType.ErrorMessage, "MyTables30.UpdateRow: " & Err.Description, "RalbeVel My Tables 3.0", True, False)
        End Try
    End Sub
    ''' <summary>
    ''' Looks up a name without regard to case. With no name it returns the first master table. If
    ''' nothing matches, it returns an empty TableInfo whose fields are Nothing.
    ''' </summary>
    Private Function SelectTable(Optional ByVal TableName As String = Nothing) As TableInfo
        SelectTable = New TableInfo()
        Try
            If TableName = Nothing Then
                Dim _MyTableInfo As TableInfo
                For Each _MyTableInfo In TableInformation
                    If _MyTableInfo.IsMasterTable Then SelectTable = _MyTableInfo : Exit Function
                Next
                Exit Function
            End If
            Dim MyTableInfo As TableInfo
            For Each MyTableInfo In TableInformation
                If MyTableInfo.TableName.ToUpper = TableName.ToUpper Then SelectTable = MyTableInfo : Exit Function
            Next
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Function
    ''' <summary>
    ''' Soft delete: sets IsDeleted to 1 in memory only. The row stays in the table, and UpdateTable
    ''' later saves the flag as an update.
    ''' </summary>
    Public Sub DeleteRow(ByVal TableName As String, ByVal PrimaryKeyValue As String)
        Dim MyRow() As DataRow
        Try
            Dim MyTableInfo As TableInfo = SelectTable(TableName)
            MyRow = _DataSet.Tables(TableName).Select(" " & MyTableInfo.PrimaryKey & "= '" & Replace(PrimaryKeyValue, "'", "''") & "' ")
            If MyRow Is Nothing OrElse MyRow.Length = 0 Then Return
            MyRow(0)("IsDeleted") = 1
            ' The row passed in is already in the table, so UpdateRow finds it by key and copies
            ' its columns onto itself.
            UpdateRow(TableName, MyRow(0), False)
        Catch ex As Exception
            ShowMessage(MessageIconType.ErrorMessage, "MyTables30.DeleteRow: " & Err.Description, "RalbeVel My Tables 3.0", True, False)
        End Try
    End Sub
    ''' <summary>
    ''' Saves pending DataSet changes, either for every registered table or for one named table. It
    ''' does nothing when the DataSet has no changes.
    ''' </summary>
    Public Sub UpdateTable(Optional ByVal TableName As String = Nothing)
        Try
            Dim MyTableInfo As TableInfo
            If _DataSet.HasChanges = False Then Exit Sub
            Err.Clear()
            If TableName Is Nothing Or TableName = Nothing Then
                For Each MyTableInfo In TableInformation
                    ' A new adapter is built from each table's DefaultQuery so that the command
                    ' builder derives INSERT and UPDATE statements from that table's columns and
                    ' key.
                    _DataAdapter = New OleDbDataAdapter(MyTableInfo.DefaultQuery, _SQLConnection)
                    _SqlCommandBuilder = New OleDbCommandBuilder(_DataAdapter)
                    ' Only insert and update commands are assigned. Removal goes through the
                    ' IsDeleted flag, which is an update.
                    _DataAdapter.InsertCommand = _SqlCommandBuilder.GetInsertCommand
                    _DataAdapter.UpdateCommand = _SqlCommandBuilder.GetUpdateCommand
                    _DataAdapter.Update(_DataSet, MyTableInfo.TableName)
                Next
                Exit Sub
            End If
            MyTableInfo = SelectTable(TableName)
            _DataAdapter = New OleDbDataAdapter(MyTableInfo.DefaultQuery, _SQLConnection)
            _SqlCommandBuilder = New OleDbCommandBuilder(_DataAdapter)
            _DataAdapter.InsertCommand = _SqlCommandBuilder.GetInsertCommand
            _DataAdapter.UpdateCommand = _SqlCommandBuilder.GetUpdateCommand
            _DataAdapter.Update(_DataSet, TableName)
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the live DataSet held by this object, so changes made by the caller act on the same
    ''' data.
    ''' </summary>
    Public Function xSTD() As DataSet
        Return _DataSet
    End Function
#End Region

End Class

#End Region

#Region " LoadQuery 20 "

''' <summary>
''' Looks up SQL text by QueryID from the ST_Query table. The table is loaded on first use with the
''' shared rows (ApplicationAutoID '0') and this application's rows.
''' </summary>
Public Class LoadQuery20

#Region " Members "

    Private _QueryTable As DataTable
    Private _QueryCount As Integer
    Private _ApplicationAutoID As String

    ''' <summary>
    ''' Stays False when the load fails, so the next GetQuery tries to load again.
    ''' </summary>
    Private IsValid As Boolean = False

#End Region

#Region " Methods and Functions "

    Public Sub New(ByVal ApplicationAutoID As String)
        ' 22-Oct-2006
        _ApplicationAutoID = ApplicationAutoID
    End Sub

    Private Sub LoadQueries()
        Try
            _QueryTable = DB("SELECT * FROM ST_Query WHERE (ApplicationAutoID='0' OR ApplicationAutoID='" & Replace(_ApplicationAutoID, "'", "''") & "') AND (IsDeleted=0)")
            _QueryCount = _QueryTable.Rows.Count
            IsValid = True
        Catch ex As Exception
            ShowMessage(MessageIconType.ErrorMessage, "LoadQuery20.LoadQueries: " & Err.Description, "RalbeVel Load Query 2.0", True, False)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the QueryString of the first row with the given ID, or Nothing when there is no
    ''' match or no rows were loaded.
    ''' </summary>
    Public ReadOnly Property GetQuery(ByVal QueryID As Integer) As String
        Get
            Dim _GetQuery As String = Nothing
            Dim FoundRows() As DataRow
            If Not IsValid Then LoadQueries()
            If _QueryCount > 0 Then
                FoundRows = _QueryTable.Select("QueryID=" & QueryID)
                If FoundRows.Length > 0 Then
                    _GetQuery = CStr(FoundRows(0)("QueryString"))
                End If
            End If
            Return _GetQuery
        End Get
    End Property

#End Region

End Class

#End Region

#End Region
