''' <summary>
''' Spells numbers in English words using Indian grouping into crores, lakhs, thousands and
''' hundreds, and spells amounts as a whole part and paisa ending in Only. NumberToWords peels off
''' crores and hands the remainder down through LakhsToWords, ThousandsToWords, HundredsToWords and
''' TensToWords, each taking the quotient and remainder of its divisor. A zero part indexes the
''' empty first word entry, so it leaves no text. Each method swallows exceptions and returns
''' whatever it had built.
''' </summary>
Public Class NumberToWord

    ''' <summary>
    ''' Index equals value for 0 to 19, and TensToWords indexes the teens with the whole number 10
    ''' to 19.
    ''' </summary>
    Dim MyOneToNinteenWord() As String = New String() {"", "One", "Two", "Three", "Four", _
                                                       "Five", "Six", "Seven", "Eight", "Nine", _
                                                       "Ten", "Eleven", "Twelve", "Thirteen", "Fourteen", _
                                                       "Fifteen", "Sixteen", "Seventeen", "Eighteen", "Nineteen"}

    Dim MyTensWords() As String = New String() {"", "", "Twenty", "Thirty", "Forty", "Fifty", _
                                                "Sixty", "Seventy", "Eighty", "Ninety"}

    Public Function GetNumberToWordAmount(ByVal MyNumber As Double) As String
        'Take only two digits after decimal
        Dim Rupees, Paisa As Double
        Dim Str() As String
        Dim MyValue As String = Nothing
        Try
            MyNumber = Math.Round(MyNumber, 2)
            ' Invariant culture fixes the period as separator; a whole amount has no period and
            ' skips the paisa part, so 100 gives One Hundred Only.
            Str = MyNumber.ToString(System.Globalization.CultureInfo.InvariantCulture).Split(".")
            If Str.Length > 1 Then
                'For Rupees
                Rupees = Val(Str(0).ToString)
                MyValue = NumberToWords(Rupees) & " and "

                'For Paisa
                Paisa = Val(Str(1).ToString)
                ' A one-digit fraction means tenths: 12.5 gives Str(1) = "5", Paisa 50, and the
                ' result Twelve and Fifty Paisa Only.
                If Str(1).ToString.Length <> 2 Then
                    Paisa = Paisa * 10
                End If
                MyValue = MyValue & NumberToWords(Paisa) & " Paisa "
            Else
                MyValue = NumberToWords(MyNumber) & " "
            End If
        Catch ex As Exception
        End Try
        Return MyValue & "Only"
    End Function

    Public Function NumberToWords(ByVal OrigNum As Long)
        Dim MyDescrip As String = Nothing

        Try
            Dim WholeNumber As Double = Int(OrigNum)
            Dim Crores As Long

            Crores = Int(WholeNumber / 10000000)

            WholeNumber = WholeNumber Mod 10000000

            MyDescrip = HundredsToWords(Crores) & IIf(Crores <> 0, " Crores", "")

            If WholeNumber > 99 Then
                MyDescrip = MyDescrip & IIf(WholeNumber <> 0 And Crores <> 0, " ", "") & LakhsToWords(WholeNumber)
            Else
                MyDescrip = MyDescrip & IIf(WholeNumber <> 0 And Crores <> 0, " and ", "") & LakhsToWords(WholeNumber)
            End If

            ' Every and joiner from the lower levels is removed, leaving one space, so One Hundred
            ' and Five becomes One Hundred Five and both branches above give the same spacing; the
            ' and between whole part and paisa survives because GetNumberToWordAmount adds it
            ' later.
            MyDescrip = MyDescrip.ToString.Replace(" AND", Nothing)
            MyDescrip = MyDescrip.ToString.Replace(" and", Nothing)
            MyDescrip = MyDescrip.ToString.Replace(" And", Nothing)
            ' Makes a lakh count of exactly one singular at the start or right after the crore
            ' part, then a leading crore count of one: 10100000 builds One Crores One Lacs and
            ' ends as One Crore One Lac.
            MyDescrip = System.Text.RegularExpressions.Regex.Replace(MyDescrip.ToString, "(^|Crores? )One Lacs", "$1One Lac")
            MyDescrip = System.Text.RegularExpressions.Regex.Replace(MyDescrip.ToString, "^One Crores", "One Crore")
        Catch ex As Exception
        End Try

        Return MyDescrip
    End Function

    Private Function LakhsToWords(ByVal LakhNumber As Long)
        Dim MyDescrip As String = Nothing

        Try
            ' Called from NumberToWords with less than ten million, so the lakh count stays within
            ' 0 to 99 and ThousandsToWords receives less than 100000.
            Dim WholeNumber As Long = Int(LakhNumber / 100000)

            LakhNumber = LakhNumber Mod 100000

            MyDescrip = HundredsToWords(WholeNumber) & IIf(WholeNumber <> 0, " Lacs", "")

            If LakhNumber > 99 Then
                MyDescrip = MyDescrip & IIf(LakhNumber <> 0 And WholeNumber <> 0, " ", "") & ThousandsToWords(LakhNumber)
            Else
                MyDescrip = MyDescrip & IIf(LakhNumber <> 0 And WholeNumber <> 0, " and ", "") & ThousandsToWords(LakhNumber)
            End If
        Catch ex As Exception
        End Try

        Return MyDescrip
    End Function

    Private Function ThousandsToWords(ByVal thousandnumber As Long) As String
        Dim MyDescrip As String = Nothing

        Try
            Dim HundredNumber As Long = thousandnumber Mod 1000
            Dim WholeNumber As Long = Int(thousandnumber / 1000)

            MyDescrip = HundredsToWords(WholeNumber) & IIf(WholeNumber <> 0, " Thousand", "")


            If HundredNumber > 99 Then
                MyDescrip = MyDescrip & IIf(HundredNumber <> 0 And WholeNumber <> 0, " ", "") & HundredsToWords(HundredNumber)
            Else
                MyDescrip = MyDescrip & IIf(HundredNumber <> 0 And WholeNumber <> 0, " and ", "") & HundredsToWords(HundredNumber)
            End If

        Catch ex As Exception
        End Try

        Return MyDescrip
    End Function

    Private Function HundredsToWords(ByVal HundredNumber As Long) As String
        Dim MyDesc As String = Nothing
        Try
            ' Splits the hundreds digit from the last two digits: 305 gives Three Hundred and
            ' Five, whose and is later removed by NumberToWords.
            Dim t As Long = HundredNumber Mod 100
            Dim Multiplyer As Long = Int(HundredNumber / 100)
            Select Case Multiplyer
                Case 0
                    MyDesc = TensToWords(t)
                Case Else
                    MyDesc = OneToNineWords(Multiplyer) & " Hundred" & IIf(t <> 0, " and ", "") & TensToWords(t)
            End Select
        Catch ex As Exception
        End Try
        Return MyDesc
    End Function

    Private Function TensToWords(ByVal TensNumber As Long) As String
        Dim MyDesc As String = Nothing


        Try
            Dim tn As Long = Int(TensNumber / 10)
            Dim sn As Long = TensNumber Mod 10


            ' A tens digit of 0 gives one digit word, 1 uses the whole number as a teen index, and
            ' 2 to 9 joins tens word and unit: 45 gives Forty Five, 40 gives Forty.
            Select Case tn
                Case 0 To 1
                    Select Case tn
                        Case 0
                            MyDesc = OneToNineWords(sn)
                        Case 1
                            MyDesc = TenToNinteenWords(TensNumber)
                    End Select
                Case Else
                    MyDesc = MyTensWords(tn) & IIf(sn <> 0, " ", "") & OneToNineWords(sn)
            End Select
        Catch ex As Exception
        End Try

        Return MyDesc
    End Function

    Private Function OneToNineWords(ByVal SingleDigit As Long) As String
        Dim MyDesc As String = Nothing

        Try
            ' An index outside 0 to 19 raises and is swallowed, so the word is Nothing.
            MyDesc = MyOneToNinteenWord(SingleDigit)
        Catch ex As Exception
        End Try

        Return MyDesc
    End Function

    Private Function TenToNinteenWords(ByVal TeenNumber As Long) As String
        Dim MyDesc As String = Nothing

        Try

            MyDesc = MyOneToNinteenWord(TeenNumber)
        Catch ex As Exception
        End Try
        Return MyDesc
    End Function
End Class
