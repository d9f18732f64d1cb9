''' <summary>
''' Log window of Form65, Form70 and Form71, written in its RichTextBox1.
''' </summary>
Public Class Form61

End Class
