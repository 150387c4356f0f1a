' Loads one ST_InvoiceGroup row by key into private fields exposed as read-write properties, and
' writes them back. The constructor reads the row through an OleDb data reader for SetValues to
' copy; with no matching non-deleted row, ResetValues blanks the fields instead. Update then
' chooses by the key: an empty key means an INSERT under a fresh GUID, and a set key means an
' UPDATE of that row. Delete only flags a row as deleted, by whatever key it is given.
Imports System.Data.OleDb

Public Class clsInvoiceGroup

    Private _KeyAutoID As String


    ''' <summary>
    ''' Each field mirrors a column, and the properties get and set it with no checks, so any value
    ''' set reaches the SQL in Update.
    ''' </summary>
    Private _InvoiceGroupAutoID As String
    Private _InvoiceGroupID As Integer
    Private _InvoiceGroupTitle As String
    Private _InvoiceTempletID As Integer
    Private _InvoiceStartNumber As Integer
    Private _InvoiceNumberFormat As Integer
    Private _InvoiceStartDate As Date
    Private _InvoicePrefix As String
    Private _InvoiceResetTypeID As Integer
    Private _IsDeleted As Boolean

    Public Property InvoiceGroupAutoID() As String
        Get
            Return _InvoiceGroupAutoID
        End Get
        Set(ByVal Value As String)
            Me._InvoiceGroupAutoID = Value
        End Set
    End Property

    Public Property InvoiceGroupID() As Integer
        Get
            Return _InvoiceGroupID
        End Get
        Set(ByVal Value As Integer)
            Me._InvoiceGroupID = Value
        End Set
    End Property

    Public Property InvoiceGroupTitle() As String
        Get
            Return _InvoiceGroupTitle
        End Get
        Set(ByVal Value As String)
            Me._InvoiceGroupTitle = Value
        End Set
    End Property

    Public Property InvoiceTempletID() As Integer
        Get
            Return _InvoiceTempletID
        End Get
        Set(ByVal Value As Integer)
            Me._InvoiceTempletID = Value
        End Set
    End Property

    Public Property InvoiceStartNumber() As Integer
        Get
            Return _InvoiceStartNumber
        End Get
        Set(ByVal Value As Integer)
            Me._InvoiceStartNumber = Value
        End Set
    End Property

    Public Property InvoiceNumberFormat() As Integer
        Get
            Return _InvoiceNumberFormat
        End Get
        Set(ByVal Value As Integer)
            Me._InvoiceNumberFormat = Value
        End Set
    End Property

    Public Property InvoiceStartDate() As Date
        Get
            Return _InvoiceStartDate
        End Get
        Set(ByVal Value As Date)
            Me._InvoiceStartDate = Value
        End Set
    End Property

    Public Property InvoicePrefix() As String
        Get
            Return _InvoicePrefix
        End Get
        Set(ByVal Value As String)
            Me._InvoicePrefix = Value
        End Set
    End Property

    Public Property InvoiceResetTypeID() As Integer
        Get
            Return _InvoiceResetTypeID
        End Get
        Set(ByVal Value As Integer)
            Me._InvoiceResetTypeID = Value
        End Set
    End Property

    Public Property IsDeleted() As Boolean
        Get
            Return _IsDeleted
        End Get
        Set(ByVal Value As Boolean)
            Me._IsDeleted = Value
        End Set
    End Property


    ''' <summary>
    ''' Only rows with IsDeleted=0 load, so an unknown or deleted key leaves InvoiceGroupAutoID
    ''' Nothing, and a later Update inserts a new group. The reader is closed in both branches;
    ''' SetValues handles its own errors, so the close after it is still reached.
    ''' </summary>
    Public Sub New(ByVal KeyAutoID As String)

        Try
            Dim sSQL As String = ""
            sSQL &= "SELECT TOP 1 * FROM ST_InvoiceGroup WHERE InvoiceGroupAutoID = '" & Replace(KeyAutoID, "'", "''") & "' AND IsDeleted=0"
            Dim DR As OleDbDataReader = DLLObjects.DB.LoadDataReader(sSQL)
            If DR.Read Then
                Call SetValues(DR)
                DR.Close()
            Else
                DR.Close()
                Call ResetValues()
            End If

        Catch ex As Exception
            ShowError(Err())
        End Try

    End Sub

    ''' <summary>
    ''' Text columns get apostrophes replaced by ´, and numeric columns go through Val, so a
    ''' non-numeric value becomes 0.
    ''' </summary>
    Private Sub SetValues(ByVal _Reader As OleDbDataReader)
        Try
            With _Reader

                _InvoiceGroupAutoID = .Item("InvoiceGroupAutoID").ToString.Replace("'", "´")
                _InvoiceGroupID = Val(.Item("InvoiceGroupID"))
                _InvoiceGroupTitle = .Item("InvoiceGroupTitle").ToString.Replace("'", "´")
                _InvoiceTempletID = Val(.Item("InvoiceTempletID"))
                _InvoiceStartNumber = Val(.Item("InvoiceStartNumber"))
                _InvoiceNumberFormat = Val(.Item("InvoiceNumberFormat"))
                ' A null date is skipped and keeps the field's value. A null flag throws, and the
                ' fields after it keep their old values.
                If IsDate(.Item("InvoiceStartDate")) Then _InvoiceStartDate = CDate(.Item("InvoiceStartDate"))
                _InvoicePrefix = .Item("InvoicePrefix").ToString.Replace("'", "´")
                _InvoiceResetTypeID = Val(.Item("InvoiceResetTypeID"))
                _IsDeleted = .Item("IsDeleted")

            End With
        Catch ex As Exception
            ShowError(Err())
        End Try
    End Sub

    ''' <summary>
    ''' Blank state for a missing row: strings Nothing, numbers 0, IsDeleted False, and the start
    ''' date from the local clock's Now.
    ''' </summary>
    Private Sub ResetValues()

        Try
            _InvoiceGroupAutoID = Nothing
            _InvoiceGroupID = Nothing
            _InvoiceGroupTitle = Nothing
            _InvoiceTempletID = Nothing
            _InvoiceStartNumber = Nothing
            _InvoiceNumberFormat = Nothing
            _InvoiceStartDate = Now
            _InvoicePrefix = Nothing
            _InvoiceResetTypeID = Nothing
            _IsDeleted = Nothing
        Catch ex As Exception
            ShowError(Err())
        End Try

    End Sub

    ''' <summary>
    ''' Apostrophes in the text fields are replaced by ´ on the object itself before the SQL is
    ''' built, so they cannot end the quoted literals.
    ''' </summary>
    Public Sub Update()

        Dim bIsNew As Boolean = False
        Try

            If _InvoiceGroupAutoID <> Nothing Then _InvoiceGroupAutoID = _InvoiceGroupAutoID.ToString.Replace("'", "´")
            If _InvoiceGroupTitle <> Nothing Then _InvoiceGroupTitle = _InvoiceGroupTitle.ToString.Replace("'", "´")
            If _InvoicePrefix <> Nothing Then _InvoicePrefix = _InvoicePrefix.ToString.Replace("'", "´")


            Dim sSQL As String = Nothing
            ' Nothing or an empty key means the object has not been saved.
            If _InvoiceGroupAutoID = Nothing Then
                ' After a successful insert the new key is kept on the object, so a second Update
                ' call takes the UPDATE branch and does not insert a duplicate row.
                _InvoiceGroupAutoID = Guid.NewGuid.ToString
                bIsNew = True
                ' Dates use the invariant dd-MMM-yyyy HH:mm:ss form, so month names stay English
                ' on any culture; integers are concatenated as they are, so a start number of 1000
                ' is written as 1000. InvoiceGroupID is written by neither statement.
                sSQL = "INSERT INTO [ST_InvoiceGroup](InvoiceGroupAutoID,InvoiceGroupTitle,InvoiceTempletID,InvoiceStartNumber,InvoiceNumberFormat,InvoiceStartDate,InvoicePrefix,InvoiceResetTypeID,IsDeleted) VALUES(" _
                & "'" & _InvoiceGroupAutoID & "'," _
                & "'" & _InvoiceGroupTitle & "'," _
                & "" & _InvoiceTempletID & "," _
                & "" & _InvoiceStartNumber & "," _
                & "" & _InvoiceNumberFormat & "," _
                & "'" & _InvoiceStartDate.ToString("dd-MMM-yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "'," _
                & "'" & _InvoicePrefix & "'," _
                & "" & _InvoiceResetTypeID & "," _
                & "" & _IsDeleted & ")"
            Else
                sSQL = "UPDATE [ST_InvoiceGroup] SET " _
                & "InvoiceGroupAutoID='" & _InvoiceGroupAutoID & "'," _
                & "InvoiceGroupTitle='" & _InvoiceGroupTitle & "'," _
                & "InvoiceTempletID=" & _InvoiceTempletID & "," _
                & "InvoiceStartNumber=" & _InvoiceStartNumber & "," _
                & "InvoiceNumberFormat=" & _InvoiceNumberFormat & "," _
                & "InvoiceStartDate='" & _InvoiceStartDate.ToString("dd-MMM-yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "'," _
                & "InvoicePrefix='" & _InvoicePrefix & "'," _
                & "InvoiceResetTypeID=" & _InvoiceResetTypeID & "," _
                & "IsDeleted=" & _IsDeleted & " WHERE InvoiceGroupAutoID = '" & _InvoiceGroupAutoID & "'"
            End If
            ' DB.Execute shows a database error itself and returns 0; the error goes on to the
            ' caller, so a failed save is not reported as done.
            If DLLObjects.DB.Execute(sSQL) = 0 Then Throw New DataException("'" & _InvoiceGroupTitle & "' was not saved.")
        Catch ex As Exception
            ' Only a failed insert clears the generated key, so the next Update tries the INSERT
            ' again instead of updating a row that was never written; the error is then rethrown
            ' unchanged.
            If bIsNew Then _InvoiceGroupAutoID = Nothing
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Flags the row with the given key, not necessarily this object's own key; the fields of this
    ''' instance, IsDeleted included, stay as they are. Quotes in the key are doubled.
    ''' </summary>
    Public Sub Delete(ByVal KeyAutoID As String)

        Dim sSQL As String = "UPDATE ST_InvoiceGroup SET IsDeleted=1 WHERE InvoiceGroupAutoID = '" & Replace(KeyAutoID, "'", "''") & "'"
        DLLObjects.DB.Execute(sSQL)

    End Sub

End Class
