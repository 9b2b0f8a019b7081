''' <summary>
''' The DES object that UI defines. The framework's DES cannot be created; nothing calls a member of this one.
''' </summary>
Public Class DES
End Class
