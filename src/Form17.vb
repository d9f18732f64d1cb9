''' <summary>
''' Example window that Form11's Button7 opens; its class body is empty.
''' </summary>
Public Class Form17

End Class
