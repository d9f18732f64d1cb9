''' <summary>
''' Example window that Form21's Button7 opens; its class body is empty.
''' </summary>
Public Class Form25

End Class
