''' <summary>
''' The report that Form10 shows every ten questions: はい goes on, いいえ closes the game too.
''' </summary>
Public Class Form5

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Close()
        Form10.Close()
    End Sub
End Class
