''' <summary>
''' Keeps a list of user entries (Name, BirthDay, Index and an "M"/"F" Sex flag) in
''' _9Star\UserList.txt under the Documents folder, one comma-separated line per entry, and lets the
''' user pick one. Load reads the file into both ListView1 and UserArray. The two are kept in the
''' same order, so a selected row's index also indexes the array. Button1 (add or update) and
''' Button3 (delete) change the array and save it at once through SaveList, with ListEdit marking
''' unsaved changes. Button7 loads an entry for editing. The caller talks to the form through Tag: a
''' start row goes in, and on closing Tag holds either "name,birthday,row,sex" for a picked entry or
''' "none,none,&lt;start row&gt;".
''' </summary>
Public Class Form6
    Dim MyDoc As String
    ''' <summary>
    ''' Holds one element per ListView1 row, in the same order, so row indexes and array indexes
    ''' agree.
    ''' </summary>
    Dim UserArray() As Matrix
    ''' <summary>
    ''' Set when UserArray differs from the file; SaveList writes the file and clears it.
    ''' </summary>
    Dim ListEdit As Boolean
    ''' <summary>
    ''' Row where the next Button2 search begins; it goes back to 0 after a miss or whenever a
    ''' search box changes.
    ''' </summary>
    Dim searchStart As Integer = 0
    Dim Line As Integer
    ''' <summary>
    ''' Row that Button1 overwrites, or -1 when Button1 should append a new entry.
    ''' </summary>
    Dim Edit As Integer = -1
    Public Structure Matrix
        Public Name As String
        Public BirthDay As String
        Public Index As String
        Public Sex As String
    End Structure
    Private Sub Form6_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '設定ファイルから設定を読み込む
        Me.Location = New Point(My.Settings.LocationX + 255, My.Settings.LocationY + 152)
        With ListView1
            .View = View.Details
            .Columns.Add("ユーザー名", 90, HorizontalAlignment.Left)
            .Columns.Add("S", 20, HorizontalAlignment.Left)
            .Columns.Add("誕生日y/m/d", 82, HorizontalAlignment.Left)
            .Columns.Add("検索 KeyWord", 100, HorizontalAlignment.Left)
            .Scrollable = True
        End With
        Button8.Text = "M"
        ' The caller passes the row to preselect through Tag, with -1, or a row the list no longer
        ' holds, meaning none. Tag is then cleared, so an empty Tag at closing means nothing was
        ' picked.
        Line = Integer.Parse(CType(Tag, String))
        Tag = ""
        MyDoc = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        '_9Starディレクトリが存在しなかったら作成する
        If System.IO.Directory.Exists(MyDoc + "\_9Star") = False Then
            ' With no directory there is no file either, so the list starts empty and the first
            ' save writes into the new folder.
            System.IO.Directory.CreateDirectory(MyDoc + "\_9Star")
        Else
            If (System.IO.File.Exists(MyDoc + "\_9Star\UserList.txt")) Then
                Dim sr As New System.IO.StreamReader(MyDoc + "\_9Star\UserList.txt")
                Dim tmp As String
                Dim str() As String
                Dim cnt As Integer = 0
                While sr.Peek() > -1
                    tmp = sr.ReadLine()
                    ' Each line holds name,birthday,index[,sex]. A line with three fields, such as
                    ' "x,y,z", is widened to four elements and gets "M" as its sex, so older
                    ' three-field lines still load.
                    str = tmp.Split(CChar(","))
                    With ListView1
                        .Items.Add(str(0), cnt)
                        If str.Length > 3 Then
                            .Items(cnt).SubItems.Add(str(3))
                        Else
                            If str.Length = 3 Then
                                ReDim Preserve str(3)
                            End If
                            .Items(cnt).SubItems.Add("M")
                            str(3) = "M"
                        End If
                        .Items(cnt).SubItems.Add(str(1))
                        .Items(cnt).SubItems.Add(str(2))
                    End With
                    ReDim Preserve UserArray(cnt)
                    UserArray(cnt).Name = str(0)
                    UserArray(cnt).BirthDay = str(1)
                    UserArray(cnt).Index = str(2)
                    UserArray(cnt).Sex = str(3)
                    cnt += 1
                End While
                sr.Close()
            End If
        End If
        Dim FontSet As System.Drawing.Font = My.Settings.Font2nd
        Dim Size As Integer = 9
        ' Every top-level control gets the family of the Font2nd setting at size 9; only Button4
        ' is then made bold.
        For Each ctl As Control In Me.Controls
            ctl.Font = New System.Drawing.Font(FontSet.Name, Size, FontStyle.Regular)
        Next
        Button4.Font = New System.Drawing.Font(FontSet.Name, Size, FontStyle.Bold)
        If Line > -1 And Line < ListView1.Items.Count Then
            ' Scrolling four rows past the target first and then back to it leaves up to four rows
            ' visible below it. For example, with 5 rows and Line = 2, 2+4 = 6 is past the last
            ' row (4), so it scrolls to 4 and then to 2.
            If Line + 4 > ListView1.Items.Count - 1 Then
                ListView1.EnsureVisible(ListView1.Items.Count - 1)
            Else
                ListView1.EnsureVisible(Line + 4)
            End If
            ListView1.EnsureVisible(Line)
            ListView1.Items(Line).Focused = True
            ListView1.Items(Line).Selected = True
            ListView1.Focus()
        End If
        ListEdit = False
    End Sub
    Private Sub Form6_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' An empty Tag here means no entry was picked, so the caller gets the start row back with
        ' "none" in place of name and birthday.
        If Tag = "" Then
            Tag = "none,none," + Line.ToString
        End If
        If ListEdit Then
            ' Unlike SaveList, this path writes nothing when the array is empty.
            If UserArray.Length > 0 Then
                MyDoc = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
                Dim sw As System.IO.StreamWriter
                If System.IO.File.Exists(MyDoc + "\_9Star\UserList.txt") = False Then
                    sw = System.IO.File.CreateText(MyDoc + "\_9Star\UserList.txt")
                Else
                    sw = New System.IO.StreamWriter(MyDoc + "\_9Star\UserList.txt")
                End If
                For i As Integer = 0 To UserArray.Length - 1
                    If UserArray(i).Name <> "" Then
                        sw.WriteLine(UserArray(i).Name + "," + UserArray(i).BirthDay + "," + UserArray(i).Index + "," + UserArray(i).Sex)
                    End If
                Next
                sw.Close()
            End If
        End If
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim cnt As Integer
        ' When appending, the new row index equals the current row count. UserArray grows to that
        ' same index, so both stay aligned.
        If Edit = -1 Then
            cnt = ListView1.Items.Count
            With ListView1
                .Items.Add(TextBox1.Text, cnt)
                .Items(cnt).SubItems.Add(Button8.Text)
                .Items(cnt).SubItems.Add(TextBox2.Text)
                .Items(cnt).SubItems.Add(TextBox3.Text)
            End With
            ReDim Preserve UserArray(cnt)
        Else
            cnt = Edit
            With ListView1
                ' Updating in place keeps the row's position, so the row index and Edit still name
                ' the same array element.
                .Items(cnt).SubItems(0).Text = TextBox1.Text
                .Items(cnt).SubItems(1).Text = Button8.Text
                .Items(cnt).SubItems(2).Text = TextBox2.Text
                .Items(cnt).SubItems(3).Text = TextBox3.Text
            End With
        End If
        ListView1.EnsureVisible(cnt)
        UserArray(cnt).Name = TextBox1.Text
        UserArray(cnt).BirthDay = TextBox2.Text
        UserArray(cnt).Index = TextBox3.Text
        UserArray(cnt).Sex = Button8.Text
        ListEdit = True
        ' Each add or update is saved at once, and the form is then reset to "append" mode with
        ' empty fields.
        SaveList()
        Edit = -1
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""
        Button8.Text = "M"
        TextBox1.Focus()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If ListView1.SelectedItems.Count = 0 Then
            Exit Sub
        End If
        Dim n As Integer
        n = ListView1.SelectedItems(0).Index
        UserArray(n).Name = ""
        UserArray(n).BirthDay = ""
        UserArray(n).Index = ""
        UserArray(n).Sex = "M"
        ' Moves every later entry down one slot and drops the last slot. For example, with 5
        ' entries and n = 1, elements 2..4 move to 1..3 (5-1-1 = 3 elements), and the array is cut
        ' to 4.
        Array.Copy(UserArray, n + 1, UserArray, n, UserArray.Length - n - 1)
        ReDim Preserve UserArray(UserArray.Length - 2)
        ListEdit = True
        SaveList()
        ' Edit is cleared because row indexes after n have shifted, so a pending edit index would
        ' now name a different entry.
        Edit = -1
        DispList(n)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If ListView1.SelectedItems.Count = 0 Then
            Exit Sub
        End If
        Dim n As Integer
        n = ListView1.SelectedItems(0).Index
        ' The third field is the row index n, not the entry's Index value. Closing keeps this Tag
        ' because it is not empty.
        Tag = UserArray(n).Name + "," + UserArray(n).BirthDay + "," + n.ToString + "," + UserArray(n).Sex
        Me.Close()
    End Sub
    Private Sub SaveList()
        If ListEdit Then
            ' An emptied list is written too, so a deleted last entry does not come back.
            If UserArray IsNot Nothing Then
                MyDoc = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
                Dim sw As System.IO.StreamWriter
                ' The StreamWriter constructor used here overwrites the file rather than
                ' appending, so the file always matches the array. Entries with empty names are
                ' skipped.
                If System.IO.File.Exists(MyDoc + "\_9Star\UserList.txt") = False Then
                    sw = System.IO.File.CreateText(MyDoc + "\_9Star\UserList.txt")
                Else
                    sw = New System.IO.StreamWriter(MyDoc + "\_9Star\UserList.txt")
                End If
                For i As Integer = 0 To UserArray.Length - 1
                    If UserArray(i).Name <> "" Then
                        sw.WriteLine(UserArray(i).Name + "," + UserArray(i).BirthDay + "," + UserArray(i).Index + "," + UserArray(i).Sex)
                    End If
                Next
                sw.Close()
            End If
            ' Cleared after saving so that FormClosing does not write the same data again.
            ListEdit = False
        End If
    End Sub
    Private Sub DispList(ByVal Position As Integer)
        ListView1.Items.Clear()
        ' Entries with empty names leave the array too, as they leave the file, so a row index
        ' stays an index into UserArray and into the saved list.
        UserArray = Array.FindAll(UserArray, Function(u As Matrix) u.Name <> "")
        If UserArray.Length = 0 Then
            Exit Sub
        End If
        Dim cnt0 As Integer = UserArray.Length
        Dim cnt As Integer
        Dim cnt1 As Integer = 0
        ' cnt1 counts the rows actually added, so rows stay numbered 0, 1, 2… without gaps.
        For cnt = 0 To cnt0 - 1
            If UserArray(cnt).Name <> "" Then
                With ListView1
                    .Items.Add(UserArray(cnt).Name, cnt1)
                    .Items(cnt1).SubItems.Add(UserArray(cnt).Sex)
                    .Items(cnt1).SubItems.Add(UserArray(cnt).BirthDay)
                    .Items(cnt1).SubItems.Add(UserArray(cnt).Index)
                End With
                cnt1 += 1
            End If
        Next
        If ListView1.Items.Count = 0 Then
            Exit Sub
        Else
            ' Position is clamped to the last row. For example, after the last of 4 entries is
            ' deleted, Position 3 scrolls to row 2.
            If ListView1.Items.Count > Position Then
                ListView1.EnsureVisible(Position)
            Else
                ListView1.EnsureVisible(ListView1.Items.Count - 1)
            End If
        End If
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ListView1.SelectedItems.Clear()
        Dim Start As Integer
        Dim cnt As Integer = ListView1.Items.Count - 1
        ' Finds the next row at or after searchStart where every non-empty box is a substring of
        ' its column: TextBox1 searches the name, TextBox2 the birthday and TextBox3 the keyword.
        ' An empty box matches any row.
        For Start = searchStart To cnt
            If (ListView1.Items(Start).SubItems(0).Text.Contains(TextBox1.Text) Or TextBox1.Text = "") Then
                If (ListView1.Items(Start).SubItems(2).Text.Contains(TextBox2.Text) Or TextBox2.Text = "") Then
                    If (ListView1.Items(Start).SubItems(3).Text.Contains(TextBox3.Text) Or TextBox3.Text = "") Then
                        If Start + 4 > ListView1.Items.Count - 1 Then
                            ListView1.EnsureVisible(ListView1.Items.Count - 1)
                        Else
                            ListView1.EnsureVisible(Start + 4)
                        End If
                        ListView1.EnsureVisible(Start)
                        ListView1.Items(Start).Focused = True
                        ListView1.Items(Start).Selected = True
                        ListView1.Focus()
                        Exit For
                    End If
                End If
            End If
        Next
        ' When the loop finds nothing, Start ends at the row count, so the next search wraps to
        ' the top. For example, with 10 rows and a match on row 9, searchStart becomes 10; the
        ' next click runs no iterations, Start = 10, and searchStart goes back to 0.
        If Start = ListView1.Items.Count Then
            searchStart = 0
            ListView1.SelectedItems.Clear()
        Else
            searchStart = Start + 1
        End If
        ' Searching leaves append mode, so the next Button1 click adds an entry rather than
        ' overwriting one.
        Edit = -1
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged, TextBox2.TextChanged, TextBox3.TextChanged
        ' Changed criteria make a search start again from the first row.
        searchStart = 0
        ListView1.SelectedItems.Clear()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""
        Button8.Text = "M"
        Edit = -1
    End Sub

    Private Sub TextBox3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Pressing Enter in the last field acts like Button1: it adds an entry, or updates one
            ' while Edit is set.
            Button1.PerformClick()
        End If
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Leaves nothing picked, so FormClosing reports "none,none,<start row>" after any pending
        ' edits are saved.
        Tag = ""
        SaveList()
        Me.Close()
    End Sub

    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        ' Double-clicking a row picks it, the same as Button4.
        Button4.PerformClick()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        If ListView1.SelectedItems.Count = 0 Then
            Exit Sub
        End If
        ' The selected row becomes the target of the next Button1 click. Its fields are copied
        ' into the boxes, and an empty sex is shown as "M".
        Edit = ListView1.SelectedItems(0).Index
        TextBox1.Text = UserArray(Edit).Name
        TextBox2.Text = UserArray(Edit).BirthDay
        TextBox3.Text = UserArray(Edit).Index
        If UserArray(Edit).Sex = "" Then
            Button8.Text = "M"
        Else
            Button8.Text = UserArray(Edit).Sex
        End If
    End Sub

    Private Sub Button8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' Switches the sex flag between "F" and "M"; any other text becomes "F".
        If Button8.Text = "F" Then
            Button8.Text = "M"
        Else
            Button8.Text = "F"
        End If
    End Sub
End Class
