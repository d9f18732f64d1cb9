''' <summary>
''' Runs a timed mental-arithmetic drill in which each question is three random terms from +1..+13
''' or -1..-13. Mondai shows the terms' pictures, which it takes from Form4, and stores their sum in
''' kota. Kaitou parses the typed answer, draws a red ○ or × into a shared bitmap, appends a log
''' line to Form52's RichTextBox and counts correct answers. Two flags order the calls: chan allows
''' a new question to be drawn, and chanok makes the next Kaitou call move on to a new question
''' instead of marking. The stopwatch starts with the first question, and Timer1 refreshes the clock
''' and reports the counts when the target time is reached.
''' </summary>
Public Class Form55
    ''' <summary>
    ''' Started at the first question, stopped once the target count is reached, and zeroed by
    ''' Button3.
    ''' </summary>
    Dim sw As New System.Diagnostics.Stopwatch()
    ''' <summary>
    ''' The one 170x170 bitmap that g draws marks into; PictureBox3 shows it, and after a reset the
    ''' three question boxes also show this same blank image.
    ''' </summary>
    Dim img As New Bitmap(170, 170)
    Dim g As Graphics = Graphics.FromImage(img)
    Dim fnt As Font = New Font("ＭＳ ゴシック", 120)
    Dim rnd As New Random
    ''' <summary>
    ''' ss, hh and kk hold the signed values of the three terms, and kota holds their sum, which is
    ''' the expected answer.
    ''' </summary>
    Public ss, hh, kk, kota As Integer
    Public maru, iniro, kotairo As String
    ''' <summary>
    ''' Term texts for the log: m1st has no sign when positive while m2st and m3st always carry one,
    ''' so joined they read like "5-4+10".
    ''' </summary>
    Public m1st, m2st, m3st, monst As String
    Public inkota As Integer
    ''' <summary>
    ''' chan is False from the moment a question is shown until an answer parses, which blocks
    ''' skipping ahead; chanok is True only after a correct answer.
    ''' </summary>
    Dim chan, chanok As Boolean
    ''' <summary>
    ''' Counts of questions shown and correct answers, zeroed on load and by Button3.
    ''' </summary>
    Public mondaisu, seitousu As Integer
    ''' <summary>
    ''' Does nothing but refocus the answer box while chan is False, so an unanswered question
    ''' cannot be replaced.
    ''' </summary>
    Public Sub Mondai()
        If chan = False Then
            TextBox1.Focus()
            Return
        End If
        ' Wipes the previous ○ or × before the new terms appear.
        g.FillRectangle(Brushes.White, 0, 0, PictureBox3.Width, PictureBox3.Height)
        PictureBox3.Image = img
        ' Random.Next(1, 27) returns 1 to 26. Cases 1–13 map to +1..+13 and cases 14–26 to
        ' -1..-13, and Form4's picture with the same number is shown, e.g. case 16 shows
        ' PictureBox16 and sets ss = -3.
        Select Case rnd.Next(1, 27)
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
        ' Second term, built the same way but with an explicit "+" on positive texts, e.g. case 5
        ' gives hh = 5 and m2st "+5".
        Select Case rnd.Next(1, 27)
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
        ' Third term, built the same way as the second.
        Select Case rnd.Next(1, 27)
            Case 1
                PictureBox4.Image = Form4.PictureBox1.Image
                kk = 1
                m3st = "+1"
            Case 2
                PictureBox4.Image = Form4.PictureBox2.Image
                kk = 2
                m3st = "+2"
            Case 3
                PictureBox4.Image = Form4.PictureBox3.Image
                kk = 3
                m3st = "+3"
            Case 4
                PictureBox4.Image = Form4.PictureBox4.Image
                kk = 4
                m3st = "+4"
            Case 5
                PictureBox4.Image = Form4.PictureBox5.Image
                kk = 5
                m3st = "+5"
            Case 6
                PictureBox4.Image = Form4.PictureBox6.Image
                kk = 6
                m3st = "+6"
            Case 7
                PictureBox4.Image = Form4.PictureBox7.Image
                kk = 7
                m3st = "+7"
            Case 8
                PictureBox4.Image = Form4.PictureBox8.Image
                kk = 8
                m3st = "+8"
            Case 9
                PictureBox4.Image = Form4.PictureBox9.Image
                kk = 9
                m3st = "+9"
            Case 10
                PictureBox4.Image = Form4.PictureBox10.Image
                kk = 10
                m3st = "+10"
            Case 11
                PictureBox4.Image = Form4.PictureBox11.Image
                kk = 11
                m3st = "+11"
            Case 12
                PictureBox4.Image = Form4.PictureBox12.Image
                kk = 12
                m3st = "+12"
            Case 13
                PictureBox4.Image = Form4.PictureBox13.Image
                kk = 13
                m3st = "+13"
            Case 14
                PictureBox4.Image = Form4.PictureBox14.Image
                kk = -1
                m3st = "-1"
            Case 15
                PictureBox4.Image = Form4.PictureBox15.Image
                kk = -2
                m3st = "-2"
            Case 16
                PictureBox4.Image = Form4.PictureBox16.Image
                kk = -3
                m3st = "-3"
            Case 17
                PictureBox4.Image = Form4.PictureBox17.Image
                kk = -4
                m3st = "-4"
            Case 18
                PictureBox4.Image = Form4.PictureBox18.Image
                kk = -5
                m3st = "-5"
            Case 19
                PictureBox4.Image = Form4.PictureBox19.Image
                kk = -6
                m3st = "-6"
            Case 20
                PictureBox4.Image = Form4.PictureBox20.Image
                kk = -7
                m3st = "-7"
            Case 21
                PictureBox4.Image = Form4.PictureBox21.Image
                kk = -8
                m3st = "-8"
            Case 22
                PictureBox4.Image = Form4.PictureBox22.Image
                kk = -9
                m3st = "-9"
            Case 23
                PictureBox4.Image = Form4.PictureBox23.Image
                kk = -10
                m3st = "-10"
            Case 24
                PictureBox4.Image = Form4.PictureBox24.Image
                kk = -11
                m3st = "-11"
            Case 25
                PictureBox4.Image = Form4.PictureBox25.Image
                kk = -12
                m3st = "-12"
            Case 26
                PictureBox4.Image = Form4.PictureBox26.Image
                kk = -13
                m3st = "-13"
        End Select
        ' With ss = 5, hh = -4 and kk = 10, monst is "5-4+10" and kota is 11.
        monst = m1st + m2st + m3st
        kota = ss + hh + kk
        TextBox1.Text = ""
        TextBox1.Focus()
        ' Clearing both flags means Escape and Button1 are ignored and Kaitou marks rather than
        ' advances until an answer parses.
        chan = False
        chanok = False
        mondaisu = mondaisu + 1
        Label4.Text = "問題数：" + mondaisu.ToString
        ' The stopwatch and timer are only started on the first question since load or reset.
        ' Later questions leave the running clock alone.
        If mondaisu = 1 Then
            sw.Start()
            Timer1.Interval = 10
            Timer1.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Checks the typed answer against kota. If the last answer was correct, the call instead draws
    ''' the next question without reading the box.
    ''' </summary>
    Public Sub Kaitou()
        If chanok = True Then
            chan = True
            Mondai()
            Return
        End If
        ' An answer before the first question since load or reset is not marked.
        If TextBox1.Text = "" Or mondaisu = 0 Then
            TextBox1.Focus()
            Return
        End If

        ' A lone sign is refused here before parsing, since the key filter lets signs through on
        ' their own.
        If TextBox1.Text = "+" Or TextBox1.Text = "-" Then
            TextBox1.Focus()
            Return
        End If
        Dim kaitouti As Integer
        ' The key filter allows any mix of digits and signs, so text such as "5-" or "+-3" is
        ' rejected here without marking or logging.
        If Not Integer.TryParse(TextBox1.Text, kaitouti) Then
            TextBox1.Focus()
            Return
        End If
        If TextBox1.Text = "" Then

        Else

            ' A retry wipes the mark of the last try first.
            g.FillRectangle(Brushes.White, 0, 0, PictureBox3.Width, PictureBox3.Height)
            ' kaitouti holds the text that passed TryParse above.
            If kaitouti = kota Then
                ' The glyph is drawn at x = -23 so that the 120-point character sits inside the
                ' 170-pixel bitmap.
                g.DrawString("○", fnt, Brushes.Red, -23, 5)
                maru = "○"
                seitousu = seitousu + 1
                Label5.Text = "正答数：" + seitousu.ToString
                ' Setting chanok means the next Kaitou call advances instead of marking again, so
                ' one question is never counted correct twice.
                chanok = True
            Else
                ' A wrong answer leaves chanok False, so the player can try again; each try is
                ' marked and logged separately.
                g.DrawString("×", fnt, Brushes.Red, -23, 5)
                maru = "×"
            End If
        End If

        Dim kuuhaku As String = ""
        ' This pads the log line to 16 characters so the marks line up. "5+3-7=1" is 7 long, so 9
        ' spaces are added. Longer lines get no padding, because the loop does not run when
        ' kuuhakusu is zero or negative.
        Dim kuuhakusu As Integer = 16 - (m1st + m2st + m3st + "=" + TextBox1.Text).Length
        For i As Integer = 1 To kuuhakusu
            kuuhaku = kuuhaku + " "
        Next
        ' Every marked try adds a line to the log window, wrong retries included.
        Form52.RichTextBox1.Text = Form52.RichTextBox1.Text + m1st + m2st + m3st + "=" + TextBox1.Text + kuuhaku + maru + vbCrLf

        ' Reassigning the bitmap makes the box show the newly drawn mark.
        PictureBox3.Image = img
        ' After any marked answer, right or wrong, Escape or Button1 may draw the next question.
        chan = True
        TextBox1.Text = ""
        Dim mokuhyou As Integer
        ' The target is read again on every answer, so once it is reached the stopwatch stays
        ' stopped and the message repeats on each later answer, right or wrong. A blank target
        ' never parses, so the timer runs on.
        If Integer.TryParse(TextBox2.Text, mokuhyou) AndAlso seitousu >= mokuhyou Then
            sw.Stop()
            Timer1.Enabled = False
            Label6.ForeColor = Color.Red
            MessageBox.Show("正答数が" + TextBox2.Text + "に達しました!")
        End If
    End Sub
    ''' <summary>
    ''' Moves to a new question only when chan allows it; otherwise it just returns focus to the
    ''' answer box.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If chan = True Then
            Mondai()
        Else
            TextBox1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' After a correct answer, this button moves on even with an empty box, because Kaitou tests
    ''' chanok before it looks at the text.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Kaitou()
    End Sub

    ''' <summary>
    ''' Resets counters, labels, flags and images. Timer1 is not disabled here, so a running timer
    ''' keeps showing 00:00.00 from the zeroed stopwatch until the next first question starts it
    ''' again.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        sw.Reset()
        Label6.Text = "時間 00:00.00"
        Label4.Text = "問題数"
        Label5.Text = "正答数"

        ' The fill is larger than the 170x170 bitmap and is clipped to it; the three question
        ' boxes then all show the same blank white image.
        g.FillRectangle(Brushes.White, 0, 0, 175, 243)
        PictureBox1.Image = img
        PictureBox2.Image = img
        PictureBox4.Image = img
        TextBox1.Focus()
        mondaisu = 0
        seitousu = 0
        Label10.Text = "の時の問題数と正答数を知らせる"
        chan = True
        chanok = False
        Label6.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Fires every 10 ms once started. Milliseconds \ 10 gives hundredths, e.g. 1,234 ms past the
    ''' second shows as ".23"; the Minutes component wraps after 59.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Label6.Text = "時間 " + sw.Elapsed.Minutes.ToString("00") +
            ":" + sw.Elapsed.Seconds.ToString("00") +
            "." + (sw.Elapsed.Milliseconds \ 10).ToString("00")
        ' The target must be typed exactly as "mm:ss". For example "1:05" never matches because
        ' minutes are zero-padded to "01". The match holds for a whole second, so the label is
        ' rewritten on each tick in that second and keeps the counts from its last tick.
        If TextBox3.Text = sw.Elapsed.Minutes.ToString("00") & ":" & sw.Elapsed.Seconds.ToString("00") Then
            Label10.ForeColor = Color.BlueViolet
            Label9.ForeColor = Color.BlueViolet
            Label10.Text = "の問題数は" & mondaisu & "で，正答数は" & seitousu & "です。"
            Label6.ForeColor = Color.MidnightBlue
        End If
    End Sub

    ''' <summary>
    ''' Closing and then showing the default Form52 instance gives a new, empty log window placed at
    ''' the screen's top-left corner.
    ''' </summary>
    Private Sub Form55_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Form52.Close()
        Form52.Show()
        Form52.Top = 0
        Form52.Left = 0
        ' Same starting state as Button3 sets: a question may be drawn, nothing counted, no
        ' pending correct answer.
        chan = True
        mondaisu = 0
        seitousu = 0
        chanok = False
    End Sub

    ''' <summary>
    ''' Allows only digits, backspace, "+" and "-" in the answer box; where signs go is checked
    ''' later by TryParse in Kaitou.
    ''' </summary>
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) AndAlso e.KeyChar <> ControlChars.Back AndAlso e.KeyChar <> "+"c AndAlso e.KeyChar <> "-"c Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The target count box takes digits and backspace only.
    ''' </summary>
    Private Sub TextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox2.KeyPress
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) AndAlso e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The target time box takes digits, backspace and ":" to match the "mm:ss" form the timer
    ''' compares against.
    ''' </summary>
    Private Sub TextBox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox3.KeyPress
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) AndAlso e.KeyChar <> ControlChars.Back AndAlso e.KeyChar <> ":"c Then
            e.Handled = True
        End If
    End Sub


    ''' <summary>
    ''' Keyboard shortcuts for the answer box: Enter marks, Escape skips to a new question, and F1
    ''' flips the sign.
    ''' </summary>
    Private Sub TextBox1_PreviewKeyDown(
    sender As Object, e As PreviewKeyDownEventArgs) Handles TextBox1.PreviewKeyDown


        '入力されたキーを判定
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter does nothing on an empty box. After a correct answer the box is cleared,
                ' so Escape, Button1 or Button2 is needed to advance.
                If TextBox1.Text <> "" Then
                    Kaitou()
                End If

            ' Skips to a new question only after the current one has been answered.
            Case Keys.Escape
                If chan = True Then
                    Mondai()
                End If

            Case Keys.F1
                If TextBox1.Text = "" Then

                Else
                    ' F1 turns "-12" into "12" and "12" into "-12". Replace strips every "-", so
                    ' "-1-2" becomes "12", while "+5" becomes "-+5", which Kaitou's TryParse
                    ' rejects.
                    If TextBox1.Text.Substring(0, 1) = "-" Then
                        TextBox1.Text = TextBox1.Text.Replace("-", "")
                    Else
                        TextBox1.Text = "-" & TextBox1.Text

                    End If
                End If


        End Select

    End Sub
End Class
