''' <summary>
''' coefficient_change turns the character's magic flags into two coefficients that PAction1
''' applies. jamp_c multiplies Jump: it is 1.5 while magic_jump is 1 and 1.0 when it is 0. defence_c
''' adds magic_power \ 10 to Defence while magic_defence is 1, and adds 0 when it is 0. Any other
''' flag value leaves the previous coefficient unchanged.
''' </summary>
Public Class Coefficient
    Public jamp_c As Single
    Public defence_c As Integer
    Public Sub New()


    End Sub

    Public Sub coefficient_change(ByVal drawings As Drawing)

        If drawings.Chara_Info.magic_jump = 1 Then
            jamp_c = 1.5
        ElseIf drawings.Chara_Info.magic_jump = 0 Then
            jamp_c = 1.0
        End If

        If drawings.Chara_Info.magic_defence = 1 Then
            defence_c = drawings.Chara_Info.magic_power \ 10
        ElseIf drawings.Chara_Info.magic_defence = 0 Then
            defence_c = 0
        End If

    End Sub

End Class
