''' <summary>
''' Converts a number into Marathi words using the Indian grouping of crore, lakh, thousand and
''' hundred. GetNumberToWordAmount rounds to paise, splits the invariant-culture text at the decimal
''' point, and sends rupees and paise separately through NumberToWords. Each level splits off its
''' own scale, down to groups of at most three digits worded by HundredsToWords and TensToWords from
''' the two arrays. Tens and ones first come out as two separate words, so NumberToWords finishes
''' with ReplaceFixMarathiVairable, which strips every conjunction and merges each pair into its
''' compound. Every level swallows its own exceptions and returns whatever text it had built so far.
''' </summary>
Public Class MarathiNumberToWord

    ''' <summary>
    ''' Indexed directly by value. Index 0 is empty, so a zero digit adds no text; 1–9 serve
    ''' OneToNineWords and 10–19 serve TenToNinteenWords. Any index above 19 throws, and the calling
    ''' method swallows the exception.
    ''' </summary>
    Private MyOneToNinteenWord() As String = {"", "एक", "दोन", "तीन", "चार", "पाच", "सहा", "सात", "आठ", "नऊ", "दहा", "अकरा", "बारा", "तेरा", "चौदा", "पंधरा", "सोळा", "सतरा", "अठरा", "एकोनाविस"}
    ''' <summary>
    ''' Indexed by the tens digit. Slots 0 and 1 are empty because TensToWords words 0–19 from
    ''' MyOneToNinteenWord, so only 2–9 are read here.
    ''' </summary>
    Private MyTensWords() As String = {"", "", "विस", "तीस", "चाळीस", "पन्नास", "साठ", "सत्तर", "एशी", "नव्वद"}

    'Function for get the amount in words
    Public Function GetNumberToWordAmount(ByVal MyNumber As Double) As String
        Dim DecimalPoint() As String
        Dim FormatedDecimalNumber As Double
        Dim NumberToFormat As String = Nothing
        Try

            ' Rounding leaves at most two fraction digits, so the paise text below is one or two
            ' characters long. Midpoints follow the .NET default round-to-even rule.
            MyNumber = Math.Round(MyNumber, 2)
            ' Invariant culture always prints '.' as the separator, whatever the machine's
            ' culture. A whole number prints with no point and splits into a single element.
            DecimalPoint = MyNumber.ToString(System.Globalization.CultureInfo.InvariantCulture).Split(".")

            'Format Rs and Paise separately 
            If DecimalPoint.Length > 1 Then
                ' Val returns a Double, which narrows implicitly to the Long parameter. A zero
                ' rupee part still gets the zero word: 0.5 produces the zero word, the rupee
                ' label, the conjunction and fifty paise.
                NumberToFormat = NumberToWords(Val(DecimalPoint(0).ToString)) & " रुपये आणि "
                FormatedDecimalNumber = Val(DecimalPoint(1).ToString)

                ' ToString drops trailing zeros, so a single digit means tenths. 12.5 splits into
                ' "12" and "5", and 5 × 10 = 50 paise, while 12.05 gives "05", whose length is 2,
                ' so it stays 5 paise.
                If DecimalPoint(1).ToString.Length <> 2 Then
                    FormatedDecimalNumber = FormatedDecimalNumber * 10
                End If
                NumberToFormat = NumberToFormat & NumberToWords(FormatedDecimalNumber) & " पैशे "
            Else

                NumberToFormat = NumberToWords(MyNumber) & " रुपये "
            End If


        Catch ex As Exception

        End Try
        ' The closing word is appended even when an exception left NumberToFormat as Nothing; in
        ' that case the result is that word alone.
        Return NumberToFormat & "फक्त"
    End Function

    'Main Function 
    '===============
    Function NumberToWords(ByVal OrigNum As Long) As String
        Dim NumberToWord As String = Nothing
        ' Every lower level renders a zero group as an empty string, so without this early return
        ' 0 would come back empty.
        If Val(OrigNum) = 0 Then
            Return "शून्य"
        End If

        Try
            Dim OrigNumToInt As Double
            Dim CroreAmount As Long
            Dim ThousandAmount As Long
            ' The split is at 10,000,000. For 123456789 the crore count is 12 and the remainder
            ' 3456789 goes to LakhsToWords. The crore count itself goes through HundredsToWords,
            ' so it is worded as a group of up to three digits.
            OrigNumToInt = Int(OrigNum)
            'Get No's of Crores present in number
            CroreAmount = Int(OrigNumToInt / 10000000)
            'Get remains after crores
            ThousandAmount = (OrigNumToInt Mod 10000000)

            'Convert crores into words and add "कोटी" with it
            NumberToWord = HundredsToWords(CroreAmount) & IIf(CroreAmount <> 0, " कोटी", "")

            'if Thusand no's are greater than '99' than function call otherwise directly value formatted
            If ThousandAmount > 99 Then
                NumberToWord = NumberToWord & IIf(ThousandAmount <> 0 And CroreAmount <> 0, " ", "") & LakhsToWords(ThousandAmount)
            Else
                ' The two branches differ only in the separator. ReplaceFixMarathiVairable later
                ' deletes the conjunction, so crores and remainder end up joined by a plain space
                ' either way. A zero remainder adds nothing, so 10000000 gives just one and the
                ' crore word.
                NumberToWord = NumberToWord & IIf(ThousandAmount <> 0 And CroreAmount <> 0, " आणि ", "") & LakhsToWords(ThousandAmount)
            End If

            ' This must run on the fully assembled text because the pairs it merges are produced
            ' deep inside TensToWords. For example, 123 arrives as "एकशे आणि विस तीन" and leaves
            ' as "एकशे तेवीस".
            NumberToWord = ReplaceFixMarathiVairable(NumberToWord)
        Catch ex As Exception
        End Try
        NumberToWords = NumberToWord

    End Function

    ''' <summary>
    ''' Applies an ordered chain of literal replacements to the whole string. Each pattern is a tens
    ''' word, a space and a ones word, the shape TensToWords emits for 21–99. Scale words always sit
    ''' between groups, so no pattern can span two groups.
    ''' </summary>
    Private Function ReplaceFixMarathiVairable(ByVal sString As String) As String
        Dim sOriginalString As String = sString
        Try
            ' The space before the conjunction is removed along with it, so "X आणि Y" becomes "X
            ' Y". No conjunction inserted by the group methods reaches the output.
            sOriginalString = sOriginalString.ToString.Replace(" आणि", "")


            ' The twenties block turns the two-word form into a single compound, e.g. "विस तीन"
            ' (23) becomes "तेवीस". The later blocks do the same for thirties through nineties.
            sOriginalString = sOriginalString.ToString.Replace("विस एक", "एकवीस")
            sOriginalString = sOriginalString.ToString.Replace("विस दोन", "बावीस")
            sOriginalString = sOriginalString.ToString.Replace("विस तीन", "तेवीस")
            sOriginalString = sOriginalString.ToString.Replace("विस चार", "चोवीस")
            sOriginalString = sOriginalString.ToString.Replace("विस पाच", "पंचवीस")
            sOriginalString = sOriginalString.ToString.Replace("विस सहा", "सव्वीस")
            sOriginalString = sOriginalString.ToString.Replace("विस सात", "सत्तावीस")
            sOriginalString = sOriginalString.ToString.Replace("विस आठ", "अठवीस")
            sOriginalString = sOriginalString.ToString.Replace("विस नऊ", "एकोन्तीस")

            sOriginalString = sOriginalString.ToString.Replace("तीस एक", "एकतीस")
            sOriginalString = sOriginalString.ToString.Replace("तीस दोन", "बत्तीस")
            sOriginalString = sOriginalString.ToString.Replace("तीस तीन", "तेहत्तीस")
            sOriginalString = sOriginalString.ToString.Replace("तीस चार", "चौतीस")
            sOriginalString = sOriginalString.ToString.Replace("तीस पाच", "पस्तीस")
            sOriginalString = sOriginalString.ToString.Replace("तीस सहा", "छत्तीस")
            sOriginalString = sOriginalString.ToString.Replace("तीस सात", "सदोतीस")
            sOriginalString = sOriginalString.ToString.Replace("तीस आठ", "अडोतीस")
            sOriginalString = sOriginalString.ToString.Replace("तीस नऊ", "एकोन्चाळीस")

            sOriginalString = sOriginalString.ToString.Replace("चाळीस एक", "एक्केचाळीस")
            sOriginalString = sOriginalString.ToString.Replace("चाळीस दोन", "बेचाळीस")
            sOriginalString = sOriginalString.ToString.Replace("चाळीस तीन", "त्रेचाळीस")
            sOriginalString = sOriginalString.ToString.Replace("चाळीस चार", "चौरेचाळीस")
            sOriginalString = sOriginalString.ToString.Replace("चाळीस पाच", "पंचेचाळीस")
            sOriginalString = sOriginalString.ToString.Replace("चाळीस सहा", "शेचाळीस")
            sOriginalString = sOriginalString.ToString.Replace("चाळीस सात", "सत्तेचाळीस")
            sOriginalString = sOriginalString.ToString.Replace("चाळीस आठ", "अठेचाळीस")
            sOriginalString = sOriginalString.ToString.Replace("चाळीस नऊ", "एकोनपन्नास")


            sOriginalString = sOriginalString.ToString.Replace("पन्नास एक", "एकावन्न")
            sOriginalString = sOriginalString.ToString.Replace("पन्नास दोन", "बावन्न")
            sOriginalString = sOriginalString.ToString.Replace("पन्नास तीन", "त्रेपन्न")
            sOriginalString = sOriginalString.ToString.Replace("पन्नास चार", "चौपन्न")
            sOriginalString = sOriginalString.ToString.Replace("पन्नास पाच", "पंचावन्न")
            sOriginalString = sOriginalString.ToString.Replace("पन्नास सहा", "छपन्न")
            sOriginalString = sOriginalString.ToString.Replace("पन्नास सात", "सत्तावन्न")
            sOriginalString = sOriginalString.ToString.Replace("पन्नास आठ", "अठावन्न")
            sOriginalString = sOriginalString.ToString.Replace("पन्नास नऊ", "एकोनसाठ")

            sOriginalString = sOriginalString.ToString.Replace("साठ एक", "एकसष्ठ")
            sOriginalString = sOriginalString.ToString.Replace("साठ दोन", "बासष्ठ")
            sOriginalString = sOriginalString.ToString.Replace("साठ तीन", "त्रेसष्ठ")
            sOriginalString = sOriginalString.ToString.Replace("साठ चार", "चौसष्ठ")
            sOriginalString = sOriginalString.ToString.Replace("साठ पाच", "पासष्ठ")
            sOriginalString = sOriginalString.ToString.Replace("साठ सहा", "सहासष्ठ")
            sOriginalString = sOriginalString.ToString.Replace("साठ सात", "सदुसष्ठ")
            sOriginalString = sOriginalString.ToString.Replace("साठ आठ", "अडूसष्ठ")
            sOriginalString = sOriginalString.ToString.Replace("साठ नऊ", "एकोणसत्तर")

            sOriginalString = sOriginalString.ToString.Replace("सत्तर एक", "एकाहत्तर")
            sOriginalString = sOriginalString.ToString.Replace("सत्तर दोन", "बहात्तर")
            sOriginalString = sOriginalString.ToString.Replace("सत्तर तीन", "त्रेहातर")
            sOriginalString = sOriginalString.ToString.Replace("सत्तर चार", "चौर्याहत्तर")
            sOriginalString = sOriginalString.ToString.Replace("सत्तर पाच", "पंच्याहतर")
            sOriginalString = sOriginalString.ToString.Replace("सत्तर सहा", "शहात्तर")
            sOriginalString = sOriginalString.ToString.Replace("सत्तर सात", "सत्त्यातर")
            sOriginalString = sOriginalString.ToString.Replace("सत्तर आठ", "अठ्यातर")
            sOriginalString = sOriginalString.ToString.Replace("सत्तर नऊ", "एकोएशी")

            sOriginalString = sOriginalString.ToString.Replace("एशी एक", "एक्यांशी")
            sOriginalString = sOriginalString.ToString.Replace("एशी दोन", "ब्यांशी")
            sOriginalString = sOriginalString.ToString.Replace("एशी तीन", "त्र्यांशी")
            sOriginalString = sOriginalString.ToString.Replace("एशी चार", "चौर्यांशी")
            sOriginalString = sOriginalString.ToString.Replace("एशी पाच", "पंच्यांएशी")
            sOriginalString = sOriginalString.ToString.Replace("एशी सहा", "शहाएशी")
            sOriginalString = sOriginalString.ToString.Replace("एशी सात", "सत्त्यांशी")
            sOriginalString = sOriginalString.ToString.Replace("एशी आठ", "आठ्यांशी")
            sOriginalString = sOriginalString.ToString.Replace("एशी नऊ", "एकोनव्वद्द")

            sOriginalString = sOriginalString.ToString.Replace("नव्वद एक", "एकयानव")
            sOriginalString = sOriginalString.ToString.Replace("नव्वद दोन", "ब्यांनव")
            sOriginalString = sOriginalString.ToString.Replace("नव्वद तीन", "त्र्यांनव")
            sOriginalString = sOriginalString.ToString.Replace("नव्वद चार", "चौर्यांनव")
            sOriginalString = sOriginalString.ToString.Replace("नव्वद पाच", "पंच्यांनव")
            sOriginalString = sOriginalString.ToString.Replace("नव्वद सहा", "शहानव")
            sOriginalString = sOriginalString.ToString.Replace("नव्वद सात", "सत्त्यांनव")
            sOriginalString = sOriginalString.ToString.Replace("नव्वद आठ", "आठ्यांनव")
            sOriginalString = sOriginalString.ToString.Replace("नव्वद नऊ", "नाव्व्यानव")
        Catch ex As Exception
        End Try
        ' Text that matches no pattern passes through unchanged, such as a bare tens word, a teen
        ' word or a scale word.
        Return sOriginalString
    End Function
    'function for convert Lakhs into words
    '=========================================
    Private Function LakhsToWords(ByVal LakhNumber As Long)
        Dim LakhWord As String = Nothing
        Try

            Dim LakhAmt As Long
            Dim RemainsThousandAmt As Long

            ' Input from NumberToWords is below 10,000,000, so LakhAmt is 0–99. For 4567890 this
            ' gives 45 lakh and a remainder of 67890.
            LakhAmt = Int(LakhNumber / 100000)
            'Get remains thousands after lakhs
            RemainsThousandAmt = (LakhNumber Mod 100000)

            'Convert lakhs into words and add "लाख" with it
            LakhWord = HundredsToWords(LakhAmt) & IIf(LakhAmt <> 0, " लाख", "")

            'if Thusand no's are greater than '99' than function call otherwise directly value formatted
            If RemainsThousandAmt > 99 Then
                LakhWord = LakhWord & IIf(RemainsThousandAmt <> 0 And LakhAmt <> 0, " ", "") & ThousandsToWords(RemainsThousandAmt)
            Else
                ' The joining rule matches NumberToWords. A zero remainder makes ThousandsToWords
                ' return empty text, so 500000 yields only five and the lakh word.
                LakhWord = LakhWord & IIf(RemainsThousandAmt <> 0 And LakhAmt <> 0, " आणि ", "") & ThousandsToWords(RemainsThousandAmt)
            End If

        Catch ex As Exception
        End Try
        Return LakhWord
    End Function

    'function for convert thousands into words
    '==========================================
    Private Function ThousandsToWords(ByVal thousandnumber As Long) As String
        Dim ThousendWord As String = Nothing


        Try
            Dim HundredAmt As Long
            Dim RemainsThousandAmt As Long

            'get hundreds present in thousands amount
            HundredAmt = thousandnumber Mod 1000
            'Get No's of Thousands present in number
            RemainsThousandAmt = Int(thousandnumber / 1000)


            'Convert thousands into words and add "हजार" with it
            ThousendWord = HundredsToWords(RemainsThousandAmt) & IIf(RemainsThousandAmt <> 0, " हजार", "")

            'if Thusand no's are greater than '99' than function call otherwise directly value formatted
            If HundredAmt > 99 Then
                ThousendWord = ThousendWord & IIf(HundredAmt <> 0 And RemainsThousandAmt <> 0, " ", "") & HundredsToWords(HundredAmt)
            Else
                ThousendWord = ThousendWord & IIf(HundredAmt <> 0 And RemainsThousandAmt <> 0, " आणि ", "") & HundredsToWords(HundredAmt)
            End If

        Catch ex As Exception
        End Try
        Return ThousendWord
    End Function

    'Function for converating Hundre's amount into words
    '===================================================
    Private Function HundredsToWords(ByVal HundredNumber As Long) As String


        Dim HundredWord As String = Nothing

        Dim TensNumber As Long
        Dim HundredDigit As Long


        Try
            ' check hundreds place value 
            TensNumber = HundredNumber Mod 100

            ' check hundreds place value 
            HundredDigit = Int(HundredNumber / 100)

            Select Case HundredDigit
                Case 0
                    ' With no hundreds digit the value is 0–99. Zero yields an empty string, which
                    ' is how empty groups vanish in the levels above.
                    HundredWord = TensToWords(TensNumber)
                Case Else
                    ' The digit word takes the suffix "शे", so 3 gives "तीनशे". The conjunction is
                    ' added only when the last two digits are not both zero.
                    HundredWord = OneToNineWords(HundredDigit) & "शे" & IIf(TensNumber <> 0, " आणि ", "") & TensToWords(TensNumber)
                    ' Only exactly 100 produces a bare "एकशे", which becomes "शंभर"; 101–199
                    ' contain "एकशे आणि" and keep their form. This test depends on the
                    ' conjunction, which ReplaceFixMarathiVairable deletes only later.
                    If HundredWord.Contains("एकशे आणि") = False Then
                        HundredWord = HundredWord.Replace("एकशे", "शंभर")
                    End If
            End Select
        Catch ex As Exception
        End Try
        Return HundredWord
    End Function


    'Function for converting Tens place into words
    '===============================================
    Private Function TensToWords(ByVal TensNumber As Long) As String
        Dim TensWord As String = Nothing
        Dim TensFirstDigit As Long
        Dim TensSecondDigit As Long
        Try
            ' check tens digit 
            TensFirstDigit = Int(TensNumber / 10)
            ' check for ones place value
            TensSecondDigit = TensNumber Mod 10

            ' A leading 0 gives the ones word, 1 sends the full 10–19 value to the teen lookup,
            ' and 2–9 give the tens word plus, for a non-zero ones digit, a space and the ones
            ' word. For example, 47 gives "चाळीस सात", which is merged later.
            Select Case TensFirstDigit
                Case 0
                    TensWord = OneToNineWords(TensSecondDigit)
                Case 1
                    TensWord = TenToNinteenWords(TensNumber)
                Case Else
                    TensWord = MyTensWords(TensFirstDigit) & IIf(TensSecondDigit <> 0, " ", "") & OneToNineWords(TensSecondDigit)
            End Select

        Catch ex As Exception

        End Try
        Return TensWord
    End Function

    'function for convert Digit 10 to 19 into words
    '================================================
    Private Function TenToNinteenWords(ByVal TeenNumber As Long) As String
        Dim TensWord As String = Nothing
        Try
            ' TeenNumber is the whole 10–19 value, so it indexes the upper half of the array
            ' directly.
            TensWord = MyOneToNinteenWord(TeenNumber)

        Catch ex As Exception
        End Try
        Return TensWord

    End Function

    'function for converting into ones place into words 
    '==================================================
    Private Function OneToNineWords(ByVal SingleDigit As Long) As String
        Dim SingleDigitWord As String = Nothing
        Try
            SingleDigitWord = MyOneToNinteenWord(SingleDigit)
        Catch ex As Exception
        End Try

        Return SingleDigitWord
    End Function

End Class
