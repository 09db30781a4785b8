''' <summary>
''' Tests check Sekki24's solar-term dates, season and 土用 bounds, Star9's centre stars, 陰陽遁 and
''' EnemyStar rows, and EtoJukkan's hour centre; each test builds a fresh object and sets TodayDate
''' before the date-driven queries.
''' </summary>
Public Class Sekki24Star9Tests
    <Fact>
    Public Sub SolarTerms()
        ' 節入り (公表値): 立春 2024/2/4, 2025/2/3, 小寒 2023/1/6 (0:04), 啓蟄 2024/3/5
        Dim Sun As New Sekki24
        Dim Days() As String = {"2024-02-10", "2/4", "2025-02-10", "2/3", "2023-01-20", "1/6", "2024-03-01", "3/5"}
        ' Days holds pairs of a date to set and the GetStart text expected for it, hence the step
        ' of 2.
        For i As Integer = 0 To 6 Step 2
            Sun.TodayDate = Date.Parse(Days(i))
            Assert.Equal(Days(i + 1), Sun.GetStart)
        Next
        ' 夏至 2023/6/21 (23:58), 冬至 2023/12/22
        Assert.Equal(#6/21/2023#, Sun.TermDate(2023, 90))
        ' 90 and 270 are the sun's ecliptic longitudes of 夏至 and 冬至; the result carries no time.
        Assert.Equal(#12/22/2023#, Sun.TermDate(2023, 270))
        ' 季節の境目 (立春 2/4, 立冬 11/7) と冬の土用 (2024/1/18 から立春の前日まで)
        Assert.Equal({3, 0, 2, 3}, {Sun.CheckSeason(#2/3/2024#), Sun.CheckSeason(#2/4/2024#), Sun.CheckSeason(#11/6/2024#), Sun.CheckSeason(#11/7/2024#)})
        ' The winter 土用 runs from 1/18 through 2/3, so both 1/17 and 2/4 fall outside it.
        Assert.Equal({False, True, True, False}, {Sun.CheckDoyo(#1/17/2024#), Sun.CheckDoyo(#1/18/2024#), Sun.CheckDoyo(#2/3/2024#), Sun.CheckDoyo(#2/4/2024#)})
    End Sub

    ' 年月日時の中宮と陰陽遁。2024/1/1 は甲子で冬至 12/22 に最も近く一白 (陽遁)、
    ' 6/29 (+180 日) は甲子で夏至 6/21 に最も近く九紫 (陰遁)
    <Theory>
    <InlineData("2024-02-03 00:00", "4671陽")>
    <InlineData("2024-02-04 13:00", "3582陽")>
    <InlineData("2023-12-31 00:00", "4713陰")>
    <InlineData("2024-01-01 00:00", "4711陽")>
    <InlineData("2024-01-02 02:00", "4725陽")>
    <InlineData("2024-06-28 00:00", "3197陽")>
    <InlineData("2024-06-29 02:00", "3198陰")>
    Public Sub Centres(ByVal d As String, ByVal expected As String)
        Dim Star As New Star9
        Star.TodayDate = Date.Parse(d)
        Dim s As String = If(Star.InYou, "陽", "陰")
        ' Prepending from the hour board back to the year board makes the string read year, month,
        ' day, hour, then 陽/陰, so "4671陽" means year 四緑, month 六白, day 七赤, hour 一白.
        For r As Integer = 3 To 0 Step -1
            s = Star.Dimension(r)(0) & s
        Next
        Assert.Equal(expected, s)
    End Sub

    <Fact>
    Public Sub BoardAndEnemies()
        Dim Star As New Star9
        Star.TodayDate = #2/4/2024#
        Assert.Equal({3, 4, 5, 6, 7, 8, 9, 1, 2}, Star.Dimension(0))
        ' 水 1, 土 2, 木 3, 金 6, 火 9
        Assert.Equal({0, 1, 0, 0, 1, 0, 0, 1, 1}, Star.EnemyStar(1))
        ' Index i stands for star i+1, so 二黒 (土) marks 一白 (水, which 土 overcomes) and 三碧, 四緑 (木,
        ' which overcome 土).
        Assert.Equal({1, 0, 1, 1, 0, 0, 0, 0, 0}, Star.EnemyStar(2))
        Assert.Equal({0, 1, 0, 0, 1, 1, 1, 1, 0}, Star.EnemyStar(3))
        Assert.Equal({0, 0, 1, 1, 0, 0, 0, 0, 1}, Star.EnemyStar(6))
        Assert.Equal({1, 0, 0, 0, 0, 1, 1, 0, 0}, Star.EnemyStar(9))
    End Sub

    <Fact>
    Public Sub EtoJukkanHourUsesItsDate()
        ' 甲子日の丑刻: 陰遁 (6/29) は八白、乙丑日の子刻: 陽遁 (1/2) は四緑
        Dim Eto As New EtoJukkan
        Eto.TodayDate = #6/29/2024 2:00:00 AM#
        Assert.Equal(8, Eto.GetEtoCenterTime)
        ' Midnight is the 子刻 of 1/2 itself, an 乙丑 day, not the previous day.
        Eto.TodayDate = #1/2/2024#
        Assert.Equal(4, Eto.GetEtoCenterTime)
    End Sub
End Class
