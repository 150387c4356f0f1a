Imports System.Data
Imports System.Data.OleDb
''' <summary>
''' Each instance mirrors one ST_Receipt row. It can be filled from the table by key, filled from a
''' DataRow fetched elsewhere, or left blank for a new receipt. Update then inserts or updates
''' depending on whether ReceiptAutoID is empty, and Delete only flags a row.
''' </summary>
Public Class Receipt

    Private _KeyAutoID As String

    Private _ReceiptAutoID As String
    Public Property ReceiptAutoID() As String
        Get
            Return _ReceiptAutoID
        End Get
        Set(ByVal _Value As String)
            _ReceiptAutoID = _Value
        End Set
    End Property
    Private _BatchAutoID As String
    Public Property BatchAutoID() As String
        Get
            Return _BatchAutoID
        End Get
        Set(ByVal _Value As String)
            _BatchAutoID = _Value
        End Set
    End Property
    Private _SerialNumber As Double
    Public Property SerialNumber() As Double
        Get
            Return _SerialNumber
        End Get
        Set(ByVal _Value As Double)
            _SerialNumber = _Value
        End Set
    End Property
    Private _ReferenceAutoID As String
    Public Property ReferenceAutoID() As String
        Get
            Return _ReferenceAutoID
        End Get
        Set(ByVal _Value As String)
            _ReferenceAutoID = _Value
        End Set
    End Property
    Private _ReceiptHeadID As Integer
    Public Property ReceiptHeadID() As Integer
        Get
            Return _ReceiptHeadID
        End Get
        Set(ByVal _Value As Integer)
            _ReceiptHeadID = _Value
        End Set
    End Property
    Private _ReceiptDateTime As DateTime
    Public Property ReceiptDateTime() As DateTime
        Get
            Return _ReceiptDateTime
        End Get
        Set(ByVal _Value As DateTime)
            _ReceiptDateTime = _Value
        End Set
    End Property
    Private _PayModeID As Integer
    Public Property PayModeID() As Integer
        Get
            Return _PayModeID
        End Get
        Set(ByVal _Value As Integer)
            _PayModeID = _Value
        End Set
    End Property
    Private _ReceiptNumber As String
    Public Property ReceiptNumber() As String
        Get
            Return _ReceiptNumber
        End Get
        Set(ByVal _Value As String)
            _ReceiptNumber = _Value
        End Set
    End Property
    Private _ApplicableQuantity As Double
    Public Property ApplicableQuantity() As Double
        Get
            Return _ApplicableQuantity
        End Get
        Set(ByVal _Value As Double)
            _ApplicableQuantity = _Value
        End Set
    End Property
    Private _UnitPrice As Double
    Public Property UnitPrice() As Double
        Get
            Return _UnitPrice
        End Get
        Set(ByVal _Value As Double)
            _UnitPrice = _Value
        End Set
    End Property
    Private _ItemAmount As Double
    Public Property ItemAmount() As Double
        Get
            Return _ItemAmount
        End Get
        Set(ByVal _Value As Double)
            _ItemAmount = _Value
        End Set
    End Property
    Private _Narration As String
    Public Property Narration() As String
        Get
            Return _Narration
        End Get
        Set(ByVal _Value As String)
            _Narration = _Value
        End Set
    End Property
    Private _AuthenticationSignature As String
    Public Property AuthenticationSignature() As String
        Get
            Return _AuthenticationSignature
        End Get
        Set(ByVal _Value As String)
            _AuthenticationSignature = _Value
        End Set
    End Property
    Private _IsDeleted As Boolean
    Public Property IsDeleted() As Boolean
        Get
            Return _IsDeleted
        End Get
        Set(ByVal _Value As Boolean)
            _IsDeleted = _Value
        End Set
    End Property

    ''' <summary>
    ''' No key, or an empty one, since VB compares an empty string equal to Nothing, resets the
    ''' object for a new receipt without any query. Otherwise the row is loaded by key with
    ''' apostrophes doubled, and rows flagged deleted are skipped, so a missing or deleted key also
    ''' ends in reset fields.
    ''' </summary>
    Public Sub New(Optional ByVal KeyAutoID As String = Nothing)
        Try
            If KeyAutoID = Nothing Then
                ResetValues()
                ' Exit Try skips the query because ResetValues has already prepared the fields.
                Exit Try

            End If
            'Load The Receipt Data
            Dim strSql As String = "SELECT TOP 1 * FROM ST_Receipt " _
                                & "WHERE ReceiptAutoID = '" & Replace(KeyAutoID, "'", "''") & "'" _
                                & " AND IsDeleted=0"
            Dim dr As OleDbDataReader
            dr = DLLObjects.DB.LoadDataReader(strSql)
            If dr.Read Then
                SetValues(dr)
                dr.Close()
            Else
                dr.Close()
                ResetValues()
            End If

        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the object from an existing DataRow without a query of its own. A Nothing row leaves
    ''' every field at its type default, so ReceiptDateTime is DateTime.MinValue here rather than
    ''' the time ResetValues would set.
    ''' </summary>
    Public Sub New(ByVal drDataRow As DataRow)
        Try
            If drDataRow Is Nothing Then
                Exit Try
            End If
            SetValues(drDataRow)
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
    ''' <summary>
    ''' Copies the reader's current row and replaces apostrophes in text columns with an acute
    ''' accent, to match what Update writes. Val reads the leading number, so 3.5 converts and
    ''' non-numeric text gives 0. CDate has no such fallback and throws on a value it cannot read,
    ''' which ends the copy and leaves the later fields as they were.
    ''' </summary>
    Private Sub SetValues(ByVal _Reader As OleDbDataReader)
        Try
            With _Reader
                _ReceiptAutoID = .Item("ReceiptAutoID").ToString.Replace("'", "´")
                _BatchAutoID = .Item("BatchAutoID").ToString.Replace("'", "´")
                _SerialNumber = Val(.Item("SerialNumber"))
                _ReferenceAutoID = .Item("ReferenceAutoID").ToString.Replace("'", "´")
                _ReceiptHeadID = Val(.Item("ReceiptHeadID"))
                _ReceiptDateTime = CDate(.Item("ReceiptDateTime"))
                _PayModeID = Val(.Item("PayModeID"))
                _ReceiptNumber = .Item("ReceiptNumber").ToString.Replace("'", "´")
                _ApplicableQuantity = Val(.Item("ApplicableQuantity"))
                _UnitPrice = Val(.Item("UnitPrice"))
                _ItemAmount = Val(.Item("ItemAmount"))
                _Narration = .Item("Narration").ToString.Replace("'", "´")
                _AuthenticationSignature = .Item("AuthenticationSignature").ToString.Replace("'", "´")
                _IsDeleted = CBool(.Item("IsDeleted"))
            End With
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
    ''' <summary>
    ''' Same column mapping as the reader overload, except that each numeric value is turned to text
    ''' first and Val then parses that string.
    ''' </summary>
    Private Sub SetValues(ByVal drDataRow As DataRow)
        Try
            With drDataRow
                _ReceiptAutoID = .Item("ReceiptAutoID").ToString.Replace("'", "´")
                _BatchAutoID = .Item("BatchAutoID").ToString.Replace("'", "´")
                _ReferenceAutoID = .Item("ReferenceAutoID").ToString.Replace("'", "´")
                _ReceiptHeadID = Val(.Item("ReceiptHeadID").ToString)
                _ReceiptDateTime = CDate(.Item("ReceiptDateTime"))
                _PayModeID = Val(.Item("PayModeID").ToString)
                _ReceiptNumber = .Item("ReceiptNumber").ToString.Replace("'", "´")
                _ApplicableQuantity = Val(.Item("ApplicableQuantity").ToString)
                _UnitPrice = Val(.Item("UnitPrice").ToString)
                _ItemAmount = Val(.Item("ItemAmount").ToString)
                _Narration = .Item("Narration").ToString.Replace("'", "´")
                _AuthenticationSignature = .Item("AuthenticationSignature").ToString.Replace("'", "´")
                _IsDeleted = CBool(.Item("IsDeleted"))
            End With
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
    ''' <summary>
    ''' Prepares a blank receipt: the keys become Nothing so that Update inserts, numbers become 0,
    ''' IsDeleted becomes False, and ReceiptDateTime takes the value from GetDateTime. That value is
    ''' read first, so a failure there leaves every field untouched.
    ''' </summary>
    Private Sub ResetValues()
        Try
            Dim datDateTime As Date = DLLObjects.DB.GetDateTime()
            _ReceiptAutoID = Nothing
            _BatchAutoID = Nothing
            _SerialNumber = Nothing
            _ReferenceAutoID = Nothing
            _ReceiptHeadID = Nothing
            _ReceiptDateTime = datDateTime
            _PayModeID = Nothing
            _ReceiptNumber = Nothing
            _ApplicableQuantity = Nothing
            _UnitPrice = Nothing
            _ItemAmount = Nothing
            _Narration = Nothing
            _AuthenticationSignature = Nothing
            _IsDeleted = Nothing
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
    ''' <summary>
    ''' NewKeyID is used only when the receipt is new, which lets the caller choose the key; for an
    ''' existing receipt it is ignored. Apostrophes in the text fields are replaced in the fields
    ''' themselves, so the object keeps the substituted text.
    ''' </summary>
    Public Sub Update(Optional ByVal NewKeyID As String = Nothing)
        Try
            'Prepare the values for update
            If _ReceiptAutoID <> Nothing Then _ReceiptAutoID = _ReceiptAutoID.ToString.Replace("'", "´")
            If _BatchAutoID <> Nothing Then _BatchAutoID = _BatchAutoID.ToString.Replace("'", "´")
            If _ReferenceAutoID <> Nothing Then _ReferenceAutoID = _ReferenceAutoID.ToString.Replace("'", "´")
            If _ReceiptNumber <> Nothing Then _ReceiptNumber = _ReceiptNumber.ToString.Replace("'", "´")
            If _Narration <> Nothing Then _Narration = _Narration.ToString.Replace("'", "´")
            If _AuthenticationSignature <> Nothing Then _AuthenticationSignature = _AuthenticationSignature.ToString.Replace("'", "´")

            Dim strSql As String = Nothing
            ' Both Nothing and an empty key count as new. The flag is taken before a key is
            ' assigned below, so the check at the end still knows an INSERT was attempted.
            Dim bIsNew As Boolean = (_ReceiptAutoID = Nothing)
            If _ReceiptAutoID = Nothing Then ' This is a first record to add
                If NewKeyID = Nothing Then
                    _ReceiptAutoID = System.Guid.NewGuid.ToString()
                Else
                    ' A supplied key gets the same apostrophe substitution as the other text
                    ' fields.
                    _ReceiptAutoID = NewKeyID.Replace("'", "´")
                End If
                ' ReceiptDateTime is written as day, abbreviated English month name and year, with
                ' a 24-hour time. The invariant culture keeps the month name the same on every
                ' machine. The Doubles also use the invariant culture, so 1234.5 is written 1234.5
                ' and not 1234,5 where a comma is the local decimal mark. IsDeleted is
                ' concatenated as True or False.
                strSql = "INSERT INTO [ST_Receipt](" _
                                        & "ReceiptAutoID," _
                                        & "BatchAutoID," _
                                        & "ReferenceAutoID," _
                                        & "ReceiptHeadID," _
                                        & "ReceiptDateTime," _
                                        & "PayModeID," _
                                        & "ReceiptNumber," _
                                        & "ApplicableQuantity," _
                                        & "UnitPrice," _
                                        & "ItemAmount," _
                                        & "Narration," _
                                        & "AuthenticationSignature," _
                                        & "IsDeleted" _
                                        & ") VALUES(" _
                                        & "'" & _ReceiptAutoID & "'," _
                                        & "'" & _BatchAutoID & "'," _
                                        & "'" & _ReferenceAutoID & "'," _
                                        & _ReceiptHeadID & "," _
                                        & "'" & _ReceiptDateTime.ToString("dd-MMM-yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "'," _
                                        & _PayModeID & "," _
                                        & "'" & _ReceiptNumber & "'," _
                                        & _ApplicableQuantity.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," _
                                        & _UnitPrice.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," _
                                        & _ItemAmount.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," _
                                        & "'" & _Narration & "'," _
                                        & "'" & _AuthenticationSignature & "'," _
                                        & _IsDeleted _
                                        & ")"
            Else
                ' Every listed column is set from the fields, including the key to its own value,
                ' and the row is matched on ReceiptAutoID; dates and numbers are formatted as in
                ' the INSERT.
                strSql = "UPDATE [ST_Receipt] SET " _
                                         & "ReceiptAutoID='" & _ReceiptAutoID & "'," _
                                         & "BatchAutoID='" & _BatchAutoID & "'," _
                                         & "ReferenceAutoID='" & _ReferenceAutoID & "'," _
                                         & "ReceiptHeadID=" & _ReceiptHeadID & "," _
                                         & "ReceiptDateTime='" & _ReceiptDateTime.ToString("dd-MMM-yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "'," _
                                         & "PayModeID=" & _PayModeID & "," _
                                         & "ReceiptNumber='" & _ReceiptNumber & "'," _
                                         & "ApplicableQuantity=" & _ApplicableQuantity.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," _
                                         & "UnitPrice=" & _UnitPrice.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," _
                                         & "ItemAmount=" & _ItemAmount.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," _
                                         & "Narration='" & _Narration & "'," _
                                         & "AuthenticationSignature='" & _AuthenticationSignature & "'," _
                                         & "IsDeleted=" & _IsDeleted _
                                         & " WHERE ReceiptAutoID = '" & _ReceiptAutoID & "'"

            End If
            ' When Execute returns 0 for an insert, the key is cleared whether it was generated or
            ' supplied. The object then counts as new again and a later Update retries the INSERT;
            ' NewKeyID must be passed again to reuse the same key.
            If DLLObjects.DB.Execute(strSql) = 0 And bIsNew Then _ReceiptAutoID = Nothing
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
    ''' <summary>
    ''' Sets IsDeleted=1 on the row with the given key, with apostrophes in the key doubled. The
    ''' constructor's IsDeleted=0 filter then hides that row. This instance's own fields are not
    ''' changed, and errors from Execute are not caught here.
    ''' </summary>
    Public Sub Delete(ByVal KeyAutoID As String)
        Dim strSql As String = "UPDATE ST_Receipt SET IsDeleted=1 WHERE ReceiptAutoID = '" & Replace(KeyAutoID, "'", "''") & "'"
        DLLObjects.DB.Execute(strSql)
    End Sub
End Class
