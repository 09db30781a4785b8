Public Class Form1
    'メイン画面

    ''' <summary>
    ''' 大三合: slots 0 to 3 the position per board (Range), slots 4 to 7 the branch index in a list
    ''' that starts at 辰. Comment.GetYearCom reads both halves.
    ''' </summary>
    Public Dai3Go(7) As Integer

    Private Com As New Comment
    Private Cal As New Calendar
    ' Kept, so a refused year is corrected to this year with the month and day shown before
    Private Eto As New EtoJukkan
    Private theDate As Date = Date.Today
    ' The person: 本命星 (0 = none), 月命星, 蔵気 star and 傾斜 palace, and Form6's row
    Private Star As Integer
    Private MoonStar As Integer
    Private Zoki(1) As Integer
    Private UserRow As String = "-1"
    ' Boards of the shown date by Range, and the board the cells show
    Private Boards(3)() As Integer
    Private BoardRange As Integer
    Private Loaded As Boolean
    Private Cells() As Button
    Private Const Hint As String = "ユーザーを選択すると、生年月日からの性格が表示されます。"
    Private DirName As String() = New String() {"中央", "北西", "西", "北東", "南", "北", "南西", "東", "南東"}

    Public Sub New()
        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()
        ' Cells by board position: 0 centre, 1 NW, 2 W, 3 NE, 4 S, 5 N, 6 SW, 7 E, 8 SE
        Cells = New Button() {Button7, Button11, Button8, Button9, Button4, Button10, Button5, Button6, Button3}
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If My.Settings.LocationX <> 0 Then
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = New Point(My.Settings.LocationX, My.Settings.LocationY)
        End If
        TextBox1.Text = Now.ToString("yyyy/MM/dd")
        TextBox37.Text = Now.ToString("H:mm")
        TextBox6.Text = Hint
        TextBox7.Text = Com.OnePoint()
        Recalc()
        Loaded = True
    End Sub

    ''' <summary>
    ''' Shows a date (EtoJukkan calls this with the date it corrected); the next Recalc uses it.
    ''' </summary>
    Public Sub WriteDate(ByVal d As Date)
        theDate = d.Date
        TextBox1.Text = theDate.ToString("yyyy/MM/dd")
    End Sub

    ''' <summary>
    ''' Reads the date and hour boxes and fills the 干支 line, Dai3Go, the boards and the four texts.
    ''' </summary>
    Friend Sub Recalc()
        Dim hr As TimeSpan = Now.TimeOfDay
        If IsDate(TextBox1.Text) Then theDate = CDate(TextBox1.Text).Date
        If IsDate(TextBox37.Text) Then hr = CDate(TextBox37.Text).TimeOfDay
        ' A year of 2100 or later is corrected through WriteDate.
        Eto.TodayDate = theDate.Add(hr)
        Dim d As Date = theDate.Add(hr)
        Eto.TodayDate = d
        WriteDate(d)
        TextBox37.Text = d.ToString("H:mm")

        Label2.Text = "干支：" & Eto.GetJukkanYear() & Eto.GetEtoYear() & "年　" & Eto.GetJukkanMonth() & Eto.GetEtoMonth() & "月　" & _
            Eto.GetJukkanDay() & Eto.GetEtoDay() & "日　" & Eto.GetJukkanTime() & Eto.GetEtoTime() & "時"
        Com.TodayDate = d
        Com.NoUser = (Star = 0)
        Dim s9 As New Star9
        s9.TodayDate = d
        Dim Branch As Integer() = New Integer() {Eto.GetEtoNumYear(), Eto.GetEtoNumMonth(), Eto.GetEtoNumDay(), Eto.GetEtoNumTime()}
        Dim Texts As TextBox() = New TextBox() {TextBox2, TextBox3, TextBox4, TextBox5}
        For r As Integer = 0 To 3
            Boards(r) = s9.Dimension(r)
            ' 旺気; in the 丑辰未戌 months the month board takes 墓気
            Dim b As Integer = Asses.Sango(Branch(r), r = 1)
            Dai3Go(r) = Asses.EtoPos(b)
            Dai3Go(r + 4) = (b + 8) Mod 12
        Next
        For r As Integer = 0 To 3
            Texts(r).Text = Join(Com.GetYearCom(Star, MoonStar, r, 0, True), vbCrLf)
        Next
        ShowBoard()
    End Sub

    ''' <summary>
    ''' Writes direction and star on the cells for the board of the selected tab, and brings an open
    ''' panel up to date.
    ''' </summary>
    Private Sub ShowBoard()
        If TabControl1.SelectedIndex < 4 Then BoardRange = TabControl1.SelectedIndex
        Dim s9 As New Star9
        For p As Integer = 0 To 8
            Cells(p).Text = DirName(p) & vbCrLf & s9.Get9Star(Boards(BoardRange)(p))
        Next
        If Label116.Visible Then OpenPanel(CInt(Label116.Tag))
    End Sub

    ''' <summary>
    ''' Takes Form6's Tag: "name,birthday,row,sex" picks that person, "none,none,row" keeps the one
    ''' there was. A birthday that is not a date leaves no person.
    ''' </summary>
    Friend Sub TakeUser(ByVal tag As String)
        Dim s As String() = tag.Split(",")
        If s.Length < 3 Then Exit Sub
        UserRow = s(2)
        If s(0) = "none" Then Exit Sub
        Star = 0
        MoonStar = 0
        TextBox55.Text = ""
        TextBox6.Text = Hint
        If Not IsDate(s(1)) Then
            Label3.Text = s(0) & "：誕生日 """ & s(1) & """ を読めません"
            Recalc()
            Exit Sub
        End If
        Dim birth As Date = CDate(s(1))
        Dim s9 As New Star9
        s9.TodayDate = birth
        Dim y As Integer() = s9.Dimension(0)
        Dim m As Integer() = s9.Dimension(1)
        Star = y(0)
        MoonStar = m(0)
        Dim palace As String = "中宮"
        If Star <> MoonStar Then
            ' 本命星's position p on the birth-month board: 傾斜 is its palace, 蔵気 the year star opposite
            Dim p As Integer = Array.IndexOf(m, Star)
            Zoki(0) = y(9 - p)
            Zoki(1) = ((4 + p) Mod 9) + 1
            palace = s9.Get9Keisha(Zoki(1))
        Else
            ' 中宮傾斜: the 先天対冲 palace; 五黄 by sex
            Zoki(0) = New Integer() {9, 8, 4, 3, 9, 2, 8, 7, 1}(Star - 1)
            Zoki(1) = 10 + Asses.Senten(Star)
            If Star = 5 And s.Length > 3 AndAlso s(3) = "F" Then Zoki(1) = 16
        End If
        TextBox55.Text = s9.Get9Star(Zoki(0)).Substring(0, 2) & "/" & palace
        Label3.Text = s(0) & "　" & birth.ToString("yyyy/MM/dd") & "生" & vbCrLf & _
            "本命星 " & s9.Get9Star(Star) & "　月命星 " & s9.Get9Star(MoonStar)
        Com.Birthday = birth
        TextBox6.Text = Com.GetNature(Star, Zoki)
        Recalc()
    End Sub

    ''' <summary>
    ''' Fills Form5 for position p of the shown board and shows it; Label116 marks the cell.
    ''' </summary>
    Friend Sub OpenPanel(ByVal p As Integer)
        Dim st As Integer = Boards(BoardRange)(p)
        Dim dn As Integer = ((4 + p) Mod 9) + 1
        Dim bs As New Base
        Dim t As String = (Join(Com.GetYearCom(Star, MoonStar, BoardRange, p, True), vbCrLf)).TrimEnd() & vbCrLf & vbCrLf & _
            "【方徳】" & vbCrLf & bs.VariationG(st, dn) & vbCrLf & vbCrLf & "【方災】" & vbCrLf & bs.VariationN(st, dn)
        Dim nx As Integer = t.Split(vbLf).Length
        Dim b1 As String() = bs(dn, nx)
        Dim b2 As String() = bs(st, nx)
        Form5.TextBox3.Text = t
        Form5.TextBox1.Text = "【方位の象意】" & vbCrLf & b1(0)
        Form5.TextBox2.Text = "【運行星の象意】" & vbCrLf & b2(0)
        Form5.Tag = nx & "," & (CInt(b1(1)) + 1) & "," & (CInt(b2(1)) + 1)
        Label116.Tag = p
        Label116.Location = Cells(p).Location + New Size(3, 3)
        Label116.Visible = True
        Label116.BringToFront()
        If Form5.IsHandleCreated Then
            Form5.SetPanel()
        Else
            Form5.Show(Me)
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Cal.Year = theDate
        Dim s As String = Cal.GetYear()
        If IsDate(s) Then WriteDate(CDate(s))
        Recalc()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim f As New Form6
        f.Tag = UserRow
        f.ShowDialog(Me)
        Dim t As String = f.Tag
        f.Dispose()
        TakeUser(t)
    End Sub

    Private Sub Cell_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button8.Click, Button9.Click, Button10.Click, Button11.Click
        OpenPanel(CInt(sender.Tag))
    End Sub

    Private Sub Option_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        CheckBox6.CheckedChanged, CheckBox7.CheckedChanged, CheckBox8.CheckedChanged, CheckBox9.CheckedChanged, _
        CheckBox14.CheckedChanged, CheckBox15.CheckedChanged, CheckBox16.CheckedChanged, CheckBox18.CheckedChanged, _
        CheckBox20.CheckedChanged, CheckBox23.CheckedChanged, CheckBox24.CheckedChanged, CheckBox25.CheckedChanged, _
        CheckBox26.CheckedChanged, CheckBox27.CheckedChanged, CheckBox31.CheckedChanged
        If Loaded Then Recalc()
    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown, TextBox37.KeyDown
        If e.KeyCode = Keys.Enter Then Recalc()
    End Sub

    Private Sub TextBox1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.Leave, TextBox37.Leave
        If sender.Modified Then Recalc()
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        If Loaded Then ShowBoard()
    End Sub

    Private Sub Form1_Move(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Move, Me.FormClosing
        If Loaded And Me.WindowState = FormWindowState.Normal Then
            My.Settings.LocationX = Me.Location.X
            My.Settings.LocationY = Me.Location.Y
        End If
    End Sub
End Class
