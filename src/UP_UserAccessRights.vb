Imports System.Data.OleDb
Imports System.Text

Public Class UP_UserAccessRights

    Private _KeyAutoID As String
    Private _UserAccessRightsAutoID As String
    Private _ApplicationAutoID As String
    Private _AccessRightAutoID As String
    ''' <summary>
    ''' The only numeric column; in the SQL built by Update and CopyAccessRight it is written
    ''' without quotes.
    ''' </summary>
    Private _AccessRightID As Integer
    Private _UserAutoID As String
    Private _IsDeleted As Boolean

    Public Property UserAccessRightsAutoID() As String
        Get
            Return _UserAccessRightsAutoID
        End Get
        Set(ByVal Value As String)
            _UserAccessRightsAutoID = Value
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
    Public Property AccessRightAutoID() As String
        Get
            Return _AccessRightAutoID
        End Get
        Set(ByVal Value As String)
            _AccessRightAutoID = Value
        End Set
    End Property
    Public Property AccessRightID() As Integer
        Get
            Return _AccessRightID
        End Get
        Set(ByVal Value As Integer)
            _AccessRightID = Value
        End Set
    End Property
    Public Property UserAutoID() As String
        Get
            Return _UserAutoID
        End Get
        Set(ByVal Value As String)
            _UserAutoID = Value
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


    ''' <summary>
    ''' Loads the one non-deleted row for the key, with the key quoted the same way as in
    ''' UP_AccessLog. In the catch block ResetValues is not called, so after an error the fields
    ''' keep whatever SetValues had reached, or their type defaults.
    ''' </summary>
    Public Sub New(ByVal KeyAutoID As String)
        Try
            Dim oData As String = "SELECT TOP 1 * FROM ST_UP_UserAccessRights " & _
                                "WHERE UserAccessRightsAutoID = '" & Replace(KeyAutoID, "'", "''") & "' AND IsDeleted=0"
            Dim oRead As OleDbDataReader
            oRead = DB.LoadDataReader(oData)
            If oRead.Read Then
                SetValues(oRead)
                oRead.Close()
            Else
                oRead.Close()
                ResetValues()
            End If
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
    ''' <summary>
    ''' Every field keeps its type default (Nothing, 0, False), so Update on such an instance
    ''' inserts. CopyAccessRight only needs an instance and overwrites the fields it uses.
    ''' </summary>
    Public Sub New()
    End Sub

    Private Sub SetValues(ByVal _Reader As OleDbDataReader)
        Try
            With _Reader
                _UserAccessRightsAutoID = .Item("UserAccessRightsAutoID").ToString.Replace("'", "´")
                _ApplicationAutoID = .Item("ApplicationAutoID").ToString.Replace("'", "´")
                _AccessRightAutoID = .Item("AccessRightAutoID").ToString.Replace("'", "´")
                ' Val returns a Double, which is then converted into the Integer field.
                _AccessRightID = Val(.Item("AccessRightID"))
                _UserAutoID = .Item("UserAutoID").ToString.Replace("'", "´")
                _IsDeleted = CBool(.Item("IsDeleted"))

            End With
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub ResetValues()
        Try
            _UserAccessRightsAutoID = Nothing
            _ApplicationAutoID = Nothing
            _AccessRightAutoID = Nothing
            ' Assigning Nothing to an Integer stores 0.
            _AccessRightID = Nothing
            _UserAutoID = Nothing
            _IsDeleted = False
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Same insert-or-update choice as UP_AccessLog.Update: a key that is Nothing or empty causes
    ''' an INSERT with a new GUID. AccessRightID and IsDeleted are written into the SQL without
    ''' quotes.
    ''' </summary>
    Public Sub Update()
        Try
            If _UserAccessRightsAutoID <> Nothing Then _UserAccessRightsAutoID = _UserAccessRightsAutoID.ToString.Replace("'", "´")
            If _ApplicationAutoID <> Nothing Then _ApplicationAutoID = _ApplicationAutoID.ToString.Replace("'", "´")
            If _AccessRightAutoID <> Nothing Then _AccessRightAutoID = _AccessRightAutoID.ToString.Replace("'", "´")
            If _UserAutoID <> Nothing Then _UserAutoID = _UserAutoID.ToString.Replace("'", "´")
            Dim oData As String = Nothing
            Dim bIsNew As Boolean = (_UserAccessRightsAutoID = Nothing)
            If _UserAccessRightsAutoID = Nothing Then
                _UserAccessRightsAutoID = System.Guid.NewGuid.ToString
                oData = "INSERT INTO [ST_UP_UserAccessRights]" & _
                                    "(UserAccessRightsAutoID,ApplicationAutoID,AccessRightAutoID,AccessRightID,UserAutoID,IsDeleted) " & _
                                    "VALUES('" & _UserAccessRightsAutoID & "','" & _ApplicationAutoID & "','" & _AccessRightAutoID & "'," & _AccessRightID & ",'" & _UserAutoID & "'," & _IsDeleted & ")"
            Else
                oData = "UPDATE [ST_UP_UserAccessRights] SET UserAccessRightsAutoID='" & _UserAccessRightsAutoID & "',ApplicationAutoID='" & _ApplicationAutoID & "',AccessRightAutoID='" & _AccessRightAutoID & "',AccessRightID=" & _AccessRightID & ",UserAutoID='" & _UserAutoID & "',IsDeleted=" & _IsDeleted & " WHERE UserAccessRightsAutoID = '" & _UserAccessRightsAutoID & "'"
            End If
            ' When the result of DB.Execute is 0 for a new row, the key is cleared so that a retry
            ' inserts again.
            If DB.Execute(oData) = 0 And bIsNew Then _UserAccessRightsAutoID = Nothing
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Soft delete by the key passed in; the constructor will no longer load that row.
    ''' </summary>
    Public Sub Delete(ByVal KeyAutoID As String)
        Dim sData As String = "UPDATE ST_UP_UserAccessRights SET IsDeleted=1 WHERE UserAccessRightsAutoID = '" & Replace(KeyAutoID, "'", "''") & "'"
        DB.Execute(sData)
    End Sub


    ''' <summary>
    ''' Gives the destination user a copy of the source user's rights in the current application.
    ''' First the destination's non-deleted rows are removed outright; then each non-deleted source
    ''' row is re-inserted under a new GUID for the destination user. It returns True only if every
    ''' step finishes without an exception. After an error the rows already deleted stay deleted.
    ''' When source and destination are the same user, the delete runs first, so the select finds
    ''' nothing and the user is left with no rights. This instance's fields end up holding the last
    ''' source row.
    ''' </summary>
    Public Function CopyAccessRight(ByVal SourceUserAutoID As String, ByVal DestinationUserAutoID As String) As Boolean
        Dim bResult As Boolean = False
        Try

            Dim sData As String = Nothing
            '' Delete Destination User's Access Rights ''
            _ApplicationAutoID = ApplicationInfo.ApplicationAutoID
            ' Rows already soft-deleted are not matched, so they stay in the table.
            sData = "DELETE FROM ST_UP_UserAccessRights WHERE UserAutoID='" & Replace(DestinationUserAutoID, "'", "''") & "' AND ApplicationAutoID='" & _ApplicationAutoID & "' AND IsDeleted=0"
            DB.Execute(sData)
            sData = "SELECT * FROM ST_UP_UserAccessRights WHERE UserAutoID='" & Replace(SourceUserAutoID, "'", "''") & "' AND ApplicationAutoID='" & _ApplicationAutoID & "' AND IsDeleted=0"
            Using dRead As OleDbDataReader = DB.LoadDataReader(sData)
            Dim sbData As New StringBuilder
            While dRead.Read
                ' Loads the current source row into this instance's fields, and the INSERT below
                ' is built from those fields. Because the select filters on IsDeleted=0, the
                ' copied IsDeleted flag is False for every row that is read.
                SetValues(dRead)
                sData = "INSERT INTO [ST_UP_UserAccessRights]" & _
                                    "(UserAccessRightsAutoID,ApplicationAutoID,AccessRightAutoID,AccessRightID,UserAutoID,IsDeleted) " & _
                                    "VALUES('" & System.Guid.NewGuid.ToString & "','" & _ApplicationAutoID & "','" & _AccessRightAutoID & "'," & _AccessRightID & ",'" & Replace(DestinationUserAutoID, "'", "''") & "'," & _IsDeleted & ")"
                DB.Execute(sData)
            End While
            ' Set only after every source row has been inserted.
            bResult = True
            dRead.Close()
            End Using
        Catch ex As Exception
            ShowError(Err)
        End Try
        Return bResult
    End Function
End Class
