Imports MelmeRia.RalbeVel20Functions

''' <summary>
''' Holds one voucher row as a read-only snapshot: its fields can only be filled by the DataRow
''' constructor or reset by the default constructor, and no shown member changes them afterwards.
''' </summary>
Public Class AccountsD
    Private _KeyAutoID As String
    Private _AccountsDAutoID As String
    Private _AccountsMAutoID As String
    Private _ReferenceKeyID As String
    Private _YearID As String
    Private _VoucherTypeID As AccountsLib.VoucherType
    Private _VoucherBatchID As Integer
    Private _VoucherSerialNumber As Integer
    Private _VoucherNumber As Integer
    Private _VoucherDateTime As Date
    Private _VoucherValue As Double
    Private _VoucherTagID As AccountsLib.VoucherTag
    Private _PayModeID As AccountsLib.PayMode
    Private _VoucherNarration As String
    Private _IsAutoVoucher As Boolean
    Private _ControlReferenceID As String
    Private _IsDeleted As Boolean

    Public ReadOnly Property AccountsDAutoID As String
        Get
            Return _AccountsDAutoID
        End Get
    End Property

    Public ReadOnly Property ReferenceKeyID As String
        Get
            Return _ReferenceKeyID
        End Get
    End Property

    Public ReadOnly Property YearID As String
        Get
            Return _YearID
        End Get
    End Property

    ''' <summary>
    ''' Exposes the enum field as its underlying Integer, so callers get the raw stored number
    ''' rather than an AccountsLib.VoucherType value.
    ''' </summary>
    Public ReadOnly Property VoucherTypeID As Integer
        Get
            Return _VoucherTypeID
        End Get
    End Property

    Public ReadOnly Property VoucherTypeText As String
        Get
            ' Six voucher types have labels, and the sign in each label tells whether the type
            ' adds (+) or subtracts (-). Any other value returns Nothing, including the 0 left by
            ' ResetValues.
            Select Case _VoucherTypeID
                Case AccountsLib.VoucherType.CREDIT_VOUCHER
                    Return "Credit Voucher (+)"
                Case AccountsLib.VoucherType.DEBIT_VOUCHER
                    Return "Debit Voucher (-)"
                Case AccountsLib.VoucherType.RECIEPT
                    Return "Reciept (+)"
                Case AccountsLib.VoucherType.PAYMENT
                    Return "Payment (-)"
                Case AccountsLib.VoucherType.TDS_CREDIT_VOUCHER
                    Return "TDS Credit Voucher (+)"
                Case AccountsLib.VoucherType.TDS_DEBIT_VOUCHER
                    Return "TDS Debit Voucher (-)"
                Case Else
                    Return Nothing
            End Select
        End Get
    End Property

    Public ReadOnly Property VoucherBatchID As Integer
        Get
            Return _VoucherBatchID
        End Get
    End Property

    Public ReadOnly Property VoucherSerialNumber As Integer
        Get
            Return _VoucherSerialNumber
        End Get
    End Property

    Public ReadOnly Property VoucherNumber As Integer
        Get
            Return _VoucherNumber
        End Get
    End Property

    Public ReadOnly Property VoucherDateTime As Date
        Get
            Return _VoucherDateTime
        End Get
    End Property

    Public ReadOnly Property VoucherValue As Double
        Get
            Return _VoucherValue
        End Get
    End Property

    Public ReadOnly Property VoucherTagID As AccountsLib.VoucherTag
        Get
            Return _VoucherTagID
        End Get
    End Property

    Public ReadOnly Property PayModeID As AccountsLib.PayMode
        Get
            Return _PayModeID
        End Get
    End Property

    Public ReadOnly Property VoucherNarration As String
        Get
            Return _VoucherNarration
        End Get
    End Property

    Public ReadOnly Property IsAutoVoucher As Boolean
        Get
            Return _IsAutoVoucher
        End Get
    End Property

    Public ReadOnly Property ControlReferenceID As String
        Get
            Return _ControlReferenceID
        End Get
    End Property

    ''' <summary>
    ''' A default-built voucher has empty text fields and zero numbers, and its date is set to the
    ''' moment of construction.
    ''' </summary>
    Public Sub New()
        ResetValues()
    End Sub
    ''' <summary>
    ''' Any failure while reading the row is rethrown, so a row with a missing column or an
    ''' unconvertible value stops construction instead of yielding a half-filled voucher.
    ''' </summary>
    Public Sub New(ByVal VoucherRow As DataRow)
        Try
            SetValues(VoucherRow)
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Private Sub SetValues(ByVal _Reader As DataRow)
        Try
            With _Reader
                ' Text columns go through ToString, so a DBNull value becomes an empty string.
                ' Each straight apostrophe becomes the acute accent "´", so text read back never
                ' holds a single quote.
                _AccountsDAutoID = .Item("AccountsDAutoID").ToString.Replace("'", "´")
                _AccountsMAutoID = .Item("AccountsMAutoID").ToString.Replace("'", "´")
                _ReferenceKeyID = .Item("ReferenceKeyID").ToString.Replace("'", "´")
                _YearID = .Item("YearID").ToString.Replace("'", "´")
                ' Val returns a Double that is implicitly narrowed to the enum or Integer. Val
                ' reads only the leading numeric part, so non-numeric text yields 0, and a value
                ' such as "3.7" would round to 4.
                _VoucherTypeID = Val(.Item("VoucherTypeID"))
                _VoucherBatchID = Val(.Item("VoucherBatchID"))
                _VoucherSerialNumber = Val(.Item("VoucherSerialNumber"))
                _VoucherNumber = Val(.Item("VoucherNumber"))
                ' The date and the two Boolean columns are assigned without Val, so a DBNull or an
                ' incompatible value here raises a cast exception that reaches the caller through
                ' the rethrow below.
                _VoucherDateTime = .Item("VoucherDateTime")
                ' VoucherValue stays a Double, so fractions are kept; Val treats only a period as
                ' the decimal separator.
                _VoucherValue = Val(.Item("VoucherValue"))
                _VoucherTagID = Val(.Item("VoucherTagID"))
                _PayModeID = Val(.Item("PayModeID"))
                _VoucherNarration = .Item("VoucherNarration").ToString.Replace("'", "´")
                _IsAutoVoucher = .Item("IsAutoVoucher")
                _ControlReferenceID = .Item("ControlReferenceID").ToString.Replace("'", "´")
                _IsDeleted = .Item("IsDeleted")
            End With
        Catch ex As Exception
            Throw
        End Try
    End Sub
    Private Sub ResetValues()
        Try
            _AccountsDAutoID = Nothing
            _AccountsMAutoID = Nothing
            _ReferenceKeyID = Nothing
            _YearID = Nothing
            _VoucherTypeID = 0
            _VoucherBatchID = 0
            _VoucherSerialNumber = 0
            _VoucherNumber = 0
            ' A reset leaves the current time here rather than an empty date.
            _VoucherDateTime = Date.Now
            _VoucherValue = 0
            _VoucherTagID = 0
            _PayModeID = 0
            _VoucherNarration = Nothing
            _IsAutoVoucher = False
            _ControlReferenceID = Nothing
            _IsDeleted = False
        Catch ex As Exception
            ShowMessage(MessageIconType.ErrorMessage, "AccountsD.ResetValues " & Err.Description, ApplicationInfo.ApplicationTitle & " " & ApplicationInfo.ApplicationVersion, True, False)
        End Try
    End Sub
End Class
