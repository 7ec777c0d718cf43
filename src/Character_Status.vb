''' <summary>
''' Creates three separate Character records and then sets their starting stats through its own
''' properties: all get HP 100, Jump is 16, 16 and 10, Defence 10, 13 and 20, and magic_power 20, 15
''' and 30. The New calls must come first, because each property just returns its field, which would
''' otherwise be Nothing.
''' </summary>
Public Class Character_Status
    Private chara1, chara2, chara3 As Character
    Public Sub New()
        chara1 = New Character
        chara2 = New Character
        chara3 = New Character

        Chara1_info.Jump = 16
        Chara2_info.Jump = 16
        Chara3_info.Jump = 10
        Chara1_info.HP = 100
        Chara2_info.HP = 100
        Chara3_info.HP = 100
        Chara1_info.Defence = 10
        Chara2_info.Defence = 13
        Chara3_info.Defence = 20
        Chara1_info.magic_power = 20
        Chara2_info.magic_power = 15
        Chara3_info.magic_power = 30
    End Sub
    Public Property Chara1_info() As Character
        Get
            Return chara1
        End Get
        Set(ByVal Value As Character)
            chara1 = Value
        End Set
    End Property
    Public Property Chara2_info() As Character
        Get
            Return chara2
        End Get
        Set(ByVal Value As Character)
            chara2 = Value
        End Set
    End Property
    Public Property Chara3_info() As Character
        Get
            Return chara3
        End Get
        Set(ByVal Value As Character)
            chara3 = Value
        End Set
    End Property


End Class
