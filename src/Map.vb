''' <summary>
''' Map holds an 11×11 grid px(lane, depth), where depth 10 is the newest row. Map_Slide moves every
''' lane's cells one step toward depth 0 and then refills depth 10. Map_Stone first clears that row
''' and adds fixed stones; Map_Unfixed_Stone then adds stones on or near the character's lane. That
''' order matters, because running Map_Stone afterwards would erase those stones.
''' </summary>
Public Class Map
    Public goal_v As Boolean = False
    Private d As Integer
    Private px(10, 10) As Integer
    Private d2 As Integer
    Public Sub New()
        Dim i, j As Integer
        For i = 0 To 10
            For j = 0 To 10
                Me.px(i, j) = 0
            Next
        Next
        goal_v = False

        d2 = 0
    End Sub

    Public Sub Map_Stone(ByVal dist As Integer)
        Dim i, a As Integer

        For i = 0 To 10
            Me.px(i, 10) = 0
        Next
        ' A stone appears only when dist is a multiple of 40, and its lane depends on dist \ 50.
        ' For example, dist 200 gives a = 4, and 4 Mod 3 = 1, so the stone goes in lane 4.
        a = dist \ 50
        If dist Mod 40 = 0 Then
            If a Mod 3 = 0 Then
                Me.px(0, 10) = 1
            ElseIf a Mod 3 = 1 Then
                Me.px(4, 10) = 1
            Else
                Me.px(9, 10) = 1
            End If
        End If
    End Sub
    Public Sub Map_Slide(ByVal dist As Integer, ByVal charas As Character)
        Dim i, j As Integer
        For i = 0 To 10
            For j = 0 To 9
                Me.px(i, j) = Me.px(i, j + 1)
            Next
        Next
        Map_Stone(dist)
        Map_Unfixed_Stone(dist, charas)
    End Sub
    Public Function Map_Unfixed_Stone(ByVal dist As Integer, ByVal charas As Character) As Integer
        Dim i, f, g As Integer
        ' Lane f is X \ 40. Lane g is two lanes away, on a random side, but near an edge it is
        ' pushed inward: lanes 0 and 1 go right, lanes 8 and up go left. X = 360 gives f = 9 and g
        ' = 7.
        f = charas.Position_X \ 40
        Dim r As New System.Random()
        i = r.Next(2)
        If i = 0 Then
            If f <= 1 Then
                g = f + 2
            Else
                g = f - 2
            End If
        Else
            If f >= 8 Then
                g = f - 2
            Else
                g = f + 2
            End If
        End If

        If dist Mod 30 = 0 Then
            Me.px(f, 10) = 1
        End If
        If dist Mod 47 = 0 Then
            Me.px(g, 10) = 1
        End If

    End Function
    Public Function goal() As Boolean
        goal_v = True
    End Function
    Public Property map_info(ByVal x As Integer, ByVal y As Integer) As Integer
        Get
            Return Me.px(x, y)
        End Get
        Set(ByVal Value As Integer)
            Me.px(x, y) = Value
        End Set
    End Property
End Class
