''' <summary>
''' Monster keeps an 11×11 grid of monster cells that scrolls the way Map's does. Monsters shifts
''' the grid and clears row 10 only when t \ 2 changes, then marks lanes in row 10 as Distance
''' passes fixed milestones. PO decides when a milestone has been crossed.
''' </summary>
Public Class Monster
    Private pppp As Integer
    Private mon_c As Integer
    Private Slime As New Slime

    Private m(10, 10) As Integer
    Private t2 As Integer = 0

    Private chara As New Character
    Private ddist As Integer
    Private d As Integer

    Public Sub New()
        Dim i, j As Integer
        For i = 0 To 10
            For j = 0 To 10
                Me.m(i, j) = 0
            Next
        Next
    End Sub
    Public Sub Monsters(ByVal distance As Integer, ByVal t As Integer, ByVal charas As Character)
        Dim i As Integer
        ddist = distance
        chara = charas
        ' Values of t such as 10 and 11 both give 5, so the grid shifts on every other tick.
        If Not t2 = (t \ 2) Then

            Monster_Move()
            t2 = t \ 2
            For i = 0 To 10
                Me.m(i, 10) = 0
            Next


        End If
        If PO(200) Then
            Me.m(3, 10) = 1
        End If
        If PO(700) Then
            Me.m(5, 10) = 1
        End If

        If PO(900) Then
            Me.m(3, 10) = 1
        End If

        If PO(1500) Then
            Me.m(3, 10) = 1
        End If

        ' These milestones are 2000, 2360, … up to 9200, each in lane i Mod 10, so i = 10 wraps to
        ' lane 0.
        For i = 0 To 20
            If PO(2000 + 360 * i) Then
                Me.m(i Mod 10, 10) = 1
            End If
        Next


    End Sub
    Public Property Monster_Position(ByVal x As Integer, ByVal y As Integer) As Integer
        Get
            Return Me.m(x, y)
        End Get
        Set(ByVal Value As Integer)
            Me.m(x, y) = Value
        End Set
    End Property
    Public Sub Monster_Move()
        Dim i, j As Integer
        For i = 0 To 10
            For j = 0 To 9
                Me.m(i, j) = Me.m(i, j + 1)
            Next

        Next

    End Sub

    Public Function PO(ByVal dist As Integer) As Boolean
        ' This is true on the tick when Distance's last step of Speed crossed dist. For example,
        ' ddist 205 with Speed 8 starts at 197, which is below 200, and ends at 205, which reaches
        ' it. With Speed 0 it is never true.
        If ddist - chara.Speed < dist And ddist >= dist Then
            Return True
        Else
            Return False
        End If
    End Function
End Class
