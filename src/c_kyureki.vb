''' <summary>
''' Converts a Gregorian date into five display strings: the Japanese era year with the imperial
''' year, the lunar month/day with a leap-month flag and rokuyou, moon illumination and age, noon
''' moon age with phase, and the two solar terms in the date's month. ChangeToKyureki fills the
''' private fields and GetKyureki1 to GetKyureki5 return them, so the conversion must run first.
''' </summary>
Public Class c_kyureki
    Private kyureki1 As String
    Private kyureki2 As String
    Private kyureki3 As String
    Private kyureki4 As String
    Private kyureki5 As String

    Public Function ChangeToKyureki(ByVal hiduke As Date)

        Dim i As Integer
        Dim nen As Integer
        Dim gengou As String
        ' Calc_Kyureki and Calc_Sekki24 fill the Kyureki and Sekki24 values read below, so they
        ' must run before any string is built.
        Calc_Kyureki(hiduke.Year, hiduke.Month, hiduke.Day)
        Calc_Sekki24(hiduke.Year)

        gengou = "平成"
        ' The era is chosen by year alone, stepping back one era while the count is below 1; 2000
        ' gives 平成12 and 1970 gives 昭和45.
        nen = hiduke.Year - 1988

        If nen < 1 Then
            gengou = "昭和"
            nen = hiduke.Year - 1925

            If nen < 1 Then
                gengou = "大正"
                nen = hiduke.Year - 1911

                If nen < 1 Then
                    gengou = "明治"
                    nen = hiduke.Year - 1867

                    If nen < 1 Then
                        gengou = "明治以前"
                        nen = hiduke.Year
                    End If

                End If

            End If

        End If
        kyureki1 = gengou & nen & "年"
        ' The imperial year is the Gregorian year plus 660, so 2000 yields 皇紀2660年.
        kyureki1 = kyureki1 & "  皇紀" & 660 + hiduke.Year & "年"
        kyureki2 = CStr(Kyureki.QMonth) & "/" & CStr(Kyureki.QDay)
        If Kyureki.QUruu = False Then
            kyureki2 = "平月" & " " & kyureki2 & " " & Kyureki.QRokuyou
        Else
            kyureki2 = "閏月" & " " & kyureki2 & " " & Kyureki.QRokuyou
        End If
        kyureki3 = "輝面比 : " & Format(Kyureki.QIllumi, "0.0") & "%" & "   月齢 : " & Format(Kyureki.QMage, "0.0")
        kyureki4 = "正午月齢 : " & Format(Kyureki.QMagenoon, "0.0") & "   月相 : " & Kyureki.QMphase

        ' Sekki24 is scanned in pairs, rows i and i+1, with the month read from characters 6–7 of
        ' the first date. The first matching pair supplies both terms, and with no match kyureki5
        ' keeps its earlier value.
        For i = 0 To 22 Step 2
            If Val(Mid(Sekki24(i, 0), 6, 2)) = hiduke.Month Then
                kyureki5 = Format(CDate(Sekki24(i, 0)), "MM/dd") & " " & Sekki24(i, 1) & "  "
                kyureki5 = kyureki5 & Format(CDate(Sekki24(i + 1, 0)), "MM/dd") & " " & Sekki24(i + 1, 1)
                Exit For
            End If
        Next i

        i = Int(14 * Kyureki.QIllumi / 97 + 0.9)
        If Kyureki.QMphase > 15 And 0 < i And i < 15 Then
            i = 30 - i
        End If

    End Function

    ''' <summary>
    ''' Each accessor returns the string from the latest ChangeToKyureki call, or Nothing before the
    ''' first call.
    ''' </summary>
    Public Function GetKyureki1() As String
        Return (kyureki1)
    End Function

    Public Function GetKyureki2() As String
        Return (kyureki2)
    End Function

    Public Function GetKyureki3() As String
        Return (kyureki3)
    End Function

    Public Function GetKyureki4() As String
        Return (kyureki4)
    End Function

    Public Function GetKyureki5() As String
        Return (kyureki5)
    End Function

End Class
