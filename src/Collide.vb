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
