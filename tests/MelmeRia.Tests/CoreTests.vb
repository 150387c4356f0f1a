''' <summary>Amounts in words (receipt printing), the licence key check, Encrypt/Decrypt.</summary>
Public Class CoreTests
    ''' <summary>
    ''' Amounts use lac and crore grouping: 105000 is one lac and five thousand, 25000000 is two
    ''' crores and fifty lacs, and zero groups, like the thousands in 2100045, are left out.
    ''' </summary>
    <Fact>
    Public Sub AmountsInEnglishWords()
        Dim Words As New NumberToWord()
        Assert.Equal("Twenty One Only", Words.GetNumberToWordAmount(21))
        ' The fraction is read as two digits of paisa, so .5 gives fifty, and 99.049 rounds to
        ' 99.05, giving five.
        Assert.Equal("One Thousand Two Hundred Thirty Four and Fifty Paisa Only", Words.GetNumberToWordAmount(1234.5))
        Assert.Equal("Ninety Nine and Five Paisa Only", Words.GetNumberToWordAmount(99.049))
        Assert.Equal("One Lac Five Thousand Only", Words.GetNumberToWordAmount(105000))
        Assert.Equal("Two Crores Fifty Lacs Only", Words.GetNumberToWordAmount(25000000))
        Assert.Equal("Twenty One Lacs Forty Five Only", Words.GetNumberToWordAmount(2100045))
        ' Inside InCommaCulture, the same amount must still give the same words.
        InCommaCulture(Sub() Assert.Equal("One Thousand Two Hundred Thirty Four and Fifty Paisa Only", Words.GetNumberToWordAmount(1234.5)))
    End Sub

    <Fact>
    Public Sub AmountsInMarathiWords()
        Dim Words As New MarathiNumberToWord()
        Assert.Equal("शून्य रुपये फक्त", Words.GetNumberToWordAmount(0))
        Assert.Equal("शंभर रुपये फक्त", Words.GetNumberToWordAmount(100))
        Assert.Equal("एकशे पाच रुपये आणि पंचवीस पैशे फक्त", Words.GetNumberToWordAmount(105.25))
        Assert.Equal("एक लाख बावीस हजार रुपये आणि पन्नास पैशे फक्त", Words.GetNumberToWordAmount(122000.5))
        InCommaCulture(Sub() Assert.Equal("एकशे पाच रुपये आणि पंचवीस पैशे फक्त", Words.GetNumberToWordAmount(105.25)))
    End Sub

    <Fact>
    Public Sub TheKeyTheProgramWroteIsValidAndATamperedOneIsRefused()
        Start()
        Dim KeyFile As String = Path.Combine(Folder, "LICENSE.Key")
        ' The key file is kept byte for byte because the steps below overwrite it, and the Finally
        ' block writes it back whatever fails.
        Dim Original() As Byte = File.ReadAllBytes(KeyFile)
        Dim Key As String = New License10(True).Info.LicenseKey
        ' StringSplitOptions.None keeps empty lines, so indexes 2 and 5 are the file's third and
        ' sixth lines.
        Dim Lines() As String = File.ReadAllText(KeyFile).Split(New String() {vbCrLf}, StringSplitOptions.None)
        Try
            Dim Checker As New License10(True)
            Assert.True(Checker.IsValid)
            Assert.True(Checker.ValidateKey(Key))
            ' Only the character at index 5 changes, between 0 and 1, so the length stays right
            ' and the checksum refuses the key.
            Assert.False(Checker.ValidateKey(Key.Substring(0, 5) & If(Key(5) = "0"c, "1", "0") & Key.Substring(6)))
            Assert.Equal("Chack Sum Error", Checker.Responce)
            Assert.False(Checker.ValidateKey(Key.Substring(0, 15)))
            For Each Damaged As Integer In {2, 5}
                Dim Copy() As String = CType(Lines.Clone(), String())
                ' Replace swaps every occurrence of the line's eighth character between A and B,
                ' and each copy starts from the untouched lines, so only one line is damaged per
                ' round.
                Copy(Damaged) = Copy(Damaged).Replace(Copy(Damaged)(7), If(Copy(Damaged)(7) = "A"c, "B"c, "A"c))
                File.WriteAllText(KeyFile, String.Join(vbCrLf, Copy))
                Dim Tampered As New License10(True)
                Assert.False(Tampered.IsValid)
                Assert.Equal("CRC Check Failed", Tampered.Responce)
            Next
            ' A file cut to four lines gives a format error rather than a CRC failure.
            File.WriteAllText(KeyFile, String.Join(vbCrLf, Lines.Take(4)))
            Dim Cut As New License10(True)
            Assert.False(Cut.IsValid)
            Assert.Equal("Invalid License file format LICENSE.KEY", Cut.Responce)
        Finally
            File.WriteAllBytes(KeyFile, Original)
        End Try
        Assert.True(New License10(True).IsValid)
    End Sub

    <Fact>
    Public Sub EncryptAndDecryptRoundTrip()
        ' Mixed Devanagari and ASCII text must round-trip, and the same text under another key
        ' must encrypt differently.
        Dim Secret As String = Encrypt("पासवर्ड admin", "USER-KEY")
        Assert.NotEqual("पासवर्ड admin", Secret)
        Assert.NotEqual(Secret, Encrypt("पासवर्ड admin", "OTHER-KEY"))
        Assert.Equal("पासवर्ड admin", Decrypt(Secret, "USER-KEY"))
        Assert.Null(Encrypt(Nothing, "USER-KEY"))
    End Sub
End Class
