Public Class Star9
    '九星

    Public Property TodayDate() As Date = Date.Today
    Public Property Birthday() As Date

    Public Function Dimension(ByVal Range As Integer) As Integer()
        Throw New NotImplementedException
    End Function

    Public ReadOnly Property InYou() As Boolean
        Get
            Throw New NotImplementedException
        End Get
    End Property

    Public Function CheckSetsu(ByVal d As Date) As Boolean
        Throw New NotImplementedException
    End Function

    Public Function CheckRisshun(ByVal d As Date) As Boolean
        Throw New NotImplementedException
    End Function

    Public Function Get9Star(ByVal n As Integer) As String
        Throw New NotImplementedException
    End Function

    Public Function Get9Keisha(ByVal n As Integer) As String
        Throw New NotImplementedException
    End Function

    Public Function EnemyStar(ByVal n As Integer) As Integer()
        Throw New NotImplementedException
    End Function
End Class
