''' <summary>
''' Log window of Form51, Form55 and Form58, written in its RichTextBox1.
''' </summary>
Public Class Form52

End Class
