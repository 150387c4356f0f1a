''' <summary>
''' Holds one row of the ST_SerialNos table in memory and moves it to and from the database. A
''' constructor fills the fields in one of three ways: by looking up a key, by copying a DataRow the
''' caller already has, or by setting blank defaults. The properties then let callers read or change
''' the fields. Update writes the fields back, choosing INSERT when no key is held and UPDATE
''' otherwise. Delete only flags a row as deleted, and the key lookup then skips that row.
''' </summary>
Public Class SerialNos

#Region "Variables"

    Private _KeyAutoID As String
    Private _SerialNoAutoID As String
    Private _ApplicationAutoID As String
    Private _SerialNoID As Integer
    Private _SerialNoPrompt As String
    Private _SerialNoValue As Double
    Private _SerialNoPrefix As String
    Private _SerialNoPostFix As String
    Private _SerialNumberFormat As String
    Private _Description As String
    Private _CompanyID As String
    Private _LocationID As String
    ''' <summary>
    ''' Soft-delete marker; rows where it is set are skipped by the key lookup in the constructor.
    ''' </summary>
    Private _IsDeleted As Boolean

#End Region

#Region "Properties"

    Public Property SerialNoAutoID() As String
        Get
            Return _SerialNoAutoID
        End Get
        Set(ByVal Value As String)
            _SerialNoAutoID = Value
        End Set
    End Property

    Public Property ApplicationAutoID() As String
        Get
            Return _ApplicationAutoID
        End Get
        Set(ByVal Value As String)
            _ApplicationAutoID = Value
        End Set
    End Property

    Public Property SerialNoID() As Integer
        Get
            Return _SerialNoID
        End Get
        Set(ByVal Value As Integer)
            _SerialNoID = Value
        End Set
    End Property

    Public Property SerialNoPrompt() As String
        Get
            Return _SerialNoPrompt
        End Get
        Set(ByVal Value As String)
            _SerialNoPrompt = Value
        End Set
    End Property

    Public Property SerialNoValue() As Double
        Get
            Return _SerialNoValue
        End Get
        Set(ByVal Value As Double)
            _SerialNoValue = Value
        End Set
    End Property

    Public Property SerialNoPrefix() As String
        Get
            Return _SerialNoPrefix
        End Get
        Set(ByVal Value As String)
            _SerialNoPrefix = Value
        End Set
    End Property

    Public Property SerialNoPostFix() As String
        Get
            Return _SerialNoPostFix
        End Get
        Set(ByVal Value As String)
            _SerialNoPostFix = Value
        End Set
    End Property

    Public Property SerialNumberFormat() As String
        Get
            Return _SerialNumberFormat
        End Get
        Set(ByVal Value As String)
            _SerialNumberFormat = Value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return _Description
        End Get
        Set(ByVal Value As String)
            _Description = Value
        End Set
    End Property

    Public Property CompanyID() As String
        Get
            Return _CompanyID
        End Get
        Set(ByVal Value As String)
            _CompanyID = Value
        End Set
    End Property

    Public Property LocationID() As String
        Get
            Return _LocationID
        End Get
        Set(ByVal Value As String)
            _LocationID = Value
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

#Region "Public Functions"

    ''' <summary>
    ''' In VB, a string compared with = Nothing is also true for "", so a missing key and an empty
    ''' key both give a blank record without querying.
    ''' </summary>
    Public Sub New(Optional ByVal KeyAutoID As String = Nothing)
        Try
            If KeyAutoID = Nothing Then
                ResetValues()
            Else
                ' Single quotes in the key are doubled so the value stays one SQL literal. Rows
                ' flagged IsDeleted are excluded, so a soft-deleted key loads as a blank record.
                Dim LoadQuery As String = "SELECT TOP 1 * FROM ST_SerialNos WHERE SerialNoAutoID = '" & KeyAutoID.Replace("'", "''") & "' AND IsDeleted=0"
                Dim Rs As OleDb.OleDbDataReader = DB.LoadDataReader(LoadQuery)
                ' The reader is closed on both branches. When no row matches, ResetValues leaves
                ' the same state as the constructor called with no key.
                If Rs.Read Then
                    SetValues(Rs)
                    Rs.Close() : Rs = Nothing
                Else
                    Rs.Close() : Rs = Nothing
                    ResetValues()
                End If
            End If
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' A Nothing row leaves every field at its type default (Nothing, 0, False) without calling
    ''' ResetValues, so this path makes no database call.
    ''' </summary>
    Public Sub New(drDataRow As DataRow)
        Try
            If drDataRow IsNot Nothing Then
                Me.SetValues(drDataRow)
            End If
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Copies one reader row into the fields. Every text column has its single quotes turned into
    ''' ´, so a stored value such as it's is held as it´s and can later be placed inside Update's
    ''' quoted SQL unchanged.
    ''' </summary>
    Private Sub SetValues(ByVal _Reader As OleDb.OleDbDataReader)
        Try
            With _Reader
                _SerialNoAutoID = .Item("SerialNoAutoID").ToString.Replace("'", "´")
                _ApplicationAutoID = .Item("ApplicationAutoID").ToString.Replace("'", "´")
                ' Val takes the leading number from the value's text, so "12" gives 12 and text
                ' with no leading digits gives 0 rather than an error.
                _SerialNoID = Val(.Item("SerialNoID"))
                _SerialNoPrompt = .Item("SerialNoPrompt").ToString.Replace("'", "´")
                _SerialNoValue = Val(.Item("SerialNoValue"))
                _SerialNoPrefix = .Item("SerialNoPrefix").ToString.Replace("'", "´")
                _SerialNoPostFix = .Item("SerialNoPostFix").ToString.Replace("'", "´")
                _SerialNumberFormat = .Item("SerialNumberFormat").ToString.Replace("'", "´")
                _Description = .Item("Description").ToString.Replace("'", "´")
                _CompanyID = .Item("CompanyID").ToString.Replace("'", "´")
                _LocationID = .Item("LocationID").ToString.Replace("'", "´")
                ' If this conversion throws, the Catch runs after all the earlier fields have
                ' already been assigned.
                _IsDeleted = .Item("IsDeleted")
            End With
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Same column-to-field mapping as the reader overload; a change to the column list must be
    ''' made in both.
    ''' </summary>
    Private Sub SetValues(ByVal drDataRow As DataRow)
        Try
            With drDataRow
                _SerialNoAutoID = .Item("SerialNoAutoID").ToString.Replace("'", "´")
                _ApplicationAutoID = .Item("ApplicationAutoID").ToString.Replace("'", "´")
                _SerialNoID = Val(.Item("SerialNoID"))
                _SerialNoPrompt = .Item("SerialNoPrompt").ToString.Replace("'", "´")
                _SerialNoValue = Val(.Item("SerialNoValue"))
                _SerialNoPrefix = .Item("SerialNoPrefix").ToString.Replace("'", "´")
                _SerialNoPostFix = .Item("SerialNoPostFix").ToString.Replace("'", "´")
                _SerialNumberFormat = .Item("SerialNumberFormat").ToString.Replace("'", "´")
                _Description = .Item("Description").ToString.Replace("'", "´")
                _CompanyID = .Item("CompanyID").ToString.Replace("'", "´")
                _LocationID = .Item("LocationID").ToString.Replace("'", "´")
                _IsDeleted = .Item("IsDeleted")
            End With
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Blank state for a record not yet in the table. Because _SerialNoAutoID is left as Nothing,
    ''' the next Update will insert.
    ''' </summary>
    Private Sub ResetValues()
        Try
            Dim CurrentDate As Date = DB.GetDateTime()
            _SerialNoAutoID = Nothing
            _ApplicationAutoID = Nothing
            _SerialNoID = 0
            _SerialNoPrompt = Nothing
            _SerialNoValue = 0
            _SerialNoPrefix = Nothing
            _SerialNoPostFix = Nothing
            _SerialNumberFormat = Nothing
            _Description = Nothing
            _CompanyID = Nothing
            _LocationID = Nothing
            _IsDeleted = False
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Persists the current fields. Every text field is first normalised by turning ' into ´, so
    ''' each value can sit between the single quotes of the statement built below.
    ''' </summary>
    Public Sub Update(Optional ByVal NewKeyID As String = Nothing)
        Try
            If _SerialNoAutoID <> Nothing Then _SerialNoAutoID = _SerialNoAutoID.ToString.Replace("'", "´")
            If _ApplicationAutoID <> Nothing Then _ApplicationAutoID = _ApplicationAutoID.ToString.Replace("'", "´")
            If _SerialNoPrompt <> Nothing Then _SerialNoPrompt = _SerialNoPrompt.ToString.Replace("'", "´")
            If _SerialNoPrefix <> Nothing Then _SerialNoPrefix = _SerialNoPrefix.ToString.Replace("'", "´")
            If _SerialNoPostFix <> Nothing Then _SerialNoPostFix = _SerialNoPostFix.ToString.Replace("'", "´")
            If _SerialNumberFormat <> Nothing Then _SerialNumberFormat = _SerialNumberFormat.ToString.Replace("'", "´")
            If _Description <> Nothing Then _Description = _Description.ToString.Replace("'", "´")
            If _CompanyID <> Nothing Then _CompanyID = _CompanyID.ToString.Replace("'", "´")
            If _LocationID <> Nothing Then _LocationID = _LocationID.ToString.Replace("'", "´")

            Dim _Query As String = Nothing
            ' Decided before any key is generated, so the check after the execute still knows this
            ' was an insert. An empty key counts as Nothing here too.
            Dim bIsNew As Boolean = (_SerialNoAutoID = Nothing)
            If _SerialNoAutoID = Nothing Then
                ' With no key from the caller, a new GUID string is used. For example, New()
                ' followed by Update() stores a fresh GUID, while Update("ABC") stores ABC.
                If NewKeyID = Nothing Then
                    _SerialNoAutoID = Guid.NewGuid.ToString
                Else
                    _SerialNoAutoID = NewKeyID.Replace("'", "´")
                End If
                ' Booleans are concatenated as True or False and the numbers as their string
                ' forms; only the text columns are quoted.
                _Query = "INSERT INTO [ST_SerialNos]" & _
                "(SerialNoAutoID,ApplicationAutoID,SerialNoID,SerialNoPrompt,SerialNoValue,SerialNoPrefix,SerialNoPostFix,SerialNumberFormat,Description,CompanyID,LocationID,IsDeleted) " & _
                "VALUES('" & _SerialNoAutoID & "','" & _ApplicationAutoID & "'," & _SerialNoID & ",'" & _SerialNoPrompt & "'," & _SerialNoValue & ",'" & _SerialNoPrefix & "','" & _SerialNoPostFix & "','" & _SerialNumberFormat & "','" & _Description & "','" & _CompanyID & "','" & _LocationID & "'," & _IsDeleted & ")"
            Else
                ' The WHERE clause matches the same key that is being set, so the key column is
                ' rewritten with its own value and this path cannot change a row's identity.
                _Query = "UPDATE [ST_SerialNos] SET SerialNoAutoID='" & _SerialNoAutoID & "',ApplicationAutoID='" & _ApplicationAutoID & "',SerialNoID=" & _SerialNoID & ",SerialNoPrompt='" & _SerialNoPrompt & "',SerialNoValue=" & _SerialNoValue & ",SerialNoPrefix='" & _SerialNoPrefix & "',SerialNoPostFix='" & _SerialNoPostFix & "',SerialNumberFormat='" & _SerialNumberFormat & "',Description='" & _Description & "',CompanyID='" & _CompanyID & "',LocationID='" & _LocationID & "',IsDeleted=" & _IsDeleted & " WHERE SerialNoAutoID = '" & _SerialNoAutoID & "'"
            End If
            ' When DB.Execute returns 0 for an insert, the generated key is cleared again. The
            ' object then still looks new, and a later Update tries another INSERT with a fresh
            ' key.
            If DB.Execute(_Query) = 0 And bIsNew Then _SerialNoAutoID = Nothing
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Soft-deletes the row with the given key, which need not be this object's own key; this
    ''' instance's fields, including _IsDeleted, are left as they are. There is no Try block, so
    ''' errors reach the caller. Quotes are doubled here rather than replaced with ´.
    ''' </summary>
    Public Sub Delete(ByVal KeyAutoID As String)
        Dim DeleteQuery As String = "UPDATE ST_SerialNos SET IsDeleted=1 WHERE SerialNoAutoID = '" & Replace(KeyAutoID, "'", "''") & "'"
        DB.Execute(DeleteQuery)
    End Sub

#End Region

End Class
