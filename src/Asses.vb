Public Class Asses
    '方位鑑定

    Public Property TodayDate() As Date
    Public Property StarNum() As Integer
    Public Property StarNumMonth() As Integer
    Public Property Birthday() As Date
    Public Property Nippa() As Boolean
    Public Property Jiha() As Boolean
    Public Property Enemy() As Boolean
    Public Property MoonLife() As Boolean
    Public Property MoonLifeTeki() As Boolean
    Public Property Doyo() As Boolean
    Public Property TaichuEnable() As Boolean
    Public Property DokaiLucky() As Boolean
    Public Property RinjuLucky() As Boolean
    Public Property Dai3GoLucky() As Boolean
    Public Property JunishiUnlucky() As Boolean
    Public Property Houikami() As Boolean
    Public Property KamiTenkai() As Boolean

    Default Public ReadOnly Property Item(ByVal Range As Integer) As Integer()
        Get
            Throw New NotImplementedException
        End Get
    End Property

    Public Function StarPosition(ByVal star As Integer, ByVal Range As Integer) As Integer
        Throw New NotImplementedException
    End Function

    Public Function DoKai(ByVal Range As Integer) As Integer
        Throw New NotImplementedException
    End Function

    Public Function YellowKill(ByVal Range As Integer) As Integer()
        Throw New NotImplementedException
    End Function

    Public Function Opposite(ByVal Range As Integer) As Integer()
        Throw New NotImplementedException
    End Function

    Public Function SelfKiller(ByVal Range As Integer) As Integer()
        Throw New NotImplementedException
    End Function

    Public Function SelfTagKiller(ByVal Range As Integer) As Integer()
        Throw New NotImplementedException
    End Function

    Public Function SixWhiteCenter(ByVal Range As Integer) As Integer()
        Throw New NotImplementedException
    End Function

    Public Function Child(ByVal Range As Integer) As Integer()
        Throw New NotImplementedException
    End Function

    Public Function Lucky(ByVal Range As Integer) As Integer()
        Throw New NotImplementedException
    End Function

    Public Function Junishi(ByVal Range As Integer) As Integer()
        Throw New NotImplementedException
    End Function

    Public Function ConflictsAll(ByVal Range As Integer) As Integer()
        Throw New NotImplementedException
    End Function

    Public Function Conflicts(ByVal Range As Integer) As Integer()
        Throw New NotImplementedException
    End Function

    Public Function Tendo(ByVal Range As Integer) As Integer()
        Throw New NotImplementedException
    End Function

    Public Function DaiSai(ByVal Range As Integer) As Integer()
        Throw New NotImplementedException
    End Function

    Public Function SaiToku(ByVal Range As Integer) As Integer()
        Throw New NotImplementedException
    End Function

    Public Function SaiRoku(ByVal Range As Integer) As Integer()
        Throw New NotImplementedException
    End Function

    Public Function TenToku(ByVal Range As Integer) As Integer()
        Throw New NotImplementedException
    End Function

    Public Function GetsuToku(ByVal Range As Integer) As Integer()
        Throw New NotImplementedException
    End Function

    Public Function MetalGod(ByVal Range As Integer) As Integer()
        Throw New NotImplementedException
    End Function

    Public Function Daishogun(ByVal Range As Integer) As Integer()
        Throw New NotImplementedException
    End Function

    Public Function DaiShin(ByVal Range As Integer) As Integer()
        Throw New NotImplementedException
    End Function

    Public Function Generals(ByVal Range As Integer) As Integer()
        Throw New NotImplementedException
    End Function

    Public ReadOnly Property Doyo_Satsu() As Integer()
        Get
            Throw New NotImplementedException
        End Get
    End Property

    Public ReadOnly Property RinjuKippou() As Integer()
        Get
            Throw New NotImplementedException
        End Get
    End Property

    Public ReadOnly Property DokaiKichihou() As Integer()
        Get
            Throw New NotImplementedException
        End Get
    End Property

    Public ReadOnly Property GodPlace() As Integer()
        Get
            Throw New NotImplementedException
        End Get
    End Property
End Class
