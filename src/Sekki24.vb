''' <summary>
''' Finds solar-term dates from the Sun's apparent longitude in Japan time: TermDate guesses a date,
''' then corrects it repeatedly with SunLongitude. GetStart, CheckSeason and CheckDoyo each compare
''' dates against terms computed this way.
''' </summary>
Public Class Sekki24
    '二十四節気

    Public Property TodayDate() As Date

    ' 今月の節入り "M/D" (小寒 285° から 30° ずつ)
    Public Function GetStart() As String
        ' January gives 285°, February 315° (立春), and April 375 Mod 360 = 15°.
        Dim d As Date = TermDate(TodayDate.Year, (285 + 30 * (TodayDate.Month - 1)) Mod 360)
        Return d.Month & "/" & d.Day
    End Function

    ' 0 春(立春から) 1 夏(立夏から) 2 秋(立秋から) 3 冬(立冬から)
    Public Function CheckSeason(ByVal d As Date) As Integer
        Dim s As Integer = 3
        For i As Integer = 0 To 3
            ' Terms are tested in calendar order, so the last one passed wins; before February's
            ' 立春, s stays 3.
            If d >= TermDate(d.Year, (315 + 90 * i) Mod 360) Then s = i
        Next
        Return s
    End Function

    ' y 年のうち太陽視黄経が degree に達する日 (日本時間)
    Public Function TermDate(ByVal y As Integer, ByVal degree As Double) As Date
        ' 1/1 0:00 JST のユリウス日 (UT)、元日の黄経は約 280°
        Dim jd As Double = New Date(y, 1, 1).ToOADate + 2415018.5 - 9 / 24
        ' First guess, e.g. degree 315 gives 35 × 365.2422 / 360 ≈ 35.5 days after New Year.
        jd += ((degree + 80) Mod 360) * 365.2422 / 360
        For i As Integer = 1 To 5
            ' IEEERemainder keeps the error within ±180°, so the unnormalised longitude near 360°
            ' never shifts the guess by a year.
            jd += Math.IEEERemainder(degree - SunLongitude(jd), 360) * 365.2422 / 360
        Next
        Return Date.FromOADate(jd - 2415018.5 + 9 / 24).Date
    End Function

    ' 土用: 黄経 27/117/207/297° から立夏/立秋/立冬/立春の前日まで
    Public Function CheckDoyo(ByVal d As Date) As Boolean
        For i As Integer = 0 To 3
            ' The end term's own day is excluded; 297° to 315° covers the winter 土用 before 立春.
            If d >= TermDate(d.Year, 27 + 90 * i) And d < TermDate(d.Year, 45 + 90 * i) Then Return True
        Next
        Return False
    End Function

    ' 太陽の視黄経 (度)、jd は世界時のユリウス日。長沢工の略算式 (節入りの時刻で誤差数分) に ΔT を加える
    Private Function SunLongitude(ByVal jd As Double) As Double
        Dim A() As Double = {0.02, 0.0048, 0.002, 0.0018, 0.0018, 0.0015, 0.0013, 0.0008, 0.0007, 0.0007, 0.0006, 0.0005, 0.0005, 0.0004, 0.0004, 0.0004, 0.0003, 0.0003}
        Dim B() As Double = {355.05, 234.95, 247.1, 297.8, 251.3, 343.2, 81.4, 132.5, 153.3, 206.8, 29.8, 207.4, 291.2, 234.9, 157.3, 21.1, 352.5, 329.7}
        Dim C() As Double = {719.981, 19.341, 329.64, 4452.67, 0.2, 450.37, 225.18, 659.29, 90.38, 30.35, 337.18, 1.5, 22.81, 315.56, 299.3, 720.02, 1079.97, 44.43}
        Dim r As Double = Math.PI / 180
        Dim t As Double = (jd - 2451545.0) / 36525
        ' ΔT comes out in seconds and is turned into days; t is then rebuilt in Julian years from
        ' J2000.
        t = (jd + (32.2 * (t + 1.8) ^ 2 - 20) / 86400 - 2451545.0) / 365.25
        Dim l As Double = 280.4603 + 360.00769 * t + (1.9146 - 0.00005 * t) * Math.Sin((357.538 + 359.991 * t) * r)
        For i As Integer = 0 To 17
            l += A(i) * Math.Sin((B(i) + C(i) * t) * r)
        Next
        ' The sum is not reduced to 0..360°.
        Return l
    End Function
End Class
