''' <summary>
''' Holds one row of the ST_UP_Application table and moves it between the database and callers. The
''' constructor builds a SELECT from the given key. If a row comes back, it hands the reader to
''' SetValues; otherwise ResetValues clears every field. Callers then read or change the properties
''' and call Update, which writes an INSERT for a record with no ApplicationAutoID and an UPDATE for
''' one that has it. Text values have apostrophes turned into the acute accent ´, both on load and
''' before writing, because Update splices them into SQL between single quotes. Delete only flags
''' the row, and errors in the constructor, SetValues, ResetValues and Update go to ShowError
''' instead of reaching the caller.
''' </summary>
Public Class AppInfo10
    Private _KeyAutoID As String
    Private _ApplicationAutoID As String
    Private _ApplicationTitle As String
    Private _ApplicationID As String
    Private _ApplicationDescription As String
    Private _ApplicationKey As String
    Private _ApplicationVersion As String
    ''' <summary>
    ''' A Date, not a string: SetValues assigns it directly from the reader, ResetValues sets it to
    ''' the current time, and Update formats it as dd-MMM-yyyy HH:mm:ss.
    ''' </summary>
    Private _ApplicationReleaseDate As Date
    Private _SupportTelephone As String
    Private _SupportEMail As String
    Private _SupportURL As String
    Private _ApplicationWebsiteURL As String
    Private _ApplicationUpdateURL As String
    ''' <summary>
    ''' Filled through Val on load and written into the SQL without quotes, so it must stay numeric.
    ''' </summary>
    Private _ApplicationTypeID As Integer
    Private _IsDeleted As Boolean

    Public Property ApplicationAutoID() As String
        Get
            Return _ApplicationAutoID
        End Get
        Set(ByVal Value As String)
            _ApplicationAutoID = Value
        End Set
    End Property
    Public Property ApplicationTitle() As String
        Get
            Return _ApplicationTitle
        End Get
        Set(ByVal Value As String)
            _ApplicationTitle = Value
        End Set
    End Property
    Public Property ApplicationID() As String
        Get
            Return _ApplicationID
        End Get
        Set(ByVal Value As String)
            _ApplicationID = Value
        End Set
    End Property
    Public Property ApplicationDescription() As String
        Get
            Return _ApplicationDescription
        End Get
        Set(ByVal Value As String)
            _ApplicationDescription = Value
        End Set
    End Property
    Public Property ApplicationKey() As String
        Get
            Return _ApplicationKey
        End Get
        Set(ByVal Value As String)
            _ApplicationKey = Value
        End Set
    End Property
    Public Property ApplicationVersion() As String
        Get
            Return _ApplicationVersion
        End Get
        Set(ByVal Value As String)
            _ApplicationVersion = Value
        End Set
    End Property
    Public Property ApplicationReleaseDate() As Date
        Get
            Return _ApplicationReleaseDate
        End Get
        Set(ByVal Value As Date)
            _ApplicationReleaseDate = Value
        End Set
    End Property
    Public Property SupportTelephone() As String
        Get
            Return _SupportTelephone
        End Get
        Set(ByVal Value As String)
            _SupportTelephone = Value
        End Set
    End Property
    Public Property SupportEMail() As String
        Get
            Return _SupportEMail
        End Get
        Set(ByVal Value As String)
            _SupportEMail = Value
        End Set
    End Property
    Public Property SupportURL() As String
        Get
            Return _SupportURL
        End Get
        Set(ByVal Value As String)
            _SupportURL = Value
        End Set
    End Property
    Public Property ApplicationWebsiteURL() As String
        Get
            Return _ApplicationWebsiteURL
        End Get
        Set(ByVal Value As String)
            _ApplicationWebsiteURL = Value
        End Set
    End Property
    Public Property ApplicationUpdateURL() As String
        Get
            Return _ApplicationUpdateURL
        End Get
        Set(ByVal Value As String)
            _ApplicationUpdateURL = Value
        End Set
    End Property
    Public Property ApplicationTypeID() As Integer
        Get
            Return _ApplicationTypeID
        End Get
        Set(ByVal Value As Integer)
            _ApplicationTypeID = Value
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
    ''' Loads the first non-deleted row that matches KeyAutoID. Nothing is returned to the caller;
    ''' success can only be seen in the properties, which are all cleared when no row matches.
    ''' </summary>
    Public Sub New(ByVal KeyAutoID As String)
        Try
            Dim MySQLStmt As String = Nothing
            ' A key beginning with DEMO, in any letter case, selects the first non-deleted row
            ' whatever its ApplicationID. A key shorter than four characters makes Substring
            ' throw, which goes to ShowError with the fields left at their defaults and
            ' ResetValues not run.
            If KeyAutoID.Substring(0, 4).ToUpper = "DEMO" Then
                MySQLStmt = "SELECT TOP 1 * FROM ST_UP_Application WHERE IsDeleted=0"
            Else
                ' Here the key is matched against ApplicationID, not ApplicationAutoID. Single
                ' quotes are doubled so that a value such as O'Neil stays inside the literal as
                ' O''Neil.
                MySQLStmt = "SELECT TOP 1 * FROM ST_UP_Application WHERE ApplicationID = '" & KeyAutoID.Replace("'", "''") & "' AND IsDeleted=0"
            End If
            Dim MyReader As System.Data.OleDb.OleDbDataReader = DLLObjects.DB.LoadDataReader(MySQLStmt)
            ' Only one row is read because of TOP 1. The reader is closed on both the found and
            ' the not-found path before leaving.
            If MyReader.Read = True Then
                SetValues(MyReader)
                MyReader.Close()
                Exit Sub
            End If
            MyReader.Close()
            ' Reached only when no row matched, so a missing record looks like a new one:
            ' ApplicationAutoID is Nothing, and a later Update will INSERT.
            ResetValues()
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub
    ''' <summary>
    ''' Copies the current reader row into the fields. It expects the caller to have already called
    ''' Read, and it never closes the reader itself.
    ''' </summary>
    Private Sub SetValues(ByVal _Reader As System.Data.OleDb.OleDbDataReader)
        Try
            With _Reader
                ' The apostrophe is replaced here too, so a value loaded and saved again is
                ' already in the form Update writes. For example, O'Neil is held as O´Neil.
                _ApplicationAutoID = .Item("ApplicationAutoID").ToString.Replace("'", "´")
                _ApplicationTitle = .Item("ApplicationTitle").ToString.Replace("'", "´")
                _ApplicationID = .Item("ApplicationID").ToString.Replace("'", "´")
                _ApplicationDescription = .Item("ApplicationDescription").ToString.Replace("'", "´")
                _ApplicationKey = .Item("ApplicationKey").ToString.Replace("'", "´")
                _ApplicationVersion = .Item("ApplicationVersion").ToString.Replace("'", "´")
                ' Assigned without a conversion check, so a value that cannot become a Date
                ' throws; ShowError then runs and every later field in this block stays unset.
                _ApplicationReleaseDate = .Item("ApplicationReleaseDate")
                _SupportTelephone = .Item("SupportTelephone").ToString.Replace("'", "´")
                _SupportEMail = .Item("SupportEMail").ToString.Replace("'", "´")
                _SupportURL = .Item("SupportURL").ToString.Replace("'", "´")
                _ApplicationWebsiteURL = .Item("ApplicationWebsiteURL").ToString.Replace("'", "´")
                _ApplicationUpdateURL = .Item("ApplicationUpdateURL").ToString.Replace("'", "´")
                ' Val reads the leading number of the text form; text that does not start with a
                ' number yields 0.
                _ApplicationTypeID = Val(.Item("ApplicationTypeID"))
                _IsDeleted = .Item("IsDeleted")
            End With
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub
    ''' <summary>
    ''' Clears the fields so the object stands for a record that has not yet been saved.
    ''' </summary>
    Private Sub ResetValues()
        Try
            _ApplicationAutoID = Nothing
            _ApplicationTitle = Nothing
            _ApplicationID = Nothing
            _ApplicationDescription = Nothing
            _ApplicationKey = Nothing
            _ApplicationVersion = Nothing
            ' The release date defaults to the moment of the reset rather than an empty date, so
            ' an INSERT from a reset object records the current time.
            _ApplicationReleaseDate = Date.Now
            _SupportTelephone = Nothing
            _SupportEMail = Nothing
            _SupportURL = Nothing
            _ApplicationWebsiteURL = Nothing
            _ApplicationUpdateURL = Nothing
            ' For the Integer and Boolean fields, Nothing means their default values: 0 and False.
            _ApplicationTypeID = Nothing
            _IsDeleted = Nothing
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub
    ''' <summary>
    ''' Saves the fields, choosing INSERT or UPDATE by whether ApplicationAutoID is empty.
    ''' </summary>
    Public Sub Update()
        Try
            ' VB compares a String with Nothing as an empty string, so both null and "" skip the
            ' replace. ApplicationReleaseDate, ApplicationTypeID and IsDeleted are not text and
            ' need no quote handling.
            If _ApplicationAutoID <> Nothing Then _ApplicationAutoID = _ApplicationAutoID.ToString.Replace("'", "´")
            If _ApplicationTitle <> Nothing Then _ApplicationTitle = _ApplicationTitle.ToString.Replace("'", "´")
            If _ApplicationID <> Nothing Then _ApplicationID = _ApplicationID.ToString.Replace("'", "´")
            If _ApplicationDescription <> Nothing Then _ApplicationDescription = _ApplicationDescription.ToString.Replace("'", "´")
            If _ApplicationKey <> Nothing Then _ApplicationKey = _ApplicationKey.ToString.Replace("'", "´")
            If _ApplicationVersion <> Nothing Then _ApplicationVersion = _ApplicationVersion.ToString.Replace("'", "´")
            If _SupportTelephone <> Nothing Then _SupportTelephone = _SupportTelephone.ToString.Replace("'", "´")
            If _SupportEMail <> Nothing Then _SupportEMail = _SupportEMail.ToString.Replace("'", "´")
            If _SupportURL <> Nothing Then _SupportURL = _SupportURL.ToString.Replace("'", "´")
            If _ApplicationWebsiteURL <> Nothing Then _ApplicationWebsiteURL = _ApplicationWebsiteURL.ToString.Replace("'", "´")
            If _ApplicationUpdateURL <> Nothing Then _ApplicationUpdateURL = _ApplicationUpdateURL.ToString.Replace("'", "´")
            Dim ExecStr As String = Nothing
            ' Both null and empty count as no ID here, which selects the INSERT branch.
            If _ApplicationAutoID = Nothing Then
                ' The new GUID is kept in the field, so calling Update again on the same object
                ' takes the UPDATE branch for the same row.
                _ApplicationAutoID = System.Guid.NewGuid.ToString
                ' The Boolean is concatenated as its text form, True or False, and
                ' ApplicationTypeID goes in unquoted; every other value is placed between single
                ' quotes.
                ExecStr = "INSERT INTO [ST_UP_Application]" & _
                    "(ApplicationAutoID,ApplicationTitle,ApplicationID,ApplicationDescription,ApplicationKey,ApplicationVersion,ApplicationReleaseDate,SupportTelephone,SupportEMail,SupportURL,ApplicationWebsiteURL,ApplicationUpdateURL,ApplicationTypeID,IsDeleted)" & _
                    " VALUES('" & _ApplicationAutoID & "','" & _ApplicationTitle & "','" & _ApplicationID & "','" & _ApplicationDescription & "','" & _ApplicationKey & "','" & _ApplicationVersion & "','" & Format(_ApplicationReleaseDate, "dd-MMM-yyyy HH:mm:ss") & "','" & _SupportTelephone & "','" & _SupportEMail & "','" & _SupportURL & "','" & _ApplicationWebsiteURL & "','" & _ApplicationUpdateURL & "'," & _ApplicationTypeID & "," & _IsDeleted & ")"
            Else
                ' ApplicationAutoID is both set and used in the WHERE clause, so it stays
                ' unchanged and identifies the row to write.
                ExecStr = "UPDATE [ST_UP_Application] SET ApplicationAutoID='" & _ApplicationAutoID & "',ApplicationTitle='" & _ApplicationTitle & "',ApplicationID='" & _ApplicationID & "',ApplicationDescription='" & _ApplicationDescription & "',ApplicationKey='" & _ApplicationKey & "',ApplicationVersion='" & _ApplicationVersion & "',ApplicationReleaseDate='" & Format(_ApplicationReleaseDate, "dd-MMM-yyyy HH:mm:ss") & "',SupportTelephone='" & _SupportTelephone & "',SupportEMail='" & _SupportEMail & "',SupportURL='" & _SupportURL & "',ApplicationWebsiteURL='" & _ApplicationWebsiteURL & "',ApplicationUpdateURL='" & _ApplicationUpdateURL & "',ApplicationTypeID=" & _ApplicationTypeID & ",IsDeleted=" & _IsDeleted & " WHERE ApplicationAutoID = '" & _ApplicationAutoID & "'"
            End If
            ' The statement is executed without checking how many rows it affected; an UPDATE
            ' whose ID matches no row changes nothing.
            DLLObjects.DB.Execute(ExecStr)
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub
    ''' <summary>
    ''' Soft delete: the row stays in the table with IsDeleted set to 1, which the constructor's
    ''' queries then filter out.
    ''' </summary>
    Public Sub Delete(ByVal KeyAutoID As String)
        ' Unlike the constructor, this matches on ApplicationAutoID. A Nothing key becomes an
        ' empty string, quotes are doubled, and there is no Try, so database errors reach the
        ' caller.
        Dim ExecStr As String = "UPDATE ST_UP_Application SET IsDeleted=1 WHERE ApplicationAutoID = '" & If(KeyAutoID, "").Replace("'", "''") & "'"
        DLLObjects.DB.Execute(ExecStr)
    End Sub
End Class
