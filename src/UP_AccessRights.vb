''' <summary>
''' Maps one row of the ST_UP_AccessRights table onto an object whose private fields are the only
''' state its members share. The constructor looks the row up by AccessRightAutoID. It fills the
''' fields through SetValues, or clears them through ResetValues when no live row matches. The
''' properties then read and change the fields, and Update writes them back. Update inserts or
''' updates depending only on whether AccessRightAutoID is empty, so an object built from an unknown
''' key becomes a new row on its first save. Delete acts on the key it is given, not on the loaded
''' fields.
''' </summary>
Public Class UP_AccessRights

#Region "Declaration"
    ' ----------------------------------------
    ' Add the private variables
    ' replicate each line for every field
    ' ----------------------------------------
    Private _KeyAutoID                    As [String]
    Private _AccessRightAutoID            As [String]
    Private _ApplicationAutoID            As [String]
    Private _AccessRightTitle             As [String]
    Private _AccessRightID                As Int32
    Private _AccessRightDescription       As [String]
    Private _IsDeleted                    As Boolean
#End Region

#Region "Properties"
    ' ----------------------------------------
    ' Add the public variables
    ' replicate each line for every field
    ' ----------------------------------------
    Public Property AccessRightAutoID() As [String]
        Get
            Return _AccessRightAutoID
        End Get
        Set(ByVal Value As [String])
            _AccessRightAutoID = Value
        End Set
    End Property
    Public Property ApplicationAutoID() As [String]
        Get
            Return _ApplicationAutoID
        End Get
        Set(ByVal Value As [String])
            _ApplicationAutoID = Value
        End Set
    End Property
    Public Property AccessRightTitle() As [String]
        Get
            Return _AccessRightTitle
        End Get
        Set(ByVal Value As [String])
            _AccessRightTitle = Value
        End Set
    End Property
    Public Property AccessRightID() As Int32
        Get
            Return _AccessRightID
        End Get
        Set(ByVal Value As Int32)
            _AccessRightID = Value
        End Set
    End Property
    Public Property AccessRightDescription() As [String]
        Get
            Return _AccessRightDescription
        End Get
        Set(ByVal Value As [String])
            _AccessRightDescription = Value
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

#Region "Events"
    ' ----------------------------------------
    ' Loads the object with primary key in 
    ' constructor parameter.
    ' ----------------------------------------
    Public Sub New(ByVal KeyAutoID As [String])
        Try
            ' Only rows with IsDeleted=0 match, so a soft-deleted key loads the same way as a
            ' missing one. Quotes in the key are doubled, so a key a'b is sent as 'a''b' and
            ' compared unchanged.
            Dim SQL As [String] = "SELECT TOP 1 * FROM ST_UP_AccessRights WHERE AccessRightAutoID = '" & Replace(KeyAutoID, "'", "''") & "' AND IsDeleted=0"
            Dim _Reader As OleDb.OleDbDataReader = DB.LoadDataReader(SQL)
            If _Reader.Read() = True Then
                Call Me.SetValues(_Reader)
                _Reader.Close()
            Else
                _Reader.Close()
                Call Me.ResetValues()
            End If
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ' ----------------------------------------
    ' Assign the values from DB to private variables here
    ' replicate each line for every field
    ' ----------------------------------------
    Private Sub SetValues(ByVal _Reader As OleDb.OleDbDataReader)
        Try
            With _Reader
                ' Straight apostrophes become acute accents, so a stored O'Neil is held as O´Neil
                ' and can go between single quotes in Update's SQL without ending the literal.
                _AccessRightAutoID = _Reader("AccessRightAutoID").ToString().Replace("'", "´")
                _ApplicationAutoID = _Reader("ApplicationAutoID").ToString().Replace("'", "´")
                _AccessRightTitle = _Reader("AccessRightTitle").ToString().Replace("'", "´")
                ' Val reads the leading number in the value, so 42 gives 42 and 12abc gives 12;
                ' the Double result is then narrowed to Int32.
                _AccessRightID = Val(_Reader("AccessRightID"))
                _AccessRightDescription = _Reader("AccessRightDescription").ToString().Replace("'", "´")
                ' This line relies on an implicit conversion to Boolean. If any line here throws,
                ' the Catch keeps the fields already assigned above it.
                _IsDeleted = _Reader("IsDeleted")
            End With
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ' ----------------------------------------
    ' Reset values to default
    ' replicate each line for every field
    ' ----------------------------------------
    Private Sub ResetValues()
        Try
            ' Strings become Nothing, and the Int32 and Boolean fields become 0 and False. The
            ' empty key is what makes the next Update insert rather than update.
            _AccessRightAutoID = Nothing
            _ApplicationAutoID = Nothing
            _AccessRightTitle = Nothing
            _AccessRightID = Nothing
            _AccessRightDescription = Nothing
            _IsDeleted = Nothing

        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ' ----------------------------------------
    ' Saves the current object (inserts a new 
    ' record or updates an existing one)
    ' ----------------------------------------
    Public Sub Update()
        Try
            ' In Visual Basic a string equals Nothing when it is Nothing or empty, so both cases
            ' are skipped. Other values get the same apostrophe swap SetValues uses, which here
            ' also covers values set through the properties.
            If _AccessRightAutoID <> Nothing Then _AccessRightAutoID = Me._AccessRightAutoID.ToString().Replace("'", "´")
            If _ApplicationAutoID <> Nothing Then _ApplicationAutoID = Me._ApplicationAutoID.ToString().Replace("'", "´")
            If _AccessRightTitle <> Nothing Then _AccessRightTitle = Me._AccessRightTitle.ToString().Replace("'", "´")
            If _AccessRightDescription <> Nothing Then _AccessRightDescription = Me._AccessRightDescription.ToString().Replace("'", "´")

            Dim SQL As [String] = Nothing
            ' This is captured before the key is filled in below, because afterwards the final
            ' check could no longer tell an insert from an update. An empty string also counts as
            ' new.
            Dim bIsNew As Boolean = (_AccessRightAutoID = Nothing)
            If _AccessRightAutoID = Nothing Then
                _AccessRightAutoID = Guid.NewGuid.ToString
                ' The Boolean is concatenated as the text True or False, and AccessRightID goes in
                ' as a bare number.
                SQL = "INSERT INTO [ST_UP_AccessRights](AccessRightAutoID,ApplicationAutoID,AccessRightTitle,AccessRightID,AccessRightDescription,IsDeleted) VALUES(" & "'" & _AccessRightAutoID & "','" & _ApplicationAutoID & "','" & _AccessRightTitle & "'," & _AccessRightID & ",'" & _AccessRightDescription & "'," & _IsDeleted & ")"
            Else
                SQL = "UPDATE [ST_UP_AccessRights] SET AccessRightAutoID='" & _AccessRightAutoID & "',ApplicationAutoID='" & _ApplicationAutoID & "',AccessRightTitle='" & _AccessRightTitle & "',AccessRightID=" & _AccessRightID & ",AccessRightDescription='" & _AccessRightDescription & "',IsDeleted=" & _IsDeleted & " WHERE AccessRightAutoID = '" & _AccessRightAutoID & "'"
            End If

            ' If DB.Execute returns 0 for an insert, the generated key is cleared so the object
            ' counts as new again, and the next Update tries with a fresh GUID. An update that
            ' returns 0 keeps its key.
            If DB.Execute(SQL) = 0 And bIsNew Then _AccessRightAutoID = Nothing
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ' ----------------------------------------
    ' Delete the object record with given ID
    ' ----------------------------------------
    Public Sub Delete(ByVal KeyAutoID As [String])
        ' The row is marked with IsDeleted=1 instead of being removed, which hides it from the
        ' constructor's query. This instance's fields stay as they are, and with no Try block any
        ' error reaches the caller.
        Dim SQL As [String] = "UPDATE ST_UP_AccessRights SET IsDeleted=1 WHERE AccessRightAutoID = '" & Replace(KeyAutoID, "'", "''") & "'"
        DB.Execute(SQL)
    End Sub

#End Region


End Class ' class_UP_AccessRights
