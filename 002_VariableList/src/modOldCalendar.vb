''' <summary>
''' Converts a Gregorian date into a lunisolar calendar date, its six-day cycle name, its
''' stem-branch day name, moon age, illumination and phase, and lists the solar-longitude terms of a
''' year. Two truncated periodic series give the sun's and moon's longitude, and Calc_Chu and
''' Calc_Saku iterate on them to find the moment the sun reaches a multiple of a given angle or the
''' moon joins the sun. Calc_Kyureki chains these searches and writes everything into the shared
''' Kyureki structure, while Calc_Sekki24 fills the shared Sekki24 table. Calc_Chu leaves its target
''' angle in rm_sun0, and both callers read that value right after each Calc_Chu call, so no other
''' Calc_Chu call may come in between. GetFunction_OldCalendar runs both and returns only the
''' six-day cycle name.
''' </summary>
Module modOldCalendar
    ''' <summary>
    ''' Filled by Calc_Sekki24: column 0 holds the moment as "Y/M/D h:m:s" text and column 1 the
    ''' term name, one row per term found, in search order.
    ''' </summary>
    Public Sekki24(23, 1) As String

    ''' <summary>
    ''' The multiple of the step angle that the last Calc_Chu call aimed at, in degrees from 0 up to
    ''' but not including 360; callers derive month numbers and term names from it.
    ''' </summary>
    Private rm_sun0 As Double

    ''' <summary>
    ''' Pi / k turns the degree arguments of the longitude series into radians for Math.Cos.
    ''' </summary>
    Const Pi As Double = 3.14159265358979
    Const k As Double = 180.0

    ''' <summary>
    ''' Runs Calc_Kyureki before Calc_Sekki24 and returns Kyureki.QRokuyou, so the result depends
    ''' only on CurrentDate.
    ''' </summary>
    Public Function GetFunction_OldCalendar(ByVal CurrentDate As DateTime, ByVal CurrentYear As Integer) As String
        Dim strOldDate As String = ""
        Dim CurYear1 As Short
        Dim strGengou As String

        Call Calc_Kyureki(CurrentDate.Year, CurrentDate.Month, CurrentDate.Day)
        Call Calc_Sekki24(CurrentDate.Year)

        ' 元号を記 
        strGengou = "平成"
        ' Era years count from the year before each era's first year: 1989 gives 平成 1, 1988 falls
        ' through to 昭和 63 (1988 - 1925).
        CurYear1 = Fix(CurrentDate.Year) - 1988
        If CurYear1 < 1 Then
            strGengou = "昭和"
            CurYear1 = Fix(CurrentDate.Year) - 1925
            If CurYear1 < 1 Then
                strGengou = "大正"
                CurYear1 = Fix(CurrentDate.Year) - 1911
                If CurYear1 < 1 Then
                    strGengou = "明治"
                    CurYear1 = Fix(CurrentDate.Year) - 1867
                    If CurYear1 < 1 Then
                        strGengou = "明治以前"
                        CurYear1 = Fix(CurrentDate.Year)
                    End If
                End If
            End If
        End If

        strOldDate = Kyureki.QRokuyou

        Return strOldDate
    End Function
    '------------------------------------------------------------------------
    Private Function Calc_Jukkan(ByRef tm As Double) As String
        'JukKan
        Dim s As String
        ' For a whole-number tm this gives tm Mod 10 + 1 as the stem index; tm = 2451545 gives
        ' (1225772 Mod 5) * 2 + 1 + 1 = 6, so "己".
        Dim SunDay As Double = ((Int(tm / 2) Mod 5) * 2 + (tm Mod 2)) + 1
        s = Choose(SunDay, "甲", "乙", "丙", "丁", "戊", "己", "庚", "辛", "壬", "癸")
        Dim SunDayKan = s
        ' Branch index is (tm - 10) Mod 12 + 1; for tm = 2451545 that is 7 + 1 = 8, "未", so the
        ' day reads "己未".
        Dim SunDayEto = (tm - 10) Mod 12 + 1
        s = SunDayKan & Choose(SunDayEto, "子", "丑", "寅", "卯", "辰", "巳", "午", "未", "申", "酉", "戌", "亥")
        Return s
    End Function
    '------------------------------------------------------------------------
    Private Function Calc_Chu(ByRef tm As Double, ByRef logitudeas As Short) As Double
        Dim rm_sun, rd_sun, tdif, tt, ut As Double
        Dim tk As Double = Int(tm)
        ' The day fraction is moved back nine hours for the series; the last line adds the same
        ' nine hours back.
        Dim td As Double = tm - tk - (9.0 / 24.0)

        ' Converts the date to centuries from day 2451545, the time argument both longitude series
        ' take.
        tt = (td + 0.5 + tk - 2451545) / 36525
        rm_sun = LongiTude_Sun(tt)

        ' Target angle is the multiple just below the current longitude, for example 47 with a
        ' step of 15 gives 45, so the search always goes to the preceding crossing.
        rm_sun0 = logitudeas * Int(rm_sun / logitudeas)

        Do
            tt = (td + 0.5 + tk - 2451545.0) / 36525.0
            rm_sun = LongiTude_Sun(tt)

            rd_sun = rm_sun - rm_sun0

            ' Wrapping the difference into -180 to 180 keeps a crossing near 0/360 from looking
            ' almost a full turn away.
            If rd_sun > 180 Then
                rd_sun = rd_sun - 360
            ElseIf rd_sun < -180 Then
                rd_sun = rd_sun + 360
            End If
            ' The angle gap is turned into days at 365.24219878 days per 360 degrees, then split
            ' into whole days (tk) and a fraction (td) so each part is stepped separately.
            tdif = Int((rd_sun) * 365.24219878 / 360.0)
            ut = ((rd_sun) * 365.24219878 / 360.0)
            ut = ut - tdif
            tk = tk - tdif
            td = td - ut
            ' Borrowing keeps td between 0 and 1 after the fractional step.
            If td < 0 Then
                td = td + 1
                tk = tk - 1
            End If
        Loop Until Math.Abs(tdif + ut) < 0.0000115740740740741
        Calc_Chu = tk + td + (9.0 / 24.0)
        Exit Function

    End Function
    '------------------------------------------------------------------------
    Private Function Calc_Saku(ByRef tm As Double) As Double
        Dim sm As Short = 1
        Dim rm_sun, dold, runit, tt, rm_moon, rd_moon As Double
        Dim tk As Double = Int(tm)
        Dim td As Double = tm - tk - (9.0 / 24.0)
        Do
            tt = (td + 0.5 + tk - 2451545.0) / 36525
            rm_sun = LongiTude_Sun(tt)
            rm_moon = Longitude_Moon(tt)
            rd_moon = rm_moon - rm_sun
            ' On the first pass a negative elongation is wrapped into 0 to 360, so the step moves
            ' back to an earlier conjunction rather than forward.
            If sm = 1 And rd_moon < 0 Then
                rd_moon = Normalization_Angle(rd_moon)
            ElseIf rm_sun >= 0 And rm_sun <= 20 And rm_moon >= 300 Then
                rd_moon = Normalization_Angle(rd_moon)
                rd_moon = 360 - rd_moon
            ElseIf Math.Abs(rd_moon) > 40 Then
                rd_moon = Normalization_Angle(rd_moon)
            End If

            dold = Int(rd_moon * 29.530589 / 360.0)

            runit = rd_moon * 29.530589 / 360.0
            runit = runit - dold
            tk = tk - dold
            td = td - runit
            If td < 0 Then
                td = td + 1
                tk = tk - 1
            End If
            ' If the search has not settled by the 15th pass it restarts from the whole day 26
            ' days before tm; after more than 30 passes it stops and returns tm plus nine hours.
            If sm = 15 And Math.Abs(dold + runit) > 0.0000115740740740741 Then
                tk = Int(tm - 26.0)
                td = 0.0
            ElseIf sm > 30 And Math.Abs(dold + runit) > 0.0000115740740740741 Then
                tk = tm
                td = 0.0
                Exit Do
            End If
            sm = sm + 1
        Loop Until Math.Abs(dold + runit) < 0.0000115740740740741
        Calc_Saku = td + tk + (9.0 / 24.0)
    End Function
    '------------------------------------------------------------------------
    Private Function Normalization_Angle(ByRef Angle As Double) As Double
        Normalization_Angle = Angle - 360 * Int(Angle / 360)
    End Function
    '------------------------------------------------------------------------
    Private Function LongiTude_Sun(ByRef t As Double) As Double
        Dim Angle, r As Double

        Angle = 31557.0 * t + 161.0 : r = Normalization_Angle(Angle)
        LongiTude_Sun = 0.0004 * Math.Cos(Pi * r / k)

        Angle = 29930.0 * t + 48.0 : r = Normalization_Angle(Angle)
        LongiTude_Sun = LongiTude_Sun + 0.0004 * Math.Cos(Pi * r / k)

        Angle = 2281 * t + 221.0 : r = Normalization_Angle(Angle)
        LongiTude_Sun = LongiTude_Sun + 0.0005 * Math.Cos(Pi * r / k)

        Angle = 155 * t + 118.0 : r = Normalization_Angle(Angle)
        LongiTude_Sun = LongiTude_Sun + 0.0005 * Math.Cos(Pi * r / k)

        Angle = 33718.0 * t + 316.0 : r = Normalization_Angle(Angle)
        LongiTude_Sun = LongiTude_Sun + 0.0006 * Math.Cos(Pi * r / k)

        Angle = 9038.0 * t + 64.0 : r = Normalization_Angle(Angle)
        LongiTude_Sun = LongiTude_Sun + 0.0007 * Math.Cos(Pi * r / k)

        Angle = 3035.0 * t + 110.0 : r = Normalization_Angle(Angle)
        LongiTude_Sun = LongiTude_Sun + 0.0007 * Math.Cos(Pi * r / k)

        Angle = 65929.0 * t + 45.0 : r = Normalization_Angle(Angle)
        LongiTude_Sun = LongiTude_Sun + 0.0007 * Math.Cos(Pi * r / k)

        Angle = 22519.0 * t + 352.0 : r = Normalization_Angle(Angle)
        LongiTude_Sun = LongiTude_Sun + 0.0013 * Math.Cos(Pi * r / k)

        Angle = 45038.0 * t + 254.0 : r = Normalization_Angle(Angle)
        LongiTude_Sun = LongiTude_Sun + 0.0015 * Math.Cos(Pi * r / k)

        Angle = 445267.0 * t + 208.0 : r = Normalization_Angle(Angle)
        LongiTude_Sun = LongiTude_Sun + 0.0018 * Math.Cos(Pi * r / k)

        Angle = 19.0 * t + 159.0 : r = Normalization_Angle(Angle)
        LongiTude_Sun = LongiTude_Sun + 0.0018 * Math.Cos(Pi * r / k)

        Angle = 32964.0 * t + 158.0 : r = Normalization_Angle(Angle)
        LongiTude_Sun = LongiTude_Sun + 0.002 * Math.Cos(Pi * r / k)

        Angle = 71998.1 * t + 265.1 : r = Normalization_Angle(Angle)
        LongiTude_Sun = LongiTude_Sun + 0.02 * Math.Cos(Pi * r / k)

        Angle = 35999.05 * t + 267.52 : r = Normalization_Angle(Angle)
        ' This term's amplitude shrinks with time, so it is applied as two parts on the same
        ' argument: -0.0048 t and 1.9147.
        LongiTude_Sun = LongiTude_Sun - 0.0048 * t * Math.Cos(Pi * r / k)
        LongiTude_Sun = LongiTude_Sun + 1.9147 * Math.Cos(Pi * r / k)

        ' The mean term is wrapped before and after adding its phase so large t does not carry a
        ' big number into the final sum.
        Angle = 36000.7695 * t : Angle = Normalization_Angle(Angle)
        Angle = Angle + 280.4659 : Angle = Normalization_Angle(Angle)
        Angle = LongiTude_Sun + Angle

        LongiTude_Sun = Normalization_Angle(Angle)
    End Function
    '------------------------------------------------------------------------
    Private Function Longitude_Moon(ByRef t As Double) As Double
        Dim Angle, r As Double

        Angle = 2322131.0 * t + 191.0 : r = Normalization_Angle(Angle)
        Longitude_Moon = 0.0003 * Math.Cos(Pi * r / k)

        Angle = 4067.0 * t + 70.0 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 0.0003 * Math.Cos(Pi * r / k)

        Angle = 549197.0 * t + 220.0 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 0.0003 * Math.Cos(Pi * r / k)

        Angle = 1808933.0 * t + 58.0 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 0.0003 * Math.Cos(Pi * r / k)

        Angle = 349472.0 * t + 337.0 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 0.0003 * Math.Cos(Pi * r / k)

        Angle = 381404.0 * t + 354.0 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 0.0003 * Math.Cos(Pi * r / k)

        Angle = 958465.0 * t + 340.0 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 0.0003 * Math.Cos(Pi * r / k)

        Angle = 12006.0 * t + 187.0 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 0.0004 * Math.Cos(Pi * r / k)

        Angle = 39871.0 * t + 223.0 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 0.0004 * Math.Cos(Pi * r / k)

        Angle = 509131.0 * t + 242.0 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 0.0005 * Math.Cos(Pi * r / k)

        Angle = 1745069.0 * t + 24.0 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 0.0005 * Math.Cos(Pi * r / k)

        Angle = 1908795.0 * t + 90.0 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 0.0005 * Math.Cos(Pi * r / k)

        Angle = 2258267.0 * t + 156.0 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 0.0006 * Math.Cos(Pi * r / k)

        Angle = 111869.0 * t + 38.0 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 0.0006 * Math.Cos(Pi * r / k)

        Angle = 27864.0 * t + 127.0 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 0.0007 * Math.Cos(Pi * r / k)

        Angle = 485333.0 * t + 186.0 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 0.0007 * Math.Cos(Pi * r / k)

        Angle = 405201.0 * t + 50.0 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 0.0007 * Math.Cos(Pi * r / k)

        Angle = 790672.0 * t + 114.0 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 0.0007 * Math.Cos(Pi * r / k)

        Angle = 1403732.0 * t + 98.0 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 0.0008 * Math.Cos(Pi * r / k)

        Angle = 858602.0 * t + 129.0 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 0.0009 * Math.Cos(Pi * r / k)

        Angle = 1920802.0 * t + 186.0 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 0.0011 * Math.Cos(Pi * r / k)

        Angle = 1267871.0 * t + 249.0 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 0.0012 * Math.Cos(Pi * r / k)

        Angle = 1856938.0 * t + 152.0 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 0.0016 * Math.Cos(Pi * r / k)

        Angle = 401329.0 * t + 274.0 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 0.0018 * Math.Cos(Pi * r / k)

        Angle = 341337.0 * t + 16.0 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 0.0021 * Math.Cos(Pi * r / k)

        Angle = 71998.0 * t + 85.0 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 0.0021 * Math.Cos(Pi * r / k)

        Angle = 990397.0 * t + 357.0 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 0.0021 * Math.Cos(Pi * r / k)

        Angle = 818536.0 * t + 151.0 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 0.0022 * Math.Cos(Pi * r / k)

        Angle = 922466.0 * t + 163.0 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 0.0023 * Math.Cos(Pi * r / k)

        Angle = 99863.0 * t + 122.0 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 0.0024 * Math.Cos(Pi * r / k)

        Angle = 1379739.0 * t + 17.0 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 0.0026 * Math.Cos(Pi * r / k)

        Angle = 918399.0 * t + 182.0 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 0.0027 * Math.Cos(Pi * r / k)

        Angle = 1934.0 * t + 145.0 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 0.0028 * Math.Cos(Pi * r / k)

        Angle = 541062.0 * t + 259.0 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 0.0037 * Math.Cos(Pi * r / k)

        Angle = 1781068.0 * t + 21.0 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 0.0038 * Math.Cos(Pi * r / k)

        Angle = 133.0 * t + 29.0 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 0.004 * Math.Cos(Pi * r / k)

        Angle = 1844932.0 * t + 56.0 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 0.004 * Math.Cos(Pi * r / k)

        Angle = 1331734.0 * t + 283.0 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 0.004 * Math.Cos(Pi * r / k)

        Angle = 481266.0 * t + 205.0 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 0.005 * Math.Cos(Pi * r / k)

        Angle = 31932.0 * t + 107.0 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 0.0052 * Math.Cos(Pi * r / k)

        Angle = 926533.0 * t + 323.0 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 0.0068 * Math.Cos(Pi * r / k)

        Angle = 449334.0 * t + 188.0 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 0.0079 * Math.Cos(Pi * r / k)

        Angle = 826671.0 * t + 111.0 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 0.0085 * Math.Cos(Pi * r / k)

        Angle = 1431597.0 * t + 315.0 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 0.01 * Math.Cos(Pi * r / k)

        Angle = 1303870.0 * t + 246.0 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 0.0107 * Math.Cos(Pi * r / k)

        Angle = 489205.0 * t + 142.0 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 0.011 * Math.Cos(Pi * r / k)

        Angle = 1443603.0 * t + 52.0 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 0.0125 * Math.Cos(Pi * r / k)

        Angle = 75870.0 * t + 41.0 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 0.0154 * Math.Cos(Pi * r / k)

        Angle = 513197.9 * t + 222.5 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 0.0304 * Math.Cos(Pi * r / k)

        Angle = 445267.1 * t + 27.9 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 0.0347 * Math.Cos(Pi * r / k)

        Angle = 441199.8 * t + 47.4 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 0.0409 * Math.Cos(Pi * r / k)

        Angle = 854535.2 * t + 148.2 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 0.0458 * Math.Cos(Pi * r / k)

        Angle = 1367733.1 * t + 280.7 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 0.0533 * Math.Cos(Pi * r / k)

        Angle = 377336.3 * t + 13.2 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 0.0571 * Math.Cos(Pi * r / k)

        Angle = 63863.5 * t + 124.2 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 0.0588 * Math.Cos(Pi * r / k)

        Angle = 966404.0 * t + 276.5 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 0.1144 * Math.Cos(Pi * r / k)

        Angle = 35999.05 * t + 87.53 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 0.1851 * Math.Cos(Pi * r / k)

        Angle = 954397.74 * t + 179.93 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 0.2136 * Math.Cos(Pi * r / k)

        Angle = 890534.22 * t + 145.7 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 0.6583 * Math.Cos(Pi * r / k)

        Angle = 413335.35 * t + 10.74 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 1.274 * Math.Cos(Pi * r / k)

        Angle = 477198.868 * t + 44.963 : r = Normalization_Angle(Angle)
        Longitude_Moon = Longitude_Moon + 6.2888 * Math.Cos(Pi * r / k)

        Angle = 481267.8809 * t : Angle = Normalization_Angle(Angle)
        Angle = Angle + 218.3162 : Angle = Normalization_Angle(Angle)
        Angle = Longitude_Moon + Angle

        Longitude_Moon = Normalization_Angle(Angle)
    End Function
    '------------------------------------------------------------------------
    Private Function JD2YMDT(ByRef JD As Double) As String
        Dim GHour, GMinute, GSecond, GDay, GMonth, GYear As Short
        Dim tm, tf As Double
        tm = Int(JD + 68570)
        tf = Int(tm / 36524.25)
        tm = tm - Int(36524.25 * tf + 0.75)
        Dim ty As Double = Int((tm + 1) / 365.2425)
        tm = tm - Int(365.25 * ty) + 31
        Dim tmonth As Double = Int(Int(tm) / 30.59)
        Dim tyear As Double = Int(Int(tmonth) / 11)
        GDay = tm - Int(30.59 * tmonth)
        GMonth = tmonth - 12.0 * tyear + 2
        GYear = 100.0 * (tf - 49.0) + ty + tyear
        ' Caps a February day that comes out above 28 at 29 or 28 according to the year tests
        ' below.
        If GMonth = 2 And GDay > 28 Then
            If GYear Mod 100 = 0 And GYear Mod 400 = 0 Then
                GDay = 29
            ElseIf GYear Mod 4 = 0 And GYear Mod 100 > 0 Then
                GDay = 29
            Else
                GDay = 28
            End If
        End If
        ' The time is read from the fraction of JD, so a whole JD gives 0:0:0.
        tm = 24.0 * (JD - Int(JD))
        GHour = Int(tm)
        GMinute = Int((tm - GHour) * 60.0)
        ' Adding 0.05 second before truncation absorbs rounding so a value like 59.99 still
        ' becomes 60 rather than 59.
        GSecond = Int((tm - GHour - GMinute / 60.0) * 3600.0 + 0.05)
        Return Trim(Str(GYear)) & "/" & Trim(Str(GMonth)) & "/" & Trim(Str(GDay)) & " " & _
                Trim(Str(GHour)) & ":" & Trim(Str(GMinute)) & ":" & Trim(Str(GSecond))
    End Function
    '------------------------------------------------------------------------
    Private Function YMDT2JD(ByRef GYear As Short, ByRef Gmonth As Short, ByRef Gday As Short, _
                            ByRef Ghour As Short, ByRef Gminute As Short, ByRef Gsecond As Short) As Double
        Dim yc, mc As Short
        Dim jd As Double
        If Gmonth < 3 Then
            yc = GYear - 1
            mc = Gmonth + 12
        Else
            yc = GYear
            mc = Gmonth
        End If
        jd = (Int(365.25 * yc) + Int(yc / 400) - Int(yc / 100.0))
        jd = jd + Int(30.59 * (mc - 2)) + 1721088.0 + Gday
        jd = jd + (Ghour + Gminute / 60 + Gsecond / 3600) / 24
        Return jd
    End Function

    ''' <summary>
    ''' Scans forward from January 1 of GYear in 15-day steps up to day 400, finds each preceding
    ''' 15-degree crossing, and stores those that fall in GYear.
    ''' </summary>
    Public Sub Calc_Sekki24(ByRef GYear As Short)
        ' 24節気を記録
        Dim nm, nd, nh, nn, ns As Short
        Dim djd, jd1, jd2 As Double
        Dim cnt, tm As Short
        Dim Sekki As String

        nm = 1 : nd = 1
        nh = 0 : nn = 0 : ns = 0
        djd = YMDT2JD(GYear, nm, nd, nh, nn, ns)
        cnt = 0 : tm = 0
        For tm = 0 To 400 Step 15
            jd1 = djd + tm
            ns = 15
            ' ns is reset before each call because Calc_Chu takes the step angle ByRef.
            jd2 = Calc_Chu(jd1, ns)
            Sekki = JD2YMDT(jd2)
            If Val(Left(Sekki, 4)) = GYear Then ' 同じ年
                Sekki24(cnt, 0) = Sekki
                ' The name comes from rm_sun0 set by the Calc_Chu call just above: 0 degrees picks
                ' "春分" and 270 gives 270 / 15 + 1 = 19, "冬至".
                Sekki24(cnt, 1) = Choose((rm_sun0 / 15.0 + 1), "春分", "清明", "穀雨", "立夏", "小満", "芒種", _
                                            "夏至", "小暑", "大暑", "立秋", "処暑", "白露", _
                                            "秋分", "寒露", "霜降", "立冬", "小雪", "大雪", _
                                            "冬至", "小寒", "大寒", "立春", "雨水", "啓蟄")
                cnt += 1
            End If
        Next

    End Sub

    ''' <summary>
    ''' Works out the lunisolar date of the given day by pairing solar 30-degree crossings with
    ''' conjunctions over about five months, then stores it and the moon data in Kyureki.
    ''' </summary>
    Public Sub Calc_Kyureki(ByRef GYear As Short, ByRef Gmonth As Short, ByRef Gday As Short)
        Dim cnt, tt As Short
        Dim Syuki() As Double = New Double(4) {}
        Dim Saku() As Double = New Double(5) {}
        '月名と閏月を表す
        Dim kg(,) As Object = New Object(5, 2) {}
        Dim glc As Boolean
        Dim flg As Short
        Dim jd As Double
        ' 節気情報の計算
        ' 指定日を含む前後の中気を求める
        jd = YMDT2JD(GYear, Gmonth, Gday, 0, 0, 0)
        ' Finds the latest 90-degree crossing at or before the date, which anchors the month
        ' numbering.
        Syuki(0) = Calc_Chu(jd, 90)
        ' Month number of the month holding that crossing: 270 degrees gives 11, 0 gives 2, 90
        ' gives 5, 180 gives 8.
        kg(0, 0) = Int((rm_sun0 / 30)) + 2
        For cnt = 1 To 4
            ' Adding 32 days to the previous crossing before searching back lands each search past
            ' the next 30-degree crossing, so it returns the next one rather than the same one.
            Syuki(cnt) = Calc_Chu(Syuki(cnt - 1) + 32, 30)
        Next
        ' 朔情報の計算
        Saku(0) = Calc_Saku(Syuki(0))
        For cnt = 1 To 5
            Saku(cnt) = Calc_Saku(Saku(cnt - 1) + 30)
            ' A start within 26 days of the last means the search fell back onto the same
            ' conjunction, so it retries from 35 days on.
            If Math.Abs(Int(Saku(cnt - 1)) - Int(Saku(cnt))) <= 26 Then
                Saku(cnt) = Calc_Saku(Saku(cnt - 1) + 35)
            End If
        Next
        '指定日以前の中気と以降の朔とを付き合わせる
        If Int(Saku(1)) <= Int(Syuki(0)) Then
            For cnt = 0 To 4
                Saku(cnt) = Saku(cnt + 1)
            Next
            Saku(4) = Calc_Saku(Saku(3) + 35)
        ElseIf Int(Saku(0)) > Int(Syuki(0)) Then
            For cnt = 4 To 1 Step -1
                Saku(cnt) = Saku(cnt - 1)
            Next
            Saku(0) = Calc_Saku(Saku(0) - 27)
        End If
        '中気を含まない月がある時,閏月
        glc = Int(Saku(4)) <= Int(Syuki(3))
        kg(0, 1) = False
        kg(0, 2) = Int(Saku(0))
        For cnt = 1 To 5
            If glc And cnt > 1 Then
                ' The first month from row 1 whose crossing does not fall strictly inside its own
                ' start and the next start is marked leap and repeats the prior month's number;
                ' glc is then cleared so only one month is marked.
                If Syuki(cnt - 1) <= Int(Saku(cnt - 1)) Or Syuki(cnt - 1) >= Int(Saku(cnt)) Then
                    kg(cnt - 1, 0) = kg(cnt - 2, 0) ' 0：月名　cnt - 1行番号
                    kg(cnt - 1, 1) = True
                    kg(cnt - 1, 2) = Int(Saku(cnt - 1))
                    glc = False
                End If
            End If
            ' Month numbers run on from the previous row and wrap 13 back to 1.
            kg(cnt, 0) = kg(cnt - 1, 0) + 1
            If kg(cnt, 0) > 12 Then
                kg(cnt, 0) = kg(cnt, 0) - 12
            End If
            kg(cnt, 2) = Int(Saku(cnt))
            kg(cnt, 1) = False
        Next
        '指定日を含む月名と閏月フラグを求める
        flg = 0
        ' Finds the row whose start day is the date's own or the last one before it; flg 1 means
        ' the loop stopped one row past it, and flg 0 leaves tt at 6 after the loop, so both step
        ' back one.
        For tt = 0 To 5
            If Int(jd) < Int(CDbl(kg(tt, 2))) Then
                flg = 1
                Exit For
            ElseIf Int(jd) = Int(CDbl(kg(tt, 2))) Then
                flg = 2
                Exit For
            End If
        Next
        If flg = 0 Or flg = 1 Then tt -= 1
        Kyureki.QUruu = kg(tt, 1) ' 閏月
        Kyureki.QMonth = kg(tt, 0) ' 月名
        ' Day of month counts from 1 on the start day.
        Kyureki.QDay = Int(jd) - Int(CDbl(kg(tt, 2))) + 1
        Kyureki.QYear = GYear
        ' A month of 10 to 12 seen in an earlier Gregorian month, such as lunar month 12 in
        ' January, belongs to the previous year.
        If Kyureki.QMonth > 9 And Kyureki.QMonth > Gmonth Then
            Kyureki.QYear = Kyureki.QYear - 1
        End If
        ' Cycle index is (month + day) Mod 6 + 1: month 1 day 1 gives 3, "先勝".
        Kyureki.QRokuyou = Choose((Kyureki.QMonth + Kyureki.QDay) Mod 6 + 1, "大安", "赤口", "先勝", _
                                    "友引", "先負", "仏滅")
        Kyureki.QJukkan = Calc_Jukkan(jd)
        ' Moon age in days since the month's conjunction; a negative value means that conjunction
        ' is after the date, so the previous one is used.
        Kyureki.QMage = jd - Saku(tt)
        If Kyureki.QMage < 0 Then
            Kyureki.QMage = jd - Saku(tt - 1)
        End If
        ' Same age measured at noon of the date's day.
        Kyureki.QMagenoon = Int(jd) + 0.5 - Saku(tt)
        If Kyureki.QMagenoon < 0 Then
            Kyureki.QMagenoon = Int(jd) + 0.5 - Saku(tt - 1)
        End If
        Dim tdm, mdf, tdx As Double
        tdm = Int(jd) : mdf = jd - tdm - (9 / 24)
        ' Applies the same nine-hour shift and century scale as the searches before calling the
        ' series.
        tdx = (mdf + 0.5) / 36525 + (tdm - 2451545) / 36525
        ' Lit fraction as a percentage from the elongation: 0 at conjunction, 100 at 180 degrees.
        Kyureki.QIllumi = (1 - Math.Cos(Pi * Normalization_Angle(Longitude_Moon(tdx) - LongiTude_Sun(tdx)) / k)) * 50
        ' Phase is the elongation scaled to 28 steps and rounded; 355 degrees gives Int(27.61 +
        ' 0.5) = 28, which Mod 28 turns into 0.
        Kyureki.QMphase = Int(Normalization_Angle(Longitude_Moon(tdx) - LongiTude_Sun(tdx)) / 360 * 28 + 0.5)
        Kyureki.QMphase = Kyureki.QMphase Mod 28
    End Sub

    ''' <summary>
    ''' Holds one converted date: lunisolar year, month, day and leap flag, the two day-name
    ''' strings, moon age at the given time and at noon, lit percentage and phase step from 0 to 27.
    ''' </summary>
    Public Structure Q_Reki
        Public QYear As Short
        Public QUruu As Boolean
        Public QMonth As Short
        Public QDay As Short
        Public QRokuyou As String
        Public QJukkan As String
        Public QMage As Double
        Public QMagenoon As Double
        Public QIllumi As Double
        Public QMphase As Short
    End Structure

    ''' <summary>
    ''' Only shared result of Calc_Kyureki; each call overwrites every field, so read it right after
    ''' the call.
    ''' </summary>
    Public Kyureki As Q_Reki

End Module
