' The rules that the jobs rest on and that the class tests do not walk: Base's wrapping and
' EtoJukkan's stems and branches around 節入り and 立春.
Public Class RuleTests

    <Fact>
    Public Sub BaseWrapsAtCommasToTheWidthOfTheLineCount()
        Dim b As New Base
        For Each lines As Integer In New Integer() {0, 22, 30}
            Dim r() As String = b(1, lines)
            Dim rows() As String = Split(r(0), vbCrLf)
            ' 25, 22 or 18 is the limit; a row stays below it and a wrapped row ends on "、".
            Dim limit As Integer = If(lines > 24, 18, If(lines > 20, 22, 25))
            Assert.Equal(rows.Length.ToString, r(1))
            Assert.Equal("（陥、思念） １，６", rows(0))
            For i As Integer = 1 To rows.Length - 2
                Assert.True(rows(i).Length < limit, rows(i))
                Assert.EndsWith("、", rows(i))
            Next
            Assert.EndsWith("など", rows(rows.Length - 1))
        Next
        Assert.True(CInt(b(1, 30)(1)) > CInt(b(1, 0)(1)))
    End Sub

    <Fact>
    Public Sub BaseGivesTwoEmptyPartsForAStarOutOfRange()
        Dim b As New Base
        Assert.Equal(New String() {"", ""}, b(10, 0))
        Assert.Equal(New String() {"", ""}, b(0, 0))
    End Sub

    Private Function Eto(ByVal d As Date) As String
        Dim e As New EtoJukkan
        e.TodayDate = d
        Return e.GetJukkanYear & e.GetEtoYear & " " & e.GetJukkanMonth & e.GetEtoMonth & " " & _
            e.GetJukkanDay & e.GetEtoDay & " " & e.GetJukkanTime & e.GetEtoTime
    End Function

    <Fact>
    Public Sub EtoJukkanTurnsAtRisshunAndAtTheSetsu()
        ' 2024-01-01 is a 甲子 day; 小寒 2024 is 1/6, 立春 2/4, 啓蟄 3/5.
        Assert.Equal("癸卯 甲子 甲子 甲子", Eto(#1/1/2024 11:30:00 PM#))
        Assert.Equal("癸卯 乙丑 己巳 甲子", Eto(#1/6/2024 12:00:00 AM#))
        Assert.Equal("癸卯 乙丑 丁酉 辛亥", Eto(#2/3/2024 9:00:00 PM#))
        Assert.Equal("甲辰 丙寅 戊戌 丁巳", Eto(#2/4/2024 10:00:00 AM#))
        Assert.Equal("甲辰 丙寅 丁卯 丁未", Eto(#3/4/2024 1:00:00 PM#))
        Assert.Equal("甲辰 丁卯 戊辰 壬子", Eto(#3/5/2024 12:00:00 AM#))
        Assert.Equal("己卯 丙子 戊午 壬子", Eto(#1/1/2000 12:00:00 AM#))
    End Sub
End Class
