''' <summary>
''' Example window that Form20's Button7 opens; its class body is empty.
''' </summary>
Public Class Form19

End Class
