Imports System.Data.OleDb
''' <summary>
''' Each instance mirrors one ST_Query row: the constructor loads it by key, Update writes the
''' fields back with an INSERT or an UPDATE chosen by whether QueryAutoID is empty, and Delete only
''' flags a row as deleted.
''' </summary>
Public Class Query

    Private _KeyAutoID As String

    Private _QueryAutoID As String
    Public Property QueryAutoID() As String
        Get
            Return _QueryAutoID
        End Get
        Set(ByVal _Value As String)
            _QueryAutoID = _Value
        End Set
    End Property
    Private _ApplicationAutoID As String
    Public Property ApplicationAutoID() As String
        Get
            Return _ApplicationAutoID
        End Get
        Set(ByVal _Value As String)
            _ApplicationAutoID = _Value
        End Set
    End Property
    Private _QueryID As Integer
    Public Property QueryID() As Integer
        Get
            Return _QueryID
        End Get
        Set(ByVal _Value As Integer)
            _QueryID = _Value
        End Set
    End Property
    Private _QueryTitle As String
    Public Property QueryTitle() As String
        Get
            Return _QueryTitle
        End Get
        Set(ByVal _Value As String)
            _QueryTitle = _Value
        End Set
    End Property
    Private _QueryString As String
    Public Property QueryString() As String
        Get
            Return _QueryString
        End Get
        Set(ByVal _Value As String)
            _QueryString = _Value
        End Set
    End Property
    Private _Description As String
    Public Property Description() As String
        Get
            Return _Description
        End Get
        Set(ByVal _Value As String)
            _Description = _Value
        End Set
    End Property
    Private _IsIgnored As Boolean
    Public Property IsIgnored() As Boolean
        Get
            Return _IsIgnored
        End Get
        Set(ByVal _Value As Boolean)
            _IsIgnored = _Value
        End Set
    End Property
    Private _IsDeleted As Boolean
    Public Property IsDeleted() As Boolean
        Get
            Return _IsDeleted
        End Get
        Set(ByVal _Value As Boolean)
            _IsDeleted = _Value
        End Set
    End Property

    ''' <summary>
    ''' Loads the row whose QueryAutoID matches the key and skips rows already flagged deleted.
    ''' Apostrophes in the key are doubled so it stays one SQL literal, e.g. a'b becomes a''b. When
    ''' nothing matches, the fields are reset, so a later Update inserts a new row. Errors go to
    ''' ShowError instead of propagating.
    ''' </summary>
    Public Sub New(ByVal KeyAutoID As String)
        Try

            'Load The Query Data
            Dim strSql As String = "SELECT TOP 1 * FROM ST_Query " _
                                & "WHERE QueryAutoID = '" & Replace(KeyAutoID, "'", "''") & "'" _
                                & " AND IsDeleted=0"
            Dim dr As OleDbDataReader
            dr = DLLObjects.DB.LoadDataReader(strSql)
            If dr.Read Then
                SetValues(dr)
                dr.Close()
            Else
                dr.Close()
                ResetValues()
            End If

        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
    ''' <summary>
    ''' Copies the reader's current row into the fields. Every text column except QueryString has
    ''' each apostrophe swapped for an acute accent, the same substitution Update makes; QueryString
    ''' is kept exactly as stored. Val reads a leading number, so non-numeric text gives 0, while a
    ''' failing conversion stops the copy midway.
    ''' </summary>
    Private Sub SetValues(ByVal _Reader As OleDbDataReader)
        Try
            With _Reader
                _QueryAutoID = .Item("QueryAutoID").ToString.Replace("'", "´")
                _ApplicationAutoID = .Item("ApplicationAutoID").ToString.Replace("'", "´")
                _QueryID = Val(.Item("QueryID"))
                _QueryTitle = .Item("QueryTitle").ToString.Replace("'", "´")
                _QueryString = .Item("QueryString").ToString
                _Description = .Item("Description").ToString.Replace("'", "´")
                _IsIgnored = CBool(.Item("IsIgnored"))
                _IsDeleted = CBool(.Item("IsDeleted"))
            End With
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
    ''' <summary>
    ''' Assigning Nothing gives 0 for the Integer field and False for the Booleans, and it leaves
    ''' QueryAutoID as Nothing, which Update treats as a new record.
    ''' </summary>
    Private Sub ResetValues()
        Try
            _QueryAutoID = Nothing
            _ApplicationAutoID = Nothing
            _QueryID = Nothing
            _QueryTitle = Nothing
            _QueryString = Nothing
            _Description = Nothing
            _IsIgnored = Nothing
            _IsDeleted = Nothing
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
    ''' <summary>
    ''' Apostrophes in the key, application key, title and description are replaced in the fields
    ''' themselves, so the object keeps the substituted text after saving.
    ''' </summary>
    Public Sub Update()
        Try
            'Prepare the values for update
            If _QueryAutoID <> Nothing Then _QueryAutoID = _QueryAutoID.ToString.Replace("'", "´")
            If _ApplicationAutoID <> Nothing Then _ApplicationAutoID = _ApplicationAutoID.ToString.Replace("'", "´")
            If _QueryTitle <> Nothing Then _QueryTitle = _QueryTitle.ToString.Replace("'", "´")
            ' QueryString is escaped into a local copy by doubling apostrophes, so the database
            ' receives the original text and _QueryString is not altered; x='1' is sent as
            ' x=''1''.
            Dim strQueryString As String = _QueryString
            If _QueryString <> Nothing Then strQueryString = _QueryString.ToString.Replace("'", "''")
            If _Description <> Nothing Then _Description = _Description.ToString.Replace("'", "´")

            Dim strSql As String = Nothing
            ' VB compares a string with Nothing as if Nothing were empty, so both Nothing and an
            ' empty key count as new. The flag is taken before a GUID is assigned below.
            Dim bIsNew As Boolean = (_QueryAutoID = Nothing)
            If _QueryAutoID = Nothing Then ' This is a first record to add
                ' A fresh GUID becomes the new row's key; the Boolean fields are concatenated
                ' below as the words True or False.
                _QueryAutoID = System.Guid.NewGuid.ToString()
                strSql = "INSERT INTO [ST_Query](" _
                                        & "QueryAutoID," _
                                        & "ApplicationAutoID," _
                                        & "QueryID," _
                                        & "QueryTitle," _
                                        & "QueryString," _
                                        & "Description," _
                                        & "IsIgnored," _
                                        & "IsDeleted" _
                                        & ") VALUES(" _
                                        & "'" & _QueryAutoID & "'," _
                                        & "'" & _ApplicationAutoID & "'," _
                                        & _QueryID & "," _
                                        & "'" & _QueryTitle & "'," _
                                        & "'" & strQueryString & "'," _
                                        & "'" & _Description & "'," _
                                        & _IsIgnored & "," _
                                        & _IsDeleted _
                                        & ")"
            Else
                ' Every column is rewritten, including the key with its own value, and the row is
                ' matched on that key.
                strSql = "UPDATE [ST_Query] SET " _
                                         & "QueryAutoID='" & _QueryAutoID & "'," _
                                         & "ApplicationAutoID='" & _ApplicationAutoID & "'," _
                                         & "QueryID=" & _QueryID & "," _
                                         & "QueryTitle='" & _QueryTitle & "'," _
                                         & "QueryString='" & strQueryString & "'," _
                                         & "Description='" & _Description & "'," _
                                         & "IsIgnored=" & _IsIgnored & "," _
                                         & "IsDeleted=" & _IsDeleted _
                                         & " WHERE QueryAutoID = '" & _QueryAutoID & "'"

            End If
            ' When Execute returns 0 for an insert, the generated key is dropped so the object
            ' counts as unsaved and the next Update tries an INSERT again.
            If DLLObjects.DB.Execute(strSql) = 0 And bIsNew Then _QueryAutoID = Nothing
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
    ''' <summary>
    ''' Flags the row instead of removing it, so the constructor no longer finds it. This instance's
    ''' fields are left unchanged, and errors are not caught here.
    ''' </summary>
    Public Sub Delete(ByVal KeyAutoID As String)
        Dim strSql As String = "UPDATE ST_Query SET IsDeleted=1 WHERE QueryAutoID = '" & Replace(KeyAutoID, "'", "''") & "'"
        DLLObjects.DB.Execute(strSql)
    End Sub
End Class
