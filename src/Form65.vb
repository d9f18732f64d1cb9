''' <summary>
''' Runs a timed drill of the multiplication table, starting at 1×1 and stepping the second factor
''' from 1 to 9 before raising the first. Mondai draws the next question into PictureBox1 and
''' advances the factors. Kaitou marks the typed answer against kota, draws ○ or × into PictureBox2
''' and appends a padded line to Form61's RichTextBox1. The flags chan and chanok decide whether
''' Button1, Escape or another answer press moves on to a new question. The stopwatch starts with
''' the first question, and Restart clears the counters, arrays and images.
''' </summary>
Public Class Form65
    Dim img As New Bitmap(170, 170)
    Dim g As Graphics = Graphics.FromImage(img)

    Dim img1 As New Bitmap(730, 200)
    Dim g1 As Graphics = Graphics.FromImage(img1)

    Dim sw As New Stopwatch()
    Dim fntk As New Font("ＭＳ ゴシック", 120)
    Dim fnt As New Font("ＭＳ Ｐゴシック", 100)
    Dim rnd As New Random()

    ''' <summary>
    ''' ss and hh hold the two factors of the next question to ask, while kota is the product of the
    ''' question now on screen.
    ''' </summary>
    Public ss, hh, kota, inkota As Integer
    Public sst, hht, maru As String
    ''' <summary>
    ''' chan allows a new question to be drawn; chanok is set only after a correct answer, so the
    ''' next Kaitou call moves on instead of marking again.
    ''' </summary>
    Dim chan, chanok, choufuku As Boolean
    Public mondaisu, seitousu As Integer
    ''' <summary>
    ''' Slot n holds question n as text and gdatakai(n) holds its product; slot 0 stays empty, so
    ''' 101 slots are enough for the 81 facts.
    ''' </summary>
    Public gdata(100) As String
    Public gdatakai(100) As Integer


    Sub Mondai()
        choufuku = False
        ' Repeats while the new question text matches one already stored in slots 0 through
        ' mondaisu.
        Do
            choufuku = False
            sst = ss.ToString : hht = hh.ToString
            gdata(mondaisu + 1) = sst & "×" & hht
            For i = 0 To mondaisu
                If gdata(i) = gdata(mondaisu + 1) Then choufuku = True
            Next
        Loop While choufuku = True

        g.FillRectangle(Brushes.White, 0, 0, 170, 170)
        PictureBox2.Image = img
        g1.FillRectangle(Brushes.White, 0, 0, 730, 200)
        ' The product is stored before mondaisu is raised, so it lands in the same slot as the
        ' question text.
        kota = ss * hh : gdatakai(mondaisu + 1) = kota
        g1.DrawString(gdata(mondaisu + 1), fnt, Brushes.Black, 50, 40)
        PictureBox1.Image = img1
        TextBox1.Text = ""
        TextBox1.Focus()
        chan = False : chanok = False
        mondaisu = mondaisu + 1
        ' After 1×9, hh wraps to 1 and ss becomes 2, so the next question is 2×1.
        hh = hh + 1
        If hh = 10 Then
            hh = 1
            ss = ss + 1
        End If

        Label4.Text = "問題数：" & mondaisu.ToString

        ' Timing starts only with the first question, and the 10 ms interval is fine enough to
        ' show hundredths.
        If mondaisu = 1 Then
            sw.Start
            Timer1.Interval = 10
            Timer1.Enabled = True
        End If

    End Sub
    Sub Restart()
        ' Reopens Form61 at the top-left corner of the screen before a new round.
        Form61.Close()
        Form61.Show()
        Form61.Top = 0 : Form61.Left = 0

        ' With chan set, the next Button1 or Escape press draws 1×1.
        chan = True : chanok = False
        mondaisu = 0 : seitousu = 0
        Label4.Text = "問題数" : Label5.Text = "正答数" : Label6.Text = "時間 00:00.00"

        Label6.ForeColor = Color.Black
        sw.Reset() : Timer1.Enabled = False
        ss = 1 : hh = 1
        For i = 0 To 100
            gdata(i) = "" : gdatakai(i) = 0
        Next
        g.FillRectangle(Brushes.White, 0, 0, 170, 170)
        PictureBox2.Image = img
        g1.FillRectangle(Brushes.White, 0, 0, 730, 200)
        PictureBox1.Image = img1
        TextBox1.Focus()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Restart()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        For i = 0 To 100
            gdata(i) = "" : gdatakai(i) = 0
        Next
        ' Fills slots 1 to 81 with every fact; for example, i=3 and j=4 go to slot 9*2+4 = 22 as
        ' "3×4" with 12.
        For i = 1 To 9
            For j = 1 To 9
                gdata(9 * (i - 1) + j) = i.ToString & "×" & j.ToString
                gdatakai(9 * (i - 1) + j) = i * j
            Next
        Next

        Form66.Close()
        Form66.Show()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' Draws a question only when chan is set; otherwise focus returns to the answer box.
        If chan = True Then
            Mondai()
        Else
            TextBox1.Focus()
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Kaitou()
    End Sub
    Sub Kaitou()
        Dim kuuhakusu, kaitouti As Integer
        Dim kuuhaku As String = ""

        ' After a correct answer, pressing answer again shows the next question rather than
        ' marking the same one twice.
        If chanok = True Then
            chan = True : Mondai()
        Else
            ' An answer before the first question since load or reset is not marked.
            If TextBox1.Text = "" Or mondaisu = 0 Then
                TextBox1.Focus()
            Else
                ' Text that is not a whole number (a lone sign, "3-", too many digits) cannot be
                ' parsed, so it is treated like an empty box.
                If Not Integer.TryParse(TextBox1.Text, kaitouti) Then
                    TextBox1.Focus()
                Else
                    If TextBox1.Text <> "" Then
                        ' A retry wipes the mark of the last try first.
                        g.FillRectangle(Brushes.White, 0, 0, 170, 170)
                        If kaitouti = kota Then
                            g.DrawString("○", fntk, Brushes.Red, -23, 5)
                            maru = "○" : seitousu = seitousu + 1
                            Label5.Text = "正答数：" & seitousu.ToString
                            chanok = True
                        Else
                            g.DrawString("×", fntk, Brushes.Red, -23, 5)
                            maru = "×"
                        End If
                    End If

                    ' Pads the log line to a fixed width: for 3×4=12 the counted text "34=12" has
                    ' 5 characters, which gives 11 spaces before the mark.
                    kuuhakusu = 16 - (sst & hht & "=" & TextBox1.Text).Length
                    For k = 1 To kuuhakusu
                        kuuhaku = kuuhaku & " "
                    Next
                    Form61.RichTextBox1.Text = Form61.RichTextBox1.Text & sst & "×" & hht & "=" & TextBox1.Text & kuuhaku & maru & vbCrLf
                    PictureBox2.Image = img
                    ' Any marked answer lets a new question be drawn, and a wrong one can still be
                    ' retried because chanok stays False.
                    chan = True
                    TextBox1.Text = ""

                    ' The 81st question ends the round by stopping the clock, showing a message
                    ' and then resetting.
                    If mondaisu >= 81 Then
                        sw.Stop() : Timer1.Enabled = False
                        Label6.ForeColor = Color.Red
                        MessageBox.Show("九九が全て終了しました!" & vbCr & vbCr & "リセットします。")
                        Restart()
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso e.KeyChar <> ControlChars.Back AndAlso e.KeyChar <> "+"c AndAlso e.KeyChar <> "-"c Then
            ' 上記以外の文字が入った場合は、入られないようにする
            e.Handled = True
        End If
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' For example, 83,456 ms elapsed shows as 01:23.45, since 456 \ 10 = 45.
        Label6.Text = "時間 " & sw.Elapsed.Minutes.ToString("00") & ":" & sw.Elapsed.Seconds.ToString("00") & "." & (sw.Elapsed.Milliseconds \ 10).ToString("00")
    End Sub

    ''' <summary>
    ''' Sets the same starting state that Restart sets, but leaves the stopwatch, labels and images
    ''' untouched.
    ''' </summary>
    Private Sub Form65_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Form61.Close()
        Form61.Show()
        Form61.Top = 0 : Form61.Left = 0
        chan = True : chanok = False
        ss = 1 : hh = 1
        mondaisu = 0 : seitousu = 0
        For i = 0 To 100
            gdata(i) = "" : gdatakai(i) = 0
        Next

    End Sub

    Private Sub TextBox1_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles TextBox1.PreviewKeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter marks only a box that has text in it, and Escape skips to a new question
                ' only when chan allows one.
                If TextBox1.Text <> "" Then
                    Kaitou()
                End If
            Case Keys.Escape
                If chan = True Then
                    Mondai()
                End If
        End Select
    End Sub
End Class
