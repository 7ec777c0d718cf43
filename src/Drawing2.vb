' Paints two 30x30 buttons, a red one at (40, 140) and a blue one at (100, 140), onto a supplied
' Graphics; each bottun also keeps its own bounds for a hit test.
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Windows.Forms
Public Class Drawing2_Set
    Public Sub drawings(ByVal g As Graphics)
        Dim bottun1 As bottun = New bottun(g, 40, 140, 1)
        Dim bottun2 As bottun = New bottun(g, 100, 140, 2)

        bottun1.setting()
        bottun2.setting()

    End Sub
End Class

Public Class bottun

    Private gg As Graphics
    Private rect As Rectangle
    Private x As Integer
    Private y As Integer
    Private bottun_type As Integer
    Public Sub New(ByVal g As Graphics, ByVal xx As Integer, ByVal yy As Integer, ByVal type As Integer)
        gg = g
        x = xx
        y = yy
        bottun_type = type
    End Sub
    Public Sub setting()

        Dim b As Brush
        rect = New Rectangle(x, y, 30, 30)
        If bottun_type = 1 Then
            b = Brushes.Red

        ElseIf bottun_type = 2 Then
            b = Brushes.Blue
        End If
        gg.FillRectangle(b, Me.rect)
    End Sub
    Public Function Click(ByVal xx As Integer, ByVal yy As Integer) As Boolean
        ' The test is half-open: for the button at x 40, clicks at 40 through 69 hit and 70
        ' misses; And evaluates every comparison rather than stopping early.
        If xx >= x And xx < x + 30 And yy >= y And yy < y + 30 Then
            Return True
        Else
            Return False
        End If
    End Function

End Class
