' Old Japanese lunisolar calendar, moon age and the 24 solar terms, computed from low-precision
' formulas (J. Meeus, Astronomical Algorithms: ch. 25 sun, ch. 47/48 moon, ch. 49 new moons).
' Days are Japanese days (JST, UT+9). Month 11 holds the winter solstice; in a year of 13 months
' the first month without a principal term (sun at a multiple of 30 degrees) is the leap month.
Public Module mod_kyureki

    Public Structure KyurekiData
        Public QMonth As Integer        ' lunar month
        Public QDay As Integer          ' lunar day
        Public QUruu As Boolean         ' True in a leap month
        Public QRokuyou As String       ' six-day label
        Public QIllumi As Double        ' lit share of the moon at noon JST, percent
        Public QMage As Double          ' moon age at 0:00 JST, days
        Public QMagenoon As Double      ' moon age at 12:00 JST, days
        Public QMphase As Integer       ' day of the cycle: noon age rounded, 0 to 29
    End Structure

    Public Kyureki As KyurekiData
    ' (i, 0) date "yyyy/MM/dd HH:mm" (JST), (i, 1) name; from 小寒 to 冬至 in date order.
    Public Sekki24(23, 1) As String

    Private ReadOnly SekkiName() As String = {"小寒", "大寒", "立春", "雨水", "啓蟄", "春分", "清明", "穀雨", _
        "立夏", "小満", "芒種", "夏至", "小暑", "大暑", "立秋", "処暑", "白露", "秋分", "寒露", "霜降", "立冬", _
        "小雪", "大雪", "冬至"}
    Private ReadOnly RokuyouName() As String = {"大安", "赤口", "先勝", "友引", "先負", "仏滅"}

    Private Const SynMonth As Double = 29.530588861
    Private Const JST As Double = 9.0 / 24.0

    Public Sub Calc_Kyureki(ByVal year As Integer, ByVal month As Integer, ByVal day As Integer)
        Dim dn As Integer = DayNumber(year, month, day)
        Dim k11 As Integer = Month11Start(year - 1)
        Dim kNext As Integer = Month11Start(year)
        If NewMoonDay(kNext) <= dn Then
            k11 = kNext
            kNext = Month11Start(year + 1)
        End If

        ' Months counted from month 11: 0 = 11, 1 = 12, 2 = 1, ...
        Dim leap As Integer = -1
        If kNext - k11 = 13 Then
            For i As Integer = 1 To 12
                If Not HasPrincipalTerm(k11 + i) Then
                    leap = i
                    Exit For
                End If
            Next
        End If

        Dim idx As Integer = 0
        Do While NewMoonDay(k11 + idx + 1) <= dn
            idx += 1
        Loop
        Dim n As Integer = idx
        If leap >= 0 AndAlso idx >= leap Then n = idx - 1
        Kyureki.QMonth = (n + 10) Mod 12 + 1
        Kyureki.QDay = dn - NewMoonDay(k11 + idx) + 1
        Kyureki.QUruu = (idx = leap)
        Kyureki.QRokuyou = RokuyouName((Kyureki.QMonth + Kyureki.QDay) Mod 6)

        Dim jd0 As Double = dn - 0.5 - JST
        Kyureki.QMage = MoonAge(jd0)
        Kyureki.QMagenoon = MoonAge(jd0 + 0.5)
        Kyureki.QIllumi = Illuminated(jd0 + 0.5) * 100.0
        Kyureki.QMphase = CInt(Math.Floor(Kyureki.QMagenoon + 0.5)) Mod 30
    End Sub

    Public Sub Calc_Sekki24(ByVal year As Integer)
        Dim jd As Double = DayNumber(year, 1, 6)
        For i As Integer = 0 To 23
            jd = SunReaches((285.0 + 15.0 * i) Mod 360.0, jd)
            Dim t As Date = Date.FromOADate(jd + JST - 2415018.5)
            Sekki24(i, 0) = t.ToString("yyyy'/'MM'/'dd HH':'mm", Globalization.CultureInfo.InvariantCulture)
            Sekki24(i, 1) = SekkiName(i)
            jd += 15.2
        Next
    End Sub

    ' Julian day number of a calendar date (the day starting at JD number - 0.5).
    Private Function DayNumber(ByVal y As Integer, ByVal m As Integer, ByVal d As Integer) As Integer
        Return CInt(New Date(y, m, d).ToOADate()) + 2415019
    End Function

    ' JST day number of an instant given as a Julian date (UT).
    Private Function JstDay(ByVal jd As Double) As Integer
        Return CInt(Math.Floor(jd + JST + 0.5))
    End Function

    Private Function Rad(ByVal deg As Double) As Double
        Return deg * Math.PI / 180.0
    End Function

    Private Function Norm(ByVal deg As Double) As Double
        deg = deg Mod 360.0
        If deg < 0 Then deg += 360.0
        Return deg
    End Function

    ' TT - UT in days, a rough parabola (Morrison and Stephenson).
    Private Function DeltaT(ByVal jd As Double) As Double
        Dim u As Double = (jd - 2385800.0) / 36525.0
        Return (32.0 * u * u - 20.0) / 86400.0
    End Function

    ' Apparent longitude of the sun in degrees at a Julian date (UT).
    Private Function SunLongitude(ByVal jd As Double) As Double
        Dim t As Double = (jd + DeltaT(jd) - 2451545.0) / 36525.0
        Dim l0 As Double = 280.46646 + 36000.76983 * t + 0.0003032 * t * t
        Dim m As Double = Rad(357.52911 + 35999.05029 * t - 0.0001537 * t * t)
        Dim c As Double = (1.914602 - 0.004817 * t - 0.000014 * t * t) * Math.Sin(m) _
            + (0.019993 - 0.000101 * t) * Math.Sin(2 * m) + 0.000289 * Math.Sin(3 * m)
        Dim om As Double = Rad(125.04 - 1934.136 * t)
        Return Norm(l0 + c - 0.00569 - 0.00478 * Math.Sin(om))
    End Function

    ' Julian date (UT) near jd when the sun's longitude is deg.
    Private Function SunReaches(ByVal deg As Double, ByVal jd As Double) As Double
        For n As Integer = 1 To 20
            Dim diff As Double = Norm(deg - SunLongitude(jd) + 180.0) - 180.0
            jd += diff * 365.2422 / 360.0
            If Math.Abs(diff) < 0.000001 Then Exit For
        Next
        Return jd
    End Function

    ' Julian date (UT) of new moon number k (k = 0 near 2000/01/06).
    Private Function NewMoon(ByVal k As Integer) As Double
        Dim t As Double = k / 1236.85
        Dim jde As Double = 2451550.09766 + SynMonth * k + 0.00015437 * t * t - 0.00000015 * t * t * t
        Dim e As Double = 1 - 0.002516 * t - 0.0000074 * t * t
        Dim m As Double = Rad(2.5534 + 29.1053567 * k - 0.0000014 * t * t)
        Dim mp As Double = Rad(201.5643 + 385.81693528 * k + 0.0107582 * t * t + 0.00001238 * t * t * t)
        Dim f As Double = Rad(160.7108 + 390.67050284 * k - 0.0016118 * t * t - 0.00000227 * t * t * t)
        Dim om As Double = Rad(124.7746 - 1.56375588 * k + 0.0020672 * t * t)
        jde += -0.4072 * Math.Sin(mp) + 0.17241 * e * Math.Sin(m) + 0.01608 * Math.Sin(2 * mp) _
            + 0.01039 * Math.Sin(2 * f) + 0.00739 * e * Math.Sin(mp - m) - 0.00514 * e * Math.Sin(mp + m) _
            + 0.00208 * e * e * Math.Sin(2 * m) - 0.00111 * Math.Sin(mp - 2 * f) - 0.00057 * Math.Sin(mp + 2 * f) _
            + 0.00056 * e * Math.Sin(2 * mp + m) - 0.00042 * Math.Sin(3 * mp) + 0.00042 * e * Math.Sin(m + 2 * f) _
            + 0.00038 * e * Math.Sin(m - 2 * f) - 0.00024 * e * Math.Sin(2 * mp - m) - 0.00017 * Math.Sin(om) _
            - 0.00007 * Math.Sin(mp + 2 * m) + 0.00004 * Math.Sin(2 * mp - 2 * f) + 0.00004 * Math.Sin(3 * m) _
            + 0.00003 * Math.Sin(mp + m - 2 * f) + 0.00003 * Math.Sin(2 * mp + 2 * f) _
            - 0.00003 * Math.Sin(mp + m + 2 * f) + 0.00003 * Math.Sin(mp - m + 2 * f) _
            - 0.00002 * Math.Sin(mp - m - 2 * f) - 0.00002 * Math.Sin(3 * mp + m) + 0.00002 * Math.Sin(4 * mp)
        Return jde - DeltaT(jde)
    End Function

    Private Function NewMoonDay(ByVal k As Integer) As Integer
        Return JstDay(NewMoon(k))
    End Function

    ' Number of the last new moon whose time, as told by moment (a JST day number or a Julian
    ' date), is on or before t.
    Private Function LastNewMoon(ByVal t As Double, ByVal moment As Func(Of Integer, Double)) As Integer
        Dim k As Integer = CInt(Math.Floor((t - 2451550.1) / SynMonth))
        Do While moment(k + 1) <= t
            k += 1
        Loop
        Do While moment(k) > t
            k -= 1
        Loop
        Return k
    End Function

    ' Number of the new moon starting month 11 (the month holding the winter solstice) of year y.
    Private Function Month11Start(ByVal y As Integer) As Integer
        Dim ws As Double = SunReaches(270.0, DayNumber(y, 12, 21))
        Return LastNewMoon(JstDay(ws), Function(k) NewMoonDay(k))
    End Function

    ' True when the month starting at new moon k has a principal term on one of its JST days.
    Private Function HasPrincipalTerm(ByVal k As Integer) As Boolean
        Dim a As Double = SunLongitude(NewMoonDay(k) - 0.5 - JST)
        Dim b As Double = SunLongitude(NewMoonDay(k + 1) - 0.5 - JST)
        Return Math.Floor(a / 30.0) <> Math.Floor(b / 30.0)
    End Function

    ' Days since the last new moon at a Julian date (UT).
    Private Function MoonAge(ByVal jd As Double) As Double
        Return jd - NewMoon(LastNewMoon(jd, AddressOf NewMoon))
    End Function

    ' Illuminated fraction of the moon's disk (0 to 1) at a Julian date (UT).
    Private Function Illuminated(ByVal jd As Double) As Double
        Dim t As Double = (jd + DeltaT(jd) - 2451545.0) / 36525.0
        Dim d As Double = Rad(297.8501921 + 445267.1114034 * t)
        Dim m As Double = Rad(357.5291092 + 35999.0502909 * t)
        Dim mp As Double = Rad(134.9633964 + 477198.8675055 * t)
        Dim i As Double = 180.0 - d * 180.0 / Math.PI - 6.289 * Math.Sin(mp) + 2.1 * Math.Sin(m) _
            - 1.274 * Math.Sin(2 * d - mp) - 0.658 * Math.Sin(2 * d) - 0.214 * Math.Sin(2 * mp) - 0.11 * Math.Sin(d)
        Return (1 + Math.Cos(Rad(i))) / 2
    End Function

End Module
