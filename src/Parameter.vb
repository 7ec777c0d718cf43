''' <summary>
''' Holds three public integer gauge values and has no behaviour.
''' </summary>
Public Class Parameter
    Public magic_value, magic_value2, magic_value3 As Integer
    Public Sub New()

    End Sub
End Class
