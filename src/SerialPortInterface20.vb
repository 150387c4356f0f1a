' Wraps one SerialPort that opens during construction and turns incoming text into lines. Each
' time the port raises DataReceived, the code reads up to the end marker, which defaults to CR LF
' and can be changed with SetEndCharacter. It raises this class's DataReceived for each line
' longer than one character. Connection and read failures set the status flag and raise
' ConnectionFailed, and writes reopen a closed port before sending.
Imports System.IO.Ports

Public Class SerialPortInterface20

#Region "Variable SET"

    Enum StatusFlag

        NOTHING_DOING = 0
        ATTEMPTING_CONNECTION = 1
        CONNECTED_SUCCESSFULLY = 2
        UNABLE_TO_CONNECT = 3
        ERROR_OCCURRED = 4

    End Enum

#End Region

#Region "RaisingEvent SET"

    Public Event DataReceived(ByVal DataString As String)
    Public Event ConnectionFailed(ByVal ErrorString As String)
    Public Event ConnectionClosed()

#End Region

#Region "GetPropertt SET"

    ''' <summary>
    ''' Holds the last value set by Connect or by a read failure; Disconnect does not change it.
    ''' </summary>
    ReadOnly Property GetStatus() As StatusFlag
        Get
            Return Flag
        End Get
    End Property

#End Region

#Region "SerialPortEvent SET"

    Private WithEvents MySerialPort As SerialPort

#End Region

#Region "SetPropertt SET"

    WriteOnly Property SetEndCharacter() As String

        Set(ByVal Value As String)

            _EndChar = Value

        End Set

    End Property

#End Region

#Region "Local variable"

    Private Flag As StatusFlag

    Private sRead As String

    ''' <summary>
    ''' The delimiter passed to ReadTo; the text ReadTo returns does not include it.
    ''' </summary>
    Private _EndChar As String = vbCrLf

    Private InterfaceStatus As String

#End Region

#Region "SetPortInitialization"

    'sPortName - in this Case a String - the name of the port you wish to access
    'iBaudRate - in this Case a Integer - the baud rate of the port you wish to access

    Public Sub New(ByVal sPortName As String, Optional ByVal iBaudRate As Integer = 9600, _
                   Optional ByVal Parity As IO.Ports.Parity = IO.Ports.Parity.None, Optional ByVal DataBits As Integer = 8, Optional ByVal StopBit As IO.Ports.StopBits = IO.Ports.StopBits.One)

        MySerialPort = New SerialPort(sPortName, iBaudRate, Parity, DataBits, StopBit)

        ' Connect runs inside the constructor, before any caller can attach a handler, so a
        ' failure here can only be seen through GetStatus.
        Call Connect()

    End Sub

#End Region

#Region "CONNECT"

    Public Sub Connect()

        Try

            Flag = StatusFlag.ATTEMPTING_CONNECTION

            ' Closing first lets Connect also reopen a port that is already open.
            If MySerialPort.IsOpen Then

                MySerialPort.Close()

            End If

            MySerialPort.Open()

            Flag = StatusFlag.CONNECTED_SUCCESSFULLY

        Catch ex As Exception

            Flag = StatusFlag.UNABLE_TO_CONNECT

            InterfaceStatus = "Failed to Connect " & MySerialPort.PortName & vbLf & Err.Description

            RaiseEvent ConnectionFailed(InterfaceStatus)

        End Try

    End Sub

#End Region

#Region "DisConnect"

    Public Sub Disconnect()

        If MySerialPort.IsOpen Then

            MySerialPort.Close()

        End If


    End Sub

#End Region

#Region "Read"

    ''' <summary>
    ''' SerialPort raises this on a worker thread, so subscribers to DataReceived also run off the
    ''' UI thread. ReadTo blocks until the end marker arrives.
    ''' </summary>
    Private Sub ReadData(ByVal sender As System.Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles MySerialPort.DataReceived

        Try

            Do

            sRead = Nothing

            sRead = MySerialPort.ReadTo(_EndChar)

            ' Continue Do jumps to the Loop While test, so whitespace-only pieces are dropped and
            ' reading goes on while bytes remain in the buffer.
            If sRead.Trim.ToString = Nothing Then Continue Do

            If sRead.Length <= 1 Then Continue Do

            sRead = sRead.Replace(_EndChar, vbNullChar)

            MySerialPort.DtrEnable = True

            MySerialPort.RtsEnable = True

            RaiseEvent DataReceived(sRead)

            Loop While MySerialPort.IsOpen AndAlso MySerialPort.BytesToRead > 0

        Catch ex As Exception

            Flag = StatusFlag.ERROR_OCCURRED

            InterfaceStatus = "ERROR OCCURRED: " & vbLf & Err.Description

            RaiseEvent ConnectionFailed(InterfaceStatus)

        End Try

    End Sub

#End Region

#Region "Write"


    ''' <summary>
    ''' Sends the text exactly as given, with no end marker added. Failures go to ShowError, not
    ''' ConnectionFailed.
    ''' </summary>
    Public Sub WriteData(ByVal sData As String)

        Try

            If MySerialPort.IsOpen = False Then

                MySerialPort.Open()

            End If

            MySerialPort.Write(sData)

        Catch ex As Exception

            ShowError(Err)

        End Try

    End Sub

#End Region

#Region "Events"

    ''' <summary>
    ''' ConnectionClosed is raised only when the port object is disposed, not by Disconnect.
    ''' </summary>
    Private Sub MySerialPort_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MySerialPort.Disposed

        RaiseEvent ConnectionClosed()

    End Sub

#End Region

End Class
