''' <summary>
''' Maps one row of the ST_ReceiptH table to properties and saves it back. A constructor fills the
''' fields through SetValues in one of two ways. It either looks up a key, skipping rows flagged
''' deleted, or copies a DataRow. It falls back to ResetValues when there is no key or no match.
''' Update inserts or updates depending on whether ReceiptHeadAutoID is empty, and Delete only sets
''' the deleted flag. Apostrophes in text are turned into acute accents so values can sit inside
''' single-quoted SQL literals.
''' </summary>
Public Class ReceiptH

    Private _KeyAutoID As String

    Private _ReceiptHeadAutoID As String
    Public Property ReceiptHeadAutoID() As String
        Get
            Return _ReceiptHeadAutoID
        End Get
        Set(ByVal Value As String)
            _ReceiptHeadAutoID = Value
        End Set
    End Property
    Private _ReceiptHeadID As Integer
    Public Property ReceiptHeadID() As Integer
        Get
            Return _ReceiptHeadID
        End Get
        Set(ByVal Value As Integer)
            _ReceiptHeadID = Value
        End Set
    End Property
    Private _ReceiptTitle As String
    Public Property ReceiptTitle() As String
        Get
            Return _ReceiptTitle
        End Get
        Set(ByVal Value As String)
            _ReceiptTitle = Value
        End Set
    End Property
    ''' <summary>
    ''' Sent to SQL with the invariant culture, so 12.5 is written as 12.5 even where the local
    ''' decimal separator is a comma.
    ''' </summary>
    Private _DefaultAmount As Double
    Public Property DefaultAmount() As Double
        Get
            Return _DefaultAmount
        End Get
        Set(ByVal Value As Double)
            _DefaultAmount = Value
        End Set
    End Property
    Private _VoucherTypeID As Integer
    Public Property VoucherTypeID() As Integer
        Get
            Return _VoucherTypeID
        End Get
        Set(ByVal Value As Integer)
            _VoucherTypeID = Value
        End Set
    End Property
    Private _IsNarrationRequired As Boolean
    Public Property IsNarrationRequired() As Boolean
        Get
            Return _IsNarrationRequired
        End Get
        Set(ByVal Value As Boolean)
            _IsNarrationRequired = Value
        End Set
    End Property
    Private _DisplayOrder As Integer
    Public Property DisplayOrder() As Integer
        Get
            Return _DisplayOrder
        End Get
        Set(ByVal Value As Integer)
            _DisplayOrder = Value
        End Set
    End Property
    Private _IsDeleted As Boolean
    Public Property IsDeleted() As Boolean
        Get
            Return _IsDeleted
        End Get
        Set(ByVal Value As Boolean)
            _IsDeleted = Value
        End Set
    End Property

    ''' <summary>
    ''' VB compares a string with Nothing as if it were empty, so both Nothing and "" skip the query
    ''' and give an empty object.
    ''' </summary>
    Sub New(Optional ByVal KeyAutoID As String = Nothing)
        Try
            If KeyAutoID = Nothing Then ' Does User specifies the AUTO ID when creating the object?
                ResetValues()
                Exit Sub
            End If
            Dim dR As OleDb.OleDbDataReader
            Dim strSQL As String

            ' Doubling apostrophes keeps the key one SQL literal, and IsDeleted=0 makes a
            ' soft-deleted row look not found.
            strSQL = "SELECT TOP 1 * FROM ST_ReceiptH WHERE ReceiptHeadAutoID = '" & Replace(KeyAutoID, "'", "''") & "' AND IsDeleted=0"
            dR = DB.LoadDataReader(strSQL)
            ' No match leaves the type defaults, so a later Update inserts a new row with a fresh
            ' key.
            If dR.Read() Then
                SetValues(dR)
                dR.Close()
            Else
                dR.Close()
                ResetValues()
            End If
        Catch ex As Exception
            ' Errors go to ShowError and the constructor still returns, with whatever fields were
            ' already set.
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Uses an already fetched row with no query; a Nothing row leaves every field at its type
    ''' default.
    ''' </summary>
    Sub New(ByVal drDataRow As DataRow)
        Try
            If drDataRow Is Nothing = False Then
                SetValues(drDataRow)
            End If
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Val returns a Double that VB narrows into the Integer fields, and the Boolean columns are
    ''' assigned through late conversion; this mapping must match the DataRow overload column for
    ''' column.
    ''' </summary>
    Private Sub SetValues(ByVal _Reader As OleDb.OleDbDataReader)
        Try
            With _Reader
                _ReceiptHeadAutoID = .Item("ReceiptHeadAutoID").ToString.Replace("'", "´")
                _ReceiptHeadID = Val(.Item("ReceiptHeadID"))
                _ReceiptTitle = .Item("ReceiptTitle").ToString.Replace("'", "´")
                _DefaultAmount = Val(.Item("DefaultAmount"))
                _VoucherTypeID = Val(.Item("VoucherTypeID"))
                _IsNarrationRequired = .Item("IsNarrationRequired")
                _DisplayOrder = Val(.Item("DisplayOrder"))
                _IsDeleted = .Item("IsDeleted")
            End With
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub SetValues(ByVal drDataRow As DataRow)
        Try
            With drDataRow
                _ReceiptHeadAutoID = .Item("ReceiptHeadAutoID").ToString.Replace("'", "´")
                _ReceiptHeadID = Val(.Item("ReceiptHeadID"))
                _ReceiptTitle = .Item("ReceiptTitle").ToString.Replace("'", "´")
                _DefaultAmount = Val(.Item("DefaultAmount"))
                _VoucherTypeID = Val(.Item("VoucherTypeID"))
                _IsNarrationRequired = .Item("IsNarrationRequired")
                _DisplayOrder = Val(.Item("DisplayOrder"))
                _IsDeleted = .Item("IsDeleted")
            End With
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Strings become Nothing, numbers 0 and flags False; the empty key is what makes Update
    ''' insert.
    ''' </summary>
    Private Sub ResetValues()
        Try
            Dim dtNow As Date = DB.GetDateTime

            _ReceiptHeadAutoID = Nothing
            _ReceiptHeadID = Nothing
            _ReceiptTitle = Nothing
            _DefaultAmount = Nothing
            _VoucherTypeID = Nothing
            _IsNarrationRequired = Nothing
            _DisplayOrder = Nothing
            _IsDeleted = Nothing

        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Inserts when ReceiptHeadAutoID is Nothing or empty, otherwise updates the row with that key;
    ''' NewKeyID only matters for an insert, and without it a new GUID string becomes the key.
    ''' </summary>
    Public Sub Update(Optional ByVal NewKeyID As String = Nothing)
        Try
            ' The Nothing check avoids calling Replace on a null string.
            If _ReceiptHeadAutoID <> Nothing Then
                _ReceiptHeadAutoID = _ReceiptHeadAutoID.ToString.Replace("'", "´")
            End If
            If _ReceiptTitle <> Nothing Then
                _ReceiptTitle = _ReceiptTitle.ToString.Replace("'", "´")
            End If

            Dim strSQL As String = Nothing

            ' Taken before a key is assigned below, since afterwards the new-row case can no
            ' longer be told apart.
            Dim bIsNew As Boolean = (_ReceiptHeadAutoID = Nothing)
            If _ReceiptHeadAutoID = Nothing Then
                If NewKeyID = Nothing Then
                    _ReceiptHeadAutoID = System.Guid.NewGuid.ToString
                Else
                    _ReceiptHeadAutoID = NewKeyID.ToString.Replace("'", "´")
                End If

                ' Booleans concatenate as the text True or False.
                strSQL = "INSERT INTO [ST_ReceiptH]" & _
                            "(ReceiptHeadAutoID,ReceiptHeadID,ReceiptTitle,DefaultAmount,VoucherTypeID,IsNarrationRequired,DisplayOrder,IsDeleted)" & _
                            " VALUES('" & _ReceiptHeadAutoID & "'," & _ReceiptHeadID & ",'" & _ReceiptTitle & "'," & _DefaultAmount.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                            "," & _VoucherTypeID & "," & _IsNarrationRequired & "," & _DisplayOrder & "," & _IsDeleted & ")"
            Else
                strSQL = "UPDATE [ST_ReceiptH] SET " & _
                         "ReceiptHeadAutoID='" & _ReceiptHeadAutoID & "'," & _
                         "ReceiptHeadID=" & _ReceiptHeadID & "," & _
                         "ReceiptTitle='" & _ReceiptTitle & "'," & _
                         "DefaultAmount=" & _DefaultAmount.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & _
                         "VoucherTypeID=" & _VoucherTypeID & "," & _
                         "IsNarrationRequired=" & _IsNarrationRequired & "," & _
                         "DisplayOrder=" & _DisplayOrder & "," & _
                         "IsDeleted=" & _IsDeleted & " WHERE ReceiptHeadAutoID = '" & _ReceiptHeadAutoID & "'"
            End If
            ' If the insert affects no rows, the key is cleared again so the object stays new and
            ' a repeated Update retries the INSERT instead of updating a missing row.
            If DB.Execute(strSQL) = 0 And bIsNew Then _ReceiptHeadAutoID = Nothing
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Soft delete by key: the row stays in the table and this object's fields are not changed.
    ''' </summary>
    Sub Delete(ByVal KeyAutoID As String)
        Dim strSQL As String
        strSQL = "UPDATE ST_ReceiptH SET IsDeleted=1 WHERE ReceiptHeadAutoID = '" & Replace(KeyAutoID, "'", "''") & "'"
        DB.Execute(strSQL)
    End Sub

End Class
