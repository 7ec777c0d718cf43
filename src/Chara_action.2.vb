''' <summary>
''' Declares no members; tick and key handling is in PAction1 and PAction2.
''' </summary>
Public Class Chara_action

End Class
