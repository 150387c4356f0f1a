Imports System.Data.OleDb
Imports System.Globalization
''' <summary>
''' Maps one ST_Packages row onto properties. The constructor loads a live row by key or starts
''' blank, Update inserts or updates depending on PackageAutoID, and Delete flags a row as deleted.
''' The constructor, Update and the private helpers pass exceptions to RalbeVel20Functions.ShowError
''' instead of throwing them.
''' </summary>
Public Class Packages

    Private _KeyAutoID As String

#Region "Public Enums"
    ''' <summary>
    ''' These values are stored in DurationUnitID and fill ValueColumn of the DurationUnit table.
    ''' Nothing in this class checks DurationUnitID against them.
    ''' </summary>
    Public Enum DurationUnits
        DAY = 1
        MONTH = 2
        YEAR = 3
    End Enum
#End Region

#Region "Public Properties"

    '  [PackageAutoID]      nvarchar (50)      Primary Key
    Private _PackageAutoID As String
    ''' <summary>
    ''' Nothing here marks an object that has no row yet, which makes Update insert. After a
    ''' successful insert this holds the new GUID text.
    ''' </summary>
    Public Property PackageAutoID() As String
        Get
            Return _PackageAutoID
        End Get
        Set(ByVal PackageAutoID As String)
            _PackageAutoID = PackageAutoID
        End Set
    End Property

    '  [PackageTitle]       nvarchar (50)      UNIQUE
    Private _PackageTitle As String
    ''' <summary>
    ''' Update replaces apostrophes here with '´' before building SQL, so a title saved through it
    ''' holds no straight apostrophe.
    ''' </summary>
    Public Property PackageTitle() As String
        Get
            Return _PackageTitle
        End Get
        Set(ByVal PackageTitle As String)
            _PackageTitle = PackageTitle
        End Set
    End Property

    '  [Validity]           Float
    Private _Validity As Integer
    ''' <summary>
    ''' This is an Integer even though the column is noted as float. SetValues passes the stored
    ''' value through Val and a string, so fractional values load as whole numbers.
    ''' </summary>
    Public Property Validity() As Integer
        Get
            Return _Validity
        End Get
        Set(ByVal Validity As Integer)
            _Validity = Validity
        End Set
    End Property

    '  [DurationUnitID]         int       not null
    Private _DurationUnitID As Integer
    Public Property DurationUnitID() As Integer
        Get
            Return _DurationUnitID
        End Get
        Set(ByVal DurationUnitID As Integer)
            _DurationUnitID = DurationUnitID
        End Set
    End Property

    '  [PointsEarned]           Float
    Private _PointsEarned As Double
    Public Property PointsEarned() As Double
        Get
            Return _PointsEarned
        End Get
        Set(ByVal PointsEarned As Double)
            _PointsEarned = PointsEarned
        End Set
    End Property

    '  [UnitPrice]   float
    Private _UnitPrice As Double
    Public Property UnitPrice() As Double
        Get
            Return _UnitPrice
        End Get
        Set(ByVal UnitPrice As Double)
            _UnitPrice = UnitPrice
        End Set
    End Property

    '  [VATApplicableAmountPercentage]  float
    Private _VATApplicableAmountPercentage As Double
    ''' <summary>
    ''' Each of the three tax groups pairs an applicable-amount percentage with a rate. This class
    ''' only stores and persists them and does no calculation with them.
    ''' </summary>
    Public Property VATApplicableAmountPercentage() As Double
        Get
            Return _VATApplicableAmountPercentage
        End Get
        Set(ByVal VATApplicableAmountPercentage As Double)
            _VATApplicableAmountPercentage = VATApplicableAmountPercentage
        End Set
    End Property

    '  [VATPercentage]  float
    Private _VATPercentage As Double
    Public Property VATPercentage() As Double
        Get
            Return _VATPercentage
        End Get
        Set(ByVal VATPercentage As Double)
            _VATPercentage = VATPercentage
        End Set
    End Property

    '  [STApplicableAmountPercentage]  float
    Private _STApplicableAmountPercentage As Double
    Public Property STApplicableAmountPercentage() As Double
        Get
            Return _STApplicableAmountPercentage
        End Get
        Set(ByVal STApplicableAmountPercentage As Double)
            _STApplicableAmountPercentage = STApplicableAmountPercentage
        End Set
    End Property

    '  [ServiceTaxPrecentage]  float
    Private _ServiceTaxPrecentage As Double
    Public Property ServiceTaxPrecentage() As Double
        Get
            Return _ServiceTaxPrecentage
        End Get
        Set(ByVal ServiceTaxPrecentage As Double)
            _ServiceTaxPrecentage = ServiceTaxPrecentage
        End Set
    End Property

    '  [SCApplicableAmountPercentage]  float
    Private _SCApplicableAmountPercentage As Double
    Public Property SCApplicableAmountPercentage() As Double
        Get
            Return _SCApplicableAmountPercentage
        End Get
        Set(ByVal SCApplicableAmountPercentage As Double)
            _SCApplicableAmountPercentage = SCApplicableAmountPercentage
        End Set
    End Property

    '  [ServiceChargesPercentage]  float
    Private _ServiceChargesPercentage As Double
    Public Property ServiceChargesPercentage() As Double
        Get
            Return _ServiceChargesPercentage
        End Get
        Set(ByVal ServiceChargesPercentage As Double)
            _ServiceChargesPercentage = ServiceChargesPercentage
        End Set
    End Property

    '  [IsAvailable]    bit 
    Private _IsAvailable As Boolean
    Public Property IsAvailable() As Boolean
        Get
            Return _IsAvailable
        End Get
        Set(ByVal IsAvailable As Boolean)
            _IsAvailable = IsAvailable
        End Set
    End Property

    '  [AuthenticationSignature]  nvarchar (100)     -- used to identify duplicate entry
    Private _AuthenticationSignature As String
    Public Property AuthenticationSignature() As String
        Get
            Return _AuthenticationSignature
        End Get
        Set(ByVal AuthenticationSignature As String)
            _AuthenticationSignature = AuthenticationSignature
        End Set
    End Property

    '  [IsDeleted]          bit ,
    Private _IsDeleted As Boolean
    ''' <summary>
    ''' The constructor loads only rows with IsDeleted=0, so a loaded object starts with False here.
    ''' Update writes both flags as VB's "True"/"False" text.
    ''' </summary>
    Public Property IsDeleted() As Boolean
        Get
            Return _IsDeleted
        End Get
        Set(ByVal IsDeleted As Boolean)
            _IsDeleted = IsDeleted
        End Set
    End Property

    Private _DurationUnit As DataTable = Nothing
    ''' <summary>
    ''' A per-instance lookup table with an Int32 ValueColumn and a String DisplayColumn, built by
    ''' the constructor before any row lookup.
    ''' </summary>
    Public ReadOnly Property DurationUnit() As DataTable
        Get
            Return _DurationUnit
        End Get
    End Property

#End Region

#Region "Constructors"

    ''' <summary>
    ''' An instance field that starts False on every new object, so each constructed Packages builds
    ''' its own DurationUnit table.
    ''' </summary>
    Private _InitializeDurationUnit As Boolean = False
    ''' <summary>
    ''' There are three outcomes. No key gives a blank object, and a key matching a live row fills
    ''' the fields. Any other key also gives a blank object, which callers can recognise only by
    ''' PackageAutoID being Nothing.
    ''' </summary>
    Public Sub New(Optional ByVal KeyAutoID As String = Nothing)
        Try
            'Initialize 
            If _InitializeDurationUnit = False Then
                InitializeDurationUnit()
            End If

            'KeyAutoID will be null If we want to insert a new record
            If KeyAutoID = Nothing Then
                ' VB string equality treats an empty key the same as Nothing, so an empty string
                ' also produces a blank object.
                ResetValues()
                Return
            Else
                'If we dont find any records with the given KeyAutoID
                'Then ResetValues and return
                Dim _Sql As String = "SELECT TOP 1 * FROM ST_Packages" & " WHERE PackageAutoID = '" & Replace(KeyAutoID, "'", "''") & "' AND IsDeleted=0"
                ' The key is embedded with its single quotes doubled. TOP 1 takes the first match,
                ' and rows flagged IsDeleted are excluded, so a deleted package loads as blank.
                Dim _Reader As OleDb.OleDbDataReader = DLLObjects.DB.LoadDataReader(_Sql)

                If _Reader.Read = True Then
                    'Sets the values of the Packages Object with the given KeyAutoID
                    SetValues(_Reader)
                    _Reader.Close()
                Else
                    _Reader.Close()
                    ResetValues()
                    Return
                End If

            End If

        Catch ex As Exception
            'Display Exception
            RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub

#End Region


#Region "Private Methods"

    '================================================================================
    'This Function will set the values of all the Properties from
    'the given OleDbDataReader
    'It Will be Called only by the New Constructor
    '================================================================================
    Private Sub SetValues(ByVal _Reader As OleDb.OleDbDataReader)
        Try
            With _Reader

                '  [PackageAutoID]      nvarchar (50)      Primary Key
                _PackageAutoID = .Item("PackageAutoID").ToString.Replace("'", "´")

                '  [PackageTitle]      nvarchar (50)     
                _PackageTitle = .Item("PackageTitle").ToString.Replace("'", "´")

                '  [Validity]           Float
                _Validity = Val(.Item("Validity").ToString).ToString

                '  [DurationUnitID]         int       not null
                _DurationUnitID = Val(.Item("DurationUnitID").ToString)

                '  [PointsEarned]           Float
                _PointsEarned = Val(.Item("PointsEarned").ToString)

                '  [UnitPrice]   float
                _UnitPrice = Val(.Item("UnitPrice").ToString)

                '  [VATApplicableAmountPercentage]  float
                _VATApplicableAmountPercentage = Val(.Item("VATApplicableAmountPercentage").ToString)

                '  [VATPercentage]  float
                _VATPercentage = Val(.Item("VATPercentage").ToString)

                '  [STApplicableAmountPercentage]  float
                _STApplicableAmountPercentage = Val(.Item("STApplicableAmountPercentage").ToString)

                '  [ServiceTaxPrecentage]  float
                _ServiceTaxPrecentage = Val(.Item("ServiceTaxPrecentage").ToString)

                '  [SCApplicableAmountPercentage]  float
                _SCApplicableAmountPercentage = Val(.Item("SCApplicableAmountPercentage").ToString)

                '  [ServiceChargesPercentage]  float
                _ServiceChargesPercentage = Val(.Item("ServiceChargesPercentage").ToString)

                '  [IsAvailable]    bit 
                _IsAvailable = .Item("IsAvailable")

                '  [AuthenticationSignature]  nvarchar (100)     -- used to identify duplicate entry
                _AuthenticationSignature = .Item("AuthenticationSignature").ToString.Replace("'", "´")

                '  [IsDeleted]          bit ,
                _IsDeleted = .Item("IsDeleted")

            End With
        Catch ex As Exception
            'Display Exception
            RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub

    '================================================================================
    'This Function Will reset the values. 
    'It Will be Called only by the Insert statement and New Constructor
    '================================================================================
    Private Sub ResetValues()
        ' Assigning Nothing to the Integer, Double and Boolean fields sets them to 0 or False.
        ' After a reset every numeric field is 0, both flags are False, and only the three strings
        ' are Nothing.
        Try
            '  [PackageAutoID]      nvarchar (50)      Primary Key
            _PackageAutoID = Nothing

            '  [PackageTitle]      nvarchar (50)     
            _PackageTitle = Nothing

            '  [Validity]           Float
            _Validity = Nothing

            '  [DurationUnitID]         int       not null
            _DurationUnitID = Nothing

            '  [PointsEarned]           Float
            _PointsEarned = Nothing

            '  [UnitPrice]   float
            _UnitPrice = 0

            '  [VATApplicableAmountPercentage]  float
            _VATApplicableAmountPercentage = 0

            '  [VATPercentage]  float
            _VATPercentage = 0

            '  [STApplicableAmountPercentage]  float
            _STApplicableAmountPercentage = 0

            '  [ServiceTaxPrecentage]  float
            _ServiceTaxPrecentage = 0

            '  [SCApplicableAmountPercentage]  float
            _SCApplicableAmountPercentage = 0

            '  [ServiceChargesPercentage]  float
            _ServiceChargesPercentage = 0

            '  [IsAvailable]    bit 
            _IsAvailable = Nothing

            '  [AuthenticationSignature]  nvarchar (100)     -- used to identify duplicate entry
            _AuthenticationSignature = Nothing

            '  [IsDeleted]          bit ,
            _IsDeleted = False

        Catch ex As Exception
            'Display Exception
            RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub

#End Region

#Region "Public SubRoutines"

    '================================================================================
    'This Function Will Update the record if _ID <> Nothing
    'Or Insert a New Record
    '================================================================================
    Public Sub Update()
        ' Insert or update is decided only by whether PackageAutoID is Nothing or empty.
        Try
            '//if operator '’(apostrophe) is passed as an argument, it will error Hence convert it into '´'//

            '  [PackageAutoID]      nvarchar (50)      Primary Key
            If _PackageAutoID <> Nothing Then
                ' Apostrophes are replaced with '´' rather than doubled, and the replaced text is
                ' kept in the field. The object therefore ends up holding the same text that is
                ' written.
                _PackageAutoID = _PackageAutoID.ToString.Replace("'", "´")
            End If

            '  [PackageTitle]      nvarchar (50)    
            If _PackageTitle <> Nothing Then
                _PackageTitle = _PackageTitle.ToString.Replace("'", "´")
            End If

            '  [AuthenticationSignature]  nvarchar (100)     -- used to identify duplicate entry
            If _AuthenticationSignature <> Nothing Then
                _AuthenticationSignature = _AuthenticationSignature.ToString.Replace("'", "´")
            End If

            Dim _Sql As String = Nothing
            Dim _NewAutoID As String = Nothing

            'Insert
            If _PackageAutoID = Nothing Then
                ' A fresh GUID string becomes the key. It goes into the INSERT but is copied into
                ' _PackageAutoID only if Execute returns a non-zero result.
                _NewAutoID = System.Guid.NewGuid.ToString

                ' Doubles use the invariant culture so the SQL always has '.' as the decimal
                ' point. Integers are concatenated directly, and the Booleans appear as their VB
                ' text. The column list and VALUES must stay in the same order.
                _Sql = "INSERT INTO [ST_Packages]" & _
                "(PackageAutoID,PackageTitle,Validity,DurationUnitID,PointsEarned,UnitPrice,VATApplicableAmountPercentage,VATPercentage,STApplicableAmountPercentage,ServiceTaxPrecentage,SCApplicableAmountPercentage,ServiceChargesPercentage,IsAvailable,AuthenticationSignature,IsDeleted) " & _
                "VALUES(" & "'" & _NewAutoID & "'," & "'" & _PackageTitle & "'," & _Validity & "," & _DurationUnitID & "," & _PointsEarned.ToString(CultureInfo.InvariantCulture) & "," & _UnitPrice.ToString(CultureInfo.InvariantCulture) & "," & _VATApplicableAmountPercentage.ToString(CultureInfo.InvariantCulture) & "," & _VATPercentage.ToString(CultureInfo.InvariantCulture) & "," & _STApplicableAmountPercentage.ToString(CultureInfo.InvariantCulture) & "," & _ServiceTaxPrecentage.ToString(CultureInfo.InvariantCulture) & "," & _SCApplicableAmountPercentage.ToString(CultureInfo.InvariantCulture) & "," & _ServiceChargesPercentage.ToString(CultureInfo.InvariantCulture) & "," & _IsAvailable & "," & "'" & _AuthenticationSignature & "'" & "," & _IsDeleted & ")"
            Else
                'Update
                _Sql = "UPDATE [ST_Packages] SET" & _
                " PackageAutoID='" & _PackageAutoID & "'" & _
                ",PackageTitle='" & _PackageTitle & "'" & _
                ",Validity=" & _Validity & _
                ",DurationUnitID=" & _DurationUnitID & _
                ",PointsEarned=" & _PointsEarned.ToString(CultureInfo.InvariantCulture) & _
                ",UnitPrice=" & _UnitPrice.ToString(CultureInfo.InvariantCulture) & _
                ",VATApplicableAmountPercentage=" & _VATApplicableAmountPercentage.ToString(CultureInfo.InvariantCulture) & _
                ",VATPercentage=" & _VATPercentage.ToString(CultureInfo.InvariantCulture) & _
                ",STApplicableAmountPercentage=" & _STApplicableAmountPercentage.ToString(CultureInfo.InvariantCulture) & _
                ",ServiceTaxPrecentage=" & _ServiceTaxPrecentage.ToString(CultureInfo.InvariantCulture) & _
                ",SCApplicableAmountPercentage=" & _SCApplicableAmountPercentage.ToString(CultureInfo.InvariantCulture) & _
                ",ServiceChargesPercentage=" & _ServiceChargesPercentage.ToString(CultureInfo.InvariantCulture) & _
                ",IsAvailable=" & _IsAvailable & _
                ",AuthenticationSignature='" & _AuthenticationSignature & "'" & _
                ",IsDeleted=" & _IsDeleted & " WHERE PackageAutoID = '" & _PackageAutoID & "'"

            End If

            ' A zero result from Execute counts as failure. On the insert path the GUID is
            ' dropped, so PackageAutoID stays Nothing and the next Update tries a fresh insert. On
            ' the update path _NewAutoID is already Nothing.
            If DLLObjects.DB.Execute(_Sql) = 0 Then _NewAutoID = Nothing

            If _NewAutoID <> Nothing Then
                _PackageAutoID = _NewAutoID
            End If

        Catch ex As Exception
            'Display Exception
            RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub

    '================================================================================
    'This Sub will delete a record having the given KeyAutoID
    '================================================================================
    Public Sub Delete(ByVal KeyAutoID As String)
        ' This only sets IsDeleted=1 in the database; this object's fields, including _IsDeleted,
        ' are left as they were. There is no Try block, so a database error reaches the caller.
        ' Quotes in the key are doubled here instead of being replaced with '´'.
        Dim _Sql As String
        _Sql = "UPDATE ST_Packages SET IsDeleted=1 WHERE PackageAutoID = '" & Replace(KeyAutoID, "'", "''") & "'"
        DLLObjects.DB.Execute(_Sql)
    End Sub

#End Region

#Region "Initialization Subs"

    ''' <summary>
    ''' Rows are added in enum order DAY, MONTH, YEAR, with their values 1–3 in ValueColumn. The
    ''' table is created before the Try, so DurationUnit exists even if adding columns or rows
    ''' fails. The flag is set only after all three rows are in.
    ''' </summary>
    Private Sub InitializeDurationUnit()

        'This will fill a datatable with the values needed to create the dropdown list for DurationUnit
        _DurationUnit = New DataTable

        Try
            _DurationUnit.Columns.Add("ValueColumn", Type.GetType("System.Int32"))
            _DurationUnit.Columns.Add("DisplayColumn", Type.GetType("System.String"))

            Dim _tRow As DataRow

            _tRow = _DurationUnit.NewRow
            _tRow("ValueColumn") = DurationUnits.DAY
            _tRow("DisplayColumn") = "Day(s)"
            _DurationUnit.Rows.Add(_tRow)

            _tRow = _DurationUnit.NewRow
            _tRow("ValueColumn") = DurationUnits.MONTH
            _tRow("DisplayColumn") = "Month(s)"
            _DurationUnit.Rows.Add(_tRow)

            _tRow = _DurationUnit.NewRow
            _tRow("ValueColumn") = DurationUnits.YEAR
            _tRow("DisplayColumn") = "Year(s)"
            _DurationUnit.Rows.Add(_tRow)

            _InitializeDurationUnit = True
        Catch ex As Exception
            'Display Exception
            RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub

#End Region
End Class
