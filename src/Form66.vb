''' <summary>
''' Previews and prints the 81 problems that Form65 put in gdata(1..81), in table order, and then
''' an answer key from gdatakai on the following page.
''' </summary>
Public Class Form66
    Dim fnt As New Font("ＭＳ ゴシック", 10)
    Dim page As Integer

    Private Sub PrintDocument1_BeginPrint(sender As Object, e As Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        page = 0
    End Sub

    Private Sub PrintDocument1_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        page = page + 1
        Dim title As String = "九九練習(順)問題"
        If page = 2 Then title = "九九練習(順)解答"
        e.Graphics.DrawString(title, fnt, Brushes.Black, 40, 40)
        ' Slot 9*(i-1)+j holds i×j, so each row of the sheet is one step of the table.
        For n = 1 To 81
            Dim s As String = Form65.gdata(n) & "="
            If page = 2 Then s = s & Form65.gdatakai(n)
            e.Graphics.DrawString(s, fnt, Brushes.Black, 40 + ((n - 1) Mod 9) * 62, 100 + ((n - 1) \ 9) * 30)
        Next
        e.HasMorePages = (page = 1)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Mono's preview leaves its own print controller on the document; this one prints.
        PrintDocument1.PrintController = New Printing.StandardPrintController()
        PrintDocument1.Print()
    End Sub
End Class
