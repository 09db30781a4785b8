''' <summary>
''' A calendar dialog whose date selection is copied into TextBox3 as yyyy/MM/dd text, preselected
''' from the_date each time it becomes visible, and closed by Button1.
''' </summary>
Public Class Form3
    'カレンダー

    Public the_date As Date

    Private Sub Form3_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        ' The dialog is shown again for every call of Calendar.GetYear.
        If Me.Visible And the_date <> Date.MinValue Then
            MonthCalendar1.SetDate(the_date)
        End If
    End Sub

    Private Sub MonthCalendar1_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MonthCalendar1.DateChanged
        ' e.Start is the first day of the selected range, so the text always holds a single date.
        TextBox3.Text = e.Start.ToString("yyyy/MM/dd")
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
