''' <summary>
''' Maps one row of the ST_SMSRequest table to an object. The constructor looks the row up by key
''' and fills the fields through SetValues, or falls back to new-record defaults through ResetValues
''' when no live row matches. Callers then change properties and call Update. Update inserts when
''' the key field is empty and updates otherwise, so that field decides which statement runs. Delete
''' marks a row by key as deleted without touching the loaded fields, and the constructor never
''' finds rows marked this way.
''' </summary>
Public Class SMSRequest
#Region " DATA MEMBERS "
    Private _KeyAutoID, _SMSRequestAutoID, _RequestedByAutoID, _ReferenceAutoID As String
    Private _RequestDateTime As Date
    Private _RecipientNumber, _MessageText, _ApplicationID As String
    Private _StatusID, _ExpiryInterval As Integer
    Private _ResponceString, _ScheduleDateTime As String
    Private _SenderInterfaceTypeID As Integer
    Private _IsDeleted As Boolean
#End Region

#Region " ENUMS "
    ''' <summary>
    ''' Kept as a plain Integer in StatusID, so reading a value back as this enum needs a cast.
    ''' DELIVERED is 99, not 3, so compare against the members rather than assuming a 0 to 3 range.
    ''' </summary>
    Public Enum SMSRequestStatus As Integer
        PENDING = 0
        EXPIRED = 1
        DISCARDED = 2
        DELIVERED = 99
    End Enum

    ''' <summary>
    ''' Stored in the SenderTypeID column, not a column named after the property.
    ''' </summary>
    Public Enum SenderInterfaceType As Integer
        WEB = 0
        MODEM = 1
    End Enum
#End Region

#Region " PROPERTIES "
    Public Property SMSRequestAutoID() As String
        Get
            Return _SMSRequestAutoID
        End Get
        Set(ByVal Value As String)
            _SMSRequestAutoID = Value
        End Set
    End Property
    Public Property RequestedByAutoID() As String
        Get
            Return _RequestedByAutoID
        End Get
        Set(ByVal Value As String)
            _RequestedByAutoID = Value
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
    Public Property RequestDateTime() As Date
        Get
            Return _RequestDateTime
        End Get
        Set(ByVal Value As Date)
            _RequestDateTime = Value
        End Set
    End Property
    Public Property RecipientNumber() As String
        Get
            Return _RecipientNumber
        End Get
        Set(ByVal Value As String)
            _RecipientNumber = Value
        End Set
    End Property
    Public Property MessageText() As String
        Get
            Return _MessageText
        End Get
        Set(ByVal Value As String)
            _MessageText = Value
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
    Public Property StatusID() As Integer
        Get
            Return _StatusID
        End Get
        Set(ByVal Value As Integer)
            _StatusID = Value
        End Set
    End Property
    Public Property ExpiryInterval() As Integer
        Get
            Return _ExpiryInterval
        End Get
        Set(ByVal Value As Integer)
            _ExpiryInterval = Value
        End Set
    End Property
    Public Property ResponceString() As String
        Get
            Return _ResponceString
        End Get
        Set(ByVal Value As String)
            _ResponceString = Value
        End Set
    End Property
    ''' <summary>
    ''' Kept as free text. Update writes it between quotes as given, unlike RequestDateTime, which
    ''' it formats, so its format is whatever the caller supplies or the column returns.
    ''' </summary>
    Public Property ScheduleDateTime() As String
        Get
            Return _ScheduleDateTime
        End Get
        Set(ByVal Value As String)
            _ScheduleDateTime = Value
        End Set
    End Property
    Public Property SenderInterfaceTypeID() As Integer
        Get
            Return _SenderInterfaceTypeID
        End Get
        Set(ByVal Value As Integer)
            _SenderInterfaceTypeID = Value
        End Set
    End Property
    ''' <summary>
    ''' Delete changes the column, not this field, so an object loaded before a Delete still reports
    ''' False.
    ''' </summary>
    Public Property IsDeleted() As Boolean
        Get
            Return _IsDeleted
        End Get
        Set(ByVal Value As Boolean)
            _IsDeleted = Value
        End Set
    End Property
#End Region

#Region " CONSTRUCTOR & PRIVATES "

    ''' <summary>
    ''' Single quotes in the key are doubled so the key stays one SQL string literal; for example,
    ''' A'1 becomes 'A''1'. Errors are shown and not rethrown. If the query fails before ResetValues
    ''' runs, the fields keep their language defaults (Nothing, 0, False, Date.MinValue) instead of
    ''' the new-record defaults.
    ''' </summary>
    Public Sub New(ByVal KeyAutoID As String)
        Try
            Dim _CommandString As String
            Dim _Reader As OleDb.OleDbDataReader

            _CommandString = "SELECT TOP 1 * FROM ST_SMSRequest WHERE SMSRequestAutoID = '" & Replace(KeyAutoID, "'", "''") & "' AND IsDeleted=0"
            _Reader = DB.LoadDataReader(_CommandString)
            If _Reader.Read Then
                SetValues(_Reader)
                _Reader.Close()
            Else
                _Reader.Close()
                ResetValues()
            End If
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err)
        End Try

    End Sub

    ''' <summary>
    ''' Single quotes in text columns become ´ so Update can later place the values inside SQL
    ''' literals, which means text read back differs from what was stored. A RequestDateTime that
    ''' is null or not a date is skipped, and that field keeps its value. Column SenderTypeID feeds
    ''' SenderInterfaceTypeID.
    ''' </summary>
    Private Sub SetValues(ByVal _Reader As OleDb.OleDbDataReader)
        ' An exception part way through leaves the columns before it loaded from this row and the
        ' rest unchanged. The exception is shown and not passed on.
        Try
            With _Reader
                _SMSRequestAutoID = .Item("SMSRequestAutoID").ToString.Replace("'", "´")
                _RequestedByAutoID = .Item("RequestedByAutoID").ToString.Replace("'", "´")
                _ReferenceAutoID = .Item("ReferenceAutoID").ToString.Replace("'", "´")
                If IsDate(.Item("RequestDateTime")) Then _RequestDateTime = CDate(.Item("RequestDateTime"))
                _RecipientNumber = .Item("RecipientNumber").ToString.Replace("'", "´")
                _MessageText = .Item("MessageText").ToString.Replace("'", "´")
                _ApplicationID = .Item("ApplicationID").ToString.Replace("'", "´")
                ' Val reads the leading number of the text, so text that does not start with a
                ' number gives 0, which for StatusID is PENDING.
                _StatusID = Val(.Item("StatusID"))
                _ExpiryInterval = Val(.Item("ExpiryInterval"))
                _ResponceString = .Item("ResponceString").ToString.Replace("'", "´")
                _ScheduleDateTime = .Item("ScheduleDateTime").ToString.Replace("'", "´")
                _SenderInterfaceTypeID = Val(.Item("SenderTypeID"))
                _IsDeleted = .Item("IsDeleted")
            End With
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Leaving _SMSRequestAutoID as Nothing is what makes the next Update choose INSERT.
    ''' RequestDateTime takes the time the object was built, not the time it is saved.
    ''' </summary>
    Private Sub ResetValues()
        Try

            _SMSRequestAutoID = Nothing
            _RequestedByAutoID = Nothing
            _ReferenceAutoID = Nothing
            _RequestDateTime = Date.Now
            _RecipientNumber = Nothing
            _MessageText = Nothing
            _ApplicationID = Nothing
            _StatusID = SMSRequestStatus.PENDING
            _ExpiryInterval = 60
            _ResponceString = Nothing
            _ScheduleDateTime = Nothing
            _SenderInterfaceTypeID = SenderInterfaceType.WEB
            _IsDeleted = False

        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub
#End Region

#Region " PUBLIC METHODS "

    ''' <summary>
    ''' With VB's = operator, Nothing and "" compare equal, so an empty-string key also counts as a
    ''' new row and gets a Guid. Unlike the constructor and the private helpers, this method
    ''' rethrows failures to its caller.
    ''' </summary>
    Public Sub Update()
        ' Taken before any field changes, so the catch block can tell whether the key it sees was
        ' generated during this call.
        Dim _IsNewRow As Boolean = (_SMSRequestAutoID = Nothing)
        Try
            Dim _CommandString As String

            ' The replacement is applied to the fields themselves, so after Update the properties
            ' return the ´ form, matching what a reload gives. A Nothing value is concatenated
            ' below as an empty string, so it is written as '' rather than NULL.
            If _SMSRequestAutoID <> Nothing Then _SMSRequestAutoID = _SMSRequestAutoID.ToString.Replace("'", "´")
            If _RequestedByAutoID <> Nothing Then _RequestedByAutoID = _RequestedByAutoID.ToString.Replace("'", "´")
            If _ReferenceAutoID <> Nothing Then _ReferenceAutoID = _ReferenceAutoID.ToString.Replace("'", "´")
            If _RecipientNumber <> Nothing Then _RecipientNumber = _RecipientNumber.ToString.Replace("'", "´")
            If _MessageText <> Nothing Then _MessageText = _MessageText.ToString.Replace("'", "´")
            If _ApplicationID <> Nothing Then _ApplicationID = _ApplicationID.ToString.Replace("'", "´")
            If _ResponceString <> Nothing Then _ResponceString = _ResponceString.ToString.Replace("'", "´")
            If _ScheduleDateTime <> Nothing Then _ScheduleDateTime = _ScheduleDateTime.ToString.Replace("'", "´")

            _CommandString = Nothing

            If _SMSRequestAutoID = Nothing Then
                ' The Guid is cleared again if the INSERT fails, so a later Update inserts once
                ' more.
                _SMSRequestAutoID = Guid.NewGuid.ToString

                ' MMM uses the invariant culture's month abbreviation. IsDeleted is concatenated as
                ' the text True or False.
                _CommandString = "INSERT INTO [ST_SMSRequest]" &
                 "(SMSRequestAutoID,RequestedByAutoID,ReferenceAutoID,RequestDateTime,RecipientNumber,MessageText,ApplicationID,StatusID,ExpiryInterval,ResponceString,ScheduleDateTime,SenderTypeID,IsDeleted)" &
                 " " &
                 "VALUES('" & _SMSRequestAutoID & "','" & _RequestedByAutoID & "','" & _ReferenceAutoID & "','" & _RequestDateTime.ToString("dd-MMM-yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) &
                 "','" & _RecipientNumber & "','" & _MessageText & "','" & _ApplicationID & "'," & _StatusID & "," & _ExpiryInterval &
                 ",'" & _ResponceString & "','" & _ScheduleDateTime & "'," & _SenderInterfaceTypeID & "," & _IsDeleted & ")"

            Else
                ' Writes every column, including the key with its own value and IsDeleted from
                ' this object. The row is matched by key with no IsDeleted filter, so this can
                ' also change a row that Delete has marked.
                _CommandString = "UPDATE [ST_SMSRequest] SET " &
                "SMSRequestAutoID='" & _SMSRequestAutoID & "'," &
                "RequestedByAutoID='" & _RequestedByAutoID & "'," &
                "ReferenceAutoID='" & _ReferenceAutoID & "'," &
                "RequestDateTime='" & _RequestDateTime.ToString("dd-MMM-yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "'," &
                "RecipientNumber='" & _RecipientNumber & "'," &
                "MessageText='" & _MessageText & "'," &
                "ApplicationID='" & _ApplicationID & "'," &
                "StatusID=" & _StatusID & "," &
                "ExpiryInterval=" & _ExpiryInterval & "," &
                "ResponceString='" & _ResponceString & "'," &
                "ScheduleDateTime='" & _ScheduleDateTime & "'," &
                "SenderTypeID=" & _SenderInterfaceTypeID & "," &
                "IsDeleted=" & _IsDeleted & " WHERE SMSRequestAutoID = '" & _SMSRequestAutoID & "'"
            End If

            ' DB.Execute shows a database error itself and returns 0.
            If DB.Execute(_CommandString) = 0 Then Throw New DataException("The SMS request was not saved.")

        Catch ex As Exception
            If _IsNewRow Then _SMSRequestAutoID = Nothing
            ' Throw without an argument keeps the original exception and stack trace for the
            ' caller.
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Acts on the key passed in, not on this object's key, and doubles quotes in it as the
    ''' constructor does. Unlike Update, it does not check the value DB.Execute returns.
    ''' </summary>
    Public Sub Delete(ByVal KeyAutoID As String)
        Dim _CommandString As String
        _CommandString = "UPDATE ST_SMSRequest SET IsDeleted=1 WHERE SMSRequestAutoID = '" & Replace(KeyAutoID, "'", "''") & "'"
        DB.Execute(_CommandString)
    End Sub


#End Region

#Region " BAG "

#End Region

#Region " COLLECTION "

#End Region

End Class
