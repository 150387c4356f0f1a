' Holds one ST_PrinterSettings row as editable fields. The constructor loads a non-deleted row by
' ID or leaves the fields reset, the properties change them, and Update writes them back as an
' INSERT or an UPDATE depending on whether PrinterSettingsAutoID is set. Delete soft-deletes a row
' by ID. String fields have apostrophes replaced by an acute accent on load and before saving, so
' they can sit inside quoted SQL text; the ID passed to the constructor and Delete has its
' apostrophes doubled instead. Print40 loads the rows written here and filters them on MachineID,
' SeparatorID and ReferenceGroupID.
Imports System.Data.OleDb

Public Class clsPrinterSettings

    Private _KeyAutoID As String

    ''' <summary>
    ''' Stored as the SeparatorID column and matched by Print40.GetPrinter; the values go into the
    ''' SQL as numbers.
    ''' </summary>
    Public Enum PRINT_GROUP As Integer
        REPORT = 2024
        COUNTER = 2021
        CASH_COUNTER = 2025
    End Enum

#Region " Property List "
    Private _PrinterSettingsAutoID As String
    Private _SeparatorID As PRINT_GROUP
    Private _ReferenceGroupID As Integer
    Private _PrinterTitle As String
    Private _PrintParameters As String
    Private _IsPortPrinting As Boolean
    Private _Narration As String
    Private _IsSkipPrinting As Boolean
    Private _IsSystemDefined As Boolean
    Private _MachineID As String
    Private _IsDeleted As Boolean

    Public Property PrinterSettingsAutoID() As String
        Get
            Return _PrinterSettingsAutoID
        End Get
        Set(ByVal Value As String)
            _PrinterSettingsAutoID = Value
        End Set
    End Property
    Public Property SeparatorID() As PRINT_GROUP
        Get
            Return _SeparatorID
        End Get
        Set(ByVal Value As PRINT_GROUP)
            _SeparatorID = Value
        End Set
    End Property
    Public Property ReferenceGroupID() As Integer
        Get
            Return _ReferenceGroupID
        End Get
        Set(ByVal Value As Integer)
            _ReferenceGroupID = Value
        End Set
    End Property
    Public Property PrinterTitle() As String
        Get
            Return _PrinterTitle
        End Get
        Set(ByVal Value As String)
            _PrinterTitle = Value
        End Set
    End Property
    Public Property PrintParameters() As String
        Get
            Return _PrintParameters
        End Get
        Set(ByVal Value As String)
            _PrintParameters = Value
        End Set
    End Property
    Public Property IsPortPrinting() As Boolean
        Get
            Return _IsPortPrinting
        End Get
        Set(ByVal Value As Boolean)
            _IsPortPrinting = Value
        End Set
    End Property
    Public Property Narration() As String
        Get
            Return _Narration
        End Get
        Set(ByVal Value As String)
            _Narration = Value
        End Set
    End Property
    Public Property IsSkipPrinting() As Boolean
        Get
            Return _IsSkipPrinting
        End Get
        Set(ByVal Value As Boolean)
            _IsSkipPrinting = Value
        End Set
    End Property
    Public Property IsSystemDefined() As Boolean
        Get
            Return _IsSystemDefined
        End Get
        Set(ByVal Value As Boolean)
            _IsSystemDefined = Value
        End Set
    End Property
    Public Property MachineID() As String
        Get
            Return _MachineID
        End Get
        Set(ByVal Value As String)
            _MachineID = Value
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

    ''' <summary>
    ''' Loads the first non-deleted row with the given ID. When none exists the fields are reset, so
    ''' PrinterSettingsAutoID is Nothing and a later Update inserts a new row. The reader is closed
    ''' on both branches, and since SetValues catches its own errors, Close is still reached.
    ''' </summary>
    Public Sub New(ByVal KeyAutoID As String)
        Try
            Dim _Reader As OleDbDataReader
            Dim _Query As String = "SELECT TOP 1 * FROM ST_PrinterSettings " & _
                           "WHERE PrinterSettingsAutoID = '" & Replace(KeyAutoID, "'", "''") & "' AND IsDeleted=0"
            _Reader = DB.LoadDataReader(_Query)
            If _Reader.Read Then
                SetValues(_Reader)
                _Reader.Close()
            Else
                _Reader.Close()
                ResetValues()
            End If
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub SetValues(ByVal _Reader As OleDbDataReader)
        Try
            With _Reader
                _PrinterSettingsAutoID = .Item("PrinterSettingsAutoID").ToString.Replace("'", "´")
                ' Val turns the column into a number, giving 0 for text that does not start with a
                ' digit, and the result is then converted to the field's type.
                _SeparatorID = Val(.Item("SeparatorID"))
                _ReferenceGroupID = Val(.Item("ReferenceGroupID"))
                _PrinterTitle = .Item("PrinterTitle").ToString.Replace("'", "´")
                _PrintParameters = .Item("PrintParameters").ToString.Replace("'", "´")
                _IsPortPrinting = .Item("IsPortPrinting")
                _Narration = .Item("Narration").ToString.Replace("'", "´")
                _IsSkipPrinting = .Item("IsSkipPrinting")
                _IsSystemDefined = .Item("IsSystemDefined")
                _MachineID = .Item("MachineID").ToString.Replace("'", "´")
                _IsDeleted = .Item("IsDeleted")
            End With
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Assigning Nothing to a Boolean or Integer field gives False or 0. SeparatorID is set to
    ''' REPORT, because 0 is not a PRINT_GROUP member.
    ''' </summary>
    Private Sub ResetValues()
        Try
            _PrinterSettingsAutoID = Nothing
            _SeparatorID = PRINT_GROUP.REPORT
            _ReferenceGroupID = Nothing
            _PrinterTitle = Nothing
            _PrintParameters = Nothing
            _IsPortPrinting = Nothing
            _Narration = Nothing
            _IsSkipPrinting = Nothing
            _IsSystemDefined = Nothing
            _MachineID = Nothing
            _IsDeleted = Nothing
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Public Sub Update()
        Dim _IsNewRow As Boolean = False
        Try
            ' Replacing apostrophes again on each call changes nothing, since text already
            ' replaced has none. Comparing with Nothing also treats an empty string as unset, and
            ' an empty string is left as it is.
            If _PrinterSettingsAutoID <> Nothing Then _PrinterSettingsAutoID = _PrinterSettingsAutoID.ToString.Replace("'", "´")
            If _PrinterTitle <> Nothing Then _PrinterTitle = _PrinterTitle.ToString.Replace("'", "´")
            If _PrintParameters <> Nothing Then _PrintParameters = _PrintParameters.ToString.Replace("'", "´")
            If _Narration <> Nothing Then _Narration = _Narration.ToString.Replace("'", "´")
            If _MachineID <> Nothing Then _MachineID = _MachineID.ToString.Replace("'", "´")

            Dim Query As String = Nothing
            ' An empty ID also counts as new. The generated GUID stays in the field, so calling
            ' Update again updates that same row; if the INSERT fails the ID is cleared again.
            If _PrinterSettingsAutoID = Nothing Then
                'Generate a unique ID and Perform a INVALID Entry
                _IsNewRow = True
                _PrinterSettingsAutoID = Guid.NewGuid.ToString
                ' Values are concatenated into the SQL: strings inside quotes, the enum and the
                ' Integer as numbers, and the Booleans as the words True and False.
                Query = "INSERT INTO [ST_PrinterSettings](PrinterSettingsAutoID,SeparatorID,ReferenceGroupID,PrinterTitle,PrintParameters,IsPortPrinting,Narration,IsSkipPrinting,IsSystemDefined,MachineID,IsDeleted) " & _
                "VALUES('" & _PrinterSettingsAutoID & "'," & (_SeparatorID) & "," & (_ReferenceGroupID) & ",'" & (_PrinterTitle) & "','" & (_PrintParameters) & "'," & (_IsPortPrinting) & ",'" & (_Narration) & "'," & (_IsSkipPrinting) & "," & (_IsSystemDefined) & ",'" & (_MachineID) & "'," & (_IsDeleted) & ")"
            Else
                ' The SET clause writes the ID back to itself, so the WHERE clause matching that
                ' same ID decides which row changes.
                Query = "UPDATE [ST_PrinterSettings] SET " & _
                "PrinterSettingsAutoID='" & _PrinterSettingsAutoID & "',SeparatorID=" & (_SeparatorID) & ",ReferenceGroupID=" & (_ReferenceGroupID) & ",PrinterTitle='" & (_PrinterTitle) & "',PrintParameters='" & (_PrintParameters) & "',IsPortPrinting=" & (_IsPortPrinting) & ",Narration='" & (_Narration) & "',IsSkipPrinting=" & (_IsSkipPrinting) & ",IsSystemDefined=" & (_IsSystemDefined) & ",MachineID='" & (_MachineID) & "',IsDeleted=" & (_IsDeleted) & " " & _
                "WHERE PrinterSettingsAutoID = '" & _PrinterSettingsAutoID & "'"
            End If
            ' For an insert, a zero result or an exception clears the generated ID, so the object
            ' counts as new again. For an update, a zero result changes nothing here.
            If DB.Execute(Query) = 0 And _IsNewRow Then _PrinterSettingsAutoID = Nothing
        Catch ex As Exception
            If _IsNewRow Then _PrinterSettingsAutoID = Nothing
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Marks the row deleted rather than removing it, so the constructor and Print40's query skip
    ''' it from then on. Print40 instances already built keep their loaded copy, and this object's
    ''' own fields are unchanged. There is no handler here, so any exception from DB.Execute reaches
    ''' the caller.
    ''' </summary>
    Public Sub Delete(ByVal KeyAutoID As String)
        Dim Query As String = "UPDATE ST_PrinterSettings SET IsDeleted=1 WHERE PrinterSettingsAutoID = '" & Replace(KeyAutoID, "'", "''") & "'"
        DB.Execute(Query)
    End Sub

End Class
