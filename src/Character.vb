''' <summary>
''' Plain data record for one player character, with public fields that other classes read and write
''' directly; only Position_X (180), Jump (16), the three magic_cap fields (1, 2, 3) and the three
''' magic_value fields (8) start nonzero.
''' </summary>
Public Class Character
    Public Position_X As Integer = 180
    Public Position_Y As Integer
    Public State As Integer
    Public Speed As Integer
    Public Vy As Integer
    Public Position_H As Integer
    Public HP As Integer

    Public Jump As Integer = 16
    Public Jump_now As Integer
    Public magic_jump As Integer

    Public magic_cap1 As Integer = 1
    Public magic_cap2 As Integer = 2
    Public magic_cap3 As Integer = 3
    Public magic_e_t1 As Integer
    Public magic_e_t2 As Integer
    Public magic_e_t3 As Integer
    Public magic_value As Integer = 8
    Public magic_value2 As Integer = 8
    Public magic_value3 As Integer = 8
    Public magic_defence As Integer
    Public exp As Integer
    Public magic_power As Integer
    Public Defence As Integer


    Public Defence_Now As Integer
    Public MHP As Integer
End Class
