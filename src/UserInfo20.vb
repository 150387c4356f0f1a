Imports System.Data.OleDb

''' <summary>
''' One ST_UP_UserInfo20 row; LoginInfo is the login session of the current user.
''' </summary>
Public Class UserInfo20
    Public UserInfoAutoID As String
    Public UserTitle As String
    Public UserID As String
    Public UserPassword As String
    Public UserKey As String
    Public UserEmailAddress As String
    Public UserMobileNumber As String
    Public UserCreationDate As DateTime
    Public UserModificationDate As DateTime
    Public IsAdmin As Boolean
    Public IsSuspended As Boolean
    Public UserAccessDay As String
    Public UserAccessTime As String
    Public OrganizationID As String
    Public LocationID As String
    ''' <summary>
    ''' Neither the constructor nor Update reads or writes this field, so it holds only what callers
    ''' assign after construction.
    ''' </summary>
    Public LoginInfo As UP_AccessLog

    ''' <summary>
    ''' Loads the first non-deleted row whose UserInfoAutoID equals the key, and a null key is sent
    ''' as an empty string. When no row matches, UserInfoAutoID stays Nothing, so a later Update
    ''' inserts instead of updating. The new object also gets a fresh GUID UserKey, both dates set
    ''' to now, and "0" for OrganizationID and LocationID.
    ''' </summary>
    Public Sub New(ByVal KeyAutoID As String)
        Try
            Dim oRows As DataRowCollection = DB.LoadParameterTable("SELECT TOP 1 * FROM ST_UP_UserInfo20 WHERE UserInfoAutoID=? AND IsDeleted=0", If(KeyAutoID, "")).Rows
            If oRows.Count > 0 Then
                Dim oRow As DataRow = oRows(0)
                UserInfoAutoID = oRow("UserInfoAutoID").ToString
                UserTitle = oRow("UserTitle").ToString
                UserID = oRow("UserID").ToString
                UserPassword = oRow("UserPassword").ToString
                UserKey = oRow("UserKey").ToString
                UserEmailAddress = oRow("UserEmailAddress").ToString
                UserMobileNumber = oRow("UserMobileNumber").ToString
                UserCreationDate = CDate(oRow("UserCreationDate"))
                UserModificationDate = CDate(oRow("UserModificationDate"))
                IsAdmin = CBool(oRow("IsAdmin"))
                IsSuspended = CBool(oRow("IsSuspended"))
                UserAccessDay = oRow("UserAccessDay").ToString
                UserAccessTime = oRow("UserAccessTime").ToString
                OrganizationID = oRow("OrganizationID").ToString
                LocationID = oRow("LocationID").ToString
            Else
                UserKey = System.Guid.NewGuid.ToString
                UserCreationDate = Date.Now
                UserModificationDate = Date.Now
                OrganizationID = "0"
                LocationID = "0"
            End If
        Catch ex As Exception
            ' A failure in the query or in a CDate/CBool conversion goes to ShowError and is not
            ' rethrown, so the caller still gets an object holding whatever fields were set before
            ' it.
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Chooses INSERT or UPDATE by UserInfoAutoID. In VB, = Nothing is also true for an empty
    ''' string, so an object with a blank key is inserted too. NewKeyID matters only on insert;
    ''' without it, a new GUID becomes the key.
    ''' </summary>
    Public Sub Update(Optional ByVal NewKeyID As String = Nothing)
        Try
            Dim oData As String
            If UserInfoAutoID = Nothing Then
                ' The key is stored on the object before the insert runs, so a second Update call
                ' on the same object updates this row.
                UserInfoAutoID = If(NewKeyID, System.Guid.NewGuid.ToString)
                oData = "INSERT INTO ST_UP_UserInfo20(UserTitle,UserID,UserPassword,UserKey,UserEmailAddress,UserMobileNumber,UserCreationDate,UserModificationDate,IsAdmin,IsSuspended,UserAccessDay,UserAccessTime,OrganizationID,LocationID,UserInfoAutoID,IsDeleted) VALUES(?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,0)"
            Else
                oData = "UPDATE ST_UP_UserInfo20 SET UserTitle=?,UserID=?,UserPassword=?,UserKey=?,UserEmailAddress=?,UserMobileNumber=?,UserCreationDate=?,UserModificationDate=?,IsAdmin=?,IsSuspended=?,UserAccessDay=?,UserAccessTime=?,OrganizationID=?,LocationID=? WHERE UserInfoAutoID=?"
            End If
            ' The command needs an open connection; it is opened here when closed and is left open
            ' afterwards.
            If DB.DBConnection.State <> ConnectionState.Open Then DB.DBConnection.Open()
            Dim oCommand As New OleDbCommand(oData, DB.DBConnection)
            ' OleDb binds ? markers by position, so this order must fit both statements: fourteen
            ' columns, then UserInfoAutoID. That last value is the fifteenth inserted value in the
            ' INSERT and the WHERE key in the UPDATE. A Nothing string is sent as an empty string,
            ' not NULL.
            For Each Value As Object In New Object() {UserTitle, UserID, UserPassword, UserKey, UserEmailAddress, UserMobileNumber, UserCreationDate, UserModificationDate, IsAdmin, IsSuspended, UserAccessDay, UserAccessTime, OrganizationID, LocationID, UserInfoAutoID}
                oCommand.Parameters.AddWithValue("?", If(Value, ""))
            Next
            oCommand.ExecuteNonQuery()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
End Class
