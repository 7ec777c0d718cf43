' Keeps one background Image: image_setting(1) loads it from an embedded resource stream, and any
' other argument leaves the stored image unchanged.
Option Explicit On
Imports System.IO
Imports System.Reflection
Imports System.Drawing.Imaging
Public Class Bg_image
    Private img As Image
    Public Sub image_setting(ByVal x As Integer)
        If x = 1 Then
            Dim imgStream As Stream
            Dim asm As Assembly = Assembly.GetExecutingAssembly()
            ' Returns Nothing if the assembly embeds no resource under this exact name.
            imgStream = asm.GetManifestResourceStream("Rentedor.sample.jpg")
            image_select = Image.FromStream(imgStream)
        ElseIf x = 0 Then

        End If
    End Sub
    Public Property image_select() As Image
        Get
            Return img
        End Get
        Set(ByVal Value As Image)
            img = Value
        End Set
    End Property
End Class
