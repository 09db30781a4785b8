''' <summary>
''' Shows a borderless, draggable panel of three text boxes that another form configures through Tag
''' and reads back through Tag and visibility. SetPanel parses "nx,n1,n2" from Tag, sizes TextBox1
''' and TextBox2 on the right and TextBox3 on the left from the saved font metrics, and restores the
''' saved position and collapsed state. Close actions hide the form rather than dispose it: Button1
''' leaves Tag as "Close", Escape and double-click leave "Quit", and Enter leaves Tag unchanged;
''' every close also hides Form1.Label116. Position and collapse state persist in My.Settings on
''' each move, close and toggle.
''' </summary>
Public Class Form5
    '力技Form5用, Manually processing for each form
    Private mousePoint As Point

    Private Sub Form5_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Visible = False
        ' The default edit menus are cleared, so right-click on a box offers only what
        ' ContextMenuStrip1 supplies, such as the copy handler below.
        Array.ForEach({TextBox1, TextBox2, TextBox3}, Sub(tb) tb.ContextMenu = Nothing)
        SetPanel()
    End Sub

    Public Sub SetPanel()
        Dim nx As Single
        Dim n1 As Single
        Dim n2 As Single
        Dim ax As Integer, ay As Integer

        ' Tag must hold three comma-separated integers before this runs, or Integer.Parse throws;
        ' callers that reuse the form must reset Tag, since the close handlers overwrite it.
        Dim buf() As String = Me.Tag.split(",")
        nx = Integer.Parse(buf(0))
        n1 = Integer.Parse(buf(1))
        n2 = Integer.Parse(buf(2))
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        ' 2014/09/29
        Dim Font1stW As Decimal = My.Settings.FontW
        Dim Font1stH As Decimal = My.Settings.FontH
        ' The nx band selects ay, which sets the right-hand boxes' width to 27 - ay character
        ' widths: 17, 21 or 23. For example, FontW 8 and nx 22 give ay 6, so the width is
        ' Ceiling(8 * 21 * 1.1) = 185.
        If nx > 24 Then
            ax = 5
            ay = 10
        ElseIf nx > 20 Then
            ax = 3
            ay = 6
        Else
            ax = 3
            ay = 4
        End If
        TextBox1.Width = CInt(Math.Ceiling((Font1stW * (27 - ay)) * 1.1))
        TextBox2.Width = TextBox1.Width
        ' When the two counts fall short of nx, both are raised so that they sum to nx while
        ' keeping their difference. For example, nx 10, n1 4 and n2 2 give n1 6 and n2 4. n1Old is
        ' needed because n1 is overwritten before n2 is computed.
        If n1 + n2 < nx Then        '２行化
            Dim n1Old As Single = n1
            n1 = (nx + n1 - n2) / 2
            n2 = (nx + n2 - n1Old) / 2
        End If

        TextBox1.Height = CInt(n1 * Font1stH + (Button1.Height / 2) + 10)
        TextBox2.Height = CInt(n2 * Font1stH + (Button1.Height / 2) + 10)
        TextBox3.Width = CInt(Math.Ceiling((Font1stW * 21) * 1.1) + 5)
        ' TextBox3 begins below the button row, so its height is the right column's total height
        ' minus one button height.
        TextBox3.Height = TextBox1.Height + TextBox2.Height - Button1.Height
        ' An AX of 0 means no position has been saved, so the form is placed at Form1's tab
        ' control and that position is stored.
        If My.Settings.AX = 0 Then
            Me.Location = New Point(Form1.Location.X + Form1.TabControl1.Left, Form1.Location.Y + Form1.TabControl1.Top)
            My.Settings.AX = Me.Location.X
            My.Settings.AY = Me.Location.Y
        Else
            Me.Location = New Point(My.Settings.AX, My.Settings.AY)
        End If

        ' A collapsed panel shows only TextBox3, and the arrow on Button2 points the way the panel
        ' will expand; Button2_Click toggles the same three properties.
        If My.Settings.SignCut = True Then
            Button2.Text = "→"
            TextBox1.Visible = False
            TextBox2.Visible = False
            Me.Width = TextBox3.Width + 6
            My.Settings.SignCut = True
        Else
            Button2.Text = "←"
            TextBox1.Visible = True
            TextBox2.Visible = True
            Me.Width = (TextBox3.Width + TextBox1.Width + 7)
            My.Settings.SignCut = False
        End If
        Me.Height = (TextBox1.Height + TextBox2.Height + 7)

        TextBox1.Location = New Point(TextBox3.Width + 4, 3)
        TextBox2.Location = New Point(TextBox3.Width + 4, TextBox1.Height + 4)
        TextBox3.Location = New Point(3, Button1.Height + 4)

        ' Button1 and Button2 sit at the right end of the row above TextBox3, and Button3 fills
        ' the remaining width as a drag handle.
        Button1.Location = New Point(3 + TextBox3.Width - (Button2.Width * 2), 3)
        Button2.Location = New Point(3 + TextBox3.Width - Button2.Width, 3)
        Button3.Location = New Point(3, 3)
        Button3.Width = TextBox3.Width - (Button2.Width * 2)

        ' 2014/09/29    All Font
        Dim bufFt2 As Drawing.Font = My.Settings.Font2nd
        Dim bufSize As Integer = 9
        TextBox1.Font = bufFt2
        TextBox2.Font = bufFt2
        TextBox3.Font = bufFt2
        ' The buttons reuse the saved font's family at a fixed 9-point bold size.
        Button1.Font = New System.Drawing.Font(bufFt2.Name, bufSize, FontStyle.Bold)
        Button2.Font = New System.Drawing.Font(bufFt2.Name, bufSize, FontStyle.Bold)
        Button3.Font = New System.Drawing.Font(bufFt2.Name, bufSize, FontStyle.Bold)
        Button1.Select()
        Me.Visible = True
    End Sub

    Private Sub TextBox1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
        TextBox1.MouseDoubleClick, TextBox3.MouseDoubleClick, TextBox2.MouseDoubleClick
        Me.Tag = "Quit"
        Me.Visible = False
        Form1.Label116.Visible = False
    End Sub

    Private Sub TextBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
                                   TextBox1.MouseDown, TextBox2.MouseDown, TextBox3.MouseDown, Button3.MouseDown
        If (e.Button And MouseButtons.Left) = MouseButtons.Left Then
            ' e.X and e.Y are relative to the pressed control, so the grab offset stays valid as
            ' the form moves underneath the cursor.
            mousePoint = New Point(e.X, e.Y)
        End If
    End Sub

    Private Sub TextBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
                                   TextBox1.MouseMove, TextBox2.MouseMove, TextBox3.MouseMove, Button3.MouseMove
        If (e.Button And MouseButtons.Left) = MouseButtons.Left Then
            ' Each move shifts the form by the cursor's drift from the grab offset; the Move
            ' handler then persists the new position.
            Me.Left = Me.Left + (e.X - mousePoint.X)
            Me.Top = Me.Top + (e.Y - mousePoint.Y)
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        My.Settings.AX = Me.Location.X
        My.Settings.AY = Me.Location.Y
        Me.Tag = "Close"
        Me.Visible = False
        Form1.Label116.Visible = False
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If Button2.Text = "→" Then
            Button2.Text = "←"
            TextBox1.Visible = True
            TextBox2.Visible = True
            Me.Width = (TextBox3.Width + TextBox1.Width + 7)
            My.Settings.SignCut = False
        Else
            Button2.Text = "→"
            TextBox1.Visible = False
            TextBox2.Visible = False
            Me.Width = TextBox3.Width + 6
            My.Settings.SignCut = True
        End If
    End Sub

    Private Sub Form5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        My.Settings.AX = Me.Location.X
        My.Settings.AY = Me.Location.Y
        ' Enter hides the form without touching Tag, so the caller still sees the Tag it set.
        If e.KeyCode = Keys.Enter Then
            Me.Visible = False
            Form1.Label116.Visible = False
        ElseIf e.KeyCode = Keys.Escape Then
            Me.Tag = "Quit"
            Me.Visible = False
            Form1.Label116.Visible = False
        End If
    End Sub

    Private Sub Form5_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' 2014/09/26
        My.Settings.AX = Me.Location.X
        My.Settings.AY = Me.Location.Y
    End Sub

    Private Sub CommandToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles クリップボードへコピーするToolStripMenuItem.Click
        Dim ctrl As Control
        ' SourceControl is the control the menu was opened on, and only the three text boxes are
        ' matched by name.
        ctrl = Me.ContextMenuStrip1.SourceControl
        If ctrl IsNot Nothing Then
            Select Case ctrl.Name
                Case "TextBox1"
                    My.Computer.Clipboard.SetText(TextBox1.Text)
                Case "TextBox2"
                    My.Computer.Clipboard.SetText(TextBox2.Text)
                Case "TextBox3"
                    My.Computer.Clipboard.SetText(TextBox3.Text)
            End Select
        End If
    End Sub

    ' 2014/09/26
    Private Sub Form5_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move
        My.Settings.AX = Me.Location.X
        My.Settings.AY = Me.Location.Y
    End Sub
End Class
