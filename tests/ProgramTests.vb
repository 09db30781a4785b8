' One test per task, driven through Form1, Form3, Form5, Form6 and the classes as the
' program joins them. The date is 2024-06-15 10:30: 甲辰年 庚午月 庚戌日 辛巳時, centres 三碧 一白 五黄 九紫.
Public Class ProgramTests

    ' HOME of the test host (test.runsettings); Form6 keeps $HOME/_9Star/UserList.txt
    Private Const Home As String = "/tmp/9StarPrediction.Tests.home"
    Private Dirs As String() = {"中宮", "西北", "西", "東北", "南", "北", "西南", "東", "東南"}

    ' Form1 for the date, with the person of a Form6 Tag; an unreadable birthday leaves no person.
    Private Function Main(ByVal user As String) As Form1
        Dim f As Form1 = _9StarPrediction.My.MyProject.Forms.Form1
        f.Show()
        f.TabControl1.SelectedIndex = 0
        f.TextBox1.Text = "2024/06/15"
        f.TextBox37.Text = "10:30"
        f.TakeUser(user)
        Return f
    End Function

    Private Function Texts(ByVal f As Form1) As TextBox()
        Return New TextBox() {f.TextBox2, f.TextBox3, f.TextBox4, f.TextBox5}
    End Function

    <Fact>
    Public Sub BoardsEtoAndTextsOfTheDate()
        Dim f As Form1 = Main("なし,-,0")
        Assert.Equal("干支：甲辰年　庚午月　庚戌日　辛巳時", f.Label2.Text)
        Dim s9 As New Star9
        s9.TodayDate = #6/15/2024 10:30:00 AM#
        Dim centres As String = ""
        For r As Integer = 0 To 3
            Dim b As Integer() = s9.Dimension(r)
            centres &= b(0)
            f.TabControl1.SelectedIndex = r
            For Each c As Button In New Button() {f.Button3, f.Button4, f.Button5, f.Button6, f.Button7, f.Button8, f.Button9, f.Button10, f.Button11}
                Assert.EndsWith(s9.Get9Star(b(CInt(c.Tag))), c.Text)
            Next
            ' 五黄殺 where Star9 has 五黄; none on the day board, where it is in the centre
            Dim p As Integer = Array.IndexOf(b, 5)
            If p > 0 Then
                Assert.Contains("【" & Dirs(p) & "】" & vbCrLf & "×五黄殺", Texts(f)(r).Text)
            Else
                Assert.DoesNotContain("五黄殺：", Texts(f)(r).Text)
            End If
        Next
        Assert.Equal("3159", centres)
        Assert.Equal("南" & vbCrLf & "四緑木星", f.Button4.Text)
    End Sub

    <Fact>
    Public Sub CalendarDateAndAYearFrom2100()
        Dim f As Form1 = Main("なし,-,0")
        f.TabControl1.SelectedIndex = 1
        Assert.EndsWith("一白水星", f.Button7.Text)
        Assert.Contains("月破/子", f.TextBox3.Text)
        ' Form3 as Calendar.GetYear shows it; Button1_Click hands its TextBox3 to WriteDate
        Dim c As New Form3
        c.the_date = #6/15/2024#
        c.Show()
        Assert.Equal("2024/06/15", c.TextBox3.Text)
        c.MonthCalendar1.SetDate(#12/25/2024#)
        Dim s As String = c.TextBox3.Text
        c.Button1.PerformClick()
        If IsDate(s) Then f.WriteDate(CDate(s))
        f.Recalc()
        ' 子月: month board 四緑, 月破 午
        Assert.Equal("2024/12/25", f.TextBox1.Text)
        Assert.EndsWith("四緑木星", f.Button7.Text)
        Assert.Contains("月破/午", f.TextBox3.Text)
        ' EtoJukkan keeps month and day and takes this year
        f.TextBox1.Text = "2150/03/01"
        f.Recalc()
        Assert.Equal(New Date(Now.Year, 12, 25).ToString("yyyy/MM/dd"), f.TextBox1.Text)
        ' Calendar takes no year from 2100 on and leaves the clock alone
        Dim cal As New Calendar
        cal.Year = #6/15/2024#
        cal.Year = #1/1/2150#
        Assert.Equal(#6/15/2024#, cal.Year)
    End Sub

    <Fact>
    Public Sub UserList()
        Assert.Equal(Home, Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments))
        If IO.Directory.Exists(Home & "/_9Star") Then IO.Directory.Delete(Home & "/_9Star", True)
        Dim list As String = Home & "/_9Star/UserList.txt"
        Dim f As New Form6
        f.Tag = "-1"
        f.Show()
        f.TextBox1.Text = "太郎"
        f.TextBox2.Text = "1984/08/20"
        f.TextBox3.Text = "taro"
        f.Button1.PerformClick()
        f.TextBox1.Text = "花子"
        f.TextBox2.Text = "1950/08/20"
        f.TextBox3.Text = "hana"
        f.Button8.PerformClick()
        f.Button1.PerformClick()
        ' 編集 of the first row renames it
        f.ListView1.Items(0).Selected = True
        f.Button7.PerformClick()
        Assert.Equal("taro", f.TextBox3.Text)
        f.TextBox1.Text = "一郎"
        f.Button1.PerformClick()
        Assert.Equal(New String() {"一郎,1984/08/20,taro,M", "花子,1950/08/20,hana,F"}, IO.File.ReadAllLines(list))
        ' 検索 by keyword finds the second row; 削除 it, then pick the first
        f.TextBox3.Text = "hana"
        f.Button2.PerformClick()
        Assert.Equal(1, f.ListView1.SelectedItems(0).Index)
        f.Button3.PerformClick()
        f.ListView1.Items(0).Selected = True
        f.Button4.PerformClick()
        Assert.Equal("一郎,1984/08/20,0,M", f.Tag)
        Assert.Equal(New String() {"一郎,1984/08/20,taro,M"}, IO.File.ReadAllLines(list))
        ' Opened again it reads the file; 戻る hands back the row it was given
        f = New Form6
        f.Tag = "0"
        f.Show()
        Assert.Equal(1, f.ListView1.Items.Count)
        Assert.Equal("一郎", f.ListView1.Items(0).Text)
        ' 削除 of the last one empties the list and the file
        f.ListView1.Items(0).Selected = True
        f.Button3.PerformClick()
        Assert.Equal(0, f.ListView1.Items.Count)
        Assert.Empty(IO.File.ReadAllLines(list))
        f.Button6.PerformClick()
        Assert.Equal("none,none,0", f.Tag)
        ' Opened on the row handed back, which the emptied file no longer holds
        Dim failed As Exception = Nothing
        Dim h As New Threading.ThreadExceptionEventHandler(Sub(s, ev) failed = ev.Exception)
        AddHandler Application.ThreadException, h
        f = New Form6
        f.Tag = "0"
        f.Show()
        RemoveHandler Application.ThreadException, h
        Assert.Null(failed)
        ' After a 削除 an entry with no name is gone from the rows and the array alike, so each row
        ' still picks its own entry
        For Each n As String In New String() {"太郎", "", "花子"}
            f.TextBox1.Text = n
            f.TextBox2.Text = "1984/08/20"
            f.Button1.PerformClick()
        Next
        f.ListView1.Items(0).Selected = True
        f.Button3.PerformClick()
        f.ListView1.Items(f.ListView1.Items.Count - 1).Selected = True
        f.Button4.PerformClick()
        Assert.Equal("花子,1984/08/20,0,M", f.Tag)
    End Sub

    <Fact>
    Public Sub PickedPerson()
        ' 1984 甲子 七赤, 申月 二黒: 七赤 is north on the 二黒 month board (坎宮), and the year board
        ' has 二黒 south, opposite (蔵気)
        Dim f As Form1 = Main("太郎,1984/08/20,0,M")
        Assert.Contains("本命星 七赤金星　月命星 二黒土星", f.Label3.Text)
        Assert.Equal("二黒/坎宮", f.TextBox55.Text)
        Assert.StartsWith("あなたは 甲子 の生まれの 七赤金星 で、蔵気/傾斜宮は 二黒/坎宮です。", f.TextBox6.Text)
        Assert.Contains("【坎宮傾斜】に由来する", f.TextBox6.Text)
        ' "none,…" from Form6 keeps the person
        f.TakeUser("none,none,3")
        Assert.Equal("二黒/坎宮", f.TextBox55.Text)
        ' 1950/08/20: 五黄 year and month, 中宮傾斜, 蔵気 九紫; 兌宮 for a man, 乾宮 for a woman
        For Each s As String In New String() {"M兌", "F乾"}
            f.TakeUser("花子,1950/08/20,1," & s(0))
            Assert.Equal("九紫/中宮", f.TextBox55.Text)
            Assert.Contains("【中宮傾斜】と【" & s(1) & "宮傾斜】", f.TextBox6.Text)
        Next
    End Sub

    <Fact>
    Public Sub FortuneTextsWithAndWithoutAPerson()
        Dim f As Form1 = Main("なし,-,0")
        Assert.Contains("を読めません", f.Label3.Text)
        For Each t As TextBox In Texts(f)
            Assert.DoesNotContain("同会する", t.Text)
            Assert.DoesNotContain("本命殺", t.Text)
        Next
        ' 七赤/二黒, 子年: 本命殺 south on the year board, south-west on the month board, 月命殺 there
        ' north-west; 十二支本命殺 where 一白 (子) stands on the year board, east (卯)
        Main("太郎,1984/08/20,0,M")
        For Each t As TextBox In Texts(f)
            Assert.Contains("同会する", t.Text)
        Next
        Assert.Contains("【南】" & vbCrLf & "×本命殺", f.TextBox2.Text)
        Assert.Contains("×十二支本命殺/卯", f.TextBox2.Text)
        Assert.Contains("【西南】" & vbCrLf & "×本命殺", f.TextBox3.Text)
        Assert.Matches("【西北】[^【]*×月命殺：", f.TextBox3.Text)
        ' The 同会 list follows the star met: 九紫 on the month board
        Assert.Contains("　先見の明、目先が利く、", f.TextBox3.Text)
    End Sub

    <Fact>
    Public Sub OptionsChangeTheTexts()
        ' 歳徳神 甲, 歳破 戌; 庚戌日: 日破 辰
        Dim f As Form1 = Main("なし,-,0")
        Assert.Contains("＝歳徳神/甲", f.TextBox2.Text)
        Assert.Contains("日破/辰", f.TextBox4.Text)
        Try
            f.CheckBox16.Checked = False
            For Each t As TextBox In Texts(f)
                Assert.DoesNotContain("＝", t.Text)
            Next
            Assert.Contains("日破/辰", f.TextBox4.Text)
            f.CheckBox25.Checked = False
            Assert.DoesNotContain("日破", f.TextBox4.Text)
            Assert.Contains("歳破/戌", f.TextBox2.Text)
        Finally
            f.CheckBox16.Checked = True
            f.CheckBox25.Checked = True
        End Try
    End Sub

    <Fact>
    Public Sub DirectionPanel()
        Dim f As Form1 = Main("なし,-,0")
        Dim p As Form5 = _9StarPrediction.My.MyProject.Forms.Form5
        _9StarPrediction.My.Settings.FontW = 12
        _9StarPrediction.My.Settings.FontH = 15
        _9StarPrediction.My.Settings.SignCut = False
        ' 年盤 south: 七赤 in 離 (9)
        f.Button4.PerformClick()
        Assert.True(p.Visible And f.Label116.Visible)
        Dim bs As New Base
        Dim nx As Integer = Split(p.TextBox3.Text, vbLf).Length
        Assert.Equal(nx & "," & (CInt(bs(9, nx)(1)) + 1) & "," & (CInt(bs(7, nx)(1)) + 1), p.Tag)
        Assert.Equal("【方位の象意】" & vbCrLf & bs(9, nx)(0), p.TextBox1.Text)
        Assert.Equal("【運行星の象意】" & vbCrLf & bs(7, nx)(0), p.TextBox2.Text)
        Assert.Contains("【方徳】" & vbCrLf & bs.VariationG(7, 9), p.TextBox3.Text)
        Assert.EndsWith("【方災】" & vbCrLf & bs.VariationN(7, 9), p.TextBox3.Text)
        ' Widths 1.1 × FontW × (27 - 10 or 4); heights FontH × lines + 20, spread to nx when short
        For Each c As Integer() In New Integer()() {New Integer() {30, 10, 6, 225, 275, 215}, New Integer() {20, 12, 9, 304, 200, 155}}
            p.Tag = c(0) & "," & c(1) & "," & c(2)
            p.SetPanel()
            Assert.Equal(New Integer() {c(3), c(3), c(4), c(5), 283, c(4) + c(5) - 20}, _
                New Integer() {p.TextBox1.Width, p.TextBox2.Width, p.TextBox1.Height, p.TextBox2.Height, p.TextBox3.Width, p.TextBox3.Height})
        Next
        ' → folds the 象意 boxes away, ← brings them back
        p.Button2.PerformClick()
        Assert.Equal("→", p.Button2.Text)
        Assert.False(p.TextBox1.Visible)
        Assert.Equal(283 + 6, p.Width)
        p.Button2.PerformClick()
        Assert.Equal("←", p.Button2.Text)
        Assert.Equal(283 + 304 + 7, p.Width)
        ' Esc, as the form's key event raises it
        GetType(Control).GetMethod("OnKeyDown", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic) _
            .Invoke(p, New Object() {New KeyEventArgs(Keys.Escape)})
        Assert.False(p.Visible Or f.Label116.Visible)
    End Sub

    <Fact>
    Public Sub GlossaryJoinsEveryEntry()
        Dim f As Form1 = _9StarPrediction.My.MyProject.Forms.Form1
        f.Show()
        Dim t As String = New Comment().OnePoint()
        Assert.Equal(t, f.TextBox7.Text)
        ' Comment's 36 entries, each opening with "・【", a blank line between two
        Dim e As String() = Split(t, vbCrLf & vbCrLf & "・【")
        Assert.Equal(36, e.Length)
        Assert.StartsWith("・【最大吉方位】", e(0))
        Assert.StartsWith("盤の使途目安】", e(35))
        Assert.EndsWith("※グレーゾーンになる事象の場合、両方の盤を用いる。", t)
    End Sub

    <Fact>
    Public Sub GetWordPass()
        ' "1" and nineteen "0": digit ii is the sum of characters 6jj + ii (mod 20), jj 0 to 4, plus
        ' 0 8 3 1 1 9, mod 9. The "1" (49) falls in rows 0 and 2: 241 ≡ 7 there, 240 ≡ 6 elsewhere.
        Dim cases As String() = {"AAAA", "too Short ID", "AAAAA", "104221", "1" & New String("0"c, 19), "751776", _
            "1" & New String("0"c, 20), "too Long ID", "AA.AA", "Invvalid ID"}
        Dim w As New GetWord
        For i As Integer = 0 To cases.Length - 1 Step 2
            w.ID = cases(i)
            Assert.Equal(cases(i + 1), w.Pass())
        Next
    End Sub
End Class
