''' <summary>
''' Maps one row of the ST_ReportsM30 table to properties and saves it back, and it needs a key to
''' load. The constructor reads the matching row that is not flagged deleted through SetValues, or
''' resets the fields through ResetValues when there is none. Update inserts under a new GUID when
''' ReportMAutoID is empty and otherwise updates by key. It throws when nothing is written, so
''' callers must be ready to handle the exception. Delete only sets the deleted flag on the row with
''' the given key.
''' </summary>
Public Class ReportsM30

    Private _KeyAutoID As String

    Private _ReportMAutoID As String
    Public Property ReportMAutoID() As String
        Get
            Return _ReportMAutoID
        End Get
        Set(ByVal Value As String)
            _ReportMAutoID = Value
        End Set
    End Property
    Private _ApplicationAutoID As String
    Public Property ApplicationAutoID() As String
        Get
            Return _ApplicationAutoID
        End Get
        Set(ByVal Value As String)
            _ApplicationAutoID = Value
        End Set
    End Property
    Private _ReportID As Integer
    Public Property ReportID() As Integer
        Get
            Return _ReportID
        End Get
        Set(ByVal Value As Integer)
            _ReportID = Value
        End Set
    End Property
    Private _ReportOrder As Integer
    Public Property ReportOrder() As Integer
        Get
            Return _ReportOrder
        End Get
        Set(ByVal Value As Integer)
            _ReportOrder = Value
        End Set
    End Property
    Private _ReportTitle As String
    Public Property ReportTitle() As String
        Get
            Return _ReportTitle
        End Get
        Set(ByVal Value As String)
            _ReportTitle = Value
        End Set
    End Property
    ''' <summary>
    ''' ReportText is written with an N prefix, so the database receives it as a national (Unicode)
    ''' string literal.
    ''' </summary>
    Private _ReportText As String
    Public Property ReportText() As String
        Get
            Return _ReportText
        End Get
        Set(ByVal Value As String)
            _ReportText = Value
        End Set
    End Property
    Private _LoopCount As Integer
    Public Property LoopCount() As Integer
        Get
            Return _LoopCount
        End Get
        Set(ByVal Value As Integer)
            _LoopCount = Value
        End Set
    End Property
    Private _ReportModeID As Integer
    Public Property ReportModeID() As Integer
        Get
            Return _ReportModeID
        End Get
        Set(ByVal Value As Integer)
            _ReportModeID = Value
        End Set
    End Property
    Private _CompanyID As String
    Public Property CompanyID() As String
        Get
            Return _CompanyID
        End Get
        Set(ByVal Value As String)
            _CompanyID = Value
        End Set
    End Property
    Private _LocationID As String
    Public Property LocationID() As String
        Get
            Return _LocationID
        End Get
        Set(ByVal Value As String)
            _LocationID = Value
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
    ''' There is no empty-key shortcut: every construction runs the query, and a key that matches no
    ''' live row leaves the type defaults so Update will insert.
    ''' </summary>
    Sub New(ByVal KeyAutoID As String)
        Try
            Dim dR As OleDb.OleDbDataReader
            Dim strSQL As String

            ' Apostrophes in the key are doubled for the literal, and IsDeleted=0 hides
            ' soft-deleted rows.
            strSQL = "SELECT TOP 1 * FROM ST_ReportsM30 WHERE ReportMAutoID = '" & Replace(KeyAutoID, "'", "''") & "' AND IsDeleted=0"
            dR = DB.LoadDataReader(strSQL)
            If dR.Read() Then
                SetValues(dR)
                dR.Close()
            Else
                dR.Close()
                ResetValues()
            End If
        Catch ex As Exception
            ' Errors are shown and swallowed, so the caller gets an object that may be partly
            ' filled.
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Text columns get apostrophes turned into acute accents and numeric columns go through Val,
    ''' whose Double result VB narrows to Integer; IsDeleted is assigned by late conversion.
    ''' </summary>
    Private Sub SetValues(ByVal _Reader As OleDb.OleDbDataReader)
        Try
            With _Reader
                _ReportMAutoID = .Item("ReportMAutoID").ToString.Replace("'", "´")
                _ApplicationAutoID = .Item("ApplicationAutoID").ToString.Replace("'", "´")
                _ReportID = Val(.Item("ReportID"))
                _ReportOrder = Val(.Item("ReportOrder"))
                _ReportTitle = .Item("ReportTitle").ToString.Replace("'", "´")
                _ReportText = .Item("ReportText").ToString.Replace("'", "´")
                _LoopCount = Val(.Item("LoopCount"))
                _ReportModeID = Val(.Item("ReportModeID"))
                _CompanyID = .Item("CompanyID").ToString.Replace("'", "´")
                _LocationID = .Item("LocationID").ToString.Replace("'", "´")
                _IsDeleted = .Item("IsDeleted")
            End With
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Sets strings to Nothing, numbers to 0 and the flag to False; the empty ReportMAutoID marks
    ''' the object as unsaved.
    ''' </summary>
    Private Sub ResetValues()
        Try
            _ReportMAutoID = Nothing
            _ApplicationAutoID = Nothing
            _ReportID = Nothing
            _ReportOrder = Nothing
            _ReportTitle = Nothing
            _ReportText = Nothing
            _LoopCount = Nothing
            _ReportModeID = Nothing
            _CompanyID = Nothing
            _LocationID = Nothing
            _IsDeleted = Nothing
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Saves all fields and throws on failure instead of showing the error. blnNew is declared
    ''' outside the Try so the Catch block can undo the key it generated.
    ''' </summary>
    Public Sub Update()
        Dim blnNew As Boolean = False
        Try
            ' Each text field has apostrophes turned into acute accents before being quoted in
            ' SQL; the Nothing checks avoid calling Replace on null strings.
            If _ReportMAutoID <> Nothing Then
                _ReportMAutoID = _ReportMAutoID.ToString.Replace("'", "´")
            End If
            If _ApplicationAutoID <> Nothing Then
                _ApplicationAutoID = _ApplicationAutoID.ToString.Replace("'", "´")
            End If
            If _ReportTitle <> Nothing Then
                _ReportTitle = _ReportTitle.ToString.Replace("'", "´")
            End If
            If _ReportText <> Nothing Then
                _ReportText = _ReportText.ToString.Replace("'", "´")
            End If
            If _CompanyID <> Nothing Then
                _CompanyID = _CompanyID.ToString.Replace("'", "´")
            End If
            If _LocationID <> Nothing Then
                _LocationID = _LocationID.ToString.Replace("'", "´")
            End If

            Dim strSQL As String = Nothing

            ' A Nothing or empty key selects the insert path; the GUID is assigned before the SQL
            ' is built because the statement embeds it.
            If _ReportMAutoID = Nothing Then
                _ReportMAutoID = System.Guid.NewGuid.ToString
                blnNew = True
                ' IsDeleted is quoted here, so it goes in as the text True or False rather than a
                ' number.
                strSQL = "INSERT INTO [ST_ReportsM30]" & _
                            "(ReportMAutoID,ApplicationAutoID,ReportID,ReportOrder,ReportTitle,ReportText,LoopCount,ReportModeID,CompanyID,LocationID,IsDeleted)" & _
                            " VALUES('" & _ReportMAutoID & "','" & _ApplicationAutoID & "'," & _ReportID & "," & _ReportOrder & ",'" & _ReportTitle & "',N'" & _ReportText & "'," & _LoopCount & "," & _ReportModeID & ",'" & _CompanyID & "','" & _LocationID & "','" & _IsDeleted & "')"
            Else
                ' The key is both set and matched in WHERE, so an existing row keeps its key.
                strSQL = "UPDATE [ST_ReportsM30] SET " & _
                         "ReportMAutoID='" & _ReportMAutoID & "'," & _
                         "ApplicationAutoID='" & _ApplicationAutoID & "'," & _
                         "ReportID=" & _ReportID & "," & _
                         "ReportOrder=" & _ReportOrder & "," & _
                         "ReportTitle='" & _ReportTitle & "'," & _
                         "ReportText=N'" & _ReportText & "'," & _
                         "LoopCount=" & _LoopCount & "," & _
                         "ReportModeID=" & _ReportModeID & "," & _
                         "CompanyID='" & _CompanyID & "'," & _
                         "LocationID='" & _LocationID & "'," & _
                         "IsDeleted='" & _IsDeleted & "' WHERE ReportMAutoID = '" & _ReportMAutoID & "'"
            End If
            ' DB.Execute shows a database error itself and returns 0.
            If DB.Execute(strSQL) = 0 Then Throw New DataException("'" & _ReportTitle & "' was not saved.")
        Catch ex As Exception
            ' Clearing the generated key keeps the object new, so calling Update again retries an
            ' INSERT instead of updating a row that was never written; Throw without an argument
            ' passes the original exception and its stack trace on to the caller.
            If blnNew Then
                _ReportMAutoID = Nothing
            End If
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Soft delete by the given key; the return value of DB.Execute is ignored and this object's
    ''' fields stay as they are.
    ''' </summary>
    Sub Delete(ByVal KeyAutoID As String)
        Dim strSQL As String
        strSQL = "UPDATE ST_ReportsM30 SET IsDeleted=1 WHERE ReportMAutoID = '" & Replace(KeyAutoID, "'", "''") & "'"
        DB.Execute(strSQL)
    End Sub

End Class
