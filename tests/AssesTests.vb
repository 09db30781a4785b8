' Asses on 2024-06-15 (甲辰年 庚午月 庚戌日; year board 三碧 中宮, month board 一白 中宮) for
' 本命星 七赤, 月命星 二黒. Positions: 0 中宮, 1 西北, 2 西, 3 東北, 4 南, 5 北, 6 西南, 7 東, 8 東南.
Public Class AssesTests

    Private Function Make(ByVal d As Date) As Asses
        Dim a As New Asses
        a.TodayDate = d
        a.StarNum = 7
        a.StarNumMonth = 2
        a.Birthday = #8/20/1984#
        a.Enemy = True
        a.MoonLife = True
        a.Nippa = True
        Return a
    End Function

    <Fact>
    Public Sub YellowKillOppositeAndSelfKiller()
        Dim a As Asses = Make(#6/15/2024 12:00:00 PM#)
        ' Year: 五黄 in the west, 暗剣殺 east, 歳破 戌 north-west; month: 五黄 south, 月破 子 north.
        Assert.Equal(New Integer() {0, 0, 1, 0, 0, 0, 0, -1, 0}, a.YellowKill(0))
        Assert.Equal(New Integer() {0, 1, 0, 0, 0, 0, 0, 0, 0}, a.Opposite(0))
        Assert.Equal(New Integer() {0, 0, 0, 0, 1, -1, 0, 0, 0}, a.YellowKill(1))
        Assert.Equal(New Integer() {0, 0, 0, 0, 0, 1, 0, 0, 0}, a.Opposite(1))
        ' 七赤 south-west on the month board, 的殺 north-east.
        Assert.Equal(New Integer() {0, 0, 0, -1, 0, 0, 1, 0, 0}, a.SelfKiller(1))
    End Sub

    <Fact>
    Public Sub LuckyBitsAndConflictsDroppingThemUnderABadBit()
        Dim a As Asses = Make(#6/15/2024 12:00:00 PM#)
        ' Lucky to 七赤: 1 2 6 8; to 二黒: 6 7 8 9. 最大吉 6 (北) 8 (東), 大吉 2 (西北), 吉 7 (西南) 9 (東南).
        ' 相克 3 4 9; 月命殺 西北; 小児殺 南 (陽年の午月); 定位対冲 西 is left out without TaichuEnable.
        Assert.Equal(New Integer() {0, 258, 8, 136, 8208, 4612, 257, 4, 9}, a.ConflictsAll(1))
        Assert.Equal(New Integer() {0, 2, 8, 8, 8208, 4608, 1, 4, 8}, a.Conflicts(1))
    End Sub

    <Fact>
    Public Sub OptionsOffRemoveTheirMarks()
        Dim a As Asses = Make(#6/15/2024 12:00:00 PM#)
        ' 日破: 戌日 gives 辰, south-east. 月命殺: 二黒 north-west on the month board.
        Assert.Equal(1, a.Opposite(2)(8))
        Assert.Equal(1, a.SelfTagKiller(1)(1))
        a.Nippa = False
        a.MoonLife = False
        Assert.Equal(New Integer(8) {}, a.Opposite(2))
        Assert.Equal(New Integer(8) {}, a.SelfTagKiller(1))
    End Sub

    <Fact>
    Public Sub RinjuOnlyWhenYearAndMonthCentresAreEqual()
        ' 2026-09-20: year and month both 一白; 二黒 stands north-west, where 六白 is fixed.
        Dim a As Asses = Make(#9/20/2026#)
        a.RinjuLucky = True
        Assert.Equal(New Integer() {0, 1, 0, 0, 0, 0, 0, 0, 0}, a.RinjuKippou)
        a.TodayDate = #6/15/2024#
        Assert.Equal(New Integer(8) {}, a.RinjuKippou)
    End Sub

    <Fact>
    Public Sub SaiTokuAndTaisaiOf2024()
        ' 甲辰: 歳徳神 甲 (east), 太歳神 辰 (south-east).
        Dim a As Asses = Make(#6/15/2024#)
        a.Houikami = True
        Assert.Equal(New Integer() {0, 0, 0, 0, 0, 0, 0, 1, 0}, a.SaiToku(0))
        Assert.Equal(New Integer() {0, 0, 0, 0, 0, 0, 0, 0, 1}, a.DaiSai(0))
        Assert.Equal(1, a.GodPlace(1))
        Assert.Equal(5, a.GodPlace(2))
    End Sub
End Class
