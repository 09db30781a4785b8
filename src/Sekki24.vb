Public Class Sekki24
    '二十四節気

    Public Property TodayDate() As Date

    Public Function GetStart() As String
        Throw New NotImplementedException
    End Function

    Public Function CheckSeason(ByVal d As Date) As Integer
        Throw New NotImplementedException
    End Function

    Public Function TermDate(ByVal y As Integer, ByVal degree As Double) As Date
        Throw New NotImplementedException
    End Function

    Public Function CheckDoyo(ByVal d As Date) As Boolean
        Throw New NotImplementedException
    End Function
End Class
