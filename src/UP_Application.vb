''' <summary>
''' Maps one row of the ST_UP_Application table onto an object through a load, edit and save cycle.
''' The constructor fetches the live row by ApplicationAutoID into private fields through SetValues,
''' or fills them through ResetValues when none matches, and Update writes the fields back. Update
''' inserts under a new GUID when ApplicationAutoID is empty and otherwise updates the row with that
''' key. ResetValues supplies fixed default texts for the key, support contacts and URLs, plus the
''' current time as release date, so saving an object built from an unknown key stores those
''' defaults. Delete only flags the row named by the key it is given.
''' </summary>
Public Class UP_Application

#Region "Declaration"
    ' ----------------------------------------
    ' Add the private variables
    ' replicate each line for every field
    ' ----------------------------------------
    Private _KeyAutoID                    As [String]
    Private _ApplicationAutoID            As [String]
    Private _ApplicationTitle             As [String]
    Private _ApplicationID                As [String]
    Private _ApplicationDescription       As [String]
    Private _ApplicationKey               As [String]
    Private _ApplicationVersion           As [String]
    ''' <summary>
    ''' This class never leaves it empty, because SetValues and ResetValues both fall back to the
    ''' current time.
    ''' </summary>
    Private _ApplicationReleaseDate       As DateTime
    Private _SupportTelephone             As [String]
    Private _SupportEMail                 As [String]
    Private _SupportURL                   As [String]
    Private _ApplicationWebsiteURL        As [String]
    Private _ApplicationUpdateURL         As [String]
    Private _ApplicationTypeID            As Int32
    Private _IsDeleted                    As Boolean
#End Region

#Region "Properties"
    ' ----------------------------------------
    ' Add the public variables
    ' replicate each line for every field
    ' ----------------------------------------
    Public Property ApplicationAutoID() As [String]
        Get
            Return _ApplicationAutoID
        End Get
        Set(ByVal Value As [String])
            _ApplicationAutoID = Value
        End Set
    End Property
    Public Property ApplicationTitle() As [String]
        Get
            Return _ApplicationTitle
        End Get
        Set(ByVal Value As [String])
            _ApplicationTitle = Value
        End Set
    End Property
    Public Property ApplicationID() As [String]
        Get
            Return _ApplicationID
        End Get
        Set(ByVal Value As [String])
            _ApplicationID = Value
        End Set
    End Property
    Public Property ApplicationDescription() As [String]
        Get
            Return _ApplicationDescription
        End Get
        Set(ByVal Value As [String])
            _ApplicationDescription = Value
        End Set
    End Property
    Public Property ApplicationKey() As [String]
        Get
            Return _ApplicationKey
        End Get
        Set(ByVal Value As [String])
            _ApplicationKey = Value
        End Set
    End Property
    Public Property ApplicationVersion() As [String]
        Get
            Return _ApplicationVersion
        End Get
        Set(ByVal Value As [String])
            _ApplicationVersion = Value
        End Set
    End Property
    Public Property ApplicationReleaseDate() As DateTime
        Get
            Return _ApplicationReleaseDate
        End Get
        Set(ByVal Value As DateTime)
            _ApplicationReleaseDate = Value
        End Set
    End Property
    Public Property SupportTelephone() As [String]
        Get
            Return _SupportTelephone
        End Get
        Set(ByVal Value As [String])
            _SupportTelephone = Value
        End Set
    End Property
    Public Property SupportEMail() As [String]
        Get
            Return _SupportEMail
        End Get
        Set(ByVal Value As [String])
            _SupportEMail = Value
        End Set
    End Property
    Public Property SupportURL() As [String]
        Get
            Return _SupportURL
        End Get
        Set(ByVal Value As [String])
            _SupportURL = Value
        End Set
    End Property
    Public Property ApplicationWebsiteURL() As [String]
        Get
            Return _ApplicationWebsiteURL
        End Get
        Set(ByVal Value As [String])
            _ApplicationWebsiteURL = Value
        End Set
    End Property
    Public Property ApplicationUpdateURL() As [String]
        Get
            Return _ApplicationUpdateURL
        End Get
        Set(ByVal Value As [String])
            _ApplicationUpdateURL = Value
        End Set
    End Property
    Public Property ApplicationTypeID() As Int32
        Get
            Return _ApplicationTypeID
        End Get
        Set(ByVal Value As Int32)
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
#End Region

#Region "Events"
    ' ----------------------------------------
    ' Loads the object with primary key in 
    ' constructor parameter.
    ' ----------------------------------------
    Public Sub New(ByVal KeyAutoID As [String])
        Try
            ' Only rows with IsDeleted=0 match, so a flagged row loads the same way as a missing
            ' key. Doubling the quotes keeps the key text intact inside the literal.
            Dim SQL As [String] = "SELECT TOP 1 * FROM ST_UP_Application WHERE ApplicationAutoID = '" & Replace(KeyAutoID, "'", "''") & "' AND IsDeleted=0"
            Dim _Reader As OleDb.OleDbDataReader = DB.LoadDataReader(SQL)
            ' TOP 1 limits the result to one row. Both branches close the reader, the found branch
            ' only after SetValues has copied the columns.
            If _Reader.Read() = True Then
                Call Me.SetValues(_Reader)
                _Reader.Close()
            Else
                _Reader.Close()
                ' On a miss the fields take ResetValues' defaults rather than their type defaults,
                ' so several properties return non-empty text even though nothing was loaded.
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
                ' Each text column has its apostrophes turned into acute accents, matching the
                ' swap in Update. A loaded value can then be written back between single quotes
                ' without ending the literal; a stored it's comes back as it´s.
                _ApplicationAutoID = _Reader("ApplicationAutoID").ToString().Replace("'", "´")
                _ApplicationTitle = _Reader("ApplicationTitle").ToString().Replace("'", "´")
                _ApplicationID = _Reader("ApplicationID").ToString().Replace("'", "´")
                _ApplicationDescription = _Reader("ApplicationDescription").ToString().Replace("'", "´")
                _ApplicationKey = _Reader("ApplicationKey").ToString().Replace("'", "´")
                _ApplicationVersion = _Reader("ApplicationVersion").ToString().Replace("'", "´")
                ' A column that holds no date, such as an empty one, gives the current time.
                _ApplicationReleaseDate = IIf(IsDate(_Reader("ApplicationReleaseDate")), _Reader("ApplicationReleaseDate"), Now)
                _SupportTelephone = _Reader("SupportTelephone").ToString().Replace("'", "´")
                _SupportEMail = _Reader("SupportEMail").ToString().Replace("'", "´")
                _SupportURL = _Reader("SupportURL").ToString().Replace("'", "´")
                _ApplicationWebsiteURL = _Reader("ApplicationWebsiteURL").ToString().Replace("'", "´")
                _ApplicationUpdateURL = _Reader("ApplicationUpdateURL").ToString().Replace("'", "´")
                ' Val takes the leading number of the column's text, so 3 gives 3 and text without
                ' leading digits gives 0. The result is then narrowed to Int32.
                _ApplicationTypeID = Val(_Reader("ApplicationTypeID"))
                ' This line relies on an implicit conversion to Boolean. If it throws, the Catch
                ' keeps the fields already assigned above.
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
            _ApplicationAutoID = Nothing
            _ApplicationTitle = Nothing
            _ApplicationID = Nothing
            _ApplicationDescription = Nothing
            ' The key, support contact and URL fields get fixed default texts instead of Nothing.
            ' A first Update of a reset object therefore writes them into the new row unless the
            ' caller changes them first.
            _ApplicationKey = "BRIMEZA"
            _ApplicationVersion = Nothing
            ' The field takes the time of the reset, which Update stores as the release date if it
            ' is left unchanged.
            _ApplicationReleaseDate = Now
            _SupportTelephone = "+00 000 000 0000,0000 000 0000"
            _SupportEMail = "support@brimeza.example"
            _SupportURL = "http://www.brimeza.example/support"
            _ApplicationWebsiteURL = "http://www.brimeza.example/Brimeza"
            _ApplicationUpdateURL = "http://www.brimeza.example/download"
            ' Nothing yields 0 and False for these value types. ApplicationAutoID above stays
            ' Nothing, so the next Update inserts.
            _ApplicationTypeID = Nothing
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
            ' A Visual Basic string equals Nothing when it is Nothing or empty, so only non-empty
            ' texts get the apostrophe swap, which here also covers values set through the
            ' properties. ApplicationReleaseDate and ApplicationTypeID are not text and are left
            ' out.
            If _ApplicationAutoID <> Nothing Then _ApplicationAutoID = Me._ApplicationAutoID.ToString().Replace("'", "´")
            If _ApplicationTitle <> Nothing Then _ApplicationTitle = Me._ApplicationTitle.ToString().Replace("'", "´")
            If _ApplicationID <> Nothing Then _ApplicationID = Me._ApplicationID.ToString().Replace("'", "´")
            If _ApplicationDescription <> Nothing Then _ApplicationDescription = Me._ApplicationDescription.ToString().Replace("'", "´")
            If _ApplicationKey <> Nothing Then _ApplicationKey = Me._ApplicationKey.ToString().Replace("'", "´")
            If _ApplicationVersion <> Nothing Then _ApplicationVersion = Me._ApplicationVersion.ToString().Replace("'", "´")
            If _SupportTelephone <> Nothing Then _SupportTelephone = Me._SupportTelephone.ToString().Replace("'", "´")
            If _SupportEMail <> Nothing Then _SupportEMail = Me._SupportEMail.ToString().Replace("'", "´")
            If _SupportURL <> Nothing Then _SupportURL = Me._SupportURL.ToString().Replace("'", "´")
            If _ApplicationWebsiteURL <> Nothing Then _ApplicationWebsiteURL = Me._ApplicationWebsiteURL.ToString().Replace("'", "´")
            If _ApplicationUpdateURL <> Nothing Then _ApplicationUpdateURL = Me._ApplicationUpdateURL.ToString().Replace("'", "´")

            Dim SQL As [String] = Nothing
            ' This is taken before the GUID is assigned below, because the final check must still
            ' know this was an insert once the key is no longer empty. An empty string also counts
            ' as new.
            Dim bIsNew As Boolean = (_ApplicationAutoID = Nothing)
            If _ApplicationAutoID = Nothing Then
                ' Guid.NewGuid.ToString yields a 36-character hyphenated text that becomes the new
                ' row's key.
                _ApplicationAutoID = Guid.NewGuid.ToString
                ' The date is written as day, abbreviated month name, four-digit year and 24-hour
                ' time. The month name and separators follow the invariant culture, whatever the
                ' current culture is. IsDeleted is written as True or False.
                SQL = "INSERT INTO [ST_UP_Application](ApplicationAutoID,ApplicationTitle,ApplicationID,ApplicationDescription,ApplicationKey,ApplicationVersion,ApplicationReleaseDate,SupportTelephone,SupportEMail,SupportURL,ApplicationWebsiteURL,ApplicationUpdateURL,ApplicationTypeID,IsDeleted) VALUES(" & "'" & _ApplicationAutoID & "','" & _ApplicationTitle & "','" & _ApplicationID & "','" & _ApplicationDescription & "','" & _ApplicationKey & "','" & _ApplicationVersion & "','" & _ApplicationReleaseDate.ToString("dd-MMM-yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "','" & _SupportTelephone & "','" & _SupportEMail & "','" & _SupportURL & "','" & _ApplicationWebsiteURL & "','" & _ApplicationUpdateURL & "'," & _ApplicationTypeID & "," & _IsDeleted & ")"
            Else
                ' Every column is rewritten, the key included, for the row whose key matches.
                ' ApplicationID is quoted as text, while ApplicationTypeID and IsDeleted go in
                ' bare, the Boolean as True or False. The date uses the same pattern as the
                ' insert.
                SQL = "UPDATE [ST_UP_Application] SET ApplicationAutoID='" & _ApplicationAutoID & "',ApplicationTitle='" & _ApplicationTitle & "',ApplicationID='" & _ApplicationID & "',ApplicationDescription='" & _ApplicationDescription & "',ApplicationKey='" & _ApplicationKey & "',ApplicationVersion='" & _ApplicationVersion & "',ApplicationReleaseDate='" & _ApplicationReleaseDate.ToString("dd-MMM-yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "',SupportTelephone='" & _SupportTelephone & "',SupportEMail='" & _SupportEMail & "',SupportURL='" & _SupportURL & "',ApplicationWebsiteURL='" & _ApplicationWebsiteURL & "',ApplicationUpdateURL='" & _ApplicationUpdateURL & "',ApplicationTypeID=" & _ApplicationTypeID & ",IsDeleted=" & _IsDeleted & " WHERE ApplicationAutoID = '" & _ApplicationAutoID & "'"
            End If

            ' When DB.Execute returns 0 for an insert, the generated key is cleared so the object
            ' counts as new again, and a later Update tries with a fresh GUID. An update that
            ' returns 0 keeps its key.
            If DB.Execute(SQL) = 0 And bIsNew Then _ApplicationAutoID = Nothing
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ' ----------------------------------------
    ' Delete the object record with given ID
    ' ----------------------------------------
    Public Sub Delete(ByVal KeyAutoID As [String])
        ' The row is flagged with IsDeleted=1 rather than removed, so the constructor no longer
        ' finds it. This instance's fields stay as they were, and with no Try block any error
        ' reaches the caller.
        Dim SQL As [String] = "UPDATE ST_UP_Application SET IsDeleted=1 WHERE ApplicationAutoID = '" & Replace(KeyAutoID, "'", "''") & "'"
        DB.Execute(SQL)
    End Sub

#End Region


End Class ' class_UP_Application
