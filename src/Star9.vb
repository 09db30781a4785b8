''' <summary>
''' Builds the nine-star board for a year, month, day or hour of TodayDate. Each board comes from a
''' centre star c, which is then normalised and spread over the nine positions. Year and month
''' boundaries come from Sekki24's 立春 and 節 dates. The day board counts from the 甲子 day nearest the
''' last solstice, which Period finds. The class also names the stars and palaces and gives each
''' star's 相克 stars.
''' </summary>
Public Class Star9
    '九星

    Public Property TodayDate() As Date = Date.Today
    Public Property Birthday() As Date

    Private Sun As New Sekki24

    ' Range 0 年 1 月 2 日 3 時の盤、位置 p に ((中宮-1+p) Mod 9)+1
    Public Function Dimension(ByVal Range As Integer) As Integer()
        Dim c, m As Integer
        Dim yo As Boolean
        Dim y As Integer = TodayDate.Year
        ' 2024/01/20 counts as year 2023.
        If CheckRisshun(TodayDate) Then y -= 1
        Select Case Range
            Case 0
                ' 2024: 2024 Mod 9 = 8, c = 3, giving 三碧.
                c = 11 - (y Mod 9)
            Case 1
                ' 節月 寅=0、子午卯酉年は八白、丑辰未戌年は五黄、寅巳申亥年は二黒から
                m = (TodayDate.Month + 10) Mod 12
                If CheckSetsu(TodayDate) Then m = (m + 11) Mod 12
                ' 2024 (辰): (2026 Mod 3) = 1, so c = 5 − m, and 寅月 gives 五黄. The lowest value
                ' reached is −9, which 742 still maps into 1..9.
                c = 8 - 3 * ((y + 2) Mod 3) - m
            Case 2
                ' 陽遁 counts up from 一白, 陰遁 down from 九紫.
                m = (TodayDate.Date - Period(yo)).Days Mod 9
                c = If(yo, 1 + m, 9 - m)
            Case Else
                Dim Eto As New EtoJukkan
                Eto.TodayDate = TodayDate
                c = Eto.GetEtoCenterTime
        End Select
        ' Any c from −17 up maps into 1..9 with the same remainder: 0 gives 9, and −9 gives 9.
        c = (c + 17) Mod 9 + 1
        Dim Board(8) As Integer
        For p As Integer = 0 To 8
            ' Centre 3 gives 3,4,5,6,7,8,9,1,2.
            Board(p) = ((c - 1 + p) Mod 9) + 1
        Next
        Return Board
    End Function

    ' True 陽遁, False 陰遁
    Public ReadOnly Property InYou() As Boolean
        Get
            Dim yo As Boolean
            ' Called only for its ByRef flag.
            Period(yo)
            Return yo
        End Get
    End Property

    ' 今の遁の始まり: 前年夏至、前年冬至、夏至、冬至に最も近い甲子日のうち TodayDate 以前で最後のもの
    Private Function Period(ByRef yo As Boolean) As Date
        Dim s, p As Date
        Dim Eto As New EtoJukkan
        For i As Integer = 0 To 3
            ' Previous 夏至, previous 冬至, this 夏至, this 冬至, in date order.
            s = Sun.TermDate(TodayDate.Year - 1 + i \ 2, 90 + 180 * (i Mod 2))
            Eto.TodayDate = s
            Dim n As Integer = Eto.GetEtoNumber
            ' Stepping n days back or 60 − n forward reaches the nearest day numbered 0.
            s = If(n < 30, s.AddDays(-n), s.AddDays(60 - n))
            If s <= TodayDate.Date Then
                p = s
                ' Odd i are 冬至 starts, which begin 陽遁.
                yo = (i Mod 2 = 1)
            End If
        Next
        Return p
    End Function

    ' 節入り前なら True
    Public Function CheckSetsu(ByVal d As Date) As Boolean
        Sun.TodayDate = d
        Dim s As String = Sun.GetStart
        ' Only day numbers are compared, since GetStart gives the 節 of d's own month.
        Return d.Day < Integer.Parse(s.Substring(s.IndexOf("/") + 1))
    End Function

    ' 立春前なら True
    Public Function CheckRisshun(ByVal d As Date) As Boolean
        ' January always falls before 立春; February only before its 節.
        Return d.Month = 1 Or (d.Month = 2 And CheckSetsu(d))
    End Function

    Public Function Get9Star(ByVal n As Integer) As String
        Dim Names() As String = {"一白水星", "二黒土星", "三碧木星", "四緑木星", "五黄土星", "六白金星", "七赤金星", "八白土星", "九紫火星"}
        Return Names(n - 1)
    End Function

    Public Function Get9Keisha(ByVal n As Integer) As String
        Dim Names() As String = {"坎宮", "坤宮", "震宮", "巽宮", "中宮", "乾宮", "兌宮", "艮宮", "離宮"}
        Return Names(n - 1)
    End Function

    ' 相克の星に 1 (添字は星-1)
    Public Function EnemyStar(ByVal n As Integer) As Integer()
        ' 五行 木0 火1 土2 金3 水4: 二つ先と三つ先が相克
        Dim Gyo() As Integer = {4, 2, 0, 0, 2, 3, 3, 2, 1}
        Dim Enemy(8) As Integer
        For i As Integer = 0 To 8
            ' n = 1 (水): 火 gives 2 and 土 gives 3, so 二黒, 五黄, 八白 and 九紫 are marked.
            Dim k As Integer = (Gyo(i) - Gyo(n - 1) + 5) Mod 5
            If k = 2 Or k = 3 Then Enemy(i) = 1
        Next
        Return Enemy
    End Function
End Class
