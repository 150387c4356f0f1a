''' <summary>
''' Loads, saves and soft-deletes a note in ST_UP_Notes tied to a reference key. The constructor
''' fills the fields from the first undeleted note for that reference through SetValues, or clears
''' them through ResetValues. Update inserts when NoteAutoID is empty and otherwise rewrites the row
''' with that NoteAutoID. Strings have straight apostrophes replaced by an acute accent before going
''' into SQL text.
''' </summary>
Public Class Notes10
    Private _KeyAutoID As String
    Public Property ReferenceAutoID() As String
        Get
            Return _ReferenceAutoID
        End Get
        Set(ByVal Value As String)
            _ReferenceAutoID = Value
        End Set
    End Property

    Public Property NoteText() As String
        Get
            Return _NoteText
        End Get
        Set(ByVal Value As String)
            _NoteText = Value
        End Set
    End Property

    Dim _NoteAutoID, _ReferenceAutoID, _NoteText As String
    Dim _IsDeleted As Boolean

    ''' <summary>
    ''' Lookup is by ReferenceAutoID; TOP 1 without ORDER BY leaves open which note comes back when
    ''' several undeleted notes share a reference. When none matches, ReferenceAutoID is cleared as
    ''' well, so it must be set again before Update.
    ''' </summary>
    Public Sub New(ByVal KeyAutoID As String)
        Try
            Dim MyReader As OleDb.OleDbDataReader
            Dim SQLQuery As String
            If KeyAutoID <> Nothing Then KeyAutoID = KeyAutoID.Replace("'", "´")
            SQLQuery = "SELECT TOP 1 * FROM ST_UP_Notes WHERE ReferenceAutoID = '" & KeyAutoID & "' AND IsDeleted=0"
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
            ShowError(Err)
        End Try
    End Sub

    Private Sub SetValues(ByVal _Reader As OleDb.OleDbDataReader)
        Try
            With _Reader
                _NoteAutoID = .Item("NoteAutoID").ToString.Replace("'", "´")
                _ReferenceAutoID = .Item("ReferenceAutoID").ToString.Replace("'", "´")
                _NoteText = .Item("NoteText").ToString.Replace("'", "´")
                _IsDeleted = .Item("IsDeleted")
            End With
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub ResetValues()
        Try
            _NoteAutoID = Nothing : _ReferenceAutoID = Nothing : _NoteText = Nothing
            _IsDeleted = Nothing
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Public Sub Update()
        ' NoteAutoID has no property, so only a loaded note is updated; any other note is inserted
        ' with a fresh GUID, and a failed insert clears that GUID again.
        Dim bIsNew As Boolean = (_NoteAutoID = Nothing)
        Try
            If _NoteAutoID <> Nothing Then _NoteAutoID = _NoteAutoID.ToString.Replace("'", "´")
            If _ReferenceAutoID <> Nothing Then _ReferenceAutoID = _ReferenceAutoID.ToString.Replace("'", "´")
            If _NoteText <> Nothing Then _NoteText = _NoteText.ToString.Replace("'", "´")

            Dim SQLQuery As String = Nothing
            If _NoteAutoID = Nothing Then
                _NoteAutoID = System.Guid.NewGuid.ToString()
                ' The N prefix makes the note text a Unicode literal; IsDeleted goes in as the
                ' text True or False.
                SQLQuery = "INSERT INTO [ST_UP_Notes](NoteAutoID,ReferenceAutoID,NoteText,IsDeleted) VALUES('" & _NoteAutoID & "','" & _ReferenceAutoID & "',N'" & _NoteText & "'," & _IsDeleted & ")"
            Else
                SQLQuery = "UPDATE [ST_UP_Notes] SET NoteAutoID='" & _NoteAutoID & "',ReferenceAutoID='" & _ReferenceAutoID & "',NoteText=N'" & _NoteText & "',IsDeleted=" & _IsDeleted & " WHERE NoteAutoID = '" & _NoteAutoID & "'"
            End If
            ' DB.Execute shows a database error itself and returns 0; the caller keeps the note open.
            If DB.Execute(SQLQuery) = 0 Then Throw New DataException("The note was not saved.")
        Catch ex As Exception
            If bIsNew Then _NoteAutoID = Nothing
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Flags every note with the given ReferenceAutoID, not just the loaded one, and leaves the
    ''' object's fields unchanged.
    ''' </summary>
    Public Sub Delete(ByVal KeyAutoID As String)
        If KeyAutoID <> Nothing Then KeyAutoID = KeyAutoID.Replace("'", "´")
        Dim SQLQuery As String = "UPDATE ST_UP_Notes SET IsDeleted=1 WHERE ReferenceAutoID = '" & KeyAutoID & "'"
        DB.Execute(SQLQuery)
    End Sub
End Class
