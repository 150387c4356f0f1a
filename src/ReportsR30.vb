''' <summary>
''' Maps one row of the ST_ReportsR30 table to properties and saves it back. The constructor loads
''' the row for a key when it is not flagged deleted, through SetValues, and otherwise clears the
''' fields through ResetValues. Update inserts under a new GUID when ReportsRAutoID is empty and
''' updates by key otherwise, reporting errors through ShowError rather than throwing. Delete only
''' flags the row with the given key.
''' </summary>
Public Class ReportsR30

    Private _KeyAutoID As String

    Private _ReportsRAutoID As String
    Public Property ReportsRAutoID() As String
        Get
            Return _ReportsRAutoID
        End Get
        Set(ByVal Value As String)
            _ReportsRAutoID = Value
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
    Private _ReplaceVAR As String
    Public Property ReplaceVAR() As String
        Get
            Return _ReplaceVAR
        End Get
        Set(ByVal Value As String)
            _ReplaceVAR = Value
        End Set
    End Property
    Private _ReplaceFLD As String
    Public Property ReplaceFLD() As String
        Get
            Return _ReplaceFLD
        End Get
        Set(ByVal Value As String)
            _ReplaceFLD = Value
        End Set
    End Property
    Private _LoopID As Integer
    Public Property LoopID() As Integer
        Get
            Return _LoopID
        End Get
        Set(ByVal Value As Integer)
            _LoopID = Value
        End Set
    End Property
    Private _ReplacePAD As Integer
    Public Property ReplacePAD() As Integer
        Get
            Return _ReplacePAD
        End Get
        Set(ByVal Value As Integer)
            _ReplacePAD = Value
        End Set
    End Property
    Private _TextAlign As String
    Public Property TextAlign() As String
        Get
            Return _TextAlign
        End Get
        Set(ByVal Value As String)
            _TextAlign = Value
        End Set
    End Property
    Private _ReplaceFormat As String
    Public Property ReplaceFormat() As String
        Get
            Return _ReplaceFormat
        End Get
        Set(ByVal Value As String)
            _ReplaceFormat = Value
        End Set
    End Property
    Private _ReplaceDataType As Integer
    Public Property ReplaceDataType() As Integer
        Get
            Return _ReplaceDataType
        End Get
        Set(ByVal Value As Integer)
            _ReplaceDataType = Value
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
    ''' Every construction runs the query, even for an empty key.
    ''' </summary>
    Sub New(ByVal KeyAutoID As String)
        Try
            Dim dR As OleDb.OleDbDataReader
            Dim strSQL As String

            ' Apostrophes in the key are doubled to keep it one SQL literal, and IsDeleted=0 makes
            ' a soft-deleted row act as missing.
            strSQL = "SELECT TOP 1 * FROM ST_ReportsR30 WHERE ReportsRAutoID = '" & Replace(KeyAutoID, "'", "''") & "' AND IsDeleted=0"
            dR = DB.LoadDataReader(strSQL)
            If dR.Read() Then
                SetValues(dR)
                dR.Close()
            Else
                ' With no row, fields take type defaults, so the object counts as new for Update.
                dR.Close()
                ResetValues()
            End If
        Catch ex As Exception
            ' On an error the requested key is kept, so a later Update on this object issues an
            ' UPDATE for that key rather than an INSERT.
            _ReportsRAutoID = KeyAutoID
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Text columns get apostrophes replaced by acute accents, numeric columns go through Val,
    ''' whose Double result VB narrows into the Integer fields, and IsDeleted is assigned by late
    ''' conversion.
    ''' </summary>
    Private Sub SetValues(ByVal _Reader As OleDb.OleDbDataReader)
        Try
            With _Reader
                _ReportsRAutoID = .Item("ReportsRAutoID").ToString.Replace("'", "´")
                _ReportID = Val(.Item("ReportID"))
                _ReplaceVAR = .Item("ReplaceVAR").ToString.Replace("'", "´")
                _ReplaceFLD = .Item("ReplaceFLD").ToString.Replace("'", "´")
                _LoopID = Val(.Item("LoopID"))
                _ReplacePAD = Val(.Item("ReplacePAD"))
                _TextAlign = .Item("TextAlign").ToString.Replace("'", "´")
                _ReplaceFormat = .Item("ReplaceFormat").ToString.Replace("'", "´")
                _ReplaceDataType = Val(.Item("ReplaceDataType"))
                _IsDeleted = .Item("IsDeleted")
            End With
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Strings become Nothing, numbers 0 and the flag False; the empty ReportsRAutoID is what sends
    ''' Update down the insert path.
    ''' </summary>
    Private Sub ResetValues()
        Try
            _ReportsRAutoID = Nothing
            _ReportID = Nothing
            _ReplaceVAR = Nothing
            _ReplaceFLD = Nothing
            _LoopID = Nothing
            _ReplacePAD = Nothing
            _TextAlign = Nothing
            _ReplaceFormat = Nothing
            _ReplaceDataType = Nothing
            _IsDeleted = Nothing
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Saves all fields: an empty key inserts a new row under a GUID, otherwise the row with the
    ''' key is updated; failures go to ShowError and are not thrown.
    ''' </summary>
    Public Sub Update()
        Try
            ' Apostrophes in the text fields become acute accents so each value stays inside its
            ' single quotes; the Nothing checks avoid calling Replace on null strings.
            If _ReportsRAutoID <> Nothing Then
                _ReportsRAutoID = _ReportsRAutoID.ToString.Replace("'", "´")
            End If
            If _ReplaceVAR <> Nothing Then
                _ReplaceVAR = _ReplaceVAR.ToString.Replace("'", "´")
            End If
            If _ReplaceFLD <> Nothing Then
                _ReplaceFLD = _ReplaceFLD.ToString.Replace("'", "´")
            End If
            If _TextAlign <> Nothing Then
                _TextAlign = _TextAlign.ToString.Replace("'", "´")
            End If
            If _ReplaceFormat <> Nothing Then
                _ReplaceFormat = _ReplaceFormat.ToString.Replace("'", "´")
            End If

            Dim strSQL As String = Nothing

            ' Recorded before the GUID is assigned, because afterwards the key is never empty and
            ' the insert case could not be recognised.
            Dim bIsNew As Boolean = (_ReportsRAutoID = Nothing)
            If _ReportsRAutoID = Nothing Then
                _ReportsRAutoID = System.Guid.NewGuid.ToString
                ' Booleans concatenate as True or False, and IsDeleted is written quoted, as that
                ' text.
                strSQL = "INSERT INTO [ST_ReportsR30]" & _
                            "(ReportsRAutoID,ReportID,ReplaceVAR,ReplaceFLD,LoopID,ReplacePAD,TextAlign,ReplaceFormat,ReplaceDataType,IsDeleted)" & _
                            " VALUES('" & _ReportsRAutoID & "'," & _ReportID & ",'" & _ReplaceVAR & "','" & _ReplaceFLD & "'," & _LoopID & "," & _ReplacePAD & ",'" & _TextAlign & "','" & _ReplaceFormat & "'," & _ReplaceDataType & ",'" & _IsDeleted & "')"
            Else
                ' The key is set to its own value and matched in WHERE, so the row keeps its key.
                strSQL = "UPDATE [ST_ReportsR30] SET " & _
                         "ReportsRAutoID='" & _ReportsRAutoID & "'," & _
                         "ReportID=" & _ReportID & "," & _
                         "ReplaceVAR='" & _ReplaceVAR & "'," & _
                         "ReplaceFLD='" & _ReplaceFLD & "'," & _
                         "LoopID=" & _LoopID & "," & _
                         "ReplacePAD=" & _ReplacePAD & "," & _
                         "TextAlign='" & _TextAlign & "'," & _
                         "ReplaceFormat='" & _ReplaceFormat & "'," & _
                         "ReplaceDataType=" & _ReplaceDataType & "," & _
                         "IsDeleted='" & _IsDeleted & "' WHERE ReportsRAutoID = '" & _ReportsRAutoID & "'"
            End If
            ' When an insert writes no rows the GUID is dropped again, so the object stays new and
            ' another Update retries the INSERT; a failed UPDATE leaves the key in place.
            If DB.Execute(strSQL) = 0 And bIsNew Then _ReportsRAutoID = Nothing
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Soft delete by the given key; it does not touch this object's fields, and the return value
    ''' of DB.Execute is ignored.
    ''' </summary>
    Sub Delete(ByVal KeyAutoID As String)
        Dim strSQL As String
        strSQL = "UPDATE ST_ReportsR30 SET IsDeleted=1 WHERE ReportsRAutoID = '" & Replace(KeyAutoID, "'", "''") & "'"
        DB.Execute(strSQL)
    End Sub

End Class
