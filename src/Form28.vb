''' <summary>
''' The report that Form21 shows every ten questions: はい goes on, いいえ closes the game too.
''' </summary>
Public Class Form28

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Close()
        Form21.Close()
    End Sub
End Class
