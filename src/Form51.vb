Public Class Form51
    ''' <summary>
    ''' Runs from the first question drawn after load or reset; Timer1_Tick reads it to show the
    ''' elapsed time and to check the report time typed in TextBox3.
    ''' </summary>
    Dim sw As New Stopwatch()
    ''' <summary>
    ''' A single 170×170 canvas. PictureBox3 shows it with the ○/× mark, and reset also assigns it
    ''' to PictureBox1 and PictureBox2, so all three can show the same drawing.
    ''' </summary>
    Dim img As New Bitmap(170, 170)
    Dim g As Graphics = Graphics.FromImage(img)
    Dim fnt As New Font("ＭＳ ゴシック", 120)
    Dim rnd As New Random
    ''' <summary>
    ''' ss and hh are the two operands of the current question, each from -13 to -1 or 1 to 13. kota
    ''' is their sum, the expected answer, from -26 to 26.
    ''' </summary>
    Public ss, hh, kota As Integer
    ''' <summary>
    ''' m1st and m2st are the operands as text. m2st always carries a sign ("+3" or "-3"), so
    ''' joining the two gives a readable expression such as "5+3" or "5-3".
    ''' </summary>
    Public maru, iniro, kotairo, m1st, m2st, monst As String
    Public inkota As Integer
    ''' <summary>
    ''' chan is True when a new question may be drawn; Mondai clears it and a marked answer sets it
    ''' again. chanok is True only after a correct answer, so the next Kaitou call moves on instead
    ''' of marking again.
    ''' </summary>
    Dim chan, chanok As Boolean
    ''' <summary>
    ''' mondaisu counts questions drawn, not attempts. seitousu counts correct answers, and a wrong
    ''' retry followed by a correct one adds only one.
    ''' </summary>
    Public mondaisu, seitousu As Integer

    Sub Mondai()
        ' While a question is still waiting for a marked answer, the call does nothing but return
        ' focus to the answer box.
        If chan = False Then
            TextBox1.Focus()
        Else
            ' Clears the previous ○/× mark from the shared canvas before the new question appears.
            g.FillRectangle(Brushes.White, 0, 0, PictureBox3.Width, PictureBox3.Height)
            PictureBox3.Image = img

            ' Next(1, 27) gives 1 to 26. Values 1–13 map to the operands 1 to 13, and values 14–26
            ' map to -1 to -13 (for example, 16 gives -3). The picture comes from Form4's
            ' PictureBox of the same number.
            Select Case rnd.Next(1, 27)    '乱数を発生
                Case 1
                    PictureBox1.Image = Form4.PictureBox1.Image
                    ss = 1
                    m1st = "1"
                Case 2
                    PictureBox1.Image = Form4.PictureBox2.Image
                    ss = 2
                    m1st = "2"
                Case 3
                    PictureBox1.Image = Form4.PictureBox3.Image
                    ss = 3
                    m1st = "3"
                Case 4
                    PictureBox1.Image = Form4.PictureBox4.Image
                    ss = 4
                    m1st = "4"
                Case 5
                    PictureBox1.Image = Form4.PictureBox5.Image
                    ss = 5
                    m1st = "5"
                Case 6
                    PictureBox1.Image = Form4.PictureBox6.Image
                    ss = 6
                    m1st = "6"
                Case 7
                    PictureBox1.Image = Form4.PictureBox7.Image
                    ss = 7
                    m1st = "7"
                Case 8
                    PictureBox1.Image = Form4.PictureBox8.Image
                    ss = 8
                    m1st = "8"
                Case 9
                    PictureBox1.Image = Form4.PictureBox9.Image
                    ss = 9
                    m1st = "9"
                Case 10
                    PictureBox1.Image = Form4.PictureBox10.Image
                    ss = 10
                    m1st = "10"
                Case 11
                    PictureBox1.Image = Form4.PictureBox11.Image
                    ss = 11
                    m1st = "11"
                Case 12
                    PictureBox1.Image = Form4.PictureBox12.Image
                    ss = 12
                    m1st = "12"
                Case 13
                    PictureBox1.Image = Form4.PictureBox13.Image
                    ss = 13
                    m1st = "13"
                Case 14
                    PictureBox1.Image = Form4.PictureBox14.Image
                    ss = -1
                    m1st = "-1"
                Case 15
                    PictureBox1.Image = Form4.PictureBox15.Image
                    ss = -2
                    m1st = "-2"
                Case 16
                    PictureBox1.Image = Form4.PictureBox16.Image
                    ss = -3
                    m1st = "-3"
                Case 17
                    PictureBox1.Image = Form4.PictureBox17.Image
                    ss = -4
                    m1st = "-4"
                Case 18
                    PictureBox1.Image = Form4.PictureBox18.Image
                    ss = -5
                    m1st = "-5"
                Case 19
                    PictureBox1.Image = Form4.PictureBox19.Image
                    ss = -6
                    m1st = "-6"
                Case 20
                    PictureBox1.Image = Form4.PictureBox20.Image
                    ss = -7
                    m1st = "-7"
                Case 21
                    PictureBox1.Image = Form4.PictureBox21.Image
                    ss = -8
                    m1st = "-8"
                Case 22
                    PictureBox1.Image = Form4.PictureBox22.Image
                    ss = -9
                    m1st = "-9"
                Case 23
                    PictureBox1.Image = Form4.PictureBox23.Image
                    ss = -10
                    m1st = "-10"
                Case 24
                    PictureBox1.Image = Form4.PictureBox24.Image
                    ss = -11
                    m1st = "-11"
                Case 25
                    PictureBox1.Image = Form4.PictureBox25.Image
                    ss = -12
                    m1st = "-12"
                Case 26
                    PictureBox1.Image = Form4.PictureBox26.Image
                    ss = -13
                    m1st = "-13"
            End Select

            ' The second operand uses the same mapping, but its text keeps an explicit "+" for
            ' positive values so it can follow the first operand directly.
            Select Case rnd.Next(1, 27)    '乱数を発生
                Case 1
                    PictureBox2.Image = Form4.PictureBox1.Image
                    hh = 1
                    m2st = "+1"
                Case 2
                    PictureBox2.Image = Form4.PictureBox2.Image
                    hh = 2
                    m2st = "+2"
                Case 3
                    PictureBox2.Image = Form4.PictureBox3.Image
                    hh = 3
                    m2st = "+3"
                Case 4
                    PictureBox2.Image = Form4.PictureBox4.Image
                    hh = 4
                    m2st = "+4"
                Case 5
                    PictureBox2.Image = Form4.PictureBox5.Image
                    hh = 5
                    m2st = "+5"
                Case 6
                    PictureBox2.Image = Form4.PictureBox6.Image
                    hh = 6
                    m2st = "+6"
                Case 7
                    PictureBox2.Image = Form4.PictureBox7.Image
                    hh = 7
                    m2st = "+7"
                Case 8
                    PictureBox2.Image = Form4.PictureBox8.Image
                    hh = 8
                    m2st = "+8"
                Case 9
                    PictureBox2.Image = Form4.PictureBox9.Image
                    hh = 9
                    m2st = "+9"
                Case 10
                    PictureBox2.Image = Form4.PictureBox10.Image
                    hh = 10
                    m2st = "+10"
                Case 11
                    PictureBox2.Image = Form4.PictureBox11.Image
                    hh = 11
                    m2st = "+11"
                Case 12
                    PictureBox2.Image = Form4.PictureBox12.Image
                    hh = 12
                    m2st = "+12"
                Case 13
                    PictureBox2.Image = Form4.PictureBox13.Image
                    hh = 13
                    m2st = "+13"
                Case 14
                    PictureBox2.Image = Form4.PictureBox14.Image
                    hh = -1
                    m2st = "-1"
                Case 15
                    PictureBox2.Image = Form4.PictureBox15.Image
                    hh = -2
                    m2st = "-2"
                Case 16
                    PictureBox2.Image = Form4.PictureBox16.Image
                    hh = -3
                    m2st = "-3"
                Case 17
                    PictureBox2.Image = Form4.PictureBox17.Image
                    hh = -4
                    m2st = "-4"
                Case 18
                    PictureBox2.Image = Form4.PictureBox18.Image
                    hh = -5
                    m2st = "-5"
                Case 19
                    PictureBox2.Image = Form4.PictureBox19.Image
                    hh = -6
                    m2st = "-6"
                Case 20
                    PictureBox2.Image = Form4.PictureBox20.Image
                    hh = -7
                    m2st = "-7"
                Case 21
                    PictureBox2.Image = Form4.PictureBox21.Image
                    hh = -8
                    m2st = "-8"
                Case 22
                    PictureBox2.Image = Form4.PictureBox22.Image
                    hh = -9
                    m2st = "-9"
                Case 23
                    PictureBox2.Image = Form4.PictureBox23.Image
                    hh = -10
                    m2st = "-10"
                Case 24
                    PictureBox2.Image = Form4.PictureBox24.Image
                    hh = -11
                    m2st = "-11"
                Case 25
                    PictureBox2.Image = Form4.PictureBox25.Image
                    hh = -12
                    m2st = "-12"
                Case 26
                    PictureBox2.Image = Form4.PictureBox26.Image
                    hh = -13
                    m2st = "-13"
            End Select
            monst = m1st + m2st
            ' Example: case 16 then case 5 gives ss = -3 and hh = 5, so kota = 2 and the
            ' expression reads "-3+5".
            kota = ss + hh
            TextBox1.Text = ""
            TextBox1.Focus()
            ' Blocks further Mondai calls until Kaitou has marked an answer to this question.
            chan = False
            mondaisu = mondaisu + 1
            Label4.Text = "問題数：" + mondaisu.ToString
            chanok = False
            ' Only the first question since load or reset starts the clock. The 10 ms timer lets
            ' the display show hundredths.
            If mondaisu = 1 Then
                sw.Start()
                Timer1.Interval = 10
                Timer1.Enabled = True
            End If

        End If

    End Sub

    Sub Kaitou()
        Dim kuuhakusu, kaitouti, mokuhyou As Integer
        Dim kuuhaku As String = ""
        ' After a correct answer, pressing Enter or Button2 again draws the next question. chan is
        ' set first because Mondai refuses to run while it is False.
        If chanok = True Then
            chan = True
            Mondai()
        Else


            ' An empty box, text that is not a whole number (a lone sign, "3-"), or an answer
            ' before the first question since load or reset is not marked. Focus simply returns
            ' for more input.
            If TextBox1.Text = "" Or mondaisu = 0 Then
                TextBox1.Focus()
            Else
                ' TryParse accepts one leading sign, so "-5" and "+5" are marked, while text such
                ' as "3-" is not.
                If Not Int32.TryParse(TextBox1.Text, kaitouti) Then
                    TextBox1.Focus()
                Else
                    ' A wrong answer leaves chanok False, so the same question can be answered
                    ' again. Each try is marked and logged separately.
                    If Not TextBox1.Text = "" Then
                        ' A retry wipes the mark of the last try first.
                        g.FillRectangle(Brushes.White, 0, 0, PictureBox3.Width, PictureBox3.Height)
                        If kaitouti = kota Then
                            g.DrawString("○", fnt, Brushes.Red, -23, 5)
                            maru = "○"
                            seitousu = seitousu + 1
                            Label5.Text = "正答数：" + seitousu.ToString
                            chanok = True
                        Else
                            g.DrawString("×", fnt, Brushes.Red, -23, 5)
                            maru = "×"
                        End If
                    End If
                    ' Pads the log entry to 16 characters so the marks line up in Form52. For
                    ' example, "-13+12=-1" has 9 characters and gets 7 spaces. Entries of 16
                    ' characters or more get no padding, because the loop does not run.
                    kuuhakusu = 16 - (m1st + m2st + "=" + TextBox1.Text).Length
                    For i = 1 To kuuhakusu
                        kuuhaku = kuuhaku + " "
                    Next
                    ' Appends one line per marked attempt to Form52's log. The log is not cleared
                    ' by reset.
                    Form52.RichTextBox1.Text = Form52.RichTextBox1.Text + m1st + m2st + "=" + TextBox1.Text + kuuhaku + maru + vbCrLf
                    PictureBox3.Image = img
                    ' Set after either a right or a wrong mark, so Escape or Button1 can skip to a
                    ' new question even after a wrong answer.
                    chan = True
                    TextBox1.Text = ""

                    ' This runs after every marked answer. Once the target is reached, the
                    ' condition stays true on later answers until reset. A blank target is never
                    ' reached.
                    If Int32.TryParse(TextBox2.Text, mokuhyou) AndAlso seitousu >= mokuhyou Then
                        sw.Stop()
                        Timer1.Enabled = False
                        Label6.ForeColor = Color.Red
                        MessageBox.Show("正答数が" + TextBox2.Text + "に達しました!")
                    End If

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Draws a new question only when Mondai is allowed to. Otherwise it returns focus to the
    ''' answer box.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If chan = True Then
            Mondai()
        Else
            TextBox1.Focus()
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Kaitou()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Reset stops the stopwatch and sets it back to zero. Timer1 keeps running, so the time
        ' label stays at zero until the next first question restarts the clock.
        sw.Reset()
        Label6.Text = "時間 00:00.00"
        Label4.Text = "問題数"
        Label5.Text = "正答数"
        ' The rectangle is larger than the 170×170 bitmap, so the whole canvas is whitened.
        ' Because PictureBox1 and PictureBox2 are then given this same bitmap, later marks drawn
        ' on it would also show in them until a question replaces their images.
        g.FillRectangle(Brushes.White, 0, 0, 175, 243)
        PictureBox1.Image = img
        PictureBox2.Image = img
        TextBox1.Focus()
        mondaisu = 0
        seitousu = 0
        Label10.Text = "の時の問題数と正答数を知らせる"
        ' Lets the next Mondai call draw a question. With mondaisu at 0, Kaitou ignores answers
        ' until that happens.
        chan = True
        chanok = False
        Label6.ForeColor = Color.Black

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Only the Minutes component is shown, so hours are dropped after 59:59.99. Milliseconds \
        ' 10 gives hundredths, so 1234 ms appears as 01.23 in the seconds field.
        Label6.Text = "時間 " + sw.Elapsed.Minutes.ToString("00") + ":" + sw.Elapsed.Seconds.ToString("00") + "." + (sw.Elapsed.Milliseconds \ 10).ToString("00")
        ' The match needs the zero-padded "mm:ss" form, such as "01:30"; "1:30" never matches. The
        ' condition holds for the whole matching second, so the label is rewritten on every 10 ms
        ' tick with the current counts.
        If TextBox3.Text = sw.Elapsed.Minutes.ToString("00") + ":" + sw.Elapsed.Seconds.ToString("00") Then
            Label10.ForeColor = Color.BlueViolet
            Label9.ForeColor = Color.BlueViolet
            Label10.Text = "の問題数は" & mondaisu & "で，正答数は" & seitousu & "です。"
            Label6.ForeColor = Color.MidnightBlue
        End If
    End Sub

    Private Sub Form51_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Closes and reopens Form52, then places it at the top-left corner of the screen.
        Form52.Close()
        Form52.Show()
        Form52.Top = 0
        Form52.Left = 0
        ' Sets the same starting state as reset, so the first Mondai call draws a question and
        ' Kaitou ignores answers until then.
        chan = True
        chanok = False
        mondaisu = 0
        seitousu = 0
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Lets through digits, Backspace and both signs. A sign can be typed anywhere, so
        ' malformed text such as "3-" is left to the parse check in Kaitou.
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) AndAlso e.KeyChar <> ControlChars.Back AndAlso e.KeyChar <> "+"c AndAlso e.KeyChar <> "-"c Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox2.KeyPress
        ' Digits and Backspace only, so the target box holds a number of zero or more, or is
        ' blank.
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) AndAlso e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If

    End Sub

    Private Sub TextBox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox3.KeyPress
        ' Digits, Backspace and ':' only, so the user can type a time in the "mm:ss" form that
        ' Timer1_Tick compares against.
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) AndAlso e.KeyChar <> ControlChars.Back AndAlso e.KeyChar <> ":"c Then
            e.Handled = True
        End If

    End Sub

    Private Sub TextBox1_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles TextBox1.PreviewKeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter on an empty box does nothing. Otherwise it behaves like Button2, which
                ' includes moving to the next question after a correct answer.
                If TextBox1.Text = "" Then
                Else
                    Kaitou()
                End If
            Case Keys.Escape
                ' Escape skips to a new question, but only once the current one has been marked.
                If chan = True Then
                    Mondai()
                End If
            Case Keys.F1
                If TextBox1.Text = "" Then
                Else
                    ' F1 toggles the sign. If the text starts with "-", every "-" in it is removed
                    ' (for example, "-5" becomes "5"). Otherwise a "-" is prepended (for example,
                    ' "5" becomes "-5").
                    If TextBox1.Text.Substring(0, 1) = "-" Then
                        TextBox1.Text = TextBox1.Text.Replace("-", "")
                    Else
                        TextBox1.Text = "-" + TextBox1.Text
                    End If

                End If

        End Select


    End Sub

End Class
