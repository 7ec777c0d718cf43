''' <summary>
''' Owns the shared state: one Character, two 11-by-11 grids (indices 0 to 10) for stones and
''' monsters, and the Distance and Times counters, which Drawings reads but leaves to the caller to
''' advance. Each Drawings call lets Map and Monster update from those counters and the character,
''' copies their grids in, and paints every cell holding 1, so the grids Collide reads are only as
''' fresh as the last paint. Map_tip is the default property, making drawing(x, y) the stone grid.
''' Cell (3, 0) fills from (120, 270); a character at Position_X 120 and Position_H 0 covers the
''' same 40x27 box.
''' </summary>
Public Class Drawing
    Private Chara As Character
    Private map_state(,), monster_p(,) As Integer
    Private mTime, mDistance As Integer
    Private map As Map
    Private monster As Monster
    Private coef As Coefficient
    Public Sub New()
        Chara = New Character
        map = New Map
        monster = New Monster
        coef = New Coefficient
        ReDim map_state(10, 10)
        ReDim monster_p(10, 10)
    End Sub
    ''' <summary>
    ''' Moves the course one tick, copies both grids for Collide and draws the 400x300 field:
    ''' lane x is 40 pixels wide from x * 40, column 10 at the top and column 0 at the bottom.
    ''' </summary>
    Public Sub Drawings(ByVal g As Graphics)
        Dim i, j As Integer
        map.Map_Slide(Distance, Chara_Info)
        monster.Monsters(Distance, Times, Chara_Info)
        ' The last monster spawns at 9200.
        If Distance >= 10000 Then
            map.goal()
        End If
        For i = 0 To 10
            For j = 0 To 10
                Map_tip(i, j) = map.map_info(i, j)
                Monster_Pos(i, j) = monster.Monster_Position(i, j)
                If Map_tip(i, j) = 1 Then
                    g.FillEllipse(Brushes.Gray, i * 40, (10 - j) * 27, 40, 27)
                End If
                If Monster_Pos(i, j) = 1 Then
                    g.FillRectangle(Brushes.Red, i * 40, (10 - j) * 27, 40, 27)
                End If
            Next
        Next
        g.FillRectangle(Brushes.Yellow, Chara_Info.Position_X, 270 - Chara_Info.Position_H, 40, 27)
    End Sub
    Public Property Chara_Info() As Character
        Get
            Return Chara
        End Get
        Set(ByVal Value As Character)
            Chara = Value
        End Set
    End Property
    Public Property Times() As Integer
        Get
            Return mTime
        End Get
        Set(ByVal Value As Integer)
            mTime = Value
        End Set
    End Property
    Public Property Distance() As Integer
        Get
            Return mDistance
        End Get
        Set(ByVal Value As Integer)
            mDistance = Value
        End Set
    End Property

    Default Public Property Map_tip(ByVal x As Integer, ByVal y As Integer) As Integer
        Get
            Return map_state(x, y)
        End Get
        Set(ByVal Value As Integer)
            map_state(x, y) = Value
        End Set
    End Property
    Public Property Monster_Pos(ByVal x As Integer, ByVal y As Integer) As Integer
        Get
            Return monster_p(x, y)
        End Get
        Set(ByVal Value As Integer)
            monster_p(x, y) = Value
        End Set
    End Property
    Public Property Coefficients() As Coefficient
        Get
            Return coef
        End Get
        Set(ByVal Value As Coefficient)
            coef = Value
        End Set
    End Property

    Public Property map_info() As Map
        Get
            Return map
        End Get
        Set(ByVal Value As Map)
            map = Value
        End Set
    End Property
End Class
