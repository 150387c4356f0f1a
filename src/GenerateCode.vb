Imports System.Data.OleDb

''' <summary>
''' Builds the source text of a data-access class for one table and puts it on the clipboard. All
''' the work runs from the constructor, so creating an instance is the only call needed.
''' </summary>
Public Class GenerateCode

    ''' <summary>
    ''' Object id of the table, used only to filter syscolumns when reading column names and type
    ''' codes.
    ''' </summary>
    Private _MyTableID As Double = Nothing
    ''' <summary>
    ''' Table name as stored. It is used in the generated SQL and in the primary key lookup, and,
    ''' with its first three characters dropped, as the generated class name.
    ''' </summary>
    Private _MyTableName As String = Nothing
    ''' <summary>
    ''' Collects the generated source. It starts as Nothing, which VB string concatenation treats as
    ''' an empty string, and each Write method appends to it in call order.
    ''' </summary>
    Private MyClassBuffer As String = Nothing
    ''' <summary>
    ''' Holds one row per table column, with MyColumnName and MyType. It must be filled before any
    ''' Write method runs, because each of them loops over it.
    ''' </summary>
    Private MyColumns As DataTable
    ''' <summary>
    ''' Name of the key column; the generated constructor, Update and Delete all filter on it.
    ''' </summary>
    Private MyPrimaryKey As String

    Public Sub New(ByVal MyTableID As Double, ByVal MyTableName As String)
        _MyTableID = MyTableID
        _MyTableName = MyTableName
        ' Generation happens inside the constructor, so both fields must be assigned first.
        ' Failures are reported through ShowError instead of being thrown to the caller.
        GenerateClass()
    End Sub

    Private Sub GenerateClass()
        Try

            ' The key must be known before anything is written. An empty result, from no key or a
            ' failed lookup, stops generation with nothing copied to the clipboard.
            MyPrimaryKey = GetPrimaryKey()
            If MyPrimaryKey = "" Then Exit Sub

            ' Columns keep the order this query returns. That same order is used for fields,
            ' properties, SetValues and both SQL column lists.
            Dim MySQL As String = "SELECT NAME AS MyColumnName, xtype as MyType FROM syscolumns WHERE id=" & _MyTableID
            MyColumns = DB(MySQL)

            MyClassBuffer &= "Imports MelmeRia" & vbCrLf
            MyClassBuffer &= "Imports System.Data.OleDb" & vbCrLf
            ' Remove(0, 3) drops the first three characters, so "tblCustomer" becomes class
            ' "Customer". A name shorter than three characters throws and ends in the Catch.
            MyClassBuffer &= vbCrLf & "Public Class " & _MyTableName.Remove(0, 3) & vbCrLf
            MyClassBuffer &= "Dim _KeyAutoID as String" & vbCrLf & vbCrLf

            For Each _DataColumn As DataRow In MyColumns.Rows
                ' The type code goes through Val and is narrowed to Integer for GetDataType; the
                ' returned name becomes the field's VB type.
                MyClassBuffer &= "Dim _" & _DataColumn("MyColumnName") & " AS " & GetDataType(Val(_DataColumn("MyType"))) & vbCrLf
            Next

            ' Each property is a plain get/set wrapper over the underscore-prefixed field declared
            ' above, so the property name must equal the column name.
            MyClassBuffer &= vbCrLf & "#Region ""Properties ...""" & vbCrLf

            For Each _DataColumn As DataRow In MyColumns.Rows
                MyClassBuffer &= "Public Property " & _DataColumn("MyColumnName") & "() As " & GetDataType(Val(_DataColumn("MyType"))) & "" & vbCrLf
                MyClassBuffer &= "Get" & vbCrLf
                MyClassBuffer &= vbTab & "Return _" & _DataColumn("MyColumnName") & vbCrLf
                MyClassBuffer &= "End Get" & vbCrLf
                MyClassBuffer &= "Set(ByVal value As " & GetDataType(Val(_DataColumn("MyType"))) & ")" & vbCrLf
                MyClassBuffer &= vbTab & "_" & _DataColumn("MyColumnName") & " = value" & vbCrLf
                MyClassBuffer &= "End Set" & vbCrLf
                MyClassBuffer &= "End Property" & vbCrLf & vbCrLf
            Next

            MyClassBuffer &= "#End Region" & vbCrLf & vbCrLf & vbCrLf

            ' All five methods read MyColumns and MyPrimaryKey, which are set above; their order
            ' only fixes the layout of the output text.
            WriteSubNew()
            WriteSetValues()
            WriteResetValues()
            WriteUpdate()
            WriteDelete()
            MyClassBuffer &= "End Class " & vbcrlf

            ' The result goes only to the clipboard; nothing is returned or saved.
            Clipboard.SetText(MyClassBuffer)
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Joins table constraints with key column usage and reads only the first returned row, so for
    ''' a key over several columns only one column name is used.
    ''' </summary>
    Private Function GetPrimaryKey() As String
        Dim PK_Name As String = ""
        Try
            ' Single quotes in the table name are doubled so the name can sit inside a SQL string
            ' literal.
            Dim MySQL As String = "SELECT KU.COLUMN_NAME AS MyPrimaryKey FROM INFORMATION_SCHEMA.TABLE_CONSTRAINTS AS TC INNER JOIN INFORMATION_SCHEMA.KEY_COLUMN_USAGE AS KU ON TC.CONSTRAINT_TYPE = 'PRIMARY KEY' AND TC.CONSTRAINT_NAME = KU.CONSTRAINT_NAME AND KU.TABLE_NAME='" & Replace(_MyTableName, "'", "''") & "'"
            Dim MyData As DataTable = DB(MySQL)
            ' With no matching row, Rows(0) throws. The Catch reports it and the function returns
            ' the empty string, which GenerateClass treats as a stop.
            PK_Name = MyData.Rows(0)("MyPrimaryKey")
        Catch ex As Exception
            ShowError(Err)
        End Try
        Return PK_Name
    End Function

    ''' <summary>
    ''' Emits two constructors. One loads a row by key and falls back to ResetValues when no key is
    ''' given or no live row matches; the other copies from a DataRow already in hand.
    ''' </summary>
    Private Sub WriteSubNew()
        MyClassBuffer &= "Public Sub New(Optional ByVal KeyAutoID As String=vbNullString)" & vbcrlf
        MyClassBuffer &= "Try" & vbcrlf
        MyClassBuffer &= " If KeyAutoID=VbNullString Then " & vbcrlf
        MyClassBuffer &= vbTab & "ResetValues()" & vbCrLf
        MyClassBuffer &= vbTab & "Exit Sub" & vbCrLf
        MyClassBuffer &= "End If " & vbcrlf & vbCrLf

        ' The emitted query doubles quotes in the key at run time and skips rows with IsDeleted
        ' set, so records removed by the generated Delete cannot be loaded by key.
        MyClassBuffer &= "Dim MySQL as String=""SELECT TOP 1 * FROM " & _MyTableName & " WHERE " & MyPrimaryKey & " = '"" & Replace(KeyAutoID, ""'"", ""''"") & ""' AND IsDeleted=0""" & vbcrlf
        MyClassBuffer &= "Dim _Reader as DBDataReader = DB.LoadDataReader(MySQL)" & vbCrLf & vbCrLf

        MyClassBuffer &= "If _Reader.Read Then" & vbcrlf
        MyClassBuffer &= vbTab & "SetValues(_Reader)" & vbCrLf
        ' The reader is closed on both branches before the constructor returns.
        MyClassBuffer &= vbTab & "_Reader.Close()" & vbCrLf
        MyClassBuffer &= "Else" & vbCrLf
        MyClassBuffer &= vbTab & "_Reader.Close()" & vbcrlf
        MyClassBuffer &= vbTab & "ResetValues()" & vbCrLf
        MyClassBuffer &= "End If" & vbcrlf


        MyClassBuffer &= "Catch ex As Exception" & vbcrlf
        MyClassBuffer &= vbTab & "ShowError(Err)" & vbcrlf
        MyClassBuffer &= "End Try" & vbCrLf
        MyClassBuffer &= "End Sub" & vbcrlf & vbcrlf


        MyClassBuffer &= "Public Sub New(ByVal drDataRow As DataRow)" & vbcrlf
        MyClassBuffer &= "Try" & vbcrlf
        MyClassBuffer &= "If drDataRow ISNOT NOTHING Then" & vbcrlf
        MyClassBuffer &= vbTab & "SetValues(drDataRow)" & vbcrlf
        MyClassBuffer &= "End If" & vbcrlf
        MyClassBuffer &= "Catch ex As Exception" & vbcrlf
        MyClassBuffer &= vbTab & "ShowError(Err)" & vbcrlf
        MyClassBuffer &= "End Try" & vbCrLf
        MyClassBuffer &= "End Sub" & vbcrlf & vbcrlf

    End Sub

    ''' <summary>
    ''' Emits two SetValues overloads with the same body, one reading a DBDataReader and one a
    ''' DataRow. Each column gets a conversion chosen by its mapped type.
    ''' </summary>
    Private Sub WriteSetValues()
        MyClassBuffer &= "Private Sub SetValues(ByVal _Reader as DBDataReader)" & vbcrlf
        MyClassBuffer &= "Try" & vbcrlf & "With _Reader" & vbcrlf
        For Each _DataColumn As DataRow In MyColumns.Rows
            Select Case GetDataType(Val(_DataColumn("MyType"))).ToUpper
                Case "Byte()".ToUpper
                    MyClassBuffer &= "_" & _DataColumn("MyColumnName") & " = TryCast(.Item(""" & _DataColumn("MyColumnName") & """), Byte())" & vbcrlf
                Case "String".ToUpper
                    ' Apostrophes in loaded text are replaced with an acute accent, so the value
                    ' holds no single quote when Update later places it inside a SQL literal.
                    MyClassBuffer &= "_" & _DataColumn("MyColumnName") & " = .Item(""" & _DataColumn("MyColumnName") & """).ToString.Replace(""'"", ""´"")" & vbcrlf
                Case "Integer".ToUpper, "Double".ToUpper
                    ' Numbers are converted with Val of the text, so a NULL column yields 0
                    ' instead of failing a conversion.
                    MyClassBuffer &= "_" & _DataColumn("MyColumnName") & " = Val(.Item(""" & _DataColumn("MyColumnName") & """).ToString)" & vbcrlf
                Case Else
                    MyClassBuffer &= "_" & _DataColumn("MyColumnName") & " = .Item(""" & _DataColumn("MyColumnName") & """)" & vbcrlf
            End Select
        Next
        MyClassBuffer &= "End With" & vbcrlf
        MyClassBuffer &= "Catch ex As Exception" & vbcrlf
        MyClassBuffer &= vbTab & "ShowError(Err)" & vbcrlf
        MyClassBuffer &= "End Try" & vbcrlf
        MyClassBuffer &= "End Sub" & vbcrlf & vbcrlf

        MyClassBuffer &= "Private Sub SetValues(ByVal drDataRow as DataRow)" & vbcrlf
        MyClassBuffer &= "Try" & vbcrlf & "With drDataRow" & vbcrlf
        For Each _DataColumn As DataRow In MyColumns.Rows
            Select Case GetDataType(Val(_DataColumn("MyType"))).ToUpper
                Case "Byte()".ToUpper
                    MyClassBuffer &= "_" & _DataColumn("MyColumnName") & " = TryCast(.Item(""" & _DataColumn("MyColumnName") & """), Byte())" & vbcrlf
                Case "String".ToUpper
                    MyClassBuffer &= "_" & _DataColumn("MyColumnName") & " = .Item(""" & _DataColumn("MyColumnName") & """).ToString.Replace(""'"", ""´"")" & vbcrlf
                Case "Integer".ToUpper, "Double".ToUpper
                    MyClassBuffer &= "_" & _DataColumn("MyColumnName") & " = Val(.Item(""" & _DataColumn("MyColumnName") & """).ToString)" & vbcrlf
                Case Else
                    MyClassBuffer &= "_" & _DataColumn("MyColumnName") & " = .Item(""" & _DataColumn("MyColumnName") & """)" & vbcrlf
            End Select
        Next

        MyClassBuffer &= "End With" & vbcrlf
        MyClassBuffer &= "Catch ex As Exception" & vbcrlf
        MyClassBuffer &= vbTab & "ShowError(Err)" & vbcrlf
        MyClassBuffer &= "End Try" & vbcrlf
        MyClassBuffer &= "End Sub" & vbcrlf & vbcrlf

    End Sub

    ''' <summary>
    ''' Emits ResetValues, which gives strings vbNullString, numbers 0, booleans False, and every
    ''' date the one value read from DB.GetDateTime. Byte() and Unknown columns get no line and keep
    ''' their current value.
    ''' </summary>
    Private Sub WriteResetValues()
        MyClassBuffer &= "Private Sub ResetValues()" & vbcrlf
        MyClassBuffer &= "Try" & vbcrlf
        MyClassBuffer &= "Dim MyDate as DateTime=DB.GetDateTime " & vbcrlf
        For Each _DataColumn As DataRow In MyColumns.Rows
            Select Case GetDataType(Val(_DataColumn("MyType"))).ToUpper
                Case "String".ToUpper
                    MyClassBuffer &= "_" & _DataColumn("MyColumnName") & " = vbNullString" & vbcrlf
                Case "Integer".ToUpper, "Double".ToUpper
                    MyClassBuffer &= "_" & _DataColumn("MyColumnName") & " = 0" & vbcrlf
                Case "Datetime".ToUpper
                    MyClassBuffer &= "_" & _DataColumn("MyColumnName") & " = MyDate" & vbcrlf
                Case "Boolean".ToUpper
                    MyClassBuffer &= "_" & _DataColumn("MyColumnName") & " = False" & vbcrlf
            End Select
        Next
        MyClassBuffer &= "Catch ex As Exception" & vbcrlf
        MyClassBuffer &= vbTab & "ShowError(Err)" & vbcrlf
        MyClassBuffer &= "End Try" & vbcrlf
        MyClassBuffer &= "End Sub" & vbcrlf & vbcrlf

    End Sub

    ''' <summary>
    ''' Emits Update, which inserts when the key field is empty and updates otherwise. Because the
    ''' key field is compared with vbNullString, the generated code treats it as a string.
    ''' </summary>
    Private Sub WriteUpdate()

        MyClassBuffer &= "Public Sub Update(Optional Byval NewKeyID as String=vbNullString)" & vbcrlf
        MyClassBuffer &= "Try" & vbcrlf
        For Each _DataColumn As DataRow In MyColumns.Rows
            Select Case GetDataType(Val(_DataColumn("MyType"))).ToUpper
                Case "String".ToUpper
                    ' Repeats the apostrophe substitution, so values set through properties after
                    ' loading are also free of quotes before the SQL is built.
                    MyClassBuffer &= "if _" & _DataColumn("MyColumnName") & "<> vbNullString then _" & _DataColumn("MyColumnName") & " = _" & _DataColumn("MyColumnName") & ".ToString.Replace(""'"", ""´"")" & vbcrlf
            End Select
        Next

        MyClassBuffer &= vbcrlf
        MyClassBuffer &= "Dim sSQL as String = vbNullString" & vbCrLf & vbCrLf
        MyClassBuffer &= "If _" & MyPrimaryKey & " = vbNullString Then" & vbCrLf
        MyClassBuffer &= "If NewKeyID = vbNullString Then " & vbcrlf
        ' A new record gets a fresh GUID string as its key unless the caller passes NewKeyID.
        MyClassBuffer &= "_" & MyPrimaryKey & " = System.Guid.NewGuid.ToString" & vbcrlf
        MyClassBuffer &= " else " & vbcrlf
        MyClassBuffer &= "_" & MyPrimaryKey & " = NewKeyID" & vbcrlf
        MyClassBuffer &= " End If " & vbcrlf


        ' SQL is assembled from fragments that close and reopen the generated string literal. For
        ' a String column Name, the fragment N'" & _Name & "', becomes, inside sSQL = "...", a
        ' run-time concatenation that puts the field value between N' and '.
        Dim MyUpdate As String = "INSERT INTO [" & _MyTableName & "]("
        For Each _DataColumn As DataRow In MyColumns.Rows
            ' Columns with type code 189 are left out of both the INSERT and the UPDATE lists.
            ' GetDataType still maps them to Byte(), so they keep their fields and properties.
            If Val(_DataColumn("MyType")) = 189 Then Continue For
            MyUpdate &= _DataColumn("MyColumnName") & ","
        Next

        ' Drops the trailing comma: with columns A and B, "INSERT INTO [T](A,B," becomes "INSERT
        ' INTO [T](A,B) VALUES(".
        MyUpdate = MyUpdate.Substring(0, MyUpdate.Length - 1) & ") VALUES("

        For Each _DataColumn As DataRow In MyColumns.Rows
            If Val(_DataColumn("MyType")) = 189 Then Continue For
            Select Case GetDataType(Val(_DataColumn("MyType"))).ToUpper
                Case "Byte()".ToUpper
                    ' Binary values become a hex literal, or NULL when the array is Nothing. For
                    ' example, bytes 1 and 255 give "01-FF" from BitConverter, then "01FF" once
                    ' the dashes are removed, then 0x01FF.
                    MyUpdate &= """ & If(_" & _DataColumn("MyColumnName") & " Is Nothing, ""NULL"", ""0x"" & BitConverter.ToString(_" & _DataColumn("MyColumnName") & ").Replace(""-"", """")) & "","
                Case "Datetime".ToUpper
                    ' Dates are sent as quoted text in a day, month-name, year, 24-hour time
                    ' pattern.
                    MyUpdate &= "'"" & FORMAT(_" & _DataColumn("MyColumnName") & ",""dd-MMM-yyyy HH:mm:ss"") & ""',"
                Case "String".ToUpper
                    MyUpdate &= "N'"" & _" & _DataColumn("MyColumnName") & " & ""',"
                Case "Boolean".ToUpper
                    ' Booleans are concatenated as text inside quotes, so the statement carries
                    ' True or False as a string.
                    MyUpdate &= "'"" & _" & _DataColumn("MyColumnName") & " & ""',"
                Case Else
                    ' Numeric and unmapped types are written unquoted, using their string form.
                    MyUpdate &= """ & _" & _DataColumn("MyColumnName") & " & "","
            End Select
        Next
        MyUpdate = MyUpdate.Substring(0, MyUpdate.Length - 1)
        MyUpdate &= ")"
        MyClassBuffer &= "sSQL = """ & MyUpdate & """" & vbcrlf
        MyClassBuffer &= "Else" & vbCrLf

        MyUpdate = "UPDATE [" & _MyTableName & "] SET "
        For Each _DataColumn As DataRow In MyColumns.Rows
            If Val(_DataColumn("MyType")) = 189 Then Continue For
            MyUpdate &= _DataColumn("MyColumnName") & "="
            Select Case GetDataType(Val(_DataColumn("MyType"))).ToUpper
                Case "Byte()".ToUpper
                    MyUpdate &= """ & If(_" & _DataColumn("MyColumnName") & " Is Nothing, ""NULL"", ""0x"" & BitConverter.ToString(_" & _DataColumn("MyColumnName") & ").Replace(""-"", """")) & "","
                Case "Datetime".ToUpper
                    MyUpdate &= "'"" & FORMAT(_" & _DataColumn("MyColumnName") & ",""dd-MMM-yyyy HH:mm:ss"") & ""',"
                Case "String".ToUpper
                    MyUpdate &= "N'"" & _" & _DataColumn("MyColumnName") & " & ""',"
                Case "Boolean".ToUpper
                    MyUpdate &= "'"" & _" & _DataColumn("MyColumnName") & " & ""',"
                Case Else
                    MyUpdate &= """ & _" & _DataColumn("MyColumnName") & " & "","
            End Select
        Next
        ' The key value is quoted in the WHERE clause, so the key column is matched as text.
        MyUpdate = MyUpdate.Substring(0, MyUpdate.Length - 1) & " WHERE " & MyPrimaryKey & " = '"" & _" & MyPrimaryKey & " & ""'"
        MyClassBuffer &= "sSQL = """ & MyUpdate & """" & vbcrlf
        MyClassBuffer &= "End If" & vbCrLf & vbCrLf

        ' A single DB.Execute runs whichever statement the branch built.
        MyClassBuffer &= vbTab & "DB.Execute(sSQL)" & vbcrlf

        MyClassBuffer &= "Catch ex As Exception" & vbcrlf
        MyClassBuffer &= vbTab & "ShowError(Err)" & vbcrlf
        MyClassBuffer &= "End Try" & vbCrLf
        MyClassBuffer &= "End Sub" & vbcrlf & vbcrlf

    End Sub

    ''' <summary>
    ''' Emits a soft delete: the row stays and IsDeleted is set to 1, which the generated key
    ''' constructor then filters out.
    ''' </summary>
    Private Sub WriteDelete()
        MyClassBuffer &= "Public Sub Delete(ByVal KeyAutoID As String)" & vbcrlf
        MyClassBuffer &= vbTab & "Dim MySQL as String=""UPDATE " & _MyTableName & " SET IsDeleted=1 WHERE " & MyPrimaryKey & " = '"" & Replace(KeyAutoID, ""'"", ""''"") & ""'""" & vbcrlf
        MyClassBuffer &= vbTab & "DB.Execute(MySQL)" & vbcrlf
        MyClassBuffer &= "End Sub" & vbCrLf & vbcrlf
    End Sub

    ''' <summary>
    ''' Maps a column type code to the VB type name used in the output. Codes not listed give
    ''' "Unknown", which callers either send to their Case Else branch or skip.
    ''' </summary>
    Private Function GetDataType(ByVal MyType As Integer) As String
        Dim tmpDataType As String = ""

        Try
            Select Case MyType
                Case 35, 36, 99, 167, 175, 231, 239 : tmpDataType = "String"
                Case 34, 165, 173, 189 : tmpDataType = "Byte()"
                Case 48, 52, 56, 127 : tmpDataType = "Integer"
                Case 59, 60, 62, 106, 108, 122 : tmpDataType = "Double"
                Case 104 : tmpDataType = "Boolean"
                Case 40, 42, 58, 61 : tmpDataType = "Datetime"
                Case 241 : tmpDataType = "String"
                Case Else : tmpDataType = "Unknown"
            End Select

        Catch ex As Exception
            ShowError(Err)
        End Try

        Return tmpDataType
    End Function

End Class
