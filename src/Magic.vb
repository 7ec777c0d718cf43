''' <summary>
''' magic_action(num) builds a Magic from the ability code in slot num (magic_cap1..3), stores that
''' ability's duration in magic_e_t1..3, and applies the effect with magic_select. PAction1 calls
''' magic_effective once per tick; it counts each duration down, and magic_end then clears the jump
''' and defence flags once no slot holding that ability has time left. Magic maps ability codes to
''' behaviour: 1 heals at once, 2 sets the jump flag and 3 sets the defence flag. Coefficient later
''' turns those flags into numbers.
''' </summary>
Public Class Magic_Action
    Private magic_p(10, 10) As Integer
    Private chara As New Character
    Private drawingss As New Drawing
    Private magic As Magic
    Public Sub magic_action(ByVal num As Integer, ByVal drawings As Drawing)

        drawingss = drawings
        ' chara_info reads this field, so magic_effective and magic_end work on the Character
        ' captured by the most recent magic_action call.
        chara = drawingss.Chara_Info
        If num = 1 Then
            magic = New Magic(chara_info.magic_cap1, drawingss)
            chara_info.magic_e_t1 = magic.Magic_effect_time()

        End If
        If num = 2 Then
            magic = New Magic(chara_info.magic_cap2, drawingss)
            chara_info.magic_e_t2 = magic.Magic_effect_time()

        End If
        If num = 3 Then
            magic = New Magic(chara_info.magic_cap3, drawingss)
            chara_info.magic_e_t3 = magic.Magic_effect_time()

        End If


        magic.magic_select()

    End Sub
    Public Sub magic_effective()

        If chara_info.magic_e_t1 > 0 Then
            chara_info.magic_e_t1 -= 1
        End If
        If chara_info.magic_e_t2 > 0 Then
            chara_info.magic_e_t2 -= 1
        End If
        If chara_info.magic_e_t3 > 0 Then
            chara_info.magic_e_t3 -= 1
        End If
        magic_end()

    End Sub
    Public Sub magic_end()
        ' In VB, And binds tighter than Or, so each pair reads "slot n has time left and holds
        ' ability 2". The empty Then keeps the flag; otherwise it is cleared. If slot 2 holds
        ' ability 2 with magic_e_t2 at 1, the flag survives, and it is cleared after the next
        ' decrement brings the count to 0.
        If chara_info.magic_e_t1 > 0 And chara_info.magic_cap1 = 2 Or chara_info.magic_e_t2 > 0 And chara_info.magic_cap2 = 2 Or chara_info.magic_e_t3 > 0 And chara_info.magic_cap3 = 2 Then
        Else
            chara_info.magic_jump = 0
        End If
        If chara_info.magic_e_t1 > 0 And chara_info.magic_cap1 = 3 Or chara_info.magic_e_t2 > 0 And chara_info.magic_cap2 = 3 Or chara_info.magic_e_t3 > 0 And chara_info.magic_cap3 = 3 Then
        Else
            chara_info.magic_defence = 0
        End If

    End Sub
    Public Property magic_Pos(ByVal x As Integer, ByVal y As Integer) As Integer
        Get
            Return Me.magic_p(x, y)
        End Get
        Set(ByVal value As Integer)
            Me.magic_p(x, y) = value
        End Set
    End Property
    Public Property chara_info() As Character
        Get
            Return chara
        End Get
        Set(ByVal value As Character)
            chara = value
        End Set
    End Property
End Class
''' <summary>
''' Magic holds one ability code m and the Drawing it acts on; it supplies the duration, the effect
''' and the charge value for that code.
''' </summary>
Public Class Magic
    Private m As Integer
    Private drawings As New Drawing
    Private jamp_p As Integer

    Public Sub New(ByVal a As Integer, ByVal drawing As Drawing)
        m = a
        drawings = drawing
    End Sub
    ''' <summary>
    ''' Durations are in timer ticks. Healing is instant, so code 1 returns 0, code 2 returns 100
    ''' and code 3 returns 150.
    ''' </summary>
    Public Function Magic_effect_time()
        If m = 1 Then
            Return 0
        ElseIf m = 2 Then
            Return 100
        ElseIf m = 3 Then
            Return 150
        Else
            Return 0
        End If
    End Function
    Public Sub magic_select()
        If m = 1 Then
            ' Healing adds 30 with a cap of 100: HP 65 becomes 95, while HP 70 or 80 becomes 100.
            If drawings.Chara_Info.HP < 70 Then
                drawings.Chara_Info.HP += 30
            Else
                drawings.Chara_Info.HP = 100
            End If
        ElseIf m = 2 Then

            drawings.Chara_Info.magic_jump = 1

        ElseIf m = 3 Then
            drawings.Chara_Info.magic_defence = 1
        End If
    End Sub
    Public Function magic_charge()
        If m = 1 Then
            Return 20
        ElseIf m = 2 Then
            Return 60
        ElseIf m = 3 Then
            Return 80
        End If
    End Function
End Class
