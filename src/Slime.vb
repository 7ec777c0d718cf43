''' <summary>
''' Stores one public integer P_X; Slime_Action accepts a value and does nothing.
''' </summary>
Public Class Slime
    Public P_X As Integer
    Public Sub New()
    End Sub

    Public Sub Slime_Action(ByVal x As Integer)


    End Sub

End Class
