Public Class Form1

    Public Dai3Go(7) As Integer

    Public Sub WriteDate(ByVal d As Date)
    End Sub
End Class
