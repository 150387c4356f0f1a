Imports System.Security.Cryptography
Imports System.IO
Imports System.Text
Imports DLLObjects

Public Module RalbeVel20Functions

#Region " Varialble and Structure Declaration Region "

    ''' <summary>
    ''' FormatText chooses its output pattern by these members. The explicit numbers keep each
    ''' member's value fixed, so DATE_TIME_STRING_MIN and MAX sit here as 11 and 12 without
    ''' renumbering the members after them.
    ''' </summary>
    Public Enum FormatType
        DATE_STRING = 0
        DATE_STRING_YY = 1
        DATE_STRING_DD_MMM = 2
        DATE_TIME_STRING_MIN = 11
        DATE_TIME_STRING_MAX = 12
        DATE_TIME = 3
        DATE_FULL = 4
        DATE_FULL_TIME = 5
        TIME_STRING = 6
        TIME_STRING_FULL = 10
        NUMBER_ROUND = 7
        NUMBER_DECIMAL = 8
        NUMBER_AMOUNT = 9
    End Enum
    ''' <summary>
    ''' ShowMessage maps each member to a MessageBox icon and button set. ErrorMessage also forces a
    ''' row into the CSV log.
    ''' </summary>
    Public Enum MessageIconType
        ErrorMessage
        InformationMessage
        ConfirmationMessage
        QueryMessage
    End Enum
    ''' <summary>
    ''' Selects the check ValidateTextInput applies: text that is not blank, a non-zero number, or
    ''' text that CDate can parse.
    ''' </summary>
    Public Enum InputType
        TEXT
        NUMERIC
        DATETYPE
    End Enum
    ''' <summary>
    ''' Direction used by Round. NORMAL rounds to nearest, UPPER moves up one step when any
    ''' remainder exists, and LOWER drops the remainder.
    ''' </summary>
    Public Enum RoundType
        NORMAL
        UPPER
        LOWER
    End Enum
    ''' <summary>
    ''' Filled by CheckLoginConfig from the tilde-separated LOGIN.CONFIG file. IsConfigured is True
    ''' only when the first four fields were read and SkipRegistration parsed as a Boolean.
    ''' </summary>
    Public Structure LoginConfig
        Dim IsConfigured As Boolean
        Dim UserName, Password, COMString As String
        Dim SkipRegistration, AUTO_LOGIN_WORKSTATION_LOGON_ID As Boolean
    End Structure
    Public _IsInitialized As Boolean = False
    ''' <summary>
    ''' Set True by ShowWait while a wait form is shown, and back to False when it is hidden.
    ''' </summary>
    Public _Busy As Boolean = False
    ''' <summary>
    ''' Index 0 is empty so a month number from 1 to 12 indexes its abbreviation directly; for
    ''' example, MyMonths(3) is MAR.
    ''' </summary>
    Public MyMonths() As String = {"", "JAN", "FEB", "MAR", "APR", "MAY", "JUN", "JUL", "AUG", "SEP", "OCT", "NOV", "DEC"}

#End Region

#Region " Variables "

    ''' <summary>
    ''' Zero-based, unlike MyMonths, so GetMarathiDate subtracts 1 from the month number.
    ''' </summary>
    Dim MyMarathiMonths() As String = {"जानेवारी", "फेब्रुवारी", "मार्च", "एप्रिल", "मे", "जून", "जुलै", "ऑगस्ट", "सप्टेंबर", "ऑक्टोबर", "नोव्हेंबर", "डिसेंबर"}
    ''' <summary>
    ''' Module-wide result of CheckLoginConfig, readable by any caller after that sub has run.
    ''' </summary>
    Public MyLoginConfig As LoginConfig
    ''' <summary>
    ''' Salt, hash name, iteration count, IV and key size are shared by Encrypt and Decrypt. Text
    ''' encrypted under one set of values decrypts only under the same set, so changing any of them
    ''' makes stored cipher text unreadable.
    ''' </summary>
    Private _saltValue As String = "SALT_PLACEHOLDER"
    Private _hashAlgorithm As String = "SHA1"
    Private _passwordIterations As Integer = 2
    ''' <summary>
    ''' Used as the CBC IV after ASCII encoding. RijndaelManaged rejects an IV whose length differs
    ''' from its block size, which is 16 bytes by default.
    ''' </summary>
    Private _initVector As String = "@1B2c3D4e5F6g7H8"
    ''' <summary>
    ''' Key size in bits. Encrypt and Decrypt request _keySize / 8 = 32 bytes from the key
    ''' derivation, giving a 256-bit AES key.
    ''' </summary>
    Private _keySize As Integer = 256
    ''' <summary>
    ''' Created on first use by ShowWait when the caller passes Nothing, then reused so that a later
    ''' hide call acts on the same form that was shown.
    ''' </summary>
    Private _DefaultWaitForm As Waiting

#End Region

#Region " Subroutines "

    ''' <summary>
    ''' Loads four tilde-separated fields from LOGIN.CONFIG in the application base directory: user
    ''' name, password, COMString and SkipRegistration, in that order. A missing file, fewer than
    ''' four fields, or a SkipRegistration value CBool cannot read leaves IsConfigured False and the
    ''' fields cleared. Fields past the fourth are ignored.
    ''' </summary>
    Public Sub CheckLoginConfig()
        Try
            Dim SR As StreamReader
            Dim BaseDir As String = AppDomain.CurrentDomain.BaseDirectory
            ' BaseDirectory is joined without adding a separator, so this relies on it already
            ' ending in one. GetApplicationPath adds one when it is missing.
            SR = New StreamReader(BaseDir & "LOGIN.CONFIG")
            ' Chr(126) is the tilde, so no stored value can itself contain a tilde.
            Dim FileContent() As String = SR.ReadToEnd.Split(Chr(126))
            SR.Close()
            ' Set before the fields are read. If any later line throws, the Catch sets it back to
            ' False, so a partial read does not leave a configured login behind.
            MyLoginConfig.IsConfigured = True
            MyLoginConfig.UserName = FileContent(0)
            MyLoginConfig.Password = FileContent(1)
            MyLoginConfig.COMString = FileContent(2)
            MyLoginConfig.SkipRegistration = CBool(FileContent(3))
        Catch ex As Exception
            MyLoginConfig.IsConfigured = False
            MyLoginConfig.UserName = Nothing
            MyLoginConfig.Password = Nothing
            MyLoginConfig.COMString = Nothing
            MyLoginConfig.SkipRegistration = False
        End Try
    End Sub

#End Region

#Region " Functions "

    ''' <summary>
    ''' Encrypts UTF-8 text with AES in CBC mode and returns the cipher bytes as Base64; the key is
    ''' derived from passPhrase and the module salt. The IV and salt are fixed, so the same
    ''' plaintext and passphrase give the same output each time. Decrypt must be given the same
    ''' passPhrase to reverse it.
    ''' </summary>
    Public Function Encrypt(ByVal plainText As String, Optional ByVal passPhrase As String = "PASSPHRASE_PLACEHOLDER") As String

        ' For a String, comparing with Nothing is also True for "", so both Nothing and an empty
        ' string come back unchanged. Decrypt returns them unchanged too, so empty values survive
        ' a round trip.
        If plainText = Nothing Then Return plainText

        Dim initVectorBytes As Byte()
        initVectorBytes = Encoding.ASCII.GetBytes(_initVector)

        Dim saltValueBytes As Byte()
        saltValueBytes = Encoding.ASCII.GetBytes(_saltValue)

        Dim plainTextBytes As Byte()
        plainTextBytes = Encoding.UTF8.GetBytes(plainText)

        ' PasswordDeriveBytes stretches passPhrase with the salt, using the _hashAlgorithm hash
        ' repeated _passwordIterations times. The same inputs always yield the same key bytes.
        Dim password As New PasswordDeriveBytes(passPhrase, saltValueBytes, _hashAlgorithm, _passwordIterations)

        Dim keyBytes As Byte()
        keyBytes = password.GetBytes(_keySize / 8)

        Dim symmetricKey As New RijndaelManaged
        ' Padding stays at the RijndaelManaged default, PKCS7, so the output is the plaintext
        ' length rounded up to the next whole 16-byte block. Five bytes give 16, exactly 16 bytes
        ' give 32, and 16 bytes encode to 24 Base64 characters.
        symmetricKey.Mode = CipherMode.CBC

        Dim encryptor As ICryptoTransform

        encryptor = symmetricKey.CreateEncryptor(keyBytes, initVectorBytes)

        Dim memoryStream As MemoryStream
        memoryStream = New MemoryStream

        Dim cryptoStream As CryptoStream
        cryptoStream = New CryptoStream(memoryStream, encryptor, CryptoStreamMode.Write)

        cryptoStream.Write(plainTextBytes, 0, plainTextBytes.Length)
        ' Writes the padded last block. Without it the memory stream would hold only the complete
        ' blocks, and Decrypt would fail on the missing padding.
        cryptoStream.FlushFinalBlock()

        Dim cipherTextBytes As Byte()
        ' Taken before the streams are closed, so the full cipher text is captured.
        cipherTextBytes = memoryStream.ToArray()

        memoryStream.Close()
        cryptoStream.Close()

        Dim cipherText As String
        cipherText = Convert.ToBase64String(cipherTextBytes)

        Return cipherText

    End Function

    ''' <summary>
    ''' Reverses Encrypt: it decodes the Base64, derives the same key from passPhrase and the salt,
    ''' and decrypts in CBC mode. Bad Base64, a wrong passphrase or altered cipher text throws
    ''' inside the Try; ShowError then shows and logs the error, and the function returns Nothing.
    ''' </summary>
    Public Function Decrypt(ByVal cipherText As String, Optional ByVal passPhrase As String = "PASSPHRASE_PLACEHOLDER") As String

        Dim plainText As String = Nothing

        Try
            If cipherText = Nothing Then Return cipherText

            Dim initVectorBytes As Byte()
            initVectorBytes = Encoding.ASCII.GetBytes(_initVector)

            Dim saltValueBytes As Byte()
            saltValueBytes = Encoding.ASCII.GetBytes(_saltValue)

            Dim cipherTextBytes As Byte()
            cipherTextBytes = Convert.FromBase64String(cipherText)

            Dim password As New PasswordDeriveBytes(passPhrase, saltValueBytes, _hashAlgorithm, _passwordIterations)

            Dim keyBytes As Byte()
            keyBytes = password.GetBytes(_keySize / 8)

            Dim symmetricKey As New RijndaelManaged
            symmetricKey.Mode = CipherMode.CBC

            Dim decryptor As ICryptoTransform
            decryptor = symmetricKey.CreateDecryptor(keyBytes, initVectorBytes)

            Dim memoryStream As MemoryStream
            memoryStream = New MemoryStream(cipherTextBytes)

            Dim cryptoStream As CryptoStream
            cryptoStream = New CryptoStream(memoryStream, decryptor, CryptoStreamMode.Read)

            Dim plainTextBytes As Byte()
            ' ReDim with upper bound n gives n + 1 bytes. The buffer is therefore larger than the
            ' padded cipher text, and so larger than any plaintext it can produce.
            ReDim plainTextBytes(cipherTextBytes.Length)

            Dim decryptedByteCount As Integer
            decryptedByteCount = cryptoStream.Read(plainTextBytes, 0, plainTextBytes.Length)

            memoryStream.Close()
            cryptoStream.Close()

            ' Only the decryptedByteCount bytes actually read are decoded; the unused zero tail of
            ' the oversized buffer is ignored.
            plainText = Encoding.UTF8.GetString(plainTextBytes, 0, decryptedByteCount)

        Catch ex As Exception
            ' Passes the VB Err object. ShowError reads its Description and names the method that
            ' called it.
            ShowError(Err)
        End Try

        Return plainText

    End Function

    ''' <summary>
    ''' Builds SELECT SelectColumns FROM TableName WHERE, then the keyword filter from
    ''' CompareSearchString, then Condition, then ORDER BY OrderBy. Condition follows after only a
    ''' space, so a caller must begin it with its own connector such as AND. With Keyword abc and
    ''' SearchStringColumns Name, the WHERE part is ( ( Name LIKE '%abc%' ) ) with extra spacing. An
    ''' empty keyword gives ( 1=1 ), which matches every row.
    ''' </summary>
    Public Function PowerSearchQuery(ByVal SelectColumns As String, ByVal Keyword As String, ByVal TableName As String, _
                                    ByVal OrderBy As String, Optional ByVal SearchStringColumns As String = Nothing, _
                                    Optional ByVal SearchNumericColumns As String = Nothing, _
                                    Optional ByVal Condition As String = Nothing) As String

        Dim MyQueryString As New Text.StringBuilder
        Try
            MyQueryString.Append("SELECT " & SelectColumns & " FROM " & TableName & " WHERE ")
            Dim sFilterString As String = CompareSearchString(Keyword, SearchStringColumns, SearchNumericColumns)
            MyQueryString.Append(sFilterString)
            MyQueryString.Append(" " & Condition)
            MyQueryString.Append(" ORDER BY " & OrderBy)
        Catch ex As Exception
            ShowError(Err)
        End Try
        Return MyQueryString.ToString
    End Function

    ''' <summary>
    ''' Turns a search phrase into a SQL condition. A template is built once from the column lists,
    ''' and each term gets its own copy with the placeholders filled in. Terms are joined by the
    ''' operator before them: a space gives OR, + gives AND, - gives AND NOT, and text in double
    ''' quotes counts as one term. For abc +def the result is ( abc clause ) AND ( def clause ), and
    ''' each clause tests every listed column.
    ''' </summary>
    Private Function CompareSearchString(ByVal Keyword As String, Optional ByVal SearchStringColumns As String = Nothing, Optional ByVal SearchNumericColumns As String = Nothing) As String
        Dim FilterString As String = Nothing
        Try
            Dim I, iLeftQuote, iRightQuote, iSpace, iMinus, iPlus As Integer
            Dim MyTempString, MyFind, MyReplace As String
            Dim StringBuffer As StringBuilder
            StringBuffer = New StringBuilder

            ' In the template, every string column gets LIKE '%varReplace%' and every numeric
            ' column gets = varValReplace, all joined by OR inside one pair of parentheses.
            StringBuffer.Append(" ( ")
            If SearchStringColumns <> Nothing Then
                For Each MyTempString In SearchStringColumns.Split(",")
                    StringBuffer.Append(MyTempString & " LIKE '%varReplace%' OR ")
                Next
                ' Strips the final OR and its trailing space left by the loop; the space before
                ' the OR stays.
                StringBuffer.Remove(StringBuffer.Length - 3, 3)
            End If

            If SearchNumericColumns <> Nothing Then
                ' When both lists are given, their clauses are joined with OR, so a term matches
                ' if any column of either kind matches.
                If SearchStringColumns <> Nothing Then StringBuffer.Append(" OR ")
                For Each MyTempString In SearchNumericColumns.Split(",")
                    StringBuffer.Append(MyTempString & " = varValReplace OR ")
                Next
                StringBuffer.Remove(StringBuffer.Length - 3, 3)
            End If
            StringBuffer.Append(" ) ")

            ' Returned whenever the keyword reduces to nothing or contains +- or -+, so the search
            ' then matches every row.
            Dim CompareString As String = " ( 1=1 ) "
            MyFind = Keyword
            ' Commas act like spaces and so join terms with OR.
            MyFind = Replace(MyFind, ",", " ")
            MyFind = RemoveSuccessiveCharactes(MyFind, " ")
            ' The steps from here pull spaces off quotes and operators, collapse repeated + and -
            ' signs, then put one space on each side of every quote. For example, a + "red car"
            ' ends as a+ followed by the quoted phrase. The spaces left inside the quotes are
            ' removed later by Trim when the phrase is read.
            MyFind = Replace(MyFind, " " & Chr(34), Chr(34))
            MyFind = Replace(MyFind, Chr(34) & " ", Chr(34))
            MyFind = Replace(MyFind, " +", "+")
            MyFind = Replace(MyFind, "+ ", "+")
            MyFind = Replace(MyFind, " -", "-")
            MyFind = Replace(MyFind, "- ", "-")
            MyFind = RemoveSuccessiveCharactes(MyFind, "+")
            MyFind = RemoveSuccessiveCharactes(MyFind, "-")
            MyFind = Replace(MyFind, Chr(34), " " & Chr(34))
            MyFind = Replace(MyFind, Chr(34), Chr(34) & " ")
            MyFind = Replace(MyFind, " +", "+")
            MyFind = Replace(MyFind, "+ ", "+")
            MyFind = Replace(MyFind, " -", "-")
            MyFind = Replace(MyFind, "- ", "-")
            MyFind = Trim(MyFind)
            MyFind = RemoveSuccessiveCharactes(MyFind, " ")
            ' A keyword that was only spaces, commas or operators leaves nothing to search for, so
            ' the 1=1 condition is returned.
            If Trim(MyFind) = Nothing Then Return CompareString
            ' An operator followed directly by the opposite operator cannot be parsed into a term,
            ' so the whole filter falls back to 1=1.
            If InStr(1, MyFind, "+-") > 0 Then Return CompareString
            If InStr(1, MyFind, "-+") > 0 Then Return CompareString

            I = 1
            FilterString = " ( "
            Do While I <= MyFind.Length
                MyTempString = Mid(MyFind, I, 1)
                Select Case MyTempString
                    Case Chr(43)
                        ' A + at the first or last position has no term on one side, so it adds no
                        ' connector.
                        If I <> 1 And I <> MyFind.Length Then FilterString &= ") AND ("
                        I += 1
                    Case Chr(45)
                        If I <> 1 And I <> MyFind.Length Then FilterString &= ") AND NOT ("
                        I += 1
                    Case Chr(32)
                        ' Adding nothing at position 1 keeps the filter from starting with OR.
                        If I <> 1 Then FilterString &= ") OR ("
                        I += 1
                    Case Chr(34)
                        ' Finds the closing quote after I. InStr returns 0 when there is none, and
                        ' the next line then treats the phrase as running to the end of the text.
                        iRightQuote = InStr((I + 1), MyFind, Chr(34))
                        If iRightQuote <= I Then iRightQuote = MyFind.Length
                        MyReplace = Nothing
                        MyReplace = Trim(Mid(MyFind, I + 1, iRightQuote - I - 1))
                        If MyReplace <> Nothing Then
                            FilterString &= StringBuffer.ToString()
                            ' Placeholders from earlier terms are already replaced, so this fills
                            ' only the copy just appended. Doubling single quotes keeps a term
                            ' like O'Neil inside its SQL string literal.
                            FilterString = FilterString.Replace("varReplace", MyReplace.Replace("'", "''"))
                            ' Val reads the leading number of the term, so 12abc compares numeric
                            ' columns with 12.
                            FilterString = FilterString.Replace("varValReplace", Val(MyReplace))
                        End If
                        ' Resumes after the closing quote.
                        I = iRightQuote + 1
                    Case Else
                        MyReplace = Nothing
                        ' The word ends at the nearest following space, -, + or quote. InStr
                        ' returns 0 for a delimiter that is absent, which fails the greater-than-I
                        ' tests; with none found, the word runs to the end at Length + 1. A hyphen
                        ' inside a word therefore splits it, so ab-cd reads as ab AND NOT cd.
                        iSpace = InStr((I + 1), MyFind, " ")
                        iMinus = InStr((I + 1), MyFind, "-")
                        iPlus = InStr((I + 1), MyFind, "+")
                        iLeftQuote = InStr((I + 1), MyFind, Chr(34))
                        iRightQuote = MyFind.Length + 1
                        'Next Asc Code Found After Current Word Must Be
                        'one of this four these four values
                        If iSpace < I And iMinus < I And iPlus < I And iLeftQuote < I Then
                            iRightQuote = MyFind.Length + 1
                        Else
                            If iSpace > I And iSpace < iRightQuote Then iRightQuote = iSpace
                            If iMinus > I And iMinus < iRightQuote Then iRightQuote = iMinus
                            If iPlus > I And iPlus < iRightQuote Then iRightQuote = iPlus
                            If iLeftQuote > I And iLeftQuote < iRightQuote Then iRightQuote = iLeftQuote
                        End If
                        MyReplace = Trim(Mid(MyFind, I, iRightQuote - I))
                        If MyReplace <> Nothing Then
                            FilterString &= StringBuffer.ToString()
                            FilterString = FilterString.Replace("varReplace", MyReplace.Replace("'", "''"))
                            FilterString = FilterString.Replace("varValReplace", Val(MyReplace))
                        End If
                        ' Left on the delimiter so that the next pass turns it into a connector or
                        ' opens a phrase.
                        I = iRightQuote
                End Select
            Loop
            FilterString &= " ) "
        Catch ex As Exception
            ShowError(Err)
        End Try
        Return FilterString
    End Function

    ''' <summary>
    ''' Replaces runs of sReplace with one copy by trying runs of 5, 4, 3 and 2 in turn. Each
    ''' Replace makes one non-overlapping pass, so six spaces become two after the first pass and
    ''' one after the last.
    ''' </summary>
    Private Function RemoveSuccessiveCharactes(ByVal sFind As String, ByVal sReplace As String) As String
        sFind = Replace(sFind, sReplace & sReplace & sReplace & sReplace & sReplace, sReplace)
        sFind = Replace(sFind, sReplace & sReplace & sReplace & sReplace, sReplace)
        sFind = Replace(sFind, sReplace & sReplace & sReplace, sReplace)
        sFind = Replace(sFind, sReplace & sReplace, sReplace)
        Return sFind
    End Function

    ''' <summary>
    ''' Returns the base directory with a trailing backslash, adding one when it is missing, so
    ''' callers can append a file name directly.
    ''' </summary>
    Public Function GetApplicationPath() As String
        Dim MyPath As String = AppDomain.CurrentDomain.BaseDirectory.ToString
        If MyPath.EndsWith("\") = True Then
            Return MyPath
        Else
            Return MyPath & "\"
        End If
    End Function

    ''' <summary>
    ''' Rounds MyValue to 1 or 2 decimals when RoundDigit is 1 or 2, and to a whole number for any
    ''' other RoundDigit. The decimal cases work through formatted strings read back with Val; the
    ''' whole-number case works on the value itself. On an exception ShowError runs and the function
    ''' returns 0.
    ''' </summary>
    Public Function Round(ByVal MyValue As Double, Optional ByVal RoundType As RoundType = RoundType.NORMAL, Optional ByVal RoundDigit As Short = 0) As Double
        Try
            Dim MyString As String = Nothing
            Select Case RoundDigit
                Case 1
                    Select Case RoundType
                        Case RoundType.NORMAL
                            ' Format rounds to the nearest tenth, so 2.36 gives 2.4.
                            MyString = Format(MyValue, "0.0")
                        Case RoundType.LOWER
                            ' Int floors, so 2.39 gives 2.3 and -2.31 gives -2.4.
                            MyString = Format(Int(CDec(MyValue) * 10) / 10, "0.0")
                        Case RoundType.UPPER
                            ' Formats to one extra decimal and rounds up only when that extra
                            ' digit is not zero. For 2.31, the 1 is dropped and 0.1 is added to
                            ' give 2.4, while 2.30 stays 2.3. Since 2.304 formats as 2.30, it also
                            ' stays 2.3.
                            MyString = Format(MyValue, "0.00")
                            Dim MyInt As String = MyString.Substring(MyString.Length - 1)
                            MyString = MyString.Remove(MyString.Length - 1)
                            If Val(MyInt) > 0 Then
                                MyInt = MyString.Substring(MyString.Length - 1)
                                MyString = Format(Val(MyString) + 0.1, "0.0")
                            End If
                    End Select
                    MyValue = Val(MyString)
                Case 2
                    Select Case RoundType
                        Case RoundType.NORMAL
                            MyString = Format(MyValue, "0.00")
                        Case RoundType.LOWER
                            MyString = Format(Int(CDec(MyValue) * 100) / 100, "0.00")
                        Case RoundType.UPPER
                            ' Same rule as the one-decimal case, one place further, so 2.341 gives
                            ' 2.35.
                            MyString = Format(MyValue, "0.000")
                            Dim MyInt As String = MyString.Substring(MyString.Length - 1)
                            MyString = MyString.Remove(MyString.Length - 1)
                            If Val(MyInt) > 0 Then
                                MyInt = MyString.Substring(MyString.Length - 1)
                                MyString = Format(Val(MyString) + 0.01, "0.00")
                            End If
                    End Select
                    MyValue = Val(MyString)
                Case Else
                    Select Case RoundType
                        Case RoundType.NORMAL
                            ' Math.Round defaults to rounding halves to the even number, so 2.5
                            ' gives 2 and 3.5 gives 4.
                            MyValue = Math.Round(MyValue)
                        Case RoundType.LOWER
                            ' Formats to two decimals and then cuts them off. InStr gives the
                            ' 1-based position of the point, which equals the 0-based index just
                            ' after it, so for 12.78 Remove(3, 2) leaves "12." and Val returns 12.
                            ' The value is rounded to two places first, so 2.999 becomes 3.00 and
                            ' gives 3. Negatives truncate toward zero: -2.78 gives -2.
                            Dim MyStringLower As String = Format(MyValue, "0.00").ToString
                            MyValue = Val(MyStringLower.Remove(InStr(MyStringLower, "."), 2))
                        Case RoundType.UPPER
                            ' Acts as a ceiling: 2.1 gives 3, 2.0 stays 2, and -2.5 gives -2
                            ' because Int(-2.5) is -3.
                            If (MyValue - Int(MyValue)) > 0 Then
                                MyValue = Int(MyValue) + 1
                            End If
                    End Select
            End Select
            Round = MyValue
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Function

    ''' <summary>
    ''' Shows MessageString in a MessageBox whose icon and buttons follow MessageIconType, unless
    ''' SuppressMessageBox is set. When KeepLog is set it also appends a row to the CSV log.
    ''' ErrorMessage logs even when the box is suppressed.
    ''' </summary>
    Public Sub ShowMessage(ByVal MessageIconType As MessageIconType, ByVal MessageString As String, ByVal MessageTitle As String, Optional ByVal KeepLog As Boolean = False, Optional ByVal SuppressMessageBox As Boolean = False)

        Select Case MessageIconType
            Case MelmeRia.MessageIconType.ConfirmationMessage
                If Not SuppressMessageBox Then MessageBox.Show(MessageString, MessageTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Case MelmeRia.MessageIconType.ErrorMessage
                If Not SuppressMessageBox Then MessageBox.Show(MessageString, MessageTitle, MessageBoxButtons.OK, MessageBoxIcon.Stop)
                KeepLog = True
            Case MelmeRia.MessageIconType.InformationMessage
                If Not SuppressMessageBox Then MessageBox.Show(MessageString, MessageTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Case MelmeRia.MessageIconType.QueryMessage
                ' Yes and No buttons, with No as the default button.
                If Not SuppressMessageBox Then MessageBox.Show(MessageString, MessageTitle, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        End Select
        If KeepLog Then
            ' A relative name, so the log is written in the process's current directory. ShowError
            ' writes to the same file.
            Dim LogFileName As String = "RalbeVel2X.CSV"
            Dim SW As StreamWriter
            SW = File.AppendText(LogFileName)
            ' Single and double quotes become an acute accent, so a message cannot close its
            ' quoted CSV field early.
            MessageTitle = MessageTitle.Replace("'", "´")
            MessageTitle = MessageTitle.Replace(Chr(34), "´")
            MessageString = MessageString.Replace("'", "´")
            MessageString = MessageString.Replace(Chr(34), "´")
            Try
                ' WriteLine already ends the line and vbCrLf adds another, so each entry is
                ' followed by a blank line. Every value is quoted, with a trailing space inside
                ' the quotes.
                SW.WriteLine(Chr(34) & "," & Chr(34) & ApplicationInfo.ApplicationTitle & " " & Chr(34) & "," & Chr(34) & Chr(34) & "," & Chr(34) & ApplicationInfo.ApplicationVersion & " " & Chr(34) & "," & Chr(34) & Chr(34) & Format(DateTime.Now, "dd-MMM-yyyy HH:mm") & " " & Chr(34) & "," & Chr(34) & MessageTitle & " " & Chr(34) & "," & Chr(34) & MessageString & " " & Chr(34) & "," & Chr(34) & vbCrLf)
            Catch ex As Exception
                ' Used when the first write throws. It writes the same row shape with ERROR in
                ' place of the title and version.
                SW.WriteLine(Chr(34) & "," & Chr(34) & "ERROR" & Chr(34) & "," & Chr(34) & Chr(34) & "," & Chr(34) & "ERROR" & Chr(34) & "," & Chr(34) & Chr(34) & Format(DateTime.Now, "dd-MMM-yyyy HH:mm") & " " & Chr(34) & "," & Chr(34) & MessageTitle & " " & Chr(34) & "," & Chr(34) & MessageString & " " & Chr(34) & "," & Chr(34) & vbCrLf)
            End Try
            SW.Flush()
            SW.Close()
        End If
    End Sub

    ''' <summary>
    ''' Computes the MD5 of the ASCII bytes and returns it as 16 upper-case hex pairs joined by
    ''' hyphens, 47 characters in all. Encoding.ASCII turns each non-ASCII character into ?, so
    ''' strings that differ only in such characters get the same result.
    ''' </summary>
    Public Function CalculateCRC(ByVal MyString As String) As String
        Dim MD5CryptoService As New MD5CryptoServiceProvider
        Dim ByteSource() As Byte = Encoding.ASCII.GetBytes(MyString)
        Dim ByteHash() As Byte = MD5CryptoService.ComputeHash(ByteSource)
        Return (BitConverter.ToString(ByteHash))
    End Function

    ''' <summary>
    ''' Returns how much of the demo allowance is used: the row count of _TableName as a percentage
    ''' of _DemoCount, rounded to two decimals. For example, 37 rows of 120 gives 30.83. It returns
    ''' 100 at once when IsValidLicense is False. When the count reaches _DemoCount it shows Demo
    ''' Expired and returns 100, so a _DemoCount of 0 takes that branch before any division. An
    ''' exception returns 0.
    ''' </summary>
    Public Function CheckDemoVersion(ByVal _TableName As String, ByVal _DemoCount As Integer) As Double
        Try

            If License.Info.IsValidLicense = False Then
                Return 100
            End If
            ' Opens the shared connection if it is closed, and leaves it open for later calls.
            If DB.DBConnection.State = ConnectionState.Closed Then DB.DBConnection.Open()
            Dim MyDataTable As DataTable
            MyDataTable = DB.ExecuteQuery("SELECT COUNT(*) AS MyCount FROM " & _TableName)
            If MyDataTable.Rows(0).Item("MyCount") >= _DemoCount Then
                Beep()
                Dim MyMessageBox As New MessageBox2("Demo Expired", "Application", MessageBox2.MessageIcons.ShowError, False, 5, Nothing, False)
                MyMessageBox.ShowDialog()
                Return 100
            End If
            Dim MyReturnValue As Double = (Val(MyDataTable.Rows(0).Item("MyCount")) * 100 / _DemoCount)
            MyReturnValue = Math.Round(MyReturnValue, 2)
            Return MyReturnValue
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Function

    ''' <summary>
    ''' Shows Message on StatusLabel in NewColor, and beeps unless bBeep is False.
    ''' </summary>
    Public Sub DisplayStatusMessage(ByVal Message As String, ByVal StatusLabel As Label, _
                                    ByVal NewColor As System.Drawing.Color, Optional ByVal bBeep As Boolean = True)
        Try
            StatusLabel.Text = Message
            StatusLabel.ForeColor = NewColor
            If bBeep Then Beep()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Checks one text box against ValidateInputType. When the check fails it reports Message,
    ''' focuses the box and returns False. The report goes to StatusLabel in red when one is passed,
    ''' otherwise to a dialog.
    ''' </summary>
    Public Function ValidateTextInput(ByVal MyTextBox As TextBox, ByVal Message As String, _
                                      ByRef StatusLabel As Label, _
                                      Optional ByVal ValidateInputType As InputType = InputType.TEXT) As Boolean
        Try
            Select Case ValidateInputType
                Case InputType.TEXT
                    ' Text of only spaces counts as empty, because Trim gives "", which equals
                    ' Nothing.
                    If MyTextBox.Text.Trim = Nothing Then
                        If StatusLabel Is Nothing Then
                            Dim MyMessageBox As New MessageBox2(Message, "Input Required", MessageBox2.MessageIcons.Warning, False, 5, Nothing, False)
                            MyMessageBox.ShowDialog()
                        Else
                            StatusLabel.Text = Message
                            StatusLabel.ForeColor = Color.Red
                        End If
                        MyTextBox.Focus()
                        Return False
                    End If
                Case InputType.NUMERIC
                    ' Commas are removed so 1,250 reads as 1250. Val reads leading digits only, so
                    ' "", "0" and "abc" all give 0 and fail, while 12abc passes as 12.
                    Dim MyString As String = MyTextBox.Text.Replace(",", "")
                    If Val(MyString) = 0 Then
                        If StatusLabel Is Nothing Then
                            ShowMessage(MessageIconType.InformationMessage, Message, "Input Required")
                        Else
                            StatusLabel.Text = Message
                            StatusLabel.ForeColor = Color.Red
                        End If
                        MyTextBox.Focus()
                        Return False
                    End If
                Case InputType.DATETYPE
                    Try
                        ' Only the conversion matters. Text that CDate cannot parse throws and
                        ' lands in the inner Catch.
                        Dim DateString As String = CDate(MyTextBox.Text)
                    Catch ex As Exception
                        If StatusLabel Is Nothing Then
                            ShowMessage(MessageIconType.InformationMessage, Message, "Input Required")
                        Else
                            StatusLabel.Text = Message
                            StatusLabel.ForeColor = Color.Red
                        End If
                        MyTextBox.Focus()
                        Return False
                    End Try
            End Select
        Catch ex As Exception
            ShowError(Err)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Formats a minute count as hours and minutes, each at least two digits wide: 135 gives 02:15
    ''' and 6000 gives 100:00. For an Integer, zero equals Nothing, so 0 returns 00:00 at once.
    ''' </summary>
    Public Function ConvertMinutes(ByVal Minutes As Integer) As String
        Dim Hours, MyMin As Integer
        Dim MyString As String = Nothing
        Try
            If Minutes = Nothing Then Return "00:00"
            Hours = Int(Minutes / 60)
            MyMin = Minutes - (Hours * 60)
            MyString = Format(Hours, "00") & ":" & Format(MyMin, "00")
        Catch ex As Exception
            ShowError(Err)
        End Try
        Return MyString
    End Function

    ''' <summary>
    ''' Queues an SMS by inserting one ST_SMSRequest row with a new GUID key, StatusID 0, an empty
    ''' response string, SenderInterfaceTypeID -1 and IsDeleted 0. Without ScheduleDateTime the row
    ''' is scheduled at DB.GetDateTime. Single quotes in text values are doubled, and an omitted
    ''' ReferenceAutoID is stored as an empty string.
    ''' </summary>
    Public Sub Add2SMSQueue(ByVal RequestedByAutoID As String, ByVal RecipientNumber As String, ByVal MessageText As String, Optional ByVal ReferenceAutoID As String = Nothing, Optional ByVal ScheduleDateTime As String = Nothing, Optional ByVal ExpiryInterval As Integer = 60)
        Dim SqlCommand As String
        Try
            If ScheduleDateTime = Nothing Then ScheduleDateTime = Format(DB.GetDateTime, "dd MMM yyyy HH:mm:ss")
            ' RequestDateTime uses the invariant culture, so its month abbreviation is English
            ' whatever the user's culture. The default ScheduleDateTime comes from Format and
            ' follows the current culture.
            SqlCommand = "INSERT INTO [ST_SMSRequest](SMSRequestAutoID,RequestedByAutoID,ReferenceAutoID," & _
                        "RequestDateTime,RecipientNumber,MessageText,ApplicationID,StatusID,ExpiryInterval,ResponceString,ScheduleDateTime,SenderInterfaceTypeID,IsDeleted) " & _
                        "VALUES('" & System.Guid.NewGuid.ToString & "','" & Replace(RequestedByAutoID, "'", "''") & "','" & Replace(ReferenceAutoID, "'", "''") & "','" & DB.GetDateTime.ToString("dd-MMM-yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "','" & Replace(RecipientNumber, "'", "''") & "','" & Replace(MessageText, "'", "''") & "','" & ApplicationInfo.ApplicationID & "',0,"
            SqlCommand &= ExpiryInterval & ",'','" & Replace(ScheduleDateTime, "'", "''") & "',-1,0 )"
            DB.Execute(SqlCommand)
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Formats Expression according to FormatType. Date and time members apply fixed patterns,
    ''' while number members first parse Expression as a Double. On a parse or format error
    ''' ShowError runs and Nothing is returned.
    ''' </summary>
    Public Function FormatText(ByVal Expression As Object, ByVal FormatType As FormatType, Optional ByVal Digits As Integer = 0) As String
        Dim ReturnString As String = Nothing
        Try
            Select Case FormatType
                Case MelmeRia.FormatType.DATE_STRING
                    ReturnString = Format(Expression, "dd MMM yyyy").ToString
                Case MelmeRia.FormatType.DATE_STRING_YY
                    ReturnString = Format(Expression, "dd MMM yy").ToString
                Case MelmeRia.FormatType.DATE_STRING_DD_MMM
                    ReturnString = Format(Expression, "dd MMM").ToString
                Case MelmeRia.FormatType.DATE_TIME_STRING_MIN
                    ' MIN and MAX give the first and last second of the day, so they can serve as
                    ' the two ends of a whole-day range.
                    ReturnString = Format(Expression, "dd MMM yyyy").ToString & " 00:00:00"
                Case MelmeRia.FormatType.DATE_TIME_STRING_MAX
                    ReturnString = Format(Expression, "dd MMM yyyy").ToString & " 23:59:59"
                Case MelmeRia.FormatType.DATE_TIME
                    ReturnString = Format(Expression, "dd MMM yyyy HH:mm").ToString
                Case MelmeRia.FormatType.DATE_FULL
                    ReturnString = Format(Expression, "ddd, dd MMM yyyy").ToString
                Case MelmeRia.FormatType.DATE_FULL_TIME
                    ReturnString = Format(Expression, "ddd, dd MMM yyyy HH:mm").ToString
                Case MelmeRia.FormatType.TIME_STRING
                    ReturnString = Format(Expression, "HH:mm").ToString
                Case MelmeRia.FormatType.TIME_STRING_FULL
                    ReturnString = Format(Expression, "HH:mm:ss").ToString
                Case MelmeRia.FormatType.NUMBER_ROUND
                    ' Uses this module's Round with NORMAL, so halves go to the even whole number:
                    ' 2.5 gives 2 and 3.5 gives 4.
                    ReturnString = Format(Round(Double.Parse(Expression)), "#0").ToString
                Case MelmeRia.FormatType.NUMBER_DECIMAL
                    Dim MyFormat As String = Nothing
                    ' Adds one 0 per digit; for example, 1234.5 with Digits 2 gives 1234.50.
                    ' Digits of 0 or less leaves MyFormat Nothing, so the value is formatted
                    ' without a pattern.
                    For I As Integer = 1 To Digits
                        MyFormat &= "0"
                    Next
                    If MyFormat <> Nothing Then MyFormat = "0." & MyFormat
                    ReturnString = Format(Math.Round(Double.Parse(Expression), Digits), MyFormat).ToString
                Case MelmeRia.FormatType.NUMBER_AMOUNT
                    Dim MyFormat As String = Nothing
                    For I As Integer = 1 To Digits
                        MyFormat &= "0"
                    Next
                    If MyFormat <> Nothing Then
                        ' Commas between digit placeholders switch grouping on, and the group
                        ' sizes then come from the current culture rather than from where the
                        ' commas sit. For example, 1234567.891 with Digits 2 gives 1,234,567.89
                        ' under a culture that groups by threes.
                        MyFormat = "##,##,##,##,##0." & MyFormat
                    Else
                        MyFormat = "##,##,##,##,##0"
                    End If
                    ReturnString = Format(Math.Round(Double.Parse(Expression), Digits), MyFormat).ToString
            End Select
        Catch ex As Exception
            ShowError(Err)
        End Try
        Return ReturnString
    End Function

    Public Function ValideteEmailAddress(ByVal EmailAddress As String) As Boolean
        Try
            Dim MyReg As System.Text.RegularExpressions.Match = System.Text.RegularExpressions.Regex.Match(EmailAddress.Trim, "^([0-9a-zA-Z]([-.\w]*[0-9a-zA-Z])*@([0-9a-zA-Z][-\w]*[0-9a-zA-Z]\.)+[a-zA-Z]{2,})$", Text.RegularExpressions.RegexOptions.IgnoreCase)
            Return MyReg.Success
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Function

    ''' <summary>
    ''' Returns the eight-digit ID of the year that starts in month MonthID. A date before that
    ''' month gives the previous year's four digits followed by the date's own year; any other date
    ''' gives its own year followed by the next. With the default of 4, a March date in year Y gives
    ''' Y-1 then Y, and an April date gives Y then Y+1.
    ''' </summary>
    Public Function GetYearID(ByVal MyDate As Date, Optional ByVal MonthID As Integer = 4) As String
        Dim YearID As String = Nothing
        Try
            If MyDate.Month < MonthID Then
                YearID = Format(MyDate.AddYears(-1), "yyyy") & Format(MyDate, "yyyy")
            Else
                YearID = Format(MyDate, "yyyy") & Format(MyDate.AddYears(1), "yyyy")
            End If
        Catch ex As Exception
            ShowMessage(MessageIconType.ErrorMessage, "RalbeVel20Functions.GetYearID: " & Err.Description, "RalbeVel 2.0 Functions")
        End Try
        Return YearID
    End Function

    ''' <summary>
    ''' Shows the error, with the calling method's name, in a MessageBox2 dialog, then appends to
    ''' RalbeVel2X.CSV the same row layout ShowMessage writes. SubRoutineName counts stack frames
    ''' from here, so ShowError must be called directly from the failing method's Catch for the
    ''' right name to appear.
    ''' </summary>
    Public Sub ShowError(ByVal Err As ErrObject)
        Dim MessageString As String = SubRoutineName() & " -- " & Err.Description
        Dim MessageTitle As String = ApplicationInfo.ApplicationTitle & " " & ApplicationInfo.ApplicationVersion
        Dim MyMessageBox As New MessageBox2(MessageString, MessageTitle, MessageBox2.MessageIcons.ShowError, True, 10, Nothing, False)
        MyMessageBox.ShowDialog()
        Dim LogFileName As String = "RalbeVel2X.CSV"
        Dim SW As StreamWriter
        SW = File.AppendText(LogFileName)
        MessageTitle = MessageTitle.Replace("'", "´")
        MessageTitle = MessageTitle.Replace("""", "´")
        MessageString = MessageString.Replace("'", "´")
        MessageString = MessageString.Replace("""", "´")
        SW.WriteLine(Chr(34) & "," & Chr(34) & ApplicationInfo.ApplicationTitle & " " & Chr(34) & "," & Chr(34) & Chr(34) & "," & Chr(34) & ApplicationInfo.ApplicationVersion & " " & Chr(34) & "," & Chr(34) & Chr(34) & Format(DateTime.Now, "dd-MMM-yyyy HH:mm") & " " & Chr(34) & "," & Chr(34) & MessageTitle & " " & Chr(34) & "," & Chr(34) & MessageString & " " & Chr(34) & "," & Chr(34) & vbCrLf)
        SW.Flush()
        SW.Close()
    End Sub

    ''' <summary>
    ''' Frame 0 is this function and frame 1 is ShowError. Frame 2 is therefore the method that
    ''' called ShowError, shown as TypeName.MethodName, and frame 3 is its caller, shown in
    ''' brackets.
    ''' </summary>
    Private Function SubRoutineName() As String
        Dim strName As String
        Dim stFrame As StackFrame
        Dim stFrameB As StackFrame

        stFrame = New StackFrame(2)
        strName = stFrame.GetMethod.DeclaringType.FullName.ToString _
                    & "." & stFrame.GetMethod.Name.ToString

        stFrameB = New StackFrame(3)
        strName &= " [" & stFrameB.GetMethod.Name.ToString & "]"

        Return strName
    End Function

    ''' <summary>
    ''' Opens SelectMyDate with the label's text and copies the chosen date back only when the form
    ''' reports SELECT_CLOSE, then returns True. Any other close, or an error, returns Nothing,
    ''' which reads as False for a Boolean.
    ''' </summary>
    Public Function ModifyDate(ByRef MyLabel As Label) As Boolean
        Try
            Dim MyDateForm As New SelectMyDate
            MyDateForm.MyDateString = MyLabel.Text
            MyDateForm.ShowDialog()
            If MyDateForm.GetResults = MyReturnType.SELECT_CLOSE Then
                MyLabel.Text = MyDateForm.MyDateString
                Return True
            End If
        Catch ex As Exception
            ShowError(Err)
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Builds the eight-digit code used by AskSAAuthentication. The first four digits come from
    ''' Random.Next(1111, 7777), whose upper bound is exclusive. Then, for each of those digits d, a
    ''' digit from 0 to 8 - d follows. For 3052 the second half could be 4130, since each pair sums
    ''' to at most 8.
    ''' </summary>
    Public Function GenearteEightDigitCode() As String
        Dim code As String = Nothing
        Try
            Dim r As New Random()
            Dim Number As String = r.Next(1111, 7777).ToString
            Dim NotC As String = Nothing
            For Each MyChar As Char In Number
                ' Random.Next(d, 9) gives d to 8, so subtracting d gives 0 to 8 - d. For d = 9
                ' both bounds are 9, and the digit is 0.
                Dim t As String = (r.Next(Val(MyChar), 9) - Val(MyChar)).ToString
                NotC &= t
            Next
            code = Number & NotC
        Catch ex As Exception
            ShowError(Err)
        End Try
        Return code
    End Function

    ''' <summary>
    ''' Derives the expected answer for an eight-digit code. The first and last four digits are read
    ''' as numbers and XORed, and the digit sum of that result is appended. For 30524130, 3052 Xor
    ''' 4130 is 7118, its digits sum to 17, and the answer is 711817. With bProxy, two random digits
    ''' from 10 to 98 follow.
    ''' </summary>
    Private Function GetExpectedPassword(ByVal EightDigitKey As String, Optional ByVal bProxy As Boolean = True) As String
        Dim Password As String = Nothing
        Try
            Dim MyA, MyB As Integer
            MyA = Val(EightDigitKey.Substring(0, 4))
            MyB = Val(EightDigitKey.Substring(4, 4))
            Password = (MyA Xor MyB).ToString
            Dim NewSum As Integer = 0
            Dim ctr As Char
            For Each ctr In Password
                Dim v As Integer = Val(ctr)
                NewSum += v
            Next
            If bProxy Then
                Dim r As New Random()
                Password &= NewSum.ToString & r.Next(10, 99).ToString
            Else
                Password &= NewSum.ToString
            End If
        Catch ex As Exception
            ShowError(Err)
        End Try
        Return Password
    End Function

    ''' <summary>
    ''' Shows a fresh code in SingleLineInput. The reply is accepted when it is at least two
    ''' characters longer than the expected answer and starts with it. Those two extra characters
    ''' match the digits ShowSAPassword appends, and their values are not compared. Otherwise the
    ''' function returns Nothing, which reads as False.
    ''' </summary>
    Public Function AskSAAuthentication() As Boolean
        Try
            Dim MyString As String = Nothing
            MyString = GenearteEightDigitCode()
            Dim MyPassword As String = Nothing
            Dim MyInput As New SingleLineInput(MyString, Nothing, 50)
            MyInput.ShowDialog()
            MyPassword = GetExpectedPassword(MyString, False)
            Dim Result As String = MyInput.GetResult
            If Result = Nothing Then Return False
            If Result.Trim.Length < MyPassword.Length + 2 Then Return False
            If MyPassword = Result.Substring(0, MyPassword.Length) Then
                Return True
            End If
        Catch ex As Exception
            ShowError(Err)
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Works with AskSAAuthentication: it reads a code of at least eight characters and shows, in a
    ''' MessageBox2 dialog, the GetExpectedPassword result for it with the two random digits added.
    ''' </summary>
    Public Sub ShowSAPassword()
        Try
            Dim MyInput As New SingleLineInput("Enter 8 Digit Number", Nothing, 50)
            MyInput.ShowDialog()
            Dim Result As String = MyInput.GetResult
            If Result = Nothing Then Exit Sub
            If Result.Trim.Length < 8 Then Exit Sub
            Dim MyPassword As String = GetExpectedPassword(Result, True)
            Dim MyMessageBox As New MessageBox2("SA Password for " & Result & vbNewLine & vbNewLine & MyPassword, "SA Password", MessageBox2.MessageIcons.Help, True, 60, Nothing, False)
            MyMessageBox.ShowDialog()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Inserts one ST_Log row stamped with DB.GetDateTime in the current culture's format, with
    ''' single quotes doubled in the three IDs.
    ''' </summary>
    Public Sub UpdateAccessLog(ByVal ReferenceAutoID As String, ByVal UserAutoID As String, ByVal AccessLogAutoID As String)
        Dim SqlCommand As String = Nothing
        Try
            SqlCommand = "INSERT INTO [ST_Log](ReferenceAutoID,LogDateTime,UserAutoID,AccessLogAutoID,IsDeleted) " & _
                                        "VALUES('" & Replace(ReferenceAutoID, "'", "''") & "','" & Format(DB.GetDateTime, "dd MMM yyyy HH:mm:ss") & "','" & Replace(UserAutoID, "'", "''") & "','" & Replace(AccessLogAutoID, "'", "''") & "',0)"
            DB.Execute(SqlCommand)
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the file's bytes into memory and builds the image from a MemoryStream, so the file is
    ''' closed on return while the image keeps its own copy. A missing file returns Nothing without
    ''' a message. Image data that cannot be read is reported by ShowError, and the function returns
    ''' Nothing.
    ''' </summary>
    Public Function GetImage(ByVal ImagePath As String) As Image
        Dim MyImage As Image = Nothing
        Try
            If File.Exists(ImagePath) = False Then Return MyImage
            Using mStream As New FileStream(ImagePath, FileMode.Open)
            ' An upper bound of Length - 1 makes an array of exactly Length bytes.
            Dim ImageByte(CInt((mStream.Length - 1))) As Byte
            mStream.Read(ImageByte, 0, mStream.Length)
            ' The MemoryStream is left open, because an Image built from a stream needs that
            ' stream for its whole lifetime.
            MyImage = Image.FromStream(New MemoryStream(ImageByte))
            mStream.Close()
            End Using
        Catch ex As Exception
            ShowError(Err)
        End Try
        Return MyImage
    End Function

    ''' <summary>
    ''' Joins the day number, Marathi month name and year with spaces. The month index is shifted
    ''' down by one to suit the zero-based array.
    ''' </summary>
    Public Function GetMarathiDate(ByVal _Date As Date) As String
        Return _Date.Day & " " & MyMarathiMonths(_Date.Month - 1) & " " & _Date.Year
    End Function

    ''' <summary>
    ''' Returns the whole file as one string, or Nothing with no message on any error.
    ''' </summary>
    Public Function ReadFile(ByVal FileName As String) As String
        Dim FileContent As String = Nothing
        Try
            Dim SR As New StreamReader(FileName)
            FileContent = SR.ReadToEnd
            SR.Close()
        Catch ex As Exception
            Return FileContent
        End Try
        Return FileContent
    End Function

    ''' <summary>
    ''' Splits the file on the whole SplitCharacter string, which may be several characters long,
    ''' and uses CRLF when it is empty. Empty entries are kept, so a file ending in CRLF yields a
    ''' final empty element: a CRLF b CRLF gives a, b and "". Errors return Nothing without a
    ''' message.
    ''' </summary>
    Public Function ReadFile(ByVal FileName As String, ByVal SplitCharacter As String) As String()
        Dim FileContent() As String = Nothing
        Dim SR As StreamReader
        Try
            If SplitCharacter = Nothing Then SplitCharacter = vbCrLf
            SR = New StreamReader(FileName)
            FileContent = SR.ReadToEnd.Split(New String() {SplitCharacter}, StringSplitOptions.None)
            SR.Close()
        Catch ex As Exception
            Return FileContent
        End Try
        Return FileContent
    End Function

    ''' <summary>
    ''' Writes the trimmed text plus a line break, replacing the file when Overwrite is True and
    ''' appending otherwise. Failures go to ShowError.
    ''' </summary>
    Public Sub WriteFile(ByVal FileName As String, ByVal FileContent As String, Optional ByVal Overwrite As Boolean = False)
        Dim SW As StreamWriter
        Try
            If Overwrite Then
                SW = File.CreateText(FileName)
            Else
                SW = File.AppendText(FileName)
            End If
            SW.WriteLine(FileContent.Trim)
            SW.Flush()
            SW.Close()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Shows or hides a wait form and keeps _Busy in step with it. When frmShowWait is Nothing the
    ''' shared _DefaultWaitForm is used, so a Show and a later Hide that both pass Nothing act on
    ''' one form. DoEvents lets the form paint before the caller goes on working on the UI thread.
    ''' </summary>
    Public Sub ShowWait(ByVal frmShowWait As Waiting, ByVal Show As Boolean, Optional ByVal MyMessage As String = "Please Wait ...")
        Try
            If frmShowWait Is Nothing Then
                If _DefaultWaitForm Is Nothing Then _DefaultWaitForm = New Waiting
                frmShowWait = _DefaultWaitForm
            End If
            frmShowWait.SetMessage = MyMessage
            If Show Then
                _Busy = True
                frmShowWait.Show()
                Application.DoEvents()
            Else
                Application.DoEvents()
                frmShowWait.Hide()
                _Busy = False
            End If
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Puts a space at each change between capital letter and digit, so MH12AB1234 and
    ''' MH-12-AB-1234 both give MH 12 AB 1234. The first character is kept as given. Later
    ''' characters other than A to Z and 0 to 9 are dropped. Blank input returns Nothing.
    ''' </summary>
    Public Function FormatVehicleNumber(ByVal sNumber As String) As String
        If sNumber.Trim.Length = 0 Then Return Nothing
        Dim I As Integer
        Dim MyStr As String = Nothing
        Try
            MyStr = sNumber.Substring(0, 1)
            For I = 1 To sNumber.Length - 1
                If Asc(sNumber(I)) >= 65 And Asc(sNumber(I)) <= 90 Then
                    ' GetChar is 1-based, so GetChar(MyStr, MyStr.Length) is the last character
                    ' added so far.
                    If Asc(GetChar(MyStr, MyStr.Length)) >= 48 And Asc(GetChar(MyStr, MyStr.Length)) <= 57 Then
                        MyStr = MyStr.Insert(MyStr.Length, " ")
                    End If
                    MyStr = MyStr.Insert(MyStr.Length, sNumber(I))
                End If
                If Asc(sNumber(I)) >= 48 And Asc(sNumber(I)) <= 57 Then
                    If Asc(GetChar(MyStr, MyStr.Length)) >= 65 And Asc(GetChar(MyStr, MyStr.Length)) <= 90 Then
                        MyStr = MyStr.Insert(MyStr.Length, " ")
                    End If
                    MyStr = MyStr.Insert(MyStr.Length, sNumber(I))
                End If
            Next
        Catch ex As Exception
            ShowError(Err)
        End Try
        Return MyStr
    End Function

    ''' <summary>
    ''' Reduces text to letters, digits, hyphens and slashes separated by single spaces. Periods and
    ''' backticks are deleted, commas and line breaks become spaces, and the regex turns any other
    ''' character into a space. No Trim runs after the regex, so abc! ends as abc followed by a
    ''' space. For example, No. 12, Main St. gives No 12 Main St.
    ''' </summary>
    Public Function FormatString(ByVal MyString As String) As String
        Dim StrCntrl As String = Nothing
        Try
            StrCntrl = MyString
            StrCntrl = StrCntrl.Trim.Replace(Chr(13) & Chr(10), " ")
            StrCntrl = StrCntrl.Trim.Replace(Chr(10), " ")
            StrCntrl = StrCntrl.Trim.Replace(Chr(13), " ")
            ' In Visual Basic, "\t" is a backslash and a t, not a tab; real tabs become spaces
            ' through the regex below.
            StrCntrl = StrCntrl.Trim.Replace("\t", " ")
            StrCntrl = StrCntrl.Trim.Replace(".", "")
            StrCntrl = StrCntrl.Trim.Replace("`", "")
            StrCntrl = StrCntrl.Trim.Replace(",", " ")
            StrCntrl = StrCntrl.Trim.Replace("  ", " ")
            StrCntrl = System.Text.RegularExpressions.Regex.Replace(StrCntrl, "[^A-Za-z0-9\-/]", " ")
            ' Collapses any run of whitespace left by the earlier replacements into one space.
            StrCntrl = System.Text.RegularExpressions.Regex.Replace(StrCntrl, "\s+", " ")
        Catch ex As Exception
            ShowError(Err)
        End Try
        Return StrCntrl
    End Function

    ''' <summary>
    ''' Wraps the LIKE wildcards and brackets in brackets so they match literally, and doubles a
    ''' single quote so it cannot end the quoted filter string. For example, 50% becomes 50[%] and
    ''' O'Neil becomes O''Neil.
    ''' </summary>
    Public Function EscapeFilterText(ByVal sText As String) As String
        Dim sbEscaped As New System.Text.StringBuilder
        For Each chValue As Char In sText
            Select Case chValue
                Case "*"c, "%"c, "["c, "]"c
                    sbEscaped.Append("[").Append(chValue).Append("]")
                Case "'"c
                    sbEscaped.Append("''")
                Case Else
                    sbEscaped.Append(chValue)
            End Select
        Next
        Return sbEscaped.ToString()
    End Function

#End Region

End Module
