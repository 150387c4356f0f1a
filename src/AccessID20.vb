''' <summary>
''' Holds one row of the ST_UP_AccessID table in private fields and moves it to and from the
''' database. Load builds a SELECT TOP 1 query for the chosen filter and reads it through
''' DB.LoadDataReader. It then either copies the row in with SetValues or clears every field with
''' ResetValues, and AccessIDExist shows which of the two happened. Update treats an empty
''' AccessIDAutoID as a new record, creating a GUID key and inserting, and otherwise updates the row
''' by that key; the biometric bytes travel as a command parameter only when present. Delete marks a
''' row as deleted instead of removing it, and text values put into SQL pass through SqlText first.
''' </summary>
Public Class AccessID20
    ' ST_UP_AccessID table columns
    Private _KeyAutoID As String
    Private _AccessIDAutoID As String
    Private _ReferenceAutoID As String
    Private _ReferenceNumber As String
    Private _RFIDH As String
    Private _RFIDD As String
    Private _Barcode As String
    ''' <summary>
    ''' Nothing here means no biometric data, and Update then leaves the column out of its statement
    ''' altogether.
    ''' </summary>
    Private _BiometricNumber() As Byte
    Private _ReferenceTypeID As Integer
    Private _IsDeleted As Boolean
    ''' <summary>
    ''' Set to True only by SetValues and to False by ResetValues, so after Load it tells whether a
    ''' row was found.
    ''' </summary>
    Private _IsAccessIDExist As Boolean

#Region "Column Properties"

    Public Property AccessIDAutoID() As String
        Get
            Return _AccessIDAutoID
        End Get
        Set(ByVal Value As String)
            _AccessIDAutoID = Value
        End Set
    End Property
    Public Property ReferenceAutoID() As String
        Get
            Return _ReferenceAutoID
        End Get
        Set(ByVal Value As String)
            _ReferenceAutoID = Value
        End Set
    End Property
    Public Property ReferenceNumber() As String
        Get
            Return _ReferenceNumber
        End Get
        Set(ByVal Value As String)
            _ReferenceNumber = Value
        End Set
    End Property
    Public Property RFIDH() As String
        Get
            Return _RFIDH
        End Get
        Set(ByVal Value As String)
            _RFIDH = Value
        End Set
    End Property
    Public Property RFIDD() As String
        Get
            Return _RFIDD
        End Get
        Set(ByVal Value As String)
            _RFIDD = Value
        End Set
    End Property
    Public Property Barcode() As String
        Get
            Return _Barcode
        End Get
        Set(ByVal Value As String)
            _Barcode = Value
        End Set
    End Property
    Public Property BiometricNumber() As Byte()
        Get
            Return _BiometricNumber
        End Get
        Set(ByVal Value() As Byte)
            _BiometricNumber = Value
        End Set
    End Property
    Public Property ReferenceTypeID() As Integer
        Get
            Return _ReferenceTypeID
        End Get
        Set(ByVal Value As Integer)
            _ReferenceTypeID = Value
        End Set
    End Property
    Public Property AccessIDExist() As Boolean
        Get
            Return _IsAccessIDExist
        End Get
        Set(ByVal Value As Boolean)
            _IsAccessIDExist = Value
        End Set
    End Property
    Public Property IsDeleted() As Boolean
        Get
            Return _IsDeleted
        End Get
        Set(ByVal Value As Boolean)
            _IsDeleted = Value
        End Set
    End Property
#End Region

    Sub New()

    End Sub

    ''' <summary>
    ''' Chooses which columns Load matches the search value against.
    ''' </summary>
    Public Enum FilterType
        ANY
        REFERENCE
        KEY_ID
    End Enum
    Public Sub Load(ByVal SearchValue As String, Optional ByVal FilterType As FilterType = FilterType.ANY)
        Try
            Dim sSQL As String = Nothing
            Dim sValue As String = SqlText(SearchValue)
            Select Case FilterType
                Case FilterType.ANY
                    ' Val gives 0 for text that does not start with a number, so "ABC12" leaves
                    ' RFIDD out of the match while "123" includes it; "0" also counts as 0.
                    If Val(SearchValue) = 0 Then
                        sSQL = "SELECT TOP 1 * FROM ST_UP_AccessID WHERE (RFIDH ='" & sValue & "' OR Barcode='" & sValue & "' OR ReferenceNumber='" & sValue & "' OR ReferenceAutoID='" & sValue & "' OR AccessIDAutoID='" & sValue & "') AND IsDeleted=0"
                    Else
                        sSQL = "SELECT TOP 1 * FROM ST_UP_AccessID WHERE (RFIDH ='" & sValue & "' OR Barcode='" & sValue & "' OR RFIDD ='" & sValue & "' OR ReferenceNumber='" & sValue & "' OR ReferenceAutoID='" & sValue & "' OR AccessIDAutoID='" & sValue & "') AND IsDeleted=0"
                    End If
                ' Unlike ANY, this filter and KEY_ID do not exclude soft-deleted rows, so
                ' IsDeleted may come back True.
                Case FilterType.REFERENCE
                    sSQL = "SELECT TOP 1 * FROM ST_UP_AccessID WHERE ReferenceAutoID='" & sValue & "'"
                Case FilterType.KEY_ID
                    sSQL = "SELECT TOP 1 * FROM ST_UP_AccessID WHERE AccessIDAutoID='" & sValue & "'"
            End Select
            Dim oReader As OleDb.OleDbDataReader = DB.LoadDataReader(sSQL)
            ' When no row matches, ResetValues clears fields left from an earlier load so stale
            ' data is not reported as found.
            If oReader.Read = True Then
                SetValues(oReader)
                oReader.Close()
            Else
                oReader.Close()
                ResetValues()
            End If
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
    Private Sub SetValues(ByVal _Reader As OleDb.OleDbDataReader)
        Try
            With _Reader
                _AccessIDAutoID = .Item("AccessIDAutoID").ToString
                _ReferenceAutoID = .Item("ReferenceAutoID").ToString
                _ReferenceNumber = .Item("ReferenceNumber").ToString
                _RFIDH = .Item("RFIDH").ToString
                _RFIDD = .Item("RFIDD").ToString
                _Barcode = .Item("Barcode").ToString
                ' A null column reads as an empty string, which equals Nothing here. The field is
                ' then cleared.
                If .Item("BiometricNumber").ToString <> Nothing Then
                    ' The cast needs the column to hold a byte array; any other type raises an
                    ' error that the Catch reports.
                    _BiometricNumber = CType(.Item("BiometricNumber"), Byte())
                Else
                    _BiometricNumber = Nothing
                End If
                ' Val then CInt turns an empty or non-numeric value into 0 instead of failing.
                _ReferenceTypeID = CInt(Val(.Item("ReferenceTypeID").ToString))
                ' A null IsDeleted makes CBool throw, and the remaining fields then keep whatever
                ' they held before.
                _IsDeleted = CBool(.Item("IsDeleted"))
                _IsAccessIDExist = True
            End With
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
    Private Sub ResetValues()
        Try
            _AccessIDAutoID = Nothing
            _ReferenceAutoID = Nothing
            _ReferenceNumber = Nothing
            _RFIDH = Nothing
            _RFIDD = Nothing
            _Barcode = Nothing
            _BiometricNumber = Nothing
            _ReferenceTypeID = 0
            _IsDeleted = False
            _IsAccessIDExist = False
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
    Public Sub Update()
        Dim bIsNew As Boolean = False
        Try
            Dim sSQL As String = Nothing
            ' In Visual Basic an empty string also equals Nothing, so an empty key is treated as a
            ' new record too.
            If _AccessIDAutoID = Nothing Then
                bIsNew = True
                _AccessIDAutoID = Guid.NewGuid.ToString
                sSQL = "INSERT INTO [ST_UP_AccessID]" & _
                                 "(AccessIDAutoID,ReferenceAutoID,ReferenceNumber,RFIDH,RFIDD,Barcode,BiometricNumber" & _
                                 ",ReferenceTypeID,IsDeleted)" & _
                                 " VALUES(" & _
                                 "'" & SqlText(_AccessIDAutoID) & "','" & SqlText(_ReferenceAutoID) & "','" & SqlText(_ReferenceNumber) & "','" & SqlText(_RFIDH) & "','" & SqlText(_RFIDD) & "','" & SqlText(_Barcode) & "',@BiometricNumber," & _
                                   "" & _ReferenceTypeID & "," & _IsDeleted & ")"
            Else
                ' The row is found by its own key, and the key column is written back with the
                ' same value.
                sSQL = "UPDATE [ST_UP_AccessID] SET " & _
                        "AccessIDAutoID='" & SqlText(_AccessIDAutoID) & "'," & _
                        "ReferenceAutoID='" & SqlText(_ReferenceAutoID) & "'," & _
                        "ReferenceNumber='" & SqlText(_ReferenceNumber) & "'," & _
                        "RFIDH='" & SqlText(_RFIDH) & "'," & _
                        "RFIDD='" & SqlText(_RFIDD) & "'," & _
                        "Barcode='" & SqlText(_Barcode) & "'," & _
                        "BiometricNumber=@BiometricNumber" & "," & _
                        "ReferenceTypeID=" & _ReferenceTypeID & "," & _
                        "IsDeleted=" & _IsDeleted & _
                        " WHERE AccessIDAutoID = '" & SqlText(_AccessIDAutoID) & "'"
            End If
            ' The three patterns strip the biometric column from the UPDATE assignment, the INSERT
            ' column list and the INSERT placeholder. The first must come before the second,
            ' because ",BiometricNumber" would otherwise match inside the assignment and leave
            ' "=@BiometricNumber" behind.
            If _BiometricNumber Is Nothing Then
                sSQL = sSQL.Replace(",BiometricNumber=@BiometricNumber", Nothing)
                sSQL = sSQL.Replace(",BiometricNumber", Nothing)
                sSQL = sSQL.Replace(",@BiometricNumber", Nothing)
                ' A zero result from an insert clears the new key so that a later Update is again
                ' treated as an insert.
                If DB.Execute(sSQL) = 0 And bIsNew Then _AccessIDAutoID = Nothing
            Else
                ' Errors here are rethrown, so they reach the Catch below, which reports them and
                ' clears a new key.
                ExecuteWithParameters(sSQL)
            End If
        Catch ex As Exception
            ShowError(Err)
            ' The generated key is cleared so that the object still counts as unsaved.
            If bIsNew Then _AccessIDAutoID = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Only sets IsDeleted, so the row stays and the ANY filter skips it afterwards. Nothing
    ''' catches errors here, and this object's own fields are left unchanged.
    ''' </summary>
    Public Sub Delete(ByVal KeyAutoID As String)
        Dim sSQL As String = "UPDATE ST_UP_AccessID SET IsDeleted=1 WHERE AccessIDAutoID = '" & SqlText(KeyAutoID) & "'"
        DB.Execute(sSQL)
    End Sub
    Private Sub ExecuteWithParameters(ByVal sSql As String)
        Try
            ' Opens the shared connection only when it is closed and leaves it open afterwards.
            If DB.DBConnection.State = ConnectionState.Closed Then DB.DBConnection.Open()
            Dim oCmd As OleDb.OleDbCommand = New OleDb.OleDbCommand(sSql, DB.DBConnection)
            ' The byte array is bound as a parameter because it cannot be written as quoted text
            ' like the other values.
            oCmd.Parameters.AddWithValue("@BiometricNumber", _BiometricNumber)
            oCmd.ExecuteNonQuery()

        Catch ex As Exception
            Throw
        End Try
    End Sub
    Private Function SqlText(ByVal Value As String) As String
        ' Doubles each single quote so the value stays inside its SQL literal, for example A'B
        ' becomes A''B.
        Return Replace(Value, "'", "''")
    End Function

End Class
