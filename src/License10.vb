Imports System.Management

Public Class License10
    ''' <summary>
    ''' Holds the message of the last check that failed. ValidateKey clears it to Nothing before
    ''' checking the key, so after a success it is Nothing unless an earlier failure left text.
    ''' </summary>
    Public Responce As String = Nothing
    ''' <summary>
    ''' Set once by the constructor from the result of reading and checking the license file.
    ''' </summary>
    Public IsValid As Boolean = False
    ''' <summary>
    ''' LicenseInfo is a Structure, so the Info property hands callers a copy; changing that copy
    ''' does not alter the state kept here.
    ''' </summary>
    Private _Info As LicenseInfo = Nothing
    Public ReadOnly Property Info() As LicenseInfo
        Get
            Return _Info
        End Get
    End Property
    Public Structure LicenseInfo
        Public LicenseKey As String
        Public KeyGUID As String
        Public IsValidLicense As Boolean
        Public IsDemoVersion As Boolean
        Public IsDemoExpired As Boolean
        Public IsRenwalRequired As Boolean
        Public LicenseKeyValidUpTo As Date
        Public ApplicationID As String
        Public AvailableModules As String
        Public DiskSerialNumber As String
        Public LocalMACAddress As String
        Public ServerMACAddress As String
        Public ConnectionString As String
    End Structure
    Private _LicenseFileName As String = Nothing
    Private _ValidateLicenceFile As Boolean = True
    Private _DatabaseRequired As Boolean = True
    ''' <summary>
    ''' Entry 0 is blank so that a month number from 1 to 12 indexes its three-letter name directly.
    ''' ValidateKey builds its date text from these names.
    ''' </summary>
    Private MyMonths() As String = New String() {"", "JAN", "FEB", "MAR", "APR", "MAY", "JUN", "JUL", "AUG", "SEP", "OCT", "NOV", "DEC"}
    ''' <summary>
    ''' A ValidateLicence value of False makes ValidateKey accept any key after reading its first
    ''' four characters. It also lets ValidateLicenseFile go on to the key check after an exception.
    ''' </summary>
    Public Sub New(ByVal ValidateLicence As Boolean)
        _LicenseFileName = RalbeVel20Functions.GetApplicationPath() & "LICENSE.Key"
        _ValidateLicenceFile = ValidateLicence
        LoadLicenseFile()
    End Sub
    ''' <summary>
    ''' On the first run no file exists, so a demo license is written and then checked like any
    ''' other.
    ''' </summary>
    Private Sub LoadLicenseFile()
        Try
            If System.IO.File.Exists(_LicenseFileName) = False Then
                CreateLicenseFile()
            End If
            IsValid = ValidateLicenseFile()
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err)
            IsValid = False
        End Try
    End Sub
    ''' <summary>
    ''' Writes a seven-line file: a header, a GUID, the key, the machine value, the connection
    ''' string, the CRC of key plus machine value, and a timestamped warning. ValidateLicenseFile
    ''' rejects fewer than seven lines.
    ''' </summary>
    Private Sub CreateLicenseFile()
        Try
            ' Passing no table name makes index 5 of the key 0. The key is set to expire at the
            ' start of the month three months ahead, so a key made in May carries H for August.
            _Info.LicenseKey = GenerateLicenseKey("DEMO", "10000000")
            ' DriveSerialNumber ignores its argument and returns GetMACAddress, so the stored
            ' value is a network physical address.
            _Info.DiskSerialNumber = DriveSerialNumber(_LicenseFileName.Substring(0, 1).ToUpper)
            _Info.LocalMACAddress = _Info.DiskSerialNumber
            _Info.ServerMACAddress = Nothing
            ' The placeholder is stored in plain text. ValidateLicenseFile recognises it and skips
            ' decryption.
            _Info.ConnectionString = "DATABASE_CONNECTION_STRING"
            Dim SB As New System.Text.StringBuilder
            SB.Append("BRIMEZA-RALBEVEL2X-LICENSE-KEY" & vbCrLf)
            SB.Append(System.Guid.NewGuid().ToString & vbCrLf)
            SB.Append(_Info.LicenseKey & vbCrLf)
            SB.Append(_Info.DiskSerialNumber & vbCrLf)
            SB.Append(_Info.ConnectionString & vbCrLf)
            SB.Append(RalbeVel20Functions.CalculateCRC(_Info.LicenseKey & _Info.DiskSerialNumber) & vbCrLf)
            SB.Append("WARNING: FILE PROTECTED WITH CRC CHECK, DO NOT MODIFY ... " & Format(Date.Now, "dd-MMM-yyyy HH:mm"))
            Dim MyFile As New MyFile20
            MyFile.Write(_LicenseFileName, SB.ToString)
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub
    Private Function GenerateLicenseKey(Optional ByVal ApplicationID As String = "DEMO", _
                                        Optional ByVal ModulesAvailable As String = "10000000", _
                                        Optional ByVal TableName As String = Nothing, _
                                        Optional ByVal RecordCount As Integer = 0 _
                                        ) As String
        Dim TempStr As String = Nothing
        Try
            'Project ID 4 -Digit
            'Database Status 1 Digit
            'Month 1 Digit
            'Year 1 Digit
            'HEX Modules Available 2 Digit
            'CheckSum 3 - Digit

            TempStr &= ApplicationID
            TempStr &= "-" 'Password Aplit Sheracter
            ' Comparing with Nothing treats an empty name like a null one, so both give 0 at index
            ' 5.
            If TableName = Nothing Or TableName Is Nothing Then
                TempStr &= "0"
            Else
                TempStr &= "1"
            End If
            Dim MyRandomObject As New System.Random
            ' Takes the first digit of a random non-negative integer, filling index 6. Index 8 is
            ' filled the same way.
            TempStr &= MyRandomObject.Next.ToString.Substring(0, 1)
            ' Encodes a month as a letter: month 8 gives Chr(72), H. ValidateKey subtracts 64 to
            ' turn it back into an index into MyMonths.
            TempStr &= Chr(Month(Date.Now.AddMonths(3)) + 64)
            TempStr &= MyRandomObject.Next.ToString.Substring(0, 1)
            ' The two-digit year plus 64 becomes a letter at index 9, so 24 gives Chr(88), X.
            TempStr &= Chr(CDbl(Date.Now.AddMonths(3).Year.ToString.Substring(2, 2)) + 64)
            ' A random digit plus 65 gives a letter from A to J at index 10, which ValidateKey
            ' does not read.
            TempStr &= Chr(Val(MyRandomObject.Next.ToString.Substring(0, 1)) + 65)
            TempStr &= BinaryString2HEX(ModulesAvailable)
            TempStr &= CheckSum(TempStr)
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err)
        End Try
        Return TempStr
    End Function
    ''' <summary>
    ''' Checks the line count, the CRC and the machine value in turn, and records the reason for the
    ''' first failure in Responce. Only then does it hand the key to ValidateKey.
    ''' </summary>
    Private Function ValidateLicenseFile() As Boolean
        Try
            Dim DiskSerialNumber As String
            Dim FileChecksum As String
            Dim MyFile As New MyFile20
            Dim MyData As String = MyFile.Read(_LicenseFileName)
            ' Line breaks become ~ so that one Split yields the seven lines. Parts(0), the header,
            ' is never compared.
            MyData = MyData.Replace(vbCrLf, "~")
            Dim Parts() As String = MyData.Split("~"c)
            If Parts.Length < 7 Then
                Responce = "Invalid License file format LICENSE.KEY"
                Return False
            End If
            _Info.KeyGUID = Parts(1).Replace("~", vbNullChar)
            _Info.LicenseKey = Parts(2).Replace("~", vbNullChar)
            _Info.DiskSerialNumber = Parts(3).Replace("~", vbNullChar)
            _Info.LocalMACAddress = _Info.DiskSerialNumber
            _Info.ServerMACAddress = Nothing
            If Parts(4).Replace("~", vbNullChar) <> "DATABASE_CONNECTION_STRING" Then
                _Info.ConnectionString = RalbeVel20Functions.Decrypt(Parts(4).Replace("~", vbNullChar), "BRIMEZA")
            Else
                _Info.ConnectionString = Parts(4).Replace("~", vbNullChar)
            End If
            Dim MyString As String = Parts(2).Replace("~", vbNullChar) & Parts(3).Replace("~", vbNullChar)
            FileChecksum = RalbeVel20Functions.CalculateCRC(MyString)
            ' The CRC covers only the key and the machine value, so editing the GUID or the
            ' connection string line does not trip this check.
            If FileChecksum <> Parts(5).Replace(vbCrLf, vbNullChar) Then
                Responce = "CRC Check Failed"
                Return False
            End If
            DiskSerialNumber = DriveSerialNumber(_LicenseFileName.Substring(0, 1).ToUpper)
            ' A current value of 0 is what GetMACAddress returns when no adapter was enumerated.
            ' Such a machine passes this check instead of failing the match.
            If DiskSerialNumber <> _Info.DiskSerialNumber And DiskSerialNumber <> "0" Then
                Responce = "Drive Serial Number Mismatched"
                Return False
            End If
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err)
            ' When validation is off, a read or parse error falls through to ValidateKey with
            ' whatever fields were filled before it.
            If _ValidateLicenceFile Then
                Responce = "Invalid License file format LICENSE.KEY"
                Return False
            End If
        End Try
        Return ValidateKey(_Info.LicenseKey)
    End Function
    ''' <summary>
    ''' Rewrites the file around a new key, reusing the GUID, machine value and connection string
    ''' held in _Info. It needs ValidateLicenseFile to have filled them first.
    ''' </summary>
    Public Sub UpdateLicenseKey(ByVal LicenseKey As String)
        Try
            Dim SB As New System.Text.StringBuilder
            _Info.LicenseKey = LicenseKey
            SB.Append("BRIMEZA-RALBEVEL2X-LICENSE-KEY" & vbCrLf)
            SB.Append(_Info.KeyGUID & vbCrLf)
            SB.Append(_Info.LicenseKey & vbCrLf)
            SB.Append(_Info.DiskSerialNumber & vbCrLf)
            ' The connection string is encrypted on write, and the CRC line is recomputed for the
            ' new key.
            SB.Append(RalbeVel20Functions.Encrypt(_Info.ConnectionString, "BRIMEZA") & vbCrLf)
            SB.Append(RalbeVel20Functions.CalculateCRC(LicenseKey & _Info.DiskSerialNumber) & vbCrLf)
            SB.Append("WARNING: FILE PROTECTED WITH CRC CHECK, DO NOT MODIFY")
            Dim MyFile As New MyFile20
            MyFile.Write(_LicenseFileName, SB.ToString)
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub
    Public Sub UpdateConnectionString(ByVal ConnectionString As String)
        Try
            ' The encrypted text is also kept in _Info, so Info.ConnectionString holds ciphertext
            ' until the file is read again. Failures here are swallowed without any message.
            _Info.ConnectionString = RalbeVel20Functions.Encrypt(ConnectionString, "BRIMEZA")
            Dim SB As New System.Text.StringBuilder
            SB.Append("BRIMEZA-RALBEVEL2X-LICENSE-KEY" & vbCrLf)
            SB.Append(_Info.KeyGUID & vbCrLf)
            SB.Append(_Info.LicenseKey & vbCrLf)
            SB.Append(_Info.DiskSerialNumber & vbCrLf)
            SB.Append(_Info.ConnectionString & vbCrLf)
            SB.Append(RalbeVel20Functions.CalculateCRC(_Info.LicenseKey & _Info.DiskSerialNumber) & vbCrLf)
            SB.Append("WARNING: FILE PROTECTED WITH CRC CHECK, DO NOT MODIFY")
            Dim MyFile As New MyFile20
            MyFile.Write(_LicenseFileName, SB.ToString)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Returns True only for a 16-character key whose checksum matches and whose month has not
    ''' passed. It also fills the demo, renewal and module fields of _Info.
    ''' </summary>
    Public Function ValidateKey(ByVal MyKey As String) As Boolean
        Try
            ' This is read before the validation switch, so ApplicationID is set even when
            ' checking is off. A key shorter than four characters throws into the Catch.
            _Info.ApplicationID = MyKey.Substring(0, 4).ToUpper
            If _ValidateLicenceFile = False Then Return True
            Responce = Nothing
            _Info.IsDemoVersion = True
            If MyKey.Length <> 16 Then
                Responce = "Invalid Key Length"
                Return False
            End If
            Dim KeyChecksum As String
            Dim LicenseValidThrough As Date
            KeyChecksum = MyKey.Substring(13, 3)
            ' The last three characters must equal CheckSum of the first 13.
            If KeyChecksum = CheckSum(MyKey.Substring(0, 13)) Then
                _Info.IsValidLicense = True
            Else
                Responce = "Chack Sum Error"
                Return False
            End If
            ' Index 7 gives the month and index 9 the year after 20. For example, C and X give 3
            ' and 24, so the key is valid through day 1 of MAR in year 24 of that century.
            LicenseValidThrough = CDate("1-" & MyMonths(Asc(MyKey.Substring(7, 1)) - 64) & "-20" & (Asc(MyKey.Substring(9, 1)) - 64).ToString)
            _Info.LicenseKeyValidUpTo = LicenseValidThrough
            If LicenseValidThrough < Date.Now Then
                Responce = "License Expired"
                Return False
            End If
            If MyKey.Substring(0, 4).ToUpper = "DEMO" Then
                _Info.IsDemoVersion = True
            Else
                _Info.IsDemoVersion = False
            End If
            ' A paid key needs renewal once the current time is inside the month before its expiry
            ' date. Demo keys never set this flag.
            If LicenseValidThrough.AddMonths(-1) < Date.Now And _Info.IsDemoVersion = False Then
                _Info.IsRenwalRequired = True
            End If
            _Info.ApplicationID = MyKey.Substring(0, 4).ToUpper
            ' The two hex characters at indexes 11 and 12 become the module bit string, so 80
            ' gives 10000000.
            _Info.AvailableModules = HEX2BinaryString(MyKey.Substring(11, 2))
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err)
            If _ValidateLicenceFile Then
                _Info.IsValidLicense = False
                Responce = "Invalid License Key"
                Return False
            End If
        End Try
        Return True
    End Function
    Private Function BinaryString2HEX(ByVal BinaryString As String) As String
        ' This default is returned for empty or unparsable input.
        Dim HexValue As String = "80" 'More than no license ;-)
        Try
            If BinaryString = Nothing Then Return "80"
            ' The string is parsed as base 2, so 10000000 gives 128 and Hex gives 80. Values below
            ' 16 yield a single character.
            Dim myHexVal As Integer = Convert.ToInt32(BinaryString.ToUpper(), 2)
            HexValue = Hex(myHexVal)
        Catch ex As Exception
        End Try
        Return HexValue
    End Function
    Private Function HEX2BinaryString(ByVal HEXString As String) As String
        Dim BinaryValue As String = "10000000"
        Try
            If HEXString = Nothing Then Return "10000000"
            ' Leading zeros are not kept, so 0F gives 1111 rather than 00001111.
            BinaryValue = Convert.ToString(Convert.ToInt32(HEXString.ToUpper(), 16), 2)
        Catch ex As Exception
        End Try
        Return BinaryValue
    End Function
    Private Function CheckSum(ByVal MyString As String) As String
        Dim Total As Double = 0
        Dim StringLen As Integer = Len(MyString)
        Dim CharACKIICode As Integer
        ' The loop starts at index 1, so the first character is not summed. For example, AB gives
        ' 66, formatted as 066. A total above 999 prints four digits.
        For a As Integer = 1 To StringLen - 1
            CharACKIICode = Asc(MyString.Substring(a, 1))
            Total += CharACKIICode
        Next
        Return Format(Total, "000")
    End Function
    Public Function DriveSerialNumber(ByVal Drive As String) As String
        Dim MySerialNumber As Long = 0
        Try
            Return GetMACAddress()
        Catch ex As Exception
            Return "000ERROR000"
        End Try
    End Function

    ''' <summary>
    ''' Builds a key in the same layout as GenerateLicenseKey, but with the caller's ID, database
    ''' digit and month. ValidateKey then treats the first day of ValidUptoDate's month as the
    ''' expiry.
    ''' </summary>
    Public Function GenerateNewLiceseKey(ByVal ApplicationID As String, ByVal ValidUptoDate As Date, _
                                         Optional ByVal DatabaseMode As Integer = 1, Optional ByVal ModulesAvailable As String = "10000000") As String
        Dim TempStr As String = Nothing
        Try
            'Project ID 4 -Digit
            'Database Status 1 Digit
            'Month 1 Digit
            'Year 1 Digit
            'HEX Modules Available 2 Digit
            'CheckSum 3 - Digit
            If ApplicationID.Length > 4 Then ApplicationID = ApplicationID.Substring(0, 4)
            TempStr &= ApplicationID
            TempStr &= "-" & DatabaseMode.ToString.Trim 'Password Aplit Sheracter
            Dim MyRandomObject As New System.Random
            TempStr &= MyRandomObject.Next.ToString.Substring(0, 1)
            TempStr &= Chr(Month(ValidUptoDate) + 64)
            TempStr &= MyRandomObject.Next.ToString.Substring(0, 1)
            TempStr &= Chr(CDbl(ValidUptoDate.Year.ToString.Substring(2, 2)) + 64)
            TempStr &= Chr(Val(MyRandomObject.Next.ToString.Substring(0, 1)) + 65)
            TempStr &= BinaryString2HEX(ModulesAvailable)
            TempStr &= CheckSum(TempStr)
        Catch ex As Exception
        End Try
        Return TempStr
    End Function

    Public Function GetMACAddress(Optional ByVal IPAddress As String = Nothing) As String
        Dim pcMACAddress As String = "0"
        Dim niNetworkAdapter As System.Net.NetworkInformation.NetworkInterface
        Try
            ' Returns the first adapter whose physical address is not empty. If no adapter is
            ' enumerated, the value stays at 0.
            For Each niNetworkAdapter In System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces
                pcMACAddress = niNetworkAdapter.GetPhysicalAddress.ToString()
                If pcMACAddress <> Nothing Then Exit For
            Next
        Catch ex As Exception
        End Try
        Return pcMACAddress.Replace(":", "")
    End Function
End Class
