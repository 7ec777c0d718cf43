Public Class Collide
    Private drawing_C As New Drawing
    Private d As Integer
    Private chara As New Character
    ''' <summary>
    ''' The argument replaces the Drawing created by the field initializer.
    ''' </summary>
    Public Sub New(ByVal drawings As Drawing)
        drawing_C = drawings
    End Sub
    ''' <summary>
    ''' Column 0 of the character's lane is where stones and monsters reach it; each costs
    ''' 30 - Defence_Now, and nothing hits in the air.
    ''' </summary>
    Public Sub Collide_Chara()
        Dim lane As Integer = Chara_Info.Position_X \ 40
        If Chara_Info.Position_H = 0 Then
            If drawing_C(lane, 0) = 1 Then
                Chara_Info.HP -= 30 - Chara_Info.Defence_Now
            End If
            If drawing_C.Monster_Pos(lane, 0) = 1 Then
                Chara_Info.HP -= 30 - Chara_Info.Defence_Now
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reads and writes the Drawing's character, so every holder of that Drawing sees the change.
    ''' </summary>
    Public Property Chara_Info() As Character
        Get
            Return drawing_C.Chara_Info
        End Get
        Set(ByVal Value As Character)
            drawing_C.Chara_Info = Value
        End Set
    End Property
End Class
