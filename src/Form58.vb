''' <summary>
''' A four-card addition drill. Mondai draws four random cards, each worth -13 to -1 or 1 to 13, and
''' shows their images taken from Form4's picture boxes. It keeps each value, its signed text and
''' the sum in kota. Kaitou parses the typed answer and draws a red mark on the shared bitmap shown
''' in PictureBox3. It then appends a padded line to Form52.RichTextBox1 and counts correct answers.
''' The flags chan and chanok decide whether a key or button marks an answer or draws the next
''' problem. A stopwatch started at the first problem feeds Timer1, which shows the time and reports
''' the counts when it matches TextBox3.
''' </summary>
Public Class Form58
    ''' <summary>
    ''' Started only when mondaisu reaches 1 in Mondai, stopped when the target count is reached,
    ''' and zeroed by Button3.
    ''' </summary>
    Dim sw As New Stopwatch()
    ''' <summary>
    ''' One 170 by 170 bitmap serves as the mark canvas in PictureBox3 and, after Button3, as the
    ''' blank image for all four cards, so drawing through g changes every box that shows it.
    ''' </summary>
    Dim img As New Bitmap(170, 170)
    Dim g As Graphics = Graphics.FromImage(img)
    Dim fnt As New Font("ＭＳ ゴシック", 120)

    Dim rnd As New Random()
    ''' <summary>
    ''' ss, hh, kk and jj hold the four card values, each in -13..-1 or 1..13. kota is their sum,
    ''' from -52 to 52.
    ''' </summary>
    Public ss, hh, kk, jj, kota As Int32
    ''' <summary>
    ''' m1st gives a positive value no "+" because it starts the expression, while m2st to m4st
    ''' always carry a sign, so joining them reads like "5+3-2+7". maru holds the mark of the last
    ''' answer for the log.
    ''' </summary>
    Public maru, iniro, kotairo, m1st, m2st, m3st, m4st, monst As String
    Public inkota As Integer
    ''' <summary>
    ''' chan is True when a new problem may be drawn: Mondai clears it and any marked answer sets
    ''' it. chanok is True after a correct answer and makes the next Kaitou call draw a new problem
    ''' instead of marking.
    ''' </summary>
    Dim chan, chanok As Boolean
    ''' <summary>
    ''' mondaisu counts problems drawn, not answered; seitousu counts correct answers.
    ''' </summary>
    Public mondaisu, seitousu As Int32

    Sub Mondai()

        ' Until the current problem has an answer marked, no new problem is drawn, so a problem
        ' cannot be skipped unanswered; only focus returns to the input.
        If chan = False Then
            TextBox1.Focus()
            Exit Sub
        End If

        ' Clears the mark left by the last answer before the new cards appear. The fill is clipped
        ' to the 170 by 170 bitmap.
        g.FillRectangle(Brushes.White, 0, 0, PictureBox3.Width, PictureBox3.Height)
        PictureBox3.Image = img

        ' rnd.Next(1, 27) returns 1 to 26, each with chance 1/26. Cases 1 to 13 give +1 to +13
        ' with Form4.PictureBox1 to 13, and cases 14 to 26 give -1 to -13 with PictureBox14 to 26;
        ' for example 16 gives -3. Zero never occurs.
        Select Case rnd.Next(1, 27)
            Case 1
                PictureBox1.Image = Form4.PictureBox1.Image : ss = 1 : m1st = "1"
            Case 2
                PictureBox1.Image = Form4.PictureBox2.Image : ss = 2 : m1st = "2"
            Case 3
                PictureBox1.Image = Form4.PictureBox3.Image : ss = 3 : m1st = "3"
            Case 4
                PictureBox1.Image = Form4.PictureBox4.Image : ss = 4 : m1st = "4"
            Case 5
                PictureBox1.Image = Form4.PictureBox5.Image : ss = 5 : m1st = "5"
            Case 6
                PictureBox1.Image = Form4.PictureBox6.Image : ss = 6 : m1st = "6"
            Case 7
                PictureBox1.Image = Form4.PictureBox7.Image : ss = 7 : m1st = "7"
            Case 8
                PictureBox1.Image = Form4.PictureBox8.Image : ss = 8 : m1st = "8"
            Case 9
                PictureBox1.Image = Form4.PictureBox9.Image : ss = 9 : m1st = "9"
            Case 10
                PictureBox1.Image = Form4.PictureBox10.Image : ss = 10 : m1st = "10"
            Case 11
                PictureBox1.Image = Form4.PictureBox11.Image : ss = 11 : m1st = "11"
            Case 12
                PictureBox1.Image = Form4.PictureBox12.Image : ss = 12 : m1st = "12"
            Case 13
                PictureBox1.Image = Form4.PictureBox13.Image : ss = 13 : m1st = "13"

            Case 14
                PictureBox1.Image = Form4.PictureBox14.Image : ss = -1 : m1st = "-1"
            Case 15
                PictureBox1.Image = Form4.PictureBox15.Image : ss = -2 : m1st = "-2"
            Case 16
                PictureBox1.Image = Form4.PictureBox16.Image : ss = -3 : m1st = "-3"
            Case 17
                PictureBox1.Image = Form4.PictureBox17.Image : ss = -4 : m1st = "-4"
            Case 18
                PictureBox1.Image = Form4.PictureBox18.Image : ss = -5 : m1st = "-5"
            Case 19
                PictureBox1.Image = Form4.PictureBox19.Image : ss = -6 : m1st = "-6"
            Case 20
                PictureBox1.Image = Form4.PictureBox20.Image : ss = -7 : m1st = "-7"
            Case 21
                PictureBox1.Image = Form4.PictureBox21.Image : ss = -8 : m1st = "-8"
            Case 22
                PictureBox1.Image = Form4.PictureBox22.Image : ss = -9 : m1st = "-9"
            Case 23
                PictureBox1.Image = Form4.PictureBox23.Image : ss = -10 : m1st = "-10"
            Case 24
                PictureBox1.Image = Form4.PictureBox24.Image : ss = -11 : m1st = "-11"
            Case 25
                PictureBox1.Image = Form4.PictureBox25.Image : ss = -12 : m1st = "-12"
            Case 26
                PictureBox1.Image = Form4.PictureBox26.Image : ss = -13 : m1st = "-13"
        End Select

        ' Same table for the second card, except that positive values get a leading "+" so the
        ' joined text stays a valid expression.
        Select Case rnd.Next(1, 27)
            Case 1
                PictureBox2.Image = Form4.PictureBox1.Image : hh = 1 : m2st = "+1"
            Case 2
                PictureBox2.Image = Form4.PictureBox2.Image : hh = 2 : m2st = "+2"
            Case 3
                PictureBox2.Image = Form4.PictureBox3.Image : hh = 3 : m2st = "+3"
            Case 4
                PictureBox2.Image = Form4.PictureBox4.Image : hh = 4 : m2st = "+4"
            Case 5
                PictureBox2.Image = Form4.PictureBox5.Image : hh = 5 : m2st = "+5"
            Case 6
                PictureBox2.Image = Form4.PictureBox6.Image : hh = 6 : m2st = "+6"
            Case 7
                PictureBox2.Image = Form4.PictureBox7.Image : hh = 7 : m2st = "+7"
            Case 8
                PictureBox2.Image = Form4.PictureBox8.Image : hh = 8 : m2st = "+8"
            Case 9
                PictureBox2.Image = Form4.PictureBox9.Image : hh = 9 : m2st = "+9"
            Case 10
                PictureBox2.Image = Form4.PictureBox10.Image : hh = 10 : m2st = "+10"
            Case 11
                PictureBox2.Image = Form4.PictureBox11.Image : hh = 11 : m2st = "+11"
            Case 12
                PictureBox2.Image = Form4.PictureBox12.Image : hh = 12 : m2st = "+12"
            Case 13
                PictureBox2.Image = Form4.PictureBox13.Image : hh = 13 : m2st = "+13"

            Case 14
                PictureBox2.Image = Form4.PictureBox14.Image : hh = -1 : m2st = "-1"
            Case 15
                PictureBox2.Image = Form4.PictureBox15.Image : hh = -2 : m2st = "-2"
            Case 16
                PictureBox2.Image = Form4.PictureBox16.Image : hh = -3 : m2st = "-3"
            Case 17
                PictureBox2.Image = Form4.PictureBox17.Image : hh = -4 : m2st = "-4"
            Case 18
                PictureBox2.Image = Form4.PictureBox18.Image : hh = -5 : m2st = "-5"
            Case 19
                PictureBox2.Image = Form4.PictureBox19.Image : hh = -6 : m2st = "-6"
            Case 20
                PictureBox2.Image = Form4.PictureBox20.Image : hh = -7 : m2st = "-7"
            Case 21
                PictureBox2.Image = Form4.PictureBox21.Image : hh = -8 : m2st = "-8"
            Case 22
                PictureBox2.Image = Form4.PictureBox22.Image : hh = -9 : m2st = "-9"
            Case 23
                PictureBox2.Image = Form4.PictureBox23.Image : hh = -10 : m2st = "-10"
            Case 24
                PictureBox2.Image = Form4.PictureBox24.Image : hh = -11 : m2st = "-11"
            Case 25
                PictureBox2.Image = Form4.PictureBox25.Image : hh = -12 : m2st = "-12"
            Case 26
                PictureBox2.Image = Form4.PictureBox26.Image : hh = -13 : m2st = "-13"
        End Select

        ' Third card, drawn independently, so the same value may repeat on several cards.
        Select Case rnd.Next(1, 27)
            Case 1
                PictureBox4.Image = Form4.PictureBox1.Image : kk = 1 : m3st = "+1"
            Case 2
                PictureBox4.Image = Form4.PictureBox2.Image : kk = 2 : m3st = "+2"
            Case 3
                PictureBox4.Image = Form4.PictureBox3.Image : kk = 3 : m3st = "+3"
            Case 4
                PictureBox4.Image = Form4.PictureBox4.Image : kk = 4 : m3st = "+4"
            Case 5
                PictureBox4.Image = Form4.PictureBox5.Image : kk = 5 : m3st = "+5"
            Case 6
                PictureBox4.Image = Form4.PictureBox6.Image : kk = 6 : m3st = "+6"
            Case 7
                PictureBox4.Image = Form4.PictureBox7.Image : kk = 7 : m3st = "+7"
            Case 8
                PictureBox4.Image = Form4.PictureBox8.Image : kk = 8 : m3st = "+8"
            Case 9
                PictureBox4.Image = Form4.PictureBox9.Image : kk = 9 : m3st = "+9"
            Case 10
                PictureBox4.Image = Form4.PictureBox10.Image : kk = 10 : m3st = "+10"
            Case 11
                PictureBox4.Image = Form4.PictureBox11.Image : kk = 11 : m3st = "+11"
            Case 12
                PictureBox4.Image = Form4.PictureBox12.Image : kk = 12 : m3st = "+12"
            Case 13
                PictureBox4.Image = Form4.PictureBox13.Image : kk = 13 : m3st = "+13"

            Case 14
                PictureBox4.Image = Form4.PictureBox14.Image : kk = -1 : m3st = "-1"
            Case 15
                PictureBox4.Image = Form4.PictureBox15.Image : kk = -2 : m3st = "-2"
            Case 16
                PictureBox4.Image = Form4.PictureBox16.Image : kk = -3 : m3st = "-3"
            Case 17
                PictureBox4.Image = Form4.PictureBox17.Image : kk = -4 : m3st = "-4"
            Case 18
                PictureBox4.Image = Form4.PictureBox18.Image : kk = -5 : m3st = "-5"
            Case 19
                PictureBox4.Image = Form4.PictureBox19.Image : kk = -6 : m3st = "-6"
            Case 20
                PictureBox4.Image = Form4.PictureBox20.Image : kk = -7 : m3st = "-7"
            Case 21
                PictureBox4.Image = Form4.PictureBox21.Image : kk = -8 : m3st = "-8"
            Case 22
                PictureBox4.Image = Form4.PictureBox22.Image : kk = -9 : m3st = "-9"
            Case 23
                PictureBox4.Image = Form4.PictureBox23.Image : kk = -10 : m3st = "-10"
            Case 24
                PictureBox4.Image = Form4.PictureBox24.Image : kk = -11 : m3st = "-11"
            Case 25
                PictureBox4.Image = Form4.PictureBox25.Image : kk = -12 : m3st = "-12"
            Case 26
                PictureBox4.Image = Form4.PictureBox26.Image : kk = -13 : m3st = "-13"
        End Select

        ' Fourth card; jj is the last term of kota.
        Select Case rnd.Next(1, 27)
            Case 1
                PictureBox5.Image = Form4.PictureBox1.Image : jj = 1 : m4st = "+1"
            Case 2
                PictureBox5.Image = Form4.PictureBox2.Image : jj = 2 : m4st = "+2"
            Case 3
                PictureBox5.Image = Form4.PictureBox3.Image : jj = 3 : m4st = "+3"
            Case 4
                PictureBox5.Image = Form4.PictureBox4.Image : jj = 4 : m4st = "+4"
            Case 5
                PictureBox5.Image = Form4.PictureBox5.Image : jj = 5 : m4st = "+5"
            Case 6
                PictureBox5.Image = Form4.PictureBox6.Image : jj = 6 : m4st = "+6"
            Case 7
                PictureBox5.Image = Form4.PictureBox7.Image : jj = 7 : m4st = "+7"
            Case 8
                PictureBox5.Image = Form4.PictureBox8.Image : jj = 8 : m4st = "+8"
            Case 9
                PictureBox5.Image = Form4.PictureBox9.Image : jj = 9 : m4st = "+9"
            Case 10
                PictureBox5.Image = Form4.PictureBox10.Image : jj = 10 : m4st = "+10"
            Case 11
                PictureBox5.Image = Form4.PictureBox11.Image : jj = 11 : m4st = "+11"
            Case 12
                PictureBox5.Image = Form4.PictureBox12.Image : jj = 12 : m4st = "+12"
            Case 13
                PictureBox5.Image = Form4.PictureBox13.Image : jj = 13 : m4st = "+13"

            Case 14
                PictureBox5.Image = Form4.PictureBox14.Image : jj = -1 : m4st = "-1"
            Case 15
                PictureBox5.Image = Form4.PictureBox15.Image : jj = -2 : m4st = "-2"
            Case 16
                PictureBox5.Image = Form4.PictureBox16.Image : jj = -3 : m4st = "-3"
            Case 17
                PictureBox5.Image = Form4.PictureBox17.Image : jj = -4 : m4st = "-4"
            Case 18
                PictureBox5.Image = Form4.PictureBox18.Image : jj = -5 : m4st = "-5"
            Case 19
                PictureBox5.Image = Form4.PictureBox19.Image : jj = -6 : m4st = "-6"
            Case 20
                PictureBox5.Image = Form4.PictureBox20.Image : jj = -7 : m4st = "-7"
            Case 21
                PictureBox5.Image = Form4.PictureBox21.Image : jj = -8 : m4st = "-8"
            Case 22
                PictureBox5.Image = Form4.PictureBox22.Image : jj = -9 : m4st = "-9"
            Case 23
                PictureBox5.Image = Form4.PictureBox23.Image : jj = -10 : m4st = "-10"
            Case 24
                PictureBox5.Image = Form4.PictureBox24.Image : jj = -11 : m4st = "-11"
            Case 25
                PictureBox5.Image = Form4.PictureBox25.Image : jj = -12 : m4st = "-12"
            Case 26
                PictureBox5.Image = Form4.PictureBox26.Image : jj = -13 : m4st = "-13"
        End Select

        ' For 5, +3, -2, +7 this gives "5+3-2+7". Kaitou rebuilds the same text from the four
        ' parts.
        monst = m1st + m2st + m3st + m4st

        ' With those cards kota is 5 + 3 - 2 + 7 = 13, the value the typed answer must equal.
        kota = ss + hh + kk + jj

        TextBox1.Text = ""
        TextBox1.Focus()

        ' With both flags False, Enter or Button2 marks an answer, and Escape or Button1 cannot
        ' draw another problem until one is marked.
        chan = False : chanok = False

        mondaisu = mondaisu + 1 : Label4.Text = "問題数：" + mondaisu.ToString

        ' Only the first problem after load or reset starts the clock. The 10 ms interval matches
        ' the hundredths shown in Label6.
        If mondaisu = 1 Then
            sw.Start()
            Timer1.Interval = 10
            Timer1.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Marks the typed answer against kota, or moves to the next problem if the last answer was
    ''' correct.
    ''' </summary>
    Sub Kaitou()

        Dim kuuhakusu, kaitouti, mokuhyou As Integer
        Dim kuuhaku As String

        ' chan must be set first, because Mondai returns at once while it is False.
        If chanok = True Then
            chan = True : Mondai() : Exit Sub
        End If

        ' An answer before the first problem since load or reset is not marked.
        If TextBox1.Text = "" Or mondaisu = 0 Then
            TextBox1.Focus() : Exit Sub
        End If

        ' A lone sign, a sign after a digit or too many digits pass the key filter but are not a
        ' whole number, so they are turned away before marking.
        If Not Integer.TryParse(TextBox1.Text, kaitouti) Then
            TextBox1.Focus() : Exit Sub
        End If

        If TextBox1.Text = "" Then
            Exit Sub
        End If

        ' A retry wipes the mark of the last try first.
        g.FillRectangle(Brushes.White, 0, 0, PictureBox3.Width, PictureBox3.Height)
        ' A wrong answer leaves chanok False, so the same problem can be tried again, and each try
        ' adds its own log line. Since chan also becomes True below, Escape or Button1 can move on
        ' without a correct answer.
        If kaitouti = kota Then
            g.DrawString("○", fnt, Brushes.Red, -23, 5)
            maru = "○"
            ' Only correct answers raise seitousu, which the target check below compares.
            seitousu = seitousu + 1 : Label5.Text = "正答数：" + seitousu.ToString
            chanok = True
        Else
            g.DrawString("×", fnt, Brushes.Red, -23, 5)
            maru = "×"
        End If

        ' Pads the log line to 16 characters so the marks line up. "5+3-2+7=13" is 10 characters,
        ' giving 6 spaces. The longest line, "-13-13-13-13=-52", is exactly 16, giving 0. When
        ' kuuhakusu is zero or less the loop does not run.
        kuuhakusu = 16 - (m1st + m2st + m3st + m4st + "=" + TextBox1.Text).Length
        kuuhaku = ""
        For i As Integer = 1 To kuuhakusu
            kuuhaku = kuuhaku + " "
        Next
        ' Uses the text as typed, so an answer of "013" is marked correct yet logged as "013", and
        ' the padding counts its extra character.
        Form52.RichTextBox1.Text = Form52.RichTextBox1.Text + m1st + m2st + m3st + m4st + "=" + TextBox1.Text + kuuhaku + maru + vbCrLf
        ' Assigning the image again makes PictureBox3 show the mark just drawn on img.
        PictureBox3.Image = img

        ' Any marked answer, right or wrong, allows a new problem to be drawn.
        chan = True
        TextBox1.Text = ""

        ' The check uses >=, so once the target is reached the message shows again on every later
        ' correct answer. A blank target is never reached.
        If Integer.TryParse(TextBox2.Text, mokuhyou) AndAlso seitousu >= mokuhyou Then
            sw.Stop()
            Timer1.Enabled = False
            Label6.ForeColor = Color.Red
            MessageBox.Show("正答数が" + TextBox2.Text + "に達しました!")
        End If
    End Sub

    ''' <summary>
    ''' Draws a new problem only after the current one is marked, or after load or reset.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If chan = True Then
            Mondai()
        Else
            TextBox1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Unlike Enter, this calls Kaitou even with an empty box, so right after a correct answer it
    ''' moves on to the next problem.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Kaitou()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Reset stops and zeroes the stopwatch, so the next first problem starts again from
        ' 00:00.00.
        sw.Reset()
        Label6.Text = "時間 00:00.00" : Label4.Text = "問題数" : Label5.Text = "正答数"
        ' The bitmap is 170 by 170, so this rectangle covers all of it. That blank bitmap then
        ' replaces all four cards.
        g.FillRectangle(Brushes.White, 0, 0, 175, 243)
        PictureBox1.Image = img : PictureBox2.Image = img : PictureBox4.Image = img : PictureBox5.Image = img
        ' mondaisu back to 0 makes the next Mondai call restart the stopwatch and timer.
        TextBox1.Focus() : mondaisu = 0 : seitousu = 0
        Label10.Text = "の時の問題数と正答数を知らせる"
        ' chan True lets a new problem be drawn at once. The red time colour set when the target
        ' was met goes back to black.
        chan = True : chanok = False : Label6.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Shows elapsed time as mm:ss.hh; Milliseconds \ 10 is integer division, so 1234 ms elapsed
    ''' shows as "00:01.23". Minutes is the TimeSpan minutes component and wraps to 00 after 59.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Label6.Text = "時間 " +
                                  sw.Elapsed.Minutes.ToString("00") + ":" +
                                  sw.Elapsed.Seconds.ToString("00") + "." +
                                  (sw.Elapsed.Milliseconds \ 10).ToString("00")

        ' The comparison is on text, so TextBox3 must hold two-digit parts such as "01:30"; "1:30"
        ' never matches. The match lasts a whole second of 10 ms ticks, and Label10 is rewritten
        ' on each one, so it shows the counts from the last tick of that second.
        If TextBox3.Text = sw.Elapsed.Minutes.ToString("00") + ":" + sw.Elapsed.Seconds.ToString("00") Then
            Label10.ForeColor = Color.BlueViolet : Label9.ForeColor = Color.BlueViolet : Label10.Text = "の問題数は" & mondaisu & "で，正答数は" & seitousu & "です。" : Label6.ForeColor = Color.MidnightBlue
        End If

    End Sub

    ''' <summary>
    ''' Form52 is closed and shown again at the top-left corner of the screen; it receives the
    ''' answer log.
    ''' </summary>
    Private Sub Form58_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Form52.Close() : Form52.Show() : Form52.Top = 0 : Form52.Left = 0
        ' chan True lets the first Mondai call go through, and mondaisu 0 makes it start the
        ' clock.
        chan = True : mondaisu = 0 : seitousu = 0 : chanok = False
    End Sub

    ''' <summary>
    ''' Allows digits, Backspace, "+" and "-"; any other typed character is dropped by marking the
    ''' key handled. Signs may land anywhere, which is why Kaitou parses the text again.
    ''' </summary>
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) _
     AndAlso (e.KeyChar <> ControlChars.Back AndAlso e.KeyChar <> "+"c) AndAlso e.KeyChar <> "-"c Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox2.KeyPress
        ' Allows digits and Backspace only, because the target is read as a whole number.
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) _
    AndAlso e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Allows digits, Backspace and ":" so the report time can be typed as mm:ss for Timer1_Tick.
    ''' </summary>
    Private Sub TextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3.KeyPress
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) _
    AndAlso e.KeyChar <> ControlChars.Back AndAlso e.KeyChar <> ":"c Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox1_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles TextBox1.PreviewKeyDown
        Select Case e.KeyCode
            ' Kaitou clears the box after every marked answer, so right after a correct answer
            ' Enter does nothing until something is typed.
            Case Keys.Enter
                If TextBox1.Text <> "" Then
                    Kaitou()
                End If
            ' Draws a new problem only once the current one has been marked.
            Case Keys.Escape
                If chan = True Then
                    Mondai()
                End If
            ' Toggles a leading minus on the answer: "13" becomes "-13" and "-13" becomes "13".
            ' Replace removes every "-" in the text, not only the first.
            Case Keys.F1
                If TextBox1.Text <> "" Then
                    If TextBox1.Text.Substring(0, 1) = "-" Then
                        TextBox1.Text = TextBox1.Text.Replace("-", "")
                    Else
                        TextBox1.Text = "-" + TextBox1.Text
                    End If
                End If
        End Select
    End Sub
End Class
