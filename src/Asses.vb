Public Class Asses
    '方位鑑定
    ' Every array is indexed by board position: 0 中宮, 1 西北, 2 西, 3 東北, 4 南, 5 北, 6 西南, 7 東, 8 東南.
    ' Nothing is kept: each value is worked out again from the inputs when it is read.

    ' 先天対冲 of star 1..9 (5 is read as 7). Form1 reads it too.
    Friend Shared ReadOnly Senten As Integer() = New Integer() {0, 9, 6, 4, 3, 7, 2, 8, 7, 1}
    ' Position of each branch 子..亥.
    Friend Shared ReadOnly EtoPos As Integer() = New Integer() {5, 3, 3, 7, 8, 8, 4, 6, 6, 2, 1, 1}
    ' Position of Comment's 14 labels (1-based 甲 乙 巽 丙 丁 坤 戊 己 乾 庚 辛 艮 壬 癸).
    Private LabelPos As Integer() = New Integer() {0, 7, 7, 8, 4, 4, 6, 0, 0, 1, 2, 2, 3, 5, 5}
    ' Label of each branch 子..亥; corners take their trigram.
    Private EtoLabel As Integer() = New Integer() {13, 12, 12, 2, 3, 3, 4, 6, 6, 11, 9, 9}
    ' By stem 甲..癸: 歳徳神 stem, 歳禄神 branch and the label of the 歳徳神 stem.
    Private Toku As Integer() = New Integer() {0, 6, 2, 8, 2, 0, 6, 2, 8, 2}
    Private Roku As Integer() = New Integer() {2, 3, 5, 6, 5, 6, 8, 9, 11, 0}
    Private StemLabel As Integer() = New Integer() {1, 2, 4, 5, 7, 8, 10, 11, 13, 14}
    ' By branch: 天徳神 label and 歳刑神 branch; by branch Mod 4: 月徳神 label, 歳殺神 and 黄幡神 branch.
    Private TenTokuL As Integer() = New Integer() {3, 10, 5, 6, 13, 11, 9, 1, 14, 12, 4, 2}
    Private Kei As Integer() = New Integer() {3, 10, 5, 0, 4, 8, 6, 1, 2, 9, 7, 11}
    Private GetsuL As Integer() = New Integer() {13, 10, 4, 1}
    Private Satsu As Integer() = New Integer() {7, 4, 1, 10}
    Private Ban As Integer() = New Integer() {4, 1, 10, 7}

    Public Property TodayDate() As Date
    Public Property StarNum() As Integer
    Public Property StarNumMonth() As Integer
    Public Property Birthday() As Date
    Public Property Nippa() As Boolean
    Public Property Jiha() As Boolean
    Public Property Enemy() As Boolean
    Public Property MoonLife() As Boolean
    Public Property MoonLifeTeki() As Boolean
    Public Property Doyo() As Boolean
    Public Property TaichuEnable() As Boolean
    Public Property DokaiLucky() As Boolean
    Public Property RinjuLucky() As Boolean
    Public Property Dai3GoLucky() As Boolean
    Public Property JunishiUnlucky() As Boolean
    Public Property Houikami() As Boolean
    Public Property KamiTenkai() As Boolean

    Default Public ReadOnly Property Item(ByVal Range As Integer) As Integer()
        Get
            Return Board(Range)
        End Get
    End Property

    Public Function StarPosition(ByVal star As Integer, ByVal Range As Integer) As Integer
        Return Array.IndexOf(Board(Range), star)
    End Function

    ' 同会: the star of the higher board at the 本命星's position on this board.
    Public Function DoKai(ByVal Range As Integer) As Integer
        Return Board(Range - 1)(StarPosition(StarNum, Range))
    End Function

    Public Function YellowKill(ByVal Range As Integer) As Integer()
        Return Mark(StarPosition(5, Range), True, True)
    End Function

    ' 破: the direction of the branch opposite the period's branch.
    Public Function Opposite(ByVal Range As Integer) As Integer()
        If Range < 2 Or (Range = 2 And Nippa) Or (Range = 3 And Jiha) Then
            Return At(EtoPos((Kanshi(TodayDate, Range, False) + 6) Mod 12))
        End If
        Return At()
    End Function

    Public Function SelfKiller(ByVal Range As Integer) As Integer()
        If StarNum = 0 Then Return At()
        Return Mark(StarPosition(StarNum, Range), True, True)
    End Function

    Public Function SelfTagKiller(ByVal Range As Integer) As Integer()
        If StarNum = 0 Then Return At()
        Return Mark(StarPosition(StarNumMonth, Range), MoonLife, MoonLifeTeki)
    End Function

    ' p where the star stands opposite its home (定位対冲), -1 where 一白 and 九紫 meet (一九同会).
    Public Function SixWhiteCenter(ByVal Range As Integer) As Integer()
        Dim b As Integer() = Board(Range)
        Dim h As Integer() = Board(Range - 1)
        Dim a(8) As Integer
        For p As Integer = 1 To 8
            If b(p) + h(p) = 10 And (b(p) = 1 Or b(p) = 9) Then a(p) = -1
            If (b(p) + 4) Mod 9 = 9 - p Then a(p) = p
        Next
        Return a
    End Function

    ' 小児殺 (month board only): from 中宮 in 寅月 of a 陽 year, from 南 in a 陰 year, one step a month.
    Public Function Child(ByVal Range As Integer) As Integer()
        Dim a(8) As Integer
        If Range = 1 Then
            Dim k As Integer = (Kanshi(TodayDate, 1, False) + 10) Mod 12
            If Kanshi(TodayDate, 0, False) Mod 2 = 1 Then k += 4
            a(k Mod 9) = 1
        End If
        Return a
    End Function

    ' -1 相克, 1 相生・比和 with the 本命星.
    Public Function Lucky(ByVal Range As Integer) As Integer()
        Dim b As Integer() = Board(Range)
        Dim a(8) As Integer
        If StarNum = 0 Then Return a
        Dim en As Integer() = New Star9().EnemyStar(StarNum)
        For p As Integer = 1 To 8
            If en(b(p) - 1) = 1 Then
                a(p) = -1
            ElseIf Good(b(p), StarNum) Then
                a(p) = 1
            End If
        Next
        Return a
    End Function

    ' 十二支本命殺 (1) and 対冲 (-1): where the fixed stars of the birth-year branch and its opposite stand.
    Public Function Junishi(ByVal Range As Integer) As Integer()
        Dim a(8) As Integer
        If JunishiUnlucky And StarNum <> 0 Then
            Dim b As Integer() = Board(Range)
            Dim e As Integer = Kanshi(Birthday, 0, False)
            For i As Integer = 0 To 1
                Dim p As Integer = Array.IndexOf(b, Board(-1)(EtoPos((e + 6 * i) Mod 12)))
                If p > 0 Then a(p) = 1 - 2 * i
            Next
        End If
        Return a
    End Function

    Public Function ConflictsAll(ByVal Range As Integer) As Integer()
        Dim b As Integer() = Board(Range)
        Dim y As Integer() = YellowKill(Range)
        Dim s As Integer() = SixWhiteCenter(Range)
        Dim o As Integer() = Opposite(Range)
        Dim k1 As Integer() = SelfKiller(Range)
        Dim k2 As Integer() = SelfTagKiller(Range)
        Dim c As Integer() = Child(Range)
        Dim l As Integer() = Lucky(Range)
        Dim m As Integer = StarNumMonth
        ' 本命星と月命星が同じときは月命星を先天対冲の星に読み替える
        If m = StarNum Then m = Senten(m)
        Dim a(8) As Integer
        For p As Integer = 1 To 8
            If y(p) = 1 Then a(p) += 8192
            If y(p) = -1 Then a(p) += 4096
            If s(p) = 4 Or s(p) = 5 Or (s(p) > 0 And TaichuEnable) Then a(p) += 2048
            If s(p) = -1 Then a(p) += 1024
            If o(p) = 1 Then a(p) += 512
            If k1(p) = 1 Or k2(p) = 1 Then a(p) += 256
            If k1(p) = -1 Or k2(p) = -1 Then a(p) += 128
            If c(p) = 1 Then a(p) += 16
            If l(p) = -1 And Enemy Then a(p) += 8
            If Good(b(p), StarNum) And Good(b(p), m) Then
                a(p) += 4
            ElseIf Good(b(p), StarNum) Then
                a(p) += 2
            ElseIf Good(b(p), m) Then
                a(p) += 1
            End If
        Next
        Return a
    End Function

    Public Function Conflicts(ByVal Range As Integer) As Integer()
        Dim a As Integer() = ConflictsAll(Range)
        For p As Integer = 1 To 8
            a(p) = a(p) And Not 384
            If a(p) >= 8 Then a(p) = a(p) And Not 7
        Next
        Return a
    End Function

    ' 天道: year, the 旺気 of the year branch and its opposite; month, the 大三合 direction.
    Public Function Tendo(ByVal Range As Integer) As Integer()
        If Houikami And Range = 0 Then
            Dim p As Integer = EtoPos(Sango(Kanshi(TodayDate, 0, False), False))
            Return At(p, 9 - p)
        ElseIf Houikami And Range = 1 Then
            Return At(EtoPos(Sango(Kanshi(TodayDate, 1, False), True)))
        End If
        Return At()
    End Function

    Public Function DaiSai(ByVal Range As Integer) As Integer()
        If Not Runs(Range) Then Return At()
        Return At(EtoPos(Kanshi(TodayDate, Range, False)))
    End Function

    Public Function SaiToku(ByVal Range As Integer) As Integer()
        If Not Runs(Range) Then Return At()
        Return At(LabelPos(StemLabel(Toku(Kanshi(TodayDate, Range, True)))))
    End Function

    Public Function SaiRoku(ByVal Range As Integer) As Integer()
        If Not Runs(Range) Then Return At()
        Return At(EtoPos(Roku(Kanshi(TodayDate, Range, True))))
    End Function

    Public Function TenToku(ByVal Range As Integer) As Integer()
        If Not Houikami Or Range > 1 Then Return At()
        Return At(LabelPos(TenTokuL(Kanshi(TodayDate, Range, False))))
    End Function

    Public Function GetsuToku(ByVal Range As Integer) As Integer()
        If Not Houikami Or Range > 1 Then Return At()
        Return At(LabelPos(GetsuL(Kanshi(TodayDate, Range, False) Mod 4)))
    End Function

    Public Function MetalGod(ByVal Range As Integer) As Integer()
        Dim a(8) As Integer
        If Runs(Range) Then
            For Each e As Integer In Konjin(Kanshi(TodayDate, Range, True))
                a(EtoPos(e)) = 1
            Next
        End If
        Return a
    End Function

    ' 大将軍: 亥子丑 西, 寅卯辰 北, 巳午未 東, 申酉戌 南 by the year branch, on the year, month and day boards.
    Public Function Daishogun(ByVal Range As Integer) As Integer()
        If Not Houikami Or Range > 2 Then Return At()
        Return At(New Integer() {2, 5, 7, 4}(((Kanshi(TodayDate, 0, False) + 1) Mod 12) \ 3))
    End Function

    Public Function DaiShin(ByVal Range As Integer) As Integer()
        If Not Runs(Range) Then Return At()
        Return At(EtoPos((Kanshi(TodayDate, Range, False) + 10) Mod 12))
    End Function

    ' Bits 16 歳刑, 8 歳破, 4 歳殺, 2 黄幡, 1 豹尾.
    Public Function Generals(ByVal Range As Integer) As Integer()
        Dim a(8) As Integer
        If Runs(Range) Then
            Dim s As Integer() = Shogun(Kanshi(TodayDate, Range, False))
            For i As Integer = 0 To 4
                a(EtoPos(s(i))) = a(EtoPos(s(i))) Or (16 >> i)
            Next
        End If
        Return a
    End Function

    ' Slot 1 (month) holds the 土用殺 position: the month branch's direction during 土用.
    Public ReadOnly Property Doyo_Satsu() As Integer()
        Get
            Dim a(3) As Integer
            Dim Sun As New Sekki24
            If Doyo AndAlso Sun.CheckDoyo(TodayDate) Then a(1) = EtoPos(Kanshi(TodayDate, 1, False))
            Return a
        End Get
    End Property

    ' 輪重: year and month centres equal, and the 先天対冲 of the star is the fixed star of its position.
    Public ReadOnly Property RinjuKippou() As Integer()
        Get
            Dim a(8) As Integer
            Dim b As Integer() = Board(0)
            If RinjuLucky And b(0) = Board(1)(0) Then
                For p As Integer = 1 To 8
                    If b(p) <> 5 And Senten(b(p)) = Board(-1)(p) Then a(p) = 1
                Next
            End If
            Return a
        End Get
    End Property

    ' 同会吉方: the star met is lucky to the 本命星, and its own direction on that board is lucky (bit 1 year, 2 month, 4 day).
    Public ReadOnly Property DokaiKichihou() As Integer()
        Get
            Dim a(8) As Integer
            If DokaiLucky And StarNum <> 0 Then
                For r As Integer = 0 To 2
                    Dim k As Integer = DoKai(r)
                    Dim q As Integer = StarPosition(k, r)
                    If Good(k, StarNum) And q > 0 Then
                        If Conflicts(r)(q) < 8 Then a(q) += 1 << r
                    End If
                Next
            End If
            Return a
        End Get
    End Property

    ' Branch and stem numbers of the deities for Comment's labels (see Comment.GetYearCom).
    Public ReadOnly Property GodPlace() As Integer()
        Get
            Dim g(38) As Integer
            Dim ys As Integer = Kanshi(TodayDate, 0, True)
            Dim yb As Integer = Kanshi(TodayDate, 0, False)
            Dim mb As Integer = Kanshi(TodayDate, 1, False)
            Dim s As Integer() = Shogun(yb)
            Dim k As Integer() = Konjin(ys)
            g(0) = Sango(mb, True) + 1
            g(1) = Toku(ys) + 1
            g(2) = yb + 1
            g(3) = Roku(ys) + 1
            g(4) = TenTokuL(yb)
            g(5) = (yb + 10) Mod 12 + 1
            For i As Integer = 0 To 4
                g(6 + i) = s(i) + 1
            Next
            g(11) = TenTokuL(mb)
            g(12) = GetsuL(yb Mod 4)
            g(13) = GetsuL(mb Mod 4)
            g(14) = EtoLabel((yb + 4) Mod 12)
            g(15) = EtoLabel((yb + 10) Mod 12)
            If StarNum <> 0 Then
                Dim e As Integer = Kanshi(Birthday, 0, False)
                For i As Integer = 0 To 2
                    g(18 + i) = (e + 6) Mod 12 + 1
                    g(21 + i) = e + 1
                Next
            End If
            For i As Integer = 0 To k.Length - 1
                g(27 + i) = k(i) + 1
            Next
            Return g
        End Get
    End Property

    ' The board of Range r (Star9); r = -1 is the fixed board (後天定位盤).
    Private Function Board(ByVal r As Integer) As Integer()
        If r < 0 Then Return New Integer() {5, 6, 7, 8, 9, 1, 2, 3, 4}
        Dim Star As New Star9
        Star.TodayDate = TodayDate
        Return Star.Dimension(r)
    End Function

    ' 0-based branch (子=0) or stem (甲=0) of the year, month, day or hour of d.
    Private Function Kanshi(ByVal d As Date, ByVal r As Integer, ByVal Stem As Boolean) As Integer
        Dim Eto As New EtoJukkan
        Eto.TodayDate = d
        Select Case r + If(Stem, 4, 0)
            Case 0
                Return Eto.GetEtoNumYear()
            Case 1
                Return Eto.GetEtoNumMonth()
            Case 2
                Return Eto.GetEtoNumDay()
            Case 3
                Return Eto.GetEtoNumTime()
            Case 4
                Return Eto.GetJukkanNumYear()
            Case 5
                Return Eto.GetJukkanNumMonth()
            Case 6
                Return Eto.GetJukkanNumDay()
            Case Else
                Return Eto.GetJukkanNUmTime()
        End Select
    End Function

    ' 相生・比和: star s is lucky to star n; 五黄, n itself and its 相克 stars never are.
    Private Function Good(ByVal s As Integer, ByVal n As Integer) As Boolean
        Return n <> 0 AndAlso s <> 5 AndAlso s <> n AndAlso New Star9().EnemyStar(n)(s - 1) = 0
    End Function

    ' 1 at p and -1 opposite it; the centre gets no mark.
    Private Function Mark(ByVal p As Integer, ByVal Front As Boolean, ByVal Back As Boolean) As Integer()
        Dim a(8) As Integer
        If p > 0 And Front Then a(p) = 1
        If p > 0 And Back Then a(9 - p) = -1
        Return a
    End Function

    ' 1 at each position given (0 is skipped).
    Private Function At(ByVal ParamArray p() As Integer) As Integer()
        Dim a(8) As Integer
        For Each i As Integer In p
            If i > 0 Then a(i) = 1
        Next
        Return a
    End Function

    ' A year god stands on the year board, with KamiTenkai on the others too, by that period's stem or branch.
    Private Function Runs(ByVal Range As Integer) As Boolean
        Return Houikami And (Range = 0 Or KamiTenkai)
    End Function

    ' The 大三合 branch (天道) of branch b: + 4 (旺気), + 8 (墓気) for a 丑辰未戌 month. Form1 reads it too.
    Friend Shared Function Sango(ByVal b As Integer, ByVal Month As Boolean) As Integer
        If Month And b Mod 3 = 1 Then Return (b + 8) Mod 12
        Return (b + 4) Mod 12
    End Function

    ' 歳刑, 歳破, 歳殺, 黄幡, 豹尾 branches of branch b.
    Private Function Shogun(ByVal b As Integer) As Integer()
        Return New Integer() {Kei(b), (b + 6) Mod 12, Satsu(b Mod 4), Ban(b Mod 4), (Ban(b Mod 4) + 6) Mod 12}
    End Function

    ' 金神 branches by stem: 甲己 午未申酉, 乙庚 辰巳, 丙辛 子丑寅卯午未, 丁壬 寅卯戌亥, 戊癸 子丑申酉.
    Private Function Konjin(ByVal s As Integer) As Integer()
        Select Case s Mod 5
            Case 0
                Return New Integer() {6, 7, 8, 9}
            Case 1
                Return New Integer() {4, 5}
            Case 2
                Return New Integer() {0, 1, 2, 3, 6, 7}
            Case 3
                Return New Integer() {2, 3, 10, 11}
            Case Else
                Return New Integer() {0, 1, 8, 9}
        End Select
    End Function
End Class
