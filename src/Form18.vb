''' <summary>
''' Example window that Form12's Button7 opens; its class body is empty.
''' </summary>
Public Class Form18

End Class
