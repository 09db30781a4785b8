''' <summary>
''' Computes the ten heavenly stems and twelve earthly branches, as numbers and characters, for the
''' year, month, day and two-hour period of one stored date. Setting TodayDate stores the date,
''' passes it to Star and caches the day's stem and branch. Every getter calls one of four private
''' builders that return a string array: stem number, stem character, branch number, branch
''' character, plus an extra value at index 4 for day and time. The time builder starts from the day
''' array, and the month and year builders ask Star for boundary checks.
''' </summary>
Public Class EtoJukkan
    '干支十干

    Private theToday As DateTime
    Private theTime As DateTime

    Private Star As New Star9
    ''' <summary>
    ''' Day stem (0 to 9) and branch (0 to 11), cached by TodayDate and by GetRawDataTime, which
    ''' uses them to index JukkanTime and EtoTime.
    ''' </summary>
    Private day12, Day10 As Integer

    Public Property TodayDate() As DateTime
        Get
            Return theToday
        End Get
        Set(ByVal Value As DateTime)


            If IsDate(Value) Then
                ' From 2100 on, the current year replaces the year of Value, keeping the month,
                ' day, hour and minute already held in theToday, with seconds set to 0.
                If Value.Year >= 2100 Then
                    theToday = New DateTime(Now.Year, theToday.Month, theToday.Day, theToday.Hour, theToday.Minute, 0)
                    Form1.WriteDate(theToday.Date)
                Else
                    theToday = Value
                End If
            Else
                theToday = New DateTime(Now.Year, Now.Month, Now.Day, theToday.Hour, theToday.Minute, 0)
                Form1.WriteDate(theToday.Date)
            End If
            Star.TodayDate = theToday

            Dim Aa() As String = Me.GetRawDataDay
            Me.Day10 = Integer.Parse(Aa(0))
            Me.day12 = Integer.Parse(Aa(2))

        End Set
    End Property
    ''' <summary>
    ''' GetRawDataTime reads the hour from theToday, not theTime, so this call only refreshes Day10
    ''' and day12.
    ''' </summary>
    Public Property xxxTodayTime() As DateTime
        Get
            Return theTime
        End Get
        Set(ByVal Value As DateTime)
            If IsDate(Value) Then
                theTime = Value
            Else
                theTime = Now
            End If
            Call GetRawDataTime()
        End Set
    End Property
    ''' <summary>
    ''' Each getter rebuilds its raw array on every call and returns one slot: 0 is the stem number,
    ''' 1 the stem character, 2 the branch number and 3 the branch character.
    ''' </summary>
    Public Function GetEtoTime() As String
        Dim eto12() As String = Me.GetRawDataTime
        Return eto12(3)
    End Function
    Public Function GetEtoDay() As String
        Dim eto12() As String = Me.GetRawDataDay
        Return eto12(3)
    End Function
    Public Function GetEtoMonth() As String
        Dim eto12() As String = Me.GetRawDataMonth()
        Return eto12(3)
    End Function
    Public Function GetEtoYear() As String
        Dim eto12() As String = Me.GetRawDataYear()
        Return eto12(3)
    End Function
    ''' <summary>
    ''' Slot 4 of the time array is the 1 to 9 value derived from the day branch, the hour column
    ''' and Star.InYou.
    ''' </summary>
    Public Function GetEtoCenterTime() As Integer
        Dim Aa() As String
        Aa = GetRawDataTime()
        Return Integer.Parse(Aa(4))
    End Function
    Public Function GetEtoNumTime() As Integer
        Dim Aa() As String
        Aa = GetRawDataTime()
        Return Integer.Parse(Aa(2))
    End Function
    Public Function GetEtoNumDay() As Integer
        Dim Aa() As String
        Aa = GetRawDataDay()
        Return Integer.Parse(Aa(2))
    End Function
    Public Function GetEtoNumMonth() As Integer
        Dim Aa() As String
        Aa = GetRawDataMonth()
        Return Integer.Parse(Aa(2))
    End Function
    Public Function GetEtoNumYear() As Integer
        Dim Aa() As String
        Aa = GetRawDataYear()
        Return Integer.Parse(Aa(2))
    End Function
    Public Function GetJukkanNUmTime() As Integer
        Dim Bb() As String
        Bb = GetRawDataTime()
        Return Integer.Parse(Bb(0))
    End Function
    Public Function GetJukkanNumDay() As Integer
        Dim Bb() As String
        Bb = GetRawDataDay()
        Return Integer.Parse(Bb(0))
    End Function
    Public Function GetJukkanNumMonth() As Integer
        Dim Bb() As String
        Bb = GetRawDataMonth()
        Return Integer.Parse(Bb(0))
    End Function
    Public Function GetJukkanNumYear() As Integer
        Dim Bb() As String
        Bb = GetRawDataYear()
        Return Integer.Parse(Bb(0))
    End Function

    Public Function GetJukkanTime() As String
        Dim Bb() As String
        Bb = GetRawDataTime()

        Return Bb(1)
    End Function
    Public Function GetJukkanDay() As String
        Dim Bb() As String
        Bb = GetRawDataDay()

        Return Bb(1)
    End Function
    Public Function GetJukkanMonth() As String
        Dim Bb() As String
        Bb = GetRawDataMonth()

        Return Bb(1)
    End Function
    Public Function GetJukkanYear() As String
        Dim Bb() As String
        Bb = GetRawDataYear()

        Return Bb(1)
    End Function
    ''' <summary>
    ''' Slot 4 of the day array holds the Modified Julian Day.
    ''' </summary>
    Public Function xxxxGetMjd() As Integer
        Dim Bb() As String
        Bb = GetRawDataDay()

        Return Integer.Parse(Bb(4))
    End Function
    Private Function GetRawDataTime() As String()
        Dim col, Jukkan, Eto As Integer
        Dim EtoTime() As Integer = {1, 4, 7, 1, 4, 7, 1, 4, 7, 1, 4, 7}
        Dim JukkanTime() As Integer = {0, 2, 4, 6, 8, 0, 2, 4, 6, 8}
        Dim Hour As Integer
        Dim RawDataTime() As String = {"", "", "", "", "", ""}

        ' Reuses the day array, so the day's MJD in slot 4 gets replaced.
        RawDataTime = Me.GetRawDataDay

        Me.Day10 = Integer.Parse(RawDataTime(0))
        Me.day12 = Integer.Parse(RawDataTime(2))

        Try
            Hour = Me.theToday.Hour
        Catch ex As Exception
            Hour = Now.Hour
        End Try


        ' Twelve two-hour columns, with 23:00 joining 0:00 in column 0; the date is not advanced
        ' for hour 23.
        Select Case Hour
            Case 23, 0
                col = 0
            Case 1, 2
                col = 1
            Case 3, 4
                col = 2
            Case 5, 6
                col = 3
            Case 7, 8
                col = 4
            Case 9, 10
                col = 5
            Case 11, 12
                col = 6
            Case 13, 14
                col = 7
            Case 15, 16
                col = 8
            Case 17, 18
                col = 9
            Case 19, 20
                col = 10
            Case 21, 22
                col = 11
        End Select
        ' EtoTime gives 1, 4 or 7 and col is at most 11, so one subtraction of 9 keeps the value
        ' in 1 to 9, and 10 - Eto stays in that range. Example: day12 = 6 and col 7 give 8, or 2
        ' if InYou is False.
        Eto = EtoTime(day12) + col
        If Eto > 9 Then Eto -= 9
        If Star.InYou = False Then Eto = 10 - Eto

        ' Example: Day10 = 4 at 14:00 gives 8 + 7 = 15, wrapped to 5, 己, paired with column 7, 未.
        Jukkan = JukkanTime(Day10) + col
        If Jukkan > 9 Then Jukkan -= 10

        RawDataTime(0) = Jukkan.ToString
        RawDataTime(1) = Me.GetJukkanChar(Jukkan)
        RawDataTime(2) = col.ToString
        RawDataTime(3) = Me.GetEtoChar(col)
        RawDataTime(4) = Eto
        Return RawDataTime
    End Function
    Private Function GetRawDataDay() As String()
        Dim y, m, d, Mjd, Calc12, Calc10 As Integer
        Dim RawDataDay() As String = {"", "", "", "", ""}

        ' January and February count as months 13 and 14 of the year before, putting the leap day
        ' last.
        If Me.theToday.Month = 1 Or Me.theToday.Month = 2 Then
            m = 12 + Me.theToday.Month
            y = Me.theToday.Year - 1
        Else
            m = Me.theToday.Month
            y = Me.theToday.Year
        End If
        d = Me.theToday.Day
        ' Modified Julian Day, with Int flooring each term. For 2000-01-01, y = 1999 and m = 13:
        ' 730134 + 4 - 19 + 336 + 1 - 678912 = 51544.
        Mjd = Int(365.25 * y) + Int(y / 400) - Int(y / 100) + Int(30.59 * (m - 2)) + d - 678912

        RawDataDay(4) = Mjd.ToString

        ' 51544 gives stem 4, 戊; a negative MJD keeps its sign under Mod, hence the correction.
        Calc10 = Mjd Mod 10
        If Calc10 < 0 Then Calc10 += 10
        RawDataDay(0) = Calc10.ToString
        RawDataDay(1) = Me.GetJukkanChar(Calc10)

        Calc12 = Mjd Mod 12
        If Calc12 < 0 Then Calc12 += 12
        ' 51544 mod 12 = 4, minus 10 is -6, wrapped to 6, 午.
        Calc12 = Calc12 - 10
        If Calc12 < 0 Then Calc12 += 12
        RawDataDay(2) = Calc12.ToString
        RawDataDay(3) = Me.GetEtoChar(Calc12)


        Return RawDataDay
    End Function
    Private Function GetRawDataMonth() As String()
        Dim y, m As Integer
        Dim erad(4) As String
        Dim Eto, Jukkan As Integer

        y = theToday.Year - 1864

        ' Months count from January 1864 and step back one while CheckSetsu is true. March 2000:
        ' 136 * 12 + 3 = 1635, stem 5, 己.
        m = y * 12 + theToday.Month
        If Star.CheckSetsu(theToday) Then m -= 1
        Jukkan = m Mod 10
        ' Before 1864 the count is negative, and Mod keeps its sign.
        If Jukkan < 0 Then Jukkan += 10
        Eto = y Mod 12
        erad(0) = Jukkan.ToString
        erad(1) = Me.GetJukkanChar(Jukkan)
        ' The branch uses the calendar month only: December gives 0, 子, and March gives 3, 卯.
        Eto = theToday.Month - 12
        If Me.Star.CheckSetsu(theToday) Then Eto -= 1
        If Eto < 0 Then Eto += 12
        erad(2) = Eto.ToString
        erad(3) = Me.GetEtoChar(Eto)

        Return erad
    End Function

    Private Function GetRawDataYear() As String()
        Dim y, Jukkan, Eto As Integer
        Dim erad(4) As String

        ' 1864 maps to stem 0 and branch 0, and CheckRisshun pushes the date into the prior year.
        ' For 2000, 136 gives 6, 庚, and 4, 辰.
        y = theToday.Year - 1864

        If Me.Star.CheckRisshun(theToday) Then y -= 1
        Jukkan = y Mod 10
        ' Before 1864 y is negative, and Mod keeps its sign.
        If Jukkan < 0 Then Jukkan += 10

        Eto = y Mod 12
        If Eto < 0 Then Eto += 12

        erad(0) = Jukkan.ToString
        erad(1) = Me.GetJukkanChar(Jukkan)

        erad(2) = Eto.ToString
        erad(3) = Me.GetEtoChar(Eto)

        Return erad
    End Function
    ''' <summary>
    ''' Values outside 0 to 10 give 亥.
    ''' </summary>
    Public Function GetEtoChar(ByVal Eto As Integer) As String
        Select Case Eto
            Case 0
                Return "子"
            Case 1
                Return "丑"
            Case 2
                Return "寅"
            Case 3
                Return "卯"
            Case 4
                Return "辰"
            Case 5
                Return "巳"
            Case 6
                Return "午"
            Case 7
                Return "未"
            Case 8
                Return "申"
            Case 9
                Return "酉"
            Case 10
                Return "戌"
            Case Else
                Return "亥"
        End Select
    End Function
    ''' <summary>
    ''' Values outside 0 to 8 give 癸.
    ''' </summary>
    Public Function GetJukkanChar(ByVal Jukkan As Integer) As String
        Select Case Jukkan
            Case 0
                Return "甲"
            Case 1
                Return "乙"
            Case 2
                Return "丙"
            Case 3
                Return "丁"
            Case 4
                Return "戊"
            Case 5
                Return "己"
            Case 6
                Return "庚"
            Case 7
                Return "辛"
            Case 8
                Return "壬"
            Case Else
                Return "癸"
        End Select
    End Function
    ''' <summary>
    ''' True in January, and for February days before the number that follows the first '/' of
    ''' Sekki24.GetStart(), compared numerically; False otherwise.
    ''' </summary>
    Private Function CheckRisshun(ByVal CheckYear As Date) As Boolean
        Dim bolval As Boolean
        Dim CheckDay As String
        If CheckYear.Month = "1" Then
            bolval = True
        ElseIf CheckYear.Month = "2" Then
            Dim Sek24 As New Sekki24
            Sek24.TodayDate = CheckYear
            CheckDay = Sek24.GetStart()
            CheckDay = CheckDay.Substring(CheckDay.IndexOf("/") + 1)
            If CheckYear.Day < CheckDay Then
                bolval = True
            Else
                bolval = False

            End If
        End If
        Return bolval
    End Function
    ''' <summary>
    ''' Finds the d in 0 to 59 that equals both 10c + stem and 12r + branch. For 2000-01-01, stem 4
    ''' and branch 6 match at c = 5, r = 4, giving 54. If nothing matches, d stays 99.
    ''' </summary>
    Public Function GetEtoNumber() As String
        Dim Aa() As String = {"", "", "", "", ""}
        Dim c, r, d As Integer
        Aa = Me.GetRawDataDay
        d = 99
        For c = 0 To 5
            For r = 0 To 4
                If 10 * c + Integer.Parse(Aa(0)) = 12 * r + Integer.Parse(Aa(2)) Then
                    d = 10 * c + Integer.Parse(Aa(0))
                    Exit For
                End If
            Next
        Next

        Return d.ToString

    End Function

End Class
