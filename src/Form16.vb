''' <summary>
''' Example window that Form10's Button7 opens; its class body is empty.
''' </summary>
Public Class Form16

End Class
