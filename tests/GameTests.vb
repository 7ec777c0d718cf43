''' <summary>
''' The game's classes joined as Form1 joins them: a tick is Timer1_Action, then the repaint's
''' Drawings, here onto a Bitmap.
''' </summary>
Public Class Game
    ''' <summary>
    ''' PAct1 is built from this same instance and Tick passes it again to Timer1_Action, so the
    ''' restart test replaces this field and then rebuilds PAct1 as well.
    ''' </summary>
    Public drawings As New Drawing
    Public chara_status As New Character_Status
    Public Bg_Img As New Bg_image
    ''' <summary>
    ''' Field initializers run in declaration order, so drawings, Bg_Img and chara_status already
    ''' exist when PAct1 is constructed from them.
    ''' </summary>
    Public PAct1 As New PAction1(drawings, Bg_Img, chara_status)
    Public canvas As New Bitmap(400, 300)

    Public Sub New()
        ' Chara reads the character back through drawings, so after a switch key it returns
        ' whichever Chara_info drawings now holds, not always Chara1_info.
        drawings.Chara_Info = chara_status.Chara1_info
    End Sub
    Public Function Chara() As Character
        Return drawings.Chara_Info
    End Function
    ''' <summary>
    ''' Each step runs the timer logic first and then paints onto canvas, so pixel checks see the
    ''' state after the last tick; an n below 1 runs nothing.
    ''' </summary>
    Public Sub Tick(Optional ByVal n As Integer = 1)
        For i As Integer = 1 To n
            PAct1.Timer1_Action(drawings)
            Using g As Graphics = Graphics.FromImage(canvas)
                drawings.Drawings(g)
            End Using
        Next
    End Sub
    Public Sub Press(ByVal k As Keys)
        PAct1.Key_down(New KeyEventArgs(k))
    End Sub
    Public Sub Release(ByVal k As Keys)
        PAct1.Key_up(New KeyEventArgs(k))
    End Sub
End Class

Public Class GameTests
    ''' <summary>
    ''' xUnit creates a new GameTests instance for each Fact, so every test starts from a fresh
    ''' Game.
    ''' </summary>
    Private game As New Game

    <Fact>
    Public Sub Start_LoadsTheBackground()
        game.PAct1.bg_image()
        Assert.Equal(New Size(400, 300), game.Bg_Img.image_select.Size)
    End Sub

    <Fact>
    Public Sub Moving_FiveATick_Within0To360()
        game.Press(Keys.Left)
        game.Tick()
        Assert.Equal(175, game.Chara.Position_X)
        game.Tick(40)
        Assert.Equal(0, game.Chara.Position_X)
        game.Release(Keys.Left)
        game.Press(Keys.Right)
        game.Tick(80)
        Assert.Equal(360, game.Chara.Position_X)
    End Sub

    <Fact>
    Public Sub Speed_UpThreeTicksRaises_DownLowers_DistanceGrows()
        game.Press(Keys.Up)
        game.Tick(2)
        Assert.Equal(0, game.Chara.Speed)
        game.Tick()
        Assert.Equal(1, game.Chara.Speed)
        Assert.Equal(1, game.drawings.Distance)
        game.Tick(30)
        Assert.Equal(8, game.Chara.Speed)
        game.Release(Keys.Up)
        game.Press(Keys.Down)
        Dim d As Integer = game.drawings.Distance
        game.Tick(3)
        Assert.Equal(7, game.Chara.Speed)
        Assert.Equal(d + 8 + 8 + 7, game.drawings.Distance)
    End Sub

    <Fact>
    Public Sub Jump_SpaceLiftsAndTheCharacterLands()
        ' One tick runs before Space; the jump reaches height 16 in a single tick and lands 11
        ' ticks later with Vy back at 0.
        game.Tick()
        game.Press(Keys.Space)
        game.Tick()
        game.Release(Keys.Space)
        Assert.Equal(16, game.Chara.Position_H)
        game.Tick(11)
        Assert.Equal(0, game.Chara.Position_H)
        Assert.Equal(0, game.Chara.Vy)
    End Sub

    <Fact>
    Public Sub MagicQ_HealsCappedAt100_SpendsAndRefillsTheGauge()
        game.Chara.HP = 50
        game.Press(Keys.Q)
        Assert.Equal(80, game.Chara.HP)
        Assert.Equal(0, game.Chara.magic_value)
        game.Chara.HP = 50
        game.Press(Keys.Q)
        Assert.Equal(50, game.Chara.HP)
        game.Chara.magic_value = 8
        game.Chara.HP = 90
        game.Press(Keys.Q)
        Assert.Equal(100, game.Chara.HP)
        For i As Integer = 1 To 21
            game.PAct1.Timer1_Action(game.drawings)
        Next
        Assert.Equal(1, game.Chara.magic_value)
    End Sub

    <Fact>
    Public Sub MagicW_RaisesJumpByHalfFor100Ticks()
        game.Tick()
        game.Press(Keys.W)
        Assert.Equal(0, game.Chara.magic_value2)
        game.Tick(2)
        Assert.Equal(24, game.Chara.Jump_now)
        game.Tick(100)
        Assert.Equal(16, game.Chara.Jump_now)
    End Sub

    <Fact>
    Public Sub MagicE_AddsDefenceFor150Ticks()
        game.Press(Keys.E)
        game.Tick(2)
        Assert.Equal(12, game.Chara.Defence_Now)
        game.Tick(150)
        Assert.Equal(10, game.Chara.Defence_Now)
    End Sub

    <Fact>
    Public Sub Switching_KeepsPositionAndSpeed_TakesDefenceAndJump()
        game.Tick()
        game.Chara.Position_X = 100
        game.Chara.Speed = 5
        game.Press(Keys.D3)
        game.Tick()
        Assert.Same(game.chara_status.Chara3_info, game.Chara)
        Assert.Equal(100, game.Chara.Position_X)
        Assert.Equal(5, game.Chara.Speed)
        Assert.Equal(20, game.Chara.Defence_Now)
        Assert.Equal(10, game.Chara.Jump_now)
        game.Press(Keys.D2)
        game.Tick()
        Assert.Equal(13, game.Chara.Defence_Now)
    End Sub

    <Fact>
    Public Sub Escape_PausesAndTheNextEscapeResumes()
        game.Press(Keys.Escape)
        Assert.False(game.PAct1.time_Act)
        game.Release(Keys.Escape)
        game.Press(Keys.Escape)
        Assert.True(game.PAct1.time_Act)
    End Sub

    <Fact>
    Public Sub Field_AStoneFromColumn10ReachesColumn0TenTicksLater()
        ' The indexer reads field cells; Distance 40 puts a stone in column 10 of row 0, drawn
        ' gray near the top, while the yellow pixel sits near the bottom middle.
        game.drawings.Distance = 40
        game.Tick()
        Assert.Equal(1, game.drawings(0, 10))
        Assert.Equal(Color.Gray.ToArgb(), game.canvas.GetPixel(20, 13).ToArgb())
        Assert.Equal(Color.Yellow.ToArgb(), game.canvas.GetPixel(200, 283).ToArgb())
        game.drawings.Distance = 41
        ' The stone must still be absent from column 0 after nine ticks and present after the
        ' tenth.
        game.Tick(9)
        Assert.Equal(0, game.drawings(0, 0))
        game.Tick()
        Assert.Equal(1, game.drawings(0, 0))
    End Sub

    <Fact>
    Public Sub Field_AMonsterAppearsInLane3WhenDistancePasses200()
        ' Distance 195 plus speed 5 passes 200, which places a monster in lane 3 at column 10.
        game.drawings.Distance = 195
        game.Chara.Speed = 5
        game.Tick()
        Assert.Equal(1, game.drawings.Monster_Pos(3, 10))
    End Sub

    <Fact>
    Public Sub Field_Distance10000IsTheGoal()
        ' 9999 is not yet the goal; 10000 sets goal_v.
        game.drawings.Distance = 9999
        game.Tick()
        Assert.False(game.drawings.map_info.goal_v)
        game.drawings.Distance = 10000
        game.Tick()
        Assert.True(game.drawings.map_info.goal_v)
    End Sub

    <Fact>
    Public Sub Hits_StoneAndMonsterInTheLaneEachCost30LessDefenceNow()
        ' With defence 12 after two steps, a stone and a monster in lane 4, column 0 each cost 30
        ' - 12 = 18, leaving 64.
        game.Press(Keys.E)
        game.PAct1.Timer1_Action(game.drawings)
        game.PAct1.Timer1_Action(game.drawings)
        game.drawings(4, 0) = 1
        game.drawings.Monster_Pos(4, 0) = 1
        game.PAct1.Timer1_Action(game.drawings)
        Assert.Equal(100 - 18 - 18, game.Chara.HP)
    End Sub

    <Fact>
    Public Sub Hits_NothingInTheAirOrInAnotherLane()
        ' Lane 3 is not the character's lane, and a height of 10 clears a stone in lane 4.
        game.drawings(3, 0) = 1
        game.PAct1.Timer1_Action(game.drawings)
        Assert.Equal(100, game.Chara.HP)
        game.drawings(4, 0) = 1
        game.Chara.Position_H = 10
        game.PAct1.Timer1_Action(game.drawings)
        Assert.Equal(100, game.Chara.HP)
    End Sub

    <Fact>
    Public Sub Hits_AfterARestartTheFirstTickUsesDefence()
        ' The fresh Drawing and PAction1 reuse chara_status, and the first step already applies
        ' defence 10: 30 - 10 = 20 damage, leaving 80.
        game.drawings = New Drawing
        game.drawings.Chara_Info = game.chara_status.Chara1_info
        game.PAct1 = New PAction1(game.drawings, game.Bg_Img, game.chara_status)
        game.drawings(4, 0) = 1
        game.PAct1.Timer1_Action(game.drawings)
        Assert.Equal(80, game.Chara.HP)
    End Sub

    <Fact>
    Public Sub Button_AClickAnywhereInsideTheSquareCounts()
        ' The button is placed at 40, 140; 55, 169 counts as inside and 70, 150 as outside.
        Dim b As New bottun(Graphics.FromImage(game.canvas), 40, 140, 1)
        Assert.True(b.Click(55, 169))
        Assert.False(b.Click(70, 150))
    End Sub
End Class
