''' <summary>
''' Maps one ST_Prompts row onto an object. A constructor loads the undeleted row with a given
''' PromptID or copies a DataRow, filling the fields through SetValues or clearing them through
''' ResetValues. Update then inserts when PromptID is empty and otherwise rewrites the row with that
''' key, while Delete flags a row by key without touching the object. Each string value has straight
''' apostrophes replaced by an acute accent before it is spliced into SQL text.
''' </summary>
Public Class MyPrompts
    Private _KeyAutoID As String
    Public Property PromptID() As String
        Get
            Return _PromptID
        End Get
        Set(ByVal Value As String)
            _PromptID = Value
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

    Public Property PromptTag() As String
        Get
            Return _PromptTag
        End Get
        Set(ByVal Value As String)
            _PromptTag = Value
        End Set
    End Property

    Public Property PromptValue() As Integer
        Get
            Return _PromptValue
        End Get
        Set(ByVal Value As Integer)
            _PromptValue = Value
        End Set
    End Property

    Public Property PromptSeparator() As Integer
        Get
            Return _PromptSeparator
        End Get
        Set(ByVal Value As Integer)
            _PromptSeparator = Value
        End Set
    End Property

    Public Property ParentID() As Integer
        Get
            Return _ParentID
        End Get
        Set(ByVal Value As Integer)
            _ParentID = Value
        End Set
    End Property

    Public Property PromptPriority() As Integer
        Get
            Return _PromptPriority
        End Get
        Set(ByVal Value As Integer)
            _PromptPriority = Value
        End Set
    End Property

    Public Property IsIgnored() As Boolean
        Get
            Return _IsIgnored
        End Get
        Set(ByVal Value As Boolean)
            _IsIgnored = Value
        End Set
    End Property

    Public Property IsSystemDefined() As Boolean
        Get
            Return _IsSystemDefined
        End Get
        Set(ByVal Value As Boolean)
            _IsSystemDefined = Value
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

    Dim _PromptID, _ApplicationAutoID, _PromptTag, _CompanyID, _LocationID As String
    Dim _PromptValue, _PromptSeparator, _ParentID, _PromptPriority As Integer
    Dim _IsIgnored, _IsSystemDefined, _IsDeleted As Boolean

    ''' <summary>
    ''' Nothing and an empty string compare equal here, so either gives a blank object; when no
    ''' undeleted row matches, the fields are cleared too, leaving PromptID empty so a later Update
    ''' inserts.
    ''' </summary>
    Public Sub New(Optional ByVal KeyAutoID As String = Nothing)
        Try
            If KeyAutoID = Nothing Then
                ResetValues()
                Exit Sub
            End If

            Dim MyReader As OleDb.OleDbDataReader
            Dim SQLQuery As String
            ' Update escapes stored keys the same way, so a key given with an apostrophe still
            ' matches its stored form.
            KeyAutoID = KeyAutoID.Replace("'", "´")
            SQLQuery = "SELECT TOP 1 * FROM ST_Prompts WHERE PromptID = '" & KeyAutoID & "' AND IsDeleted=0"
            MyReader = DB.LoadDataReader(SQLQuery)
            If MyReader.Read Then
                SetValues(MyReader)
                MyReader.Close()
                Exit Sub
            Else
                MyReader.Close()
                ResetValues()
            End If
        Catch ex As Exception
            ' Failures go to ShowError instead of being raised, so the caller may receive a blank
            ' or partly filled object.
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' A Nothing row leaves every field at its type default, so PromptID is empty and Update
    ''' inserts.
    ''' </summary>
    Public Sub New(ByVal drDataRow As DataRow)
        Try
            If drDataRow IsNot Nothing Then
                SetValues(drDataRow)
            End If
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Strings pass through ToString, so a database null becomes an empty string, and are then
    ''' escaped; numbers pass through Val and are converted to Integer with banker's rounding, so
    ''' 2.5 becomes 2. A null in a flag column cannot convert, and after the exception reaches
    ''' ShowError the fields assigned after it keep their old values.
    ''' </summary>
    Private Sub SetValues(ByVal _Reader As OleDb.OleDbDataReader)
        Try
            With _Reader
                _PromptID = .Item("PromptID").ToString.Replace("'", "´")
                _ApplicationAutoID = .Item("ApplicationAutoID").ToString.Replace("'", "´")
                _PromptTag = .Item("PromptTag").ToString.Replace("'", "´")
                _PromptValue = Val(.Item("PromptValue"))
                _PromptSeparator = Val(.Item("PromptSeparator"))
                _ParentID = Val(.Item("ParentID"))
                _PromptPriority = Val(.Item("PromptPriority"))
                _IsIgnored = .Item("IsIgnored")
                _IsSystemDefined = .Item("IsSystemDefined")
                _CompanyID = .Item("CompanyID").ToString.Replace("'", "´")
                _LocationID = .Item("LocationID").ToString.Replace("'", "´")
                _IsDeleted = .Item("IsDeleted")
            End With
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the reader overload column by column; a column added to one must be added to the
    ''' other.
    ''' </summary>
    Private Sub SetValues(ByVal drDataRow As DataRow)
        Try
            With drDataRow
                _PromptID = .Item("PromptID").ToString.Replace("'", "´")
                _ApplicationAutoID = .Item("ApplicationAutoID").ToString.Replace("'", "´")
                _PromptTag = .Item("PromptTag").ToString.Replace("'", "´")
                _PromptValue = Val(.Item("PromptValue"))
                _PromptSeparator = Val(.Item("PromptSeparator"))
                _ParentID = Val(.Item("ParentID"))
                _PromptPriority = Val(.Item("PromptPriority"))
                _IsIgnored = .Item("IsIgnored")
                _IsSystemDefined = .Item("IsSystemDefined")
                _CompanyID = .Item("CompanyID").ToString.Replace("'", "´")
                _LocationID = .Item("LocationID").ToString.Replace("'", "´")
                _IsDeleted = .Item("IsDeleted")
            End With
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub ResetValues()
        Try
            Dim CurrentDate As DateTime = DB.GetDateTime()
            ' Assigning Nothing yields each type's default: strings Nothing, integers 0, flags
            ' False.
            _PromptID = Nothing : _ApplicationAutoID = Nothing : _PromptTag = Nothing
            _PromptValue = Nothing : _PromptSeparator = Nothing : _ParentID = Nothing
            _PromptPriority = Nothing : _IsIgnored = Nothing : _IsSystemDefined = Nothing
            _CompanyID = Nothing : _LocationID = Nothing : _IsDeleted = Nothing
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Public Sub Update(Optional ByVal NewKeyID As String = Nothing)
        ' Taken before a key is generated so the catch block knows whether this call created it;
        ' an empty PromptID counts as new.
        Dim bIsNew As Boolean = (_PromptID = Nothing)
        Try
            ' Re-escaping covers values set through the properties and leaves already escaped text
            ' unchanged, since the accent itself is not replaced.
            If _PromptID <> Nothing Then _PromptID = _PromptID.ToString.Replace("'", "´")
            If _ApplicationAutoID <> Nothing Then _ApplicationAutoID = _ApplicationAutoID.ToString.Replace("'", "´")
            If _PromptTag <> Nothing Then _PromptTag = _PromptTag.ToString.Replace("'", "´")
            If _CompanyID <> Nothing Then _CompanyID = _CompanyID.ToString.Replace("'", "´")
            If _LocationID <> Nothing Then _LocationID = _LocationID.ToString.Replace("'", "´")
            Dim SQLQuery As String = Nothing
            If _PromptID = Nothing Then
                If NewKeyID = Nothing Then
                    ' NewKeyID is used only for a new object and is ignored on updates; without
                    ' it, a new GUID string becomes the key.
                    _PromptID = System.Guid.NewGuid.ToString()
                Else
                    _PromptID = NewKeyID.Replace("'", "´")
                End If
                ' Strings are quoted, with Nothing written as an empty value, while integers go in
                ' as digits and Booleans as the text True or False.
                SQLQuery = "INSERT INTO [ST_Prompts](PromptID,ApplicationAutoID,PromptTag,PromptValue,PromptSeparator,ParentID,PromptPriority,IsIgnored,IsSystemDefined,CompanyID,LocationID,IsDeleted) VALUES('" & _PromptID & "','" & _ApplicationAutoID & "','" & _PromptTag & "'," & _PromptValue & "," & _PromptSeparator & "," & _ParentID & "," & _PromptPriority & "," & _IsIgnored & "," & _IsSystemDefined & ",'" & _CompanyID & "','" & _LocationID & "'," & _IsDeleted & ")"
            Else
                ' The WHERE clause uses the current PromptID, so changing PromptID on a loaded
                ' object targets the row with the new key instead of renaming the old row.
                SQLQuery = "UPDATE [ST_Prompts] SET PromptID='" & _PromptID & "',ApplicationAutoID='" & _ApplicationAutoID & "',PromptTag='" & _PromptTag & "',PromptValue=" & _PromptValue & ",PromptSeparator=" & _PromptSeparator & ",ParentID=" & _ParentID & ",PromptPriority=" & _PromptPriority & ",IsIgnored=" & _IsIgnored & ",IsSystemDefined=" & _IsSystemDefined & ",CompanyID='" & _CompanyID & "',LocationID='" & _LocationID & "',IsDeleted=" & _IsDeleted & " WHERE PromptID = '" & _PromptID & "'"
            End If
            ' DB.Execute shows a database error itself and returns 0.
            If DB.Execute(SQLQuery) = 0 Then Throw New DataException("'" & _PromptTag & "' was not saved.")
        Catch ex As Exception
            ' Clearing a key created by this call lets a retry insert again rather than update a
            ' row that was never written; the exception still reaches the caller.
            If bIsNew Then _PromptID = Nothing
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Sets IsDeleted on the row with the given key, which need not be this object's; the object's
    ''' own IsDeleted field is left as is, and a zero result from Execute raises nothing here,
    ''' unlike Update.
    ''' </summary>
    Public Sub Delete(ByVal KeyAutoID As String)
        If KeyAutoID <> Nothing Then KeyAutoID = KeyAutoID.Replace("'", "´")
        Dim SQLQuery As String = "UPDATE ST_Prompts SET IsDeleted=1 WHERE PromptID = '" & KeyAutoID & "'"
        DB.Execute(SQLQuery)
    End Sub
End Class
