''' <summary>
''' The report that Form11 shows every ten questions: はい goes on, いいえ closes the game too.
''' </summary>
Public Class Form6

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Close()
        Form11.Close()
    End Sub
End Class
