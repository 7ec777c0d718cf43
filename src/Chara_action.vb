''' <summary>
''' PAction1 moves and powers up the active character on each timer tick and from keyboard events,
''' working on a Drawing object that it shares with the caller. Key_down and Key_up mostly latch
''' flags. Timer1_Action reads those flags once per tick to steer, accelerate, jump, refill the
''' three magic gauges and add to Distance. Magic effects go through Magic_Action and then
''' Coefficient.coefficient_change, and PAction1 folds the resulting coefficients into Jump_now and
''' Defence_Now. Key_down uses the Drawing stored by the constructor or by the latest tick, so both
''' must refer to the object the game draws from. PAction2 exposes the same public members, but its
''' tick and key handlers are empty.
''' </summary>
Public Class PAction1
    Private drawings As New Drawing
    Private timer_key As Boolean
    Private P_up, P_down, P_left, P_right, P_Space As Boolean
    Private Left_Move_OK As Boolean = False
    Private Right_Move_OK As Boolean = False
    Private img As Image
    Private speed_counter As Integer = 0
    Private speed_counter2 As Integer = 0
    Private time_counter As Integer = 0
    Private time_value As Integer = 200
    Private magic_A As New Magic_Action
    Private bg_img As New Bg_image
    ''' <summary>
    ''' These are tick counters for the three gauges, in order magic_value, magic_value2 and
    ''' magic_value3; each one counts toward its own refill period.
    ''' </summary>
    Private magic_counter(2) As Integer
    Private pause_OK As Boolean = False
    ''' <summary>
    ''' This flag is only read and written through time_Act, which Key_down sets when Escape is
    ''' pressed.
    ''' </summary>
    Private time_OK As Boolean

    Private cha_status As Character_Status

    Public Sub New(ByVal drawing As Drawing, ByVal bg_image As Bg_image, ByVal chara_s As Character_Status)
        Dim i As Integer
        bg_img = bg_image
        cha_status = chara_s
        For i = 0 To 2
            magic_counter(i) = 0
        Next

        drawings = drawing
        ' The derived stats are computed here so they hold values before the first tick;
        ' Timer1_Action recomputes them every tick.
        drawings.Chara_Info.Defence_Now = drawings.Chara_Info.Defence + drawings.Coefficients.defence_c
        drawings.Chara_Info.Jump_now = drawings.Chara_Info.Jump * drawings.Coefficients.jamp_c

    End Sub

    ''' <summary>
    ''' Steps run in a fixed order: collision, gauge refill, derived stats, horizontal and speed
    ''' input, jump start, magic expiry with coefficient refresh, distance, then vertical motion.
    ''' Because the coefficients change after Jump_now and Defence_Now are computed, a magic effect
    ''' starting or ending shows in those stats one tick later.
    ''' </summary>
    Public Sub Timer1_Action(ByVal drawing As Drawing)

        'Value Announce
        drawings = drawing

        drawings.Times += 1

        ' A fresh Collide wraps the current Drawing every tick, so nothing kept on the instance
        ' survives to the next call.
        Dim Collide As New Collide(drawings)
        Collide.Collide_Chara()

        ' Each gauge gains one point when its counter has reached its period, and stops at 8. For
        ' example, the counter for gauge 1 runs 0 to 20, so a point takes 21 ticks and a full
        ' refill takes 168 ticks. Gauges 2 and 3 take 61 and 81 ticks per point.
        If drawings.Chara_Info.magic_value < 8 Then
            If magic_counter(0) = 20 Then
                drawings.Chara_Info.magic_value += 1
                magic_counter(0) = 0
            Else
                magic_counter(0) += 1
            End If
        End If

        If drawings.Chara_Info.magic_value2 < 8 Then
            If magic_counter(1) = 60 Then
                drawings.Chara_Info.magic_value2 += 1
                magic_counter(1) = 0
            Else
                magic_counter(1) += 1
            End If
        End If

        If drawings.Chara_Info.magic_value3 < 8 Then
            If magic_counter(2) = 80 Then
                drawings.Chara_Info.magic_value3 += 1
                magic_counter(2) = 0
            Else
                magic_counter(2) += 1
            End If
        End If

        drawings.Chara_Info.Defence_Now = drawings.Chara_Info.Defence + drawings.Coefficients.defence_c
        drawings.Chara_Info.Jump_now = drawings.Chara_Info.Jump * drawings.Coefficients.jamp_c

        'Movement
        If drawings.Chara_Info.Position_X > 0 Then
            Left_Move_OK = True
        End If
        If drawings.Chara_Info.Position_X < 360 Then
            Right_Move_OK = True
        End If

        If P_left And Left_Move_OK Then
            drawings.Chara_Info.Position_X -= 5
            Left_Move_OK = False
        End If
        If P_right And Right_Move_OK Then
            drawings.Chara_Info.Position_X += 5
            Right_Move_OK = False
        End If
        ' Holding Up or Down changes Speed by 1 every third tick, within 0..8. Releasing the key,
        ' or reaching the limit, resets that counter. Holding Up from Speed 0 reaches 8 after 24
        ' ticks. If both counters hit 3 on the same tick, only Up applies.
        If P_up And drawings.Chara_Info.Speed < 8 Then
            speed_counter += 1
        Else
            speed_counter = 0
        End If
        If P_down And drawings.Chara_Info.Speed > 0 Then
            speed_counter2 += 1
        Else
            speed_counter2 = 0
        End If

        If speed_counter = 3 Then
            drawings.Chara_Info.Speed += 1
            speed_counter = 0
        ElseIf speed_counter2 = 3 Then
            drawings.Chara_Info.Speed -= 1
            speed_counter2 = 0
        End If
        ' A jump can only start on the ground. P_Space stays true while Space is held, so the
        ' character jumps again on the tick after each landing.
        If P_Space And drawings.Chara_Info.Position_H = 0 Then
            drawings.Chara_Info.Vy = drawings.Chara_Info.Jump_now
        End If

        magic_A.magic_effective()
        drawings.Coefficients.coefficient_change(drawings)

        'Distance Calc
        If drawings.Chara_Info.Speed < 0 Then
            drawings.Chara_Info.Speed = 0
        End If
        drawings.Distance += drawings.Chara_Info.Speed

        'Position H,v

        drawings.Chara_Info.Position_H += drawings.Chara_Info.Vy
        If drawings.Chara_Info.Position_H > 0 Then
            ' Gravity takes 3 from Vy each airborne tick. With Jump_now 12 the heights run 12, 21,
            ' 27, 30, 30, 27, 21, 12, then 0, where Vy is also reset.
            drawings.Chara_Info.Vy -= 3
        Else
            drawings.Chara_Info.Position_H = 0
            drawings.Chara_Info.Vy = 0
        End If
    End Sub

    ''' <summary>
    ''' Magic fires on key down only when its gauge is exactly 8, and firing empties that gauge.
    ''' </summary>
    Public Sub Key_down(ByVal e As System.Windows.Forms.KeyEventArgs)
        'move
        If e.KeyCode = Keys.Left Then
            P_left = True
        End If
        If e.KeyCode = Keys.Right Then
            P_right = True
        End If
        If e.KeyCode = Keys.Up Then
            P_up = True
        End If
        If e.KeyCode = Keys.Down Then
            P_down = True
        End If
        'jump
        If e.KeyCode = Keys.Space And drawings.Chara_Info.Position_H = 0 Then
            P_Space = True
        End If
        'magic
        If e.KeyCode = Keys.Q And drawings.Chara_Info.magic_value = 8 Then
            magic_A.magic_action(1, drawings)
            drawings.Chara_Info.magic_value = 0
        End If
        If e.KeyCode = Keys.W And drawings.Chara_Info.magic_value2 = 8 Then
            magic_A.magic_action(2, drawings)
            drawings.Chara_Info.magic_value2 = 0
        End If
        If e.KeyCode = Keys.E And drawings.Chara_Info.magic_value3 = 8 Then
            magic_A.magic_action(3, drawings)
            drawings.Chara_Info.magic_value3 = 0
        End If
        'chara_change
        Dim i As Integer = drawings.Chara_Info.Position_X
        Dim j As Integer = drawings.Chara_Info.Speed
        If e.KeyCode = Keys.D1 Then
            drawings.Chara_Info = cha_status.Chara1_info
        End If
        If e.KeyCode = Keys.D2 Then
            drawings.Chara_Info = cha_status.Chara2_info
        End If
        If e.KeyCode = Keys.D3 Then
            drawings.Chara_Info = cha_status.Chara3_info


        End If
        drawings.Chara_Info.Position_X = i
        drawings.Chara_Info.Speed = j

        ' pause
        If e.KeyCode = Keys.Escape Then
            If pause_OK Then
                time_Act = True
            Else
                time_Act = False
            End If
        End If
    End Sub

    Public Sub Key_up(ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Up Then
            P_up = False
        End If
        If e.KeyCode = Keys.Down Then
            P_down = False
        End If

        If e.KeyCode = Keys.Left Then
            P_left = False
        End If
        If e.KeyCode = Keys.Right Then
            P_right = False
        End If
        If e.KeyCode = Keys.Space Then
            P_Space = False
        End If
        If e.KeyCode = Keys.Escape Then

            If pause_OK = True Then
                pause_OK = False

            ElseIf pause_OK = False Then
                pause_OK = True

            End If
        End If
    End Sub
    ''' <summary>
    ''' This selects background image set 1; PAction2 selects set 0.
    ''' </summary>
    Public Sub bg_image()
        bg_img.image_setting(1)
    End Sub
    Public Property time_Act() As Boolean
        Get
            Return time_OK
        End Get
        Set(ByVal Value As Boolean)
            time_OK = Value
        End Set
    End Property
End Class

''' <summary>
''' PAction2 mirrors the public members of PAction1, but its tick and key handlers do nothing, and
''' its bg_image requests image set 0.
''' </summary>
Public Class PAction2
    Private drawings As New Drawing
    Private bg_img As Bg_image
    Private time_Ok As Boolean
    Private cha_status As Character_Status

    Public Sub New(ByVal drawing As Drawing, ByVal bg_imgs As Bg_image, ByVal chara_s As Character_Status)
        drawings = drawing
        bg_img = bg_imgs
        cha_status = chara_s
    End Sub

    Public Sub Timer1_Action(ByVal drawing As Drawing)

    End Sub

    Public Sub key_down(ByVal e As System.Windows.Forms.KeyEventArgs)

    End Sub

    Public Sub key_up(ByVal e As System.Windows.Forms.KeyEventArgs)

    End Sub
    Public Sub bg_image()
        bg_img.image_setting(0)
    End Sub
    Public Property time_Act() As Boolean
        Get
            Return time_Ok
        End Get
        Set(ByVal Value As Boolean)
            time_Ok = Value
        End Set
    End Property
End Class

Public Class Chara_action

End Class
