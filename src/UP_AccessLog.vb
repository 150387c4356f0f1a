Imports System.Data.OleDb

Public Class UP_AccessLog
    Private _KeyAutoID As String
    Private _AccessLogAutoID As String
    Private _ApplicationAutoID As String
    Private _UserAutoID As String
    Private _MachineName As String
    Private _MachineIPAddress As String
    Private _LoginDateTime As DateTime
    Private _LogoutDateTime As DateTime
    Private _IsLoggedOut As Boolean
    Private _CompanyID As String
    Private _LocationID As String
    Private _IsDeleted As Boolean

    ''' <summary>
    ''' Holds the same value as the record key whenever one is known: SetValues copies the loaded
    ''' key into it, Update copies the key into it before every write, and ResetValues clears it. A
    ''' value set through the property is overwritten by the next Update.
    ''' </summary>
    Private _AuthenticationSignature As String
    ''' <summary>
    ''' Resolved once per instance from the local host name; ResetValues takes the first entry of
    ''' its AddressList as the default IP address of a new log entry.
    ''' </summary>
    Private _HostName As System.Net.IPHostEntry = System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName)

    Public Property AccessLogAutoID() As String
        Get
            Return _AccessLogAutoID
        End Get
        Set(ByVal Value As String)
            _AccessLogAutoID = Value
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
    Public Property UserAutoID() As String
        Get
            Return _UserAutoID
        End Get
        Set(ByVal Value As String)
            _UserAutoID = Value
        End Set
    End Property
    Public Property MachineName() As String
        Get
            Return _MachineName
        End Get
        Set(ByVal Value As String)
            _MachineName = Value
        End Set
    End Property
    Public Property MachineIPAddress() As String
        Get
            Return _MachineIPAddress
        End Get
        Set(ByVal Value As String)
            _MachineIPAddress = Value
        End Set
    End Property
    Public Property LoginDateTime() As DateTime
        Get
            Return _LoginDateTime
        End Get
        Set(ByVal Value As DateTime)
            _LoginDateTime = Value
        End Set
    End Property
    Public Property LogoutDateTime() As DateTime
        Get
            Return _LogoutDateTime
        End Get
        Set(ByVal Value As DateTime)
            _LogoutDateTime = Value
        End Set
    End Property
    Public Property IsLoggedOut() As Boolean
        Get
            Return _IsLoggedOut
        End Get
        Set(ByVal Value As Boolean)
            _IsLoggedOut = Value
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

    Public Property AuthenticationSignature() As String
        Get
            Return _AuthenticationSignature
        End Get
        Set(ByVal Value As String)
            _AuthenticationSignature = Value
        End Set
    End Property

    ''' <summary>
    ''' Loads the one row that is not soft-deleted and whose AccessLogAutoID equals KeyAutoID. Each
    ''' single quote in the key is doubled so it stays inside the SQL literal, e.g. a'b is sent as
    ''' a''b. When no row matches, or any step throws, the fields get the defaults from ResetValues,
    ''' so a later Update inserts a new row instead of changing an existing one.
    ''' </summary>
    Public Sub New(ByVal KeyAutoID As String)
        Try
            Dim oData As String = "SELECT TOP 1 * FROM ST_UP_AccessLog " & _
                                "WHERE AccessLogAutoID = '" & Replace(KeyAutoID, "'", "''") & "' AND IsDeleted=0"
            Dim oRead As OleDbDataReader
            oRead = DB.LoadDataReader(oData)
            ' The reader is closed in both branches, and in the no-match branch it is closed
            ' before the defaults are applied.
            If oRead.Read Then
                SetValues(oRead)
                oRead.Close()
            Else
                oRead.Close()
                ResetValues()
            End If
        Catch ex As Exception
            ' The error is passed to ShowError, and the defaults are then applied so the instance
            ' still behaves as a new entry.
            ShowError(Err)
            ResetValues()
        End Try
    End Sub

    ''' <summary>
    ''' Copies one row into the fields. In text columns each apostrophe becomes the acute accent ´,
    ''' so a value such as O'Neil is held as O´Neil and can later be spliced between quotes in
    ''' Update's SQL. CDate and CBool convert the date and flag columns; if one of them throws, the
    ''' catch reports it and the fields assigned before that point keep their new values.
    ''' </summary>
    Private Sub SetValues(ByVal _Reader As OleDbDataReader)
        Try
            With _Reader
                _AccessLogAutoID = .Item("AccessLogAutoID").ToString.Replace("'", "´")
                _AuthenticationSignature = _AccessLogAutoID
                _ApplicationAutoID = .Item("ApplicationAutoID").ToString.Replace("'", "´")
                _UserAutoID = .Item("UserAutoID").ToString.Replace("'", "´")
                _MachineName = .Item("MachineName").ToString.Replace("'", "´")
                _MachineIPAddress = .Item("MachineIPAddress").ToString.Replace("'", "´")
                _LoginDateTime = CDate(.Item("LoginDateTime"))
                _LogoutDateTime = CDate(.Item("LogoutDateTime"))
                _IsLoggedOut = CBool(.Item("IsLoggedOut"))
                _CompanyID = .Item("CompanyID").ToString.Replace("'", "´")
                _LocationID = .Item("LocationID").ToString.Replace("'", "´")
                _IsDeleted = CBool(.Item("IsDeleted"))

            End With
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Prepares a new, unsaved entry: no key, so Update inserts; this machine's name and first
    ''' resolved address; login and logout both set to the current time; and the entry neither
    ''' logged out nor deleted.
    ''' </summary>
    Private Sub ResetValues()
        Try
            _AccessLogAutoID = Nothing
            _AuthenticationSignature = Nothing
            _ApplicationAutoID = Nothing
            _UserAutoID = Nothing
            _MachineName = Environment.MachineName.Trim
            _MachineIPAddress = CType(Me._HostName.AddressList.GetValue(0), System.Net.IPAddress).ToString
            _LoginDateTime = Date.Now
            _LogoutDateTime = Date.Now
            _IsLoggedOut = False
            ' The number 0 is converted to the string "0", so a new entry's CompanyID and
            ' LocationID start as "0".
            _CompanyID = 0
            _LocationID = 0
            _IsDeleted = False
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Builds one SQL statement from the fields and chooses INSERT or UPDATE by whether the key is
    ''' set. In Visual Basic, comparing a String with Nothing treats Nothing as an empty string, so
    ''' a key of "" also counts as new and gets a generated GUID.
    ''' </summary>
    Public Sub Update()
        Try
            ' Apostrophes are changed to ´ before the values are spliced into quoted SQL literals.
            ' Unset or empty strings are skipped because of the same comparison rule with Nothing.
            If _AccessLogAutoID <> Nothing Then _AccessLogAutoID = _AccessLogAutoID.ToString.Replace("'", "´")
            If _ApplicationAutoID <> Nothing Then _ApplicationAutoID = _ApplicationAutoID.ToString.Replace("'", "´")
            If _UserAutoID <> Nothing Then _UserAutoID = _UserAutoID.ToString.Replace("'", "´")
            If _MachineName <> Nothing Then _MachineName = _MachineName.ToString.Replace("'", "´")
            If _MachineIPAddress <> Nothing Then _MachineIPAddress = _MachineIPAddress.ToString.Replace("'", "´")
            If _CompanyID <> Nothing Then _CompanyID = _CompanyID.ToString.Replace("'", "´")
            If _LocationID <> Nothing Then _LocationID = _LocationID.ToString.Replace("'", "´")
            Dim oData As String = Nothing
            ' Captured before the key is generated below, because afterwards the key is no longer
            ' empty and the rollback check at the end could not tell that this was an insert.
            Dim bIsNew As Boolean = (_AccessLogAutoID = Nothing)
            If _AccessLogAutoID = Nothing Then
                _AccessLogAutoID = System.Guid.NewGuid.ToString
                _AuthenticationSignature = _AccessLogAutoID
                ' Dates use the pattern dd-MMM-yyyy HH:mm:ss with the invariant culture, so the
                ' month is written as an English abbreviation and the hour runs 00–23 on any
                ' machine locale. The Boolean flags are concatenated without quotes, so their text
                ' form becomes part of the SQL.
                oData = "INSERT INTO [ST_UP_AccessLog]" & _
                                    "(AccessLogAutoID,ApplicationAutoID,UserAutoID,MachineName,MachineIPAddress,LoginDateTime,LogoutDateTime,IsLoggedOut,CompanyID,LocationID,IsDeleted) " & _
                                    "VALUES('" & _AccessLogAutoID & "','" & _ApplicationAutoID & "','" & _UserAutoID & "','" & _MachineName & "','" & _MachineIPAddress & "','" & _LoginDateTime.ToString("dd-MMM-yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "','" & _LogoutDateTime.ToString("dd-MMM-yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "'," & _IsLoggedOut & ",'" & _CompanyID & "','" & _LocationID & "'," & _IsDeleted & ")"
            Else
                _AuthenticationSignature = _AccessLogAutoID
                ' Rewrites every column, including the key, and finds the row by that same key.
                oData = "UPDATE [ST_UP_AccessLog] SET AccessLogAutoID='" & _AccessLogAutoID & "',ApplicationAutoID='" & _ApplicationAutoID & "',UserAutoID='" & _UserAutoID & "',MachineName='" & _MachineName & "',MachineIPAddress='" & _MachineIPAddress & "',LoginDateTime='" & _LoginDateTime.ToString("dd-MMM-yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "',LogoutDateTime='" & _LogoutDateTime.ToString("dd-MMM-yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "',IsLoggedOut=" & _IsLoggedOut & ",CompanyID='" & _CompanyID & "',LocationID='" & _LocationID & "',IsDeleted=" & _IsDeleted & " WHERE AccessLogAutoID = '" & _AccessLogAutoID & "'"
            End If
            ' When the result of DB.Execute is 0 for a new entry, the generated key is cleared
            ' again, so the next Update goes down the insert path with a fresh GUID.
            If DB.Execute(oData) = 0 And bIsNew Then _AccessLogAutoID = Nothing
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Soft delete: the row stays in the table with IsDeleted=1, and the constructor, which filters
    ''' on IsDeleted=0, can no longer load it. The key passed in is used, not this instance's key,
    ''' and the instance fields are left unchanged.
    ''' </summary>
    Public Sub Delete(ByVal KeyAutoID As String)
        Dim sData As String = "UPDATE ST_UP_AccessLog SET IsDeleted=1 WHERE AccessLogAutoID = '" & Replace(KeyAutoID, "'", "''") & "'"
        DB.Execute(sData)
    End Sub

End Class
