Imports MelmeRia.RalbeVel20Functions

''' <summary>
''' One contact record in ST_ContactManager. The constructor loads an active row by its ID, callers
''' edit it through the properties, and Update then writes it back as an INSERT or an UPDATE
''' depending on whether the object already has an ID. Delete marks a row as deleted instead of
''' removing it.
''' </summary>
Public Class clsContactManager
    ''' <summary>
    ''' Stored numerically in the ContactTypeID column, so the numeric values must stay as they are.
    ''' </summary>
    Public Enum ContactType
        INDIVIDUAL = 0
        CORPORATE = 1
    End Enum
    ''' <summary>
    ''' Stored numerically in ContactSubTypeID. OTHER uses 99, leaving a gap above TRANSPORT_UNIT.
    ''' </summary>
    Public Enum ContactSubType
        CUSTOMER = 1
        SUPPLIER = 2
        STAFF = 3
        AGENCY = 4
        TRANSPORT_UNIT = 5
        OTHER = 99
    End Enum

    Private _KeyAutoID As String
    Private _ContactManagerAutoID As String
    Private _MembershipNumber As String
    Private _ContactTitle As String
    Private _CareOfTitle As String
    Private _ContactTypeID As ContactType
    Private _ContactSubTypeID As ContactSubType
    Private _GenderID As Integer
    Private _Address As String
    Private _City As String
    Private _State As String
    Private _Zip As String
    Private _Country As String
    Private _Phone As String
    Private _Fax As String
    Private _Mobile As String
    Private _EMailAddress As String
    Private _DefaultDiscount As Double
    Private _IsDeleted As Boolean

    ''' <summary>
    ''' Update decides between insert and update by whether this ID is Nothing. An empty string
    ''' compares equal to Nothing in Visual Basic, so it also counts as new.
    ''' </summary>
    Public Property ContactManagerAutoID As String
        Get
            Return _ContactManagerAutoID
        End Get
        Set(ByVal value As String)
            _ContactManagerAutoID = value
        End Set
    End Property

    Public Property MembershipNumber As String
        Get
            Return _MembershipNumber
        End Get
        Set(ByVal value As String)
            _MembershipNumber = value
        End Set
    End Property

    Public Property ContactTitle As String
        Get
            Return _ContactTitle
        End Get
        Set(ByVal value As String)
            _ContactTitle = value
        End Set
    End Property

    Public Property CareOfTitle As String
        Get
            Return _CareOfTitle
        End Get
        Set(ByVal value As String)
            _CareOfTitle = value
        End Set
    End Property

    Public Property ContactTypeID As ContactType
        Get
            Return _ContactTypeID
        End Get
        Set(ByVal value As ContactType)
            _ContactTypeID = value
        End Set
    End Property

    Public Property ContactSubTypeID As ContactSubType
        Get
            Return _ContactSubTypeID
        End Get
        Set(ByVal value As ContactSubType)
            _ContactSubTypeID = value
        End Set
    End Property

    Public Property GenderID As Integer
        Get
            Return _GenderID
        End Get
        Set(ByVal value As Integer)
            _GenderID = value
        End Set
    End Property

    Public Property Address As String
        Get
            Return _Address
        End Get
        Set(ByVal value As String)
            _Address = value
        End Set
    End Property

    Public Property City As String
        Get
            Return _City
        End Get
        Set(ByVal value As String)
            _City = value
        End Set
    End Property

    Public Property State As String
        Get
            Return _State
        End Get
        Set(ByVal value As String)
            _State = value
        End Set
    End Property

    Public Property Zip As String
        Get
            Return _Zip
        End Get
        Set(ByVal value As String)
            _Zip = value
        End Set
    End Property

    Public Property Country As String
        Get
            Return _Country
        End Get
        Set(ByVal value As String)
            _Country = value
        End Set
    End Property

    Public Property Phone As String
        Get
            Return _Phone
        End Get
        Set(ByVal value As String)
            _Phone = value
        End Set
    End Property

    Public Property Fax As String
        Get
            Return _Fax
        End Get
        Set(ByVal value As String)
            _Fax = value
        End Set
    End Property

    Public Property Mobile As String
        Get
            Return _Mobile
        End Get
        Set(ByVal value As String)
            _Mobile = value
        End Set
    End Property

    Public Property EMailAddress As String
        Get
            Return _EMailAddress
        End Get
        Set(ByVal value As String)
            _EMailAddress = value
        End Set
    End Property

    ''' <summary>
    ''' Written to SQL in the invariant culture, so 12.5 is always sent as "12.5" whatever the
    ''' machine's locale.
    ''' </summary>
    Public Property DefaultDiscount As Double
        Get
            Return _DefaultDiscount
        End Get
        Set(ByVal value As Double)
            _DefaultDiscount = value
        End Set
    End Property

    ''' <summary>
    ''' Concatenated into SQL as Boolean text, giving "True" or "False". Setting it alone does not
    ''' persist anything until Update runs.
    ''' </summary>
    Public Property IsDeleted As Boolean
        Get
            Return _IsDeleted
        End Get
        Set(ByVal value As Boolean)
            _IsDeleted = value
        End Set
    End Property

    ''' <summary>
    ''' Loads only a row whose IsDeleted is 0, and takes the first match. Apostrophes in the key are
    ''' doubled so it stays one SQL string literal. If no row matches, the fields are reset and a
    ''' later Update inserts a new contact.
    ''' </summary>
    Public Sub New(ByVal KeyAutoID As String)
        Try
            Dim Sql As String = "SELECT TOP 1 * FROM ST_ContactManager WHERE ContactManagerAutoID = '" & Replace(KeyAutoID, "'", "''") & "' AND IsDeleted=0"
            Dim Reader As OleDb.OleDbDataReader = DB.LoadDataReader(Sql)
            If (Reader.Read()) Then
                SetValues(Reader)
                Reader.Close()
                Exit Sub
            End If
            Reader.Close()
            ResetValues()
        Catch ex As Exception
            ' Errors are reported through ShowError and not rethrown, so the caller always gets an
            ' object. Its fields may be partly loaded or left at their type defaults.
            ShowError(Err())
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same apostrophe-to-"´" replacement as the voucher loader. An error stops loading at
    ''' the failing column, and later fields keep their previous values because the error is only
    ''' reported.
    ''' </summary>
    Private Sub SetValues(ByVal _Reader As OleDb.OleDbDataReader)
        Try
            With _Reader
                _ContactManagerAutoID = .Item("ContactManagerAutoID").ToString.Replace("'", "´")
                _MembershipNumber = .Item("MembershipNumber").ToString.Replace("'", "´")
                _ContactTitle = .Item("ContactTitle").ToString.Replace("'", "´")
                _CareOfTitle = .Item("CareOfTitle").ToString.Replace("'", "´")
                _ContactTypeID = Val(.Item("ContactTypeID"))
                _ContactSubTypeID = Val(.Item("ContactSubTypeID"))
                _GenderID = Val(.Item("GenderID"))
                _Address = .Item("Address").ToString.Replace("'", "´")
                _City = .Item("City").ToString.Replace("'", "´")
                _State = .Item("State").ToString.Replace("'", "´")
                _Zip = .Item("Zip").ToString.Replace("'", "´")
                _Country = .Item("Country").ToString.Replace("'", "´")
                _Phone = .Item("Phone").ToString.Replace("'", "´")
                _Fax = .Item("Fax").ToString.Replace("'", "´")
                _Mobile = .Item("Mobile").ToString.Replace("'", "´")
                _EMailAddress = .Item("EMailAddress").ToString.Replace("'", "´")
                ' The column is turned to text before Val, and Val reads only a period as the
                ' decimal separator; "12.5" gives 12.5.
                _DefaultDiscount = Val(.Item("DefaultDiscount").ToString)
                _IsDeleted = .Item("IsDeleted")
            End With
        Catch ex As Exception
            ShowError(Err())
        End Try
    End Sub
    Private Sub ResetValues()
        Try
            _ContactManagerAutoID = Nothing
            _MembershipNumber = Nothing
            _ContactTitle = Nothing
            _CareOfTitle = Nothing
            _ContactTypeID = ContactType.INDIVIDUAL
            ' Nothing assigned to an enum gives 0, which matches none of the ContactSubType
            ' members. A new contact saved without setting a subtype therefore writes 0.
            _ContactSubTypeID = Nothing
            _GenderID = 0
            _Address = Nothing
            _City = Nothing
            _State = Nothing
            _Zip = Nothing
            _Country = Nothing
            _Phone = Nothing
            _Fax = Nothing
            _Mobile = Nothing
            _EMailAddress = Nothing
            _DefaultDiscount = 0
            _IsDeleted = False
        Catch ex As Exception
            ShowError(Err())
        End Try
    End Sub

    ''' <summary>
    ''' Each non-empty text field has its apostrophes replaced with "´" in place, so the SQL string
    ''' literals below never contain a straight quote. After Update the caller sees these changed
    ''' values.
    ''' </summary>
    Public Sub Update()
        Try
            If _ContactManagerAutoID <> Nothing Then _ContactManagerAutoID = _ContactManagerAutoID.ToString.Replace("'", "´")
            If _MembershipNumber <> Nothing Then _MembershipNumber = _MembershipNumber.ToString.Replace("'", "´")
            If _ContactTitle <> Nothing Then _ContactTitle = _ContactTitle.ToString.Replace("'", "´")
            If _CareOfTitle <> Nothing Then _CareOfTitle = _CareOfTitle.ToString.Replace("'", "´")
            If _Address <> Nothing Then _Address = _Address.ToString.Replace("'", "´")
            If _City <> Nothing Then _City = _City.ToString.Replace("'", "´")
            If _State <> Nothing Then _State = _State.ToString.Replace("'", "´")
            If _Zip <> Nothing Then _Zip = _Zip.ToString.Replace("'", "´")
            If _Country <> Nothing Then _Country = _Country.ToString.Replace("'", "´")
            If _Phone <> Nothing Then _Phone = _Phone.ToString.Replace("'", "´")
            If _Fax <> Nothing Then _Fax = _Fax.ToString.Replace("'", "´")
            If _Mobile <> Nothing Then _Mobile = _Mobile.ToString.Replace("'", "´")
            If _EMailAddress <> Nothing Then _EMailAddress = _EMailAddress.ToString.Replace("'", "´")

            Dim Sql As String = Nothing
            ' Captured before a new ID is assigned, so the failure path can tell whether to roll
            ' the ID back.
            Dim bIsNew As Boolean = (_ContactManagerAutoID = Nothing)
            If (_ContactManagerAutoID = Nothing) Then
                _ContactManagerAutoID = Guid.NewGuid.ToString
                ' Text fields are quoted, a Nothing string concatenates as empty and is written as
                ' ''. The enums and GenderID are written as bare integers.
                Sql = "INSERT INTO [ST_ContactManager](ContactManagerAutoID,MembershipNumber,ContactTitle,CareOfTitle,ContactTypeID,ContactSubTypeID,GenderID,Address,City,State,Zip,Country,Phone,Fax,Mobile,EMailAddress,DefaultDiscount,IsDeleted) VALUES('" & _ContactManagerAutoID & "','" & _MembershipNumber & "','" & _ContactTitle & "','" & _CareOfTitle & "'," & _ContactTypeID & "," & _ContactSubTypeID & "," & _GenderID & ",'" & _Address & "','" & _City & "','" & _State & "','" & _Zip & "','" & _Country & "','" & _Phone & "','" & _Fax & "','" & _Mobile & "','" & _EMailAddress & "'," & _DefaultDiscount.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & _IsDeleted & ")"
            Else
                ' Sets the key to its own value and matches on it. There is no IsDeleted filter,
                ' so a soft-deleted row can still be updated.
                Sql = "UPDATE [ST_ContactManager] SET ContactManagerAutoID='" & _ContactManagerAutoID & "',MembershipNumber='" & _MembershipNumber & "',ContactTitle='" & _ContactTitle & "',CareOfTitle='" & _CareOfTitle & "',ContactTypeID=" & _ContactTypeID & ",ContactSubTypeID=" & _ContactSubTypeID & ",GenderID=" & _GenderID & ",Address='" & _Address & "',City='" & _City & "',State='" & _State & "',Zip='" & _Zip & "',Country='" & _Country & "',Phone='" & _Phone & "',Fax='" & _Fax & "',Mobile='" & _Mobile & "',EMailAddress='" & _EMailAddress & "',DefaultDiscount=" & _DefaultDiscount.ToString(System.Globalization.CultureInfo.InvariantCulture) & ",IsDeleted=" & _IsDeleted & " WHERE ContactManagerAutoID = '" & _ContactManagerAutoID & "'"
            End If
            ' Zero rows affected counts as failure. For a new contact the generated ID is cleared,
            ' so a retry inserts again instead of updating a row that was never written.
            If DB.Execute(Sql) = 0 Then
                If bIsNew Then _ContactManagerAutoID = Nothing
                Throw New DataException("The contact was not saved.")
            End If
        Catch ex As Exception
            ' Unlike the constructor, Update passes its errors on to the caller.
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Soft-deletes the row with the given key, which need not be this object's own ID. The result
    ''' of the execute call is ignored, so a key matching no row passes silently. This object's
    ''' IsDeleted flag is left unchanged.
    ''' </summary>
    Public Sub Delete(ByVal KeyAutoID As String)
        Dim Sql As String = "UPDATE ST_ContactManager SET IsDeleted=1 WHERE ContactManagerAutoID = '" & Replace(KeyAutoID, "'", "''") & "'"
        DB.Execute(Sql)
    End Sub

End Class
