''' <summary>
''' A drill form for signed-integer arithmetic. It generates random problems, draws each one onto
''' bitmaps shown in picture boxes, grades the typed answers and logs each graded try to Form61's
''' rich text box. It also times the round with a stopwatch and an optional limit in seconds.
''' Button1 or Escape calls Mondai, which stores a new problem at gdata(mondaisu + 1) with its
''' answer in kota. Enter or Button2 calls Kaitou, which grades the answer and sets the chan and
''' chanok flags that decide what the next press does. Timer1_Tick drives the clock label and pie,
''' and Restart and Form70_Load reset the shared counters and arrays.
''' </summary>
Public Class Form70
    ''' <summary>
    ''' Each Graphics object draws into the bitmap beside it, and that same bitmap is reassigned to
    ''' its picture box after drawing: img holds the ○/× mark, img1 the problem text and img2 the
    ''' timer pie.
    ''' </summary>
    Dim img As New Bitmap(170, 170)
    Dim g As Graphics = Graphics.FromImage(img)
    Dim img1 As New Bitmap(730, 200)
    Dim g1 As Graphics = Graphics.FromImage(img1)
    Dim img2 As New Bitmap(180, 180)
    Dim g2 As Graphics = Graphics.FromImage(img2)

    ''' <summary>
    ''' Started when the first problem of a round is issued and zeroed by Restart, and Timer1_Tick
    ''' reads its elapsed time.
    ''' </summary>
    Dim sw As New Stopwatch

    ''' <summary>
    ''' fntk draws the ○/× mark, fnt the problem text, and fnts the "Time Up" caption.
    ''' </summary>
    Dim fntk As New Font("ＭＳ ゴシック", 120)
    Dim fnt As New Font("ＭＳ Ｐゴシック", 100)
    Dim fnts As New Font("ＭＳ Ｐゴシック", 35)
    Dim rnd As New Random

    ''' <summary>
    ''' ss and hh hold the signed operand values after a sign is chosen, and kota holds the correct
    ''' answer of the problem currently shown.
    ''' </summary>
    Dim ss As Integer
    Dim hh As Integer
    Dim kota As Integer
    Dim inkota As Integer

    Dim monpattern As Integer

    ''' <summary>
    ''' sst and hht are the display forms of the operands, monst is the full problem text and maru
    ''' is the mark of the last graded try.
    ''' </summary>
    Public sst As String
    Public hht As String
    Public maru As String
    Public monst As String

    ''' <summary>
    ''' chan allows Button1 or Escape to draw a new problem, and chanok records that the last answer
    ''' was correct, so the next Kaitou call advances instead of grading.
    ''' </summary>
    Dim chan As Boolean
    Dim chanok As Boolean

    Dim choufuku As Boolean

    ''' <summary>
    ''' mondaisu counts the problems issued this round, and seitousu counts the correct answers.
    ''' </summary>
    Dim mondaisu As Integer
    Dim seitousu As Integer

    Dim kakudo As Integer

    ''' <summary>
    ''' Slot i holds the text and answer of problem i of the round. Slot 0 stays "" and so never
    ''' matches a real problem in the duplicate check.
    ''' </summary>
    Dim gdata(100) As String
    Dim gdatakai(100) As Integer

    ''' <summary>
    ''' Picks a problem type from the radio buttons, draws random operands until the problem text
    ''' differs from every earlier one this round, then shows it and increments mondaisu.
    ''' </summary>
    Public Sub Mondai()
        choufuku = False


        ' Each If overwrites the one before, so if several were checked the last one would win.
        If RadioButton1.Checked = True Then monpattern = 1
        If RadioButton2.Checked = True Then monpattern = 2
        If RadioButton3.Checked = True Then monpattern = 3
        If RadioButton4.Checked = True Then monpattern = 4
        If RadioButton5.Checked = True Then monpattern = 5
        If RadioButton6.Checked = True Then monpattern = 6

        Do
            choufuku = False

            Select Case monpattern
                Case 1 '(-9)+(-9)
                    ' Each operand is 0 to 9, and a nonzero one gets a random sign. For example ss
                    ' = 7 with the second branch gives "(-7)" and ss = -7, while zero shows as a
                    ' bare "0" without parentheses.
                    ss = rnd.Next(0, 10)
                    If ss = 0 Then
                        sst = "0"
                    Else
                        If rnd.Next(0, 2) < 1 Then
                            sst = "(+" + ss.ToString + ")"
                        Else
                            sst = "(-" + ss.ToString + ")"
                            ss = -1 * ss
                        End If
                    End If
                    hh = rnd.Next(0, 10)
                    If hh = 0 Then
                        hht = "0"
                    Else
                        If rnd.Next(0, 2) < 1 Then
                            hht = "(+" + hh.ToString + ")"
                        Else
                            hht = "(-" + hh.ToString + ")"
                            hh = -1 * hh
                        End If
                    End If
                    monst = sst + "+" + hht
                    gdata(mondaisu + 1) = monst
                    ' For example "(-7)+(+3)" stores kota = -4.
                    kota = ss + hh
                    gdatakai(mondaisu + 1) = kota
                Case 2 '(-9)-(-7)
                    ss = rnd.Next(0, 10)
                    If ss = 0 Then
                        sst = "0"
                    Else
                        If rnd.Next(0, 2) < 1 Then
                            sst = "(+" + ss.ToString + ")"
                        Else
                            sst = "(-" + ss.ToString + ")"
                            ss = -1 * ss
                        End If
                    End If
                    hh = rnd.Next(0, 10)
                    If hh = 0 Then
                        hht = "0"
                    Else
                        If rnd.Next(0, 2) < 1 Then
                            hht = "(+" + hh.ToString + ")"
                        Else
                            hht = "(-" + hh.ToString + ")"
                            hh = -1 * hh
                        End If
                    End If
                    monst = sst + "-" + hht
                    gdata(mondaisu + 1) = monst
                    ' For example "(+2)-(-5)" gives kota = 2 - (-5) = 7.
                    kota = ss - hh
                    gdatakai(mondaisu + 1) = kota
                Case 3 '加法と減法
                    ss = rnd.Next(0, 10)
                    If ss = 0 Then
                        sst = "0"
                    Else
                        If rnd.Next(0, 2) < 1 Then
                            sst = "(+" + ss.ToString + ")"
                        Else
                            sst = "(-" + ss.ToString + ")"
                            ss = -1 * ss
                        End If
                    End If
                    hh = rnd.Next(0, 10)
                    If hh = 0 Then
                        hht = "0"
                    Else
                        If rnd.Next(0, 2) < 1 Then
                            hht = "(+" + hh.ToString + ")"
                        Else
                            hht = "(-" + hh.ToString + ")"
                            hh = -1 * hh
                        End If
                    End If
                    ' A coin flip picks subtraction or addition, so this type mixes the forms of
                    ' types 1 and 2.
                    If rnd.Next(0, 2) < 1 Then
                        monst = sst + "-" + hht
                        gdata(mondaisu + 1) = monst
                        kota = ss - hh
                        gdatakai(mondaisu + 1) = kota
                    Else
                        monst = sst + "+" + hht
                        gdata(mondaisu + 1) = monst
                        kota = ss + hh
                        gdatakai(mondaisu + 1) = kota
                    End If
                Case 4 '符号項
                    ' This type drops the parentheses, so a positive first term shows bare, as in
                    ' "5". The second term always carries a sign, and a zero second term shows as
                    ' "-0" or "+0" at random.
                    ss = rnd.Next(0, 10)
                    If ss = 0 Then
                        sst = "0"
                    Else
                        If rnd.Next(0, 2) < 1 Then
                            sst = ss.ToString
                        Else
                            sst = "-" + ss.ToString
                            ss = -1 * ss
                        End If
                    End If
                    hh = rnd.Next(0, 10)
                    If hh = 0 Then
                        hht = "0"
                        If rnd.Next(0, 2) < 1 Then
                            hht = "-0"
                        Else
                            hht = "+0"
                        End If
                    Else
                        If rnd.Next(0, 2) < 1 Then
                            hht = "+" + hh.ToString
                        Else
                            hht = "-" + hh.ToString
                            hh = -1 * hh
                        End If
                    End If
                    monst = "  " + sst + hht
                    gdata(mondaisu + 1) = monst
                    ' For example "-4+7" gives 3, and "5-0" gives 5.
                    kota = ss + hh
                    gdatakai(mondaisu + 1) = kota
                Case 5 '9*9
                    ' Unsigned factors 0 to 9, so " 6×7" stores 42.
                    ss = rnd.Next(0, 10)
                    sst = ss.ToString
                    hh = rnd.Next(0, 10)
                    hht = hh.ToString
                    monst = " " + sst + "×" + hht
                    gdata(mondaisu + 1) = monst
                    kota = ss * hh
                    gdatakai(mondaisu + 1) = kota
                Case 6 '符号かけ算
                    ss = rnd.Next(0, 10)
                    If ss = 0 Then
                        sst = "0"
                    Else
                        If rnd.Next(0, 2) < 1 Then
                            sst = "(+" + ss.ToString + ")"
                        Else
                            sst = "(-" + ss.ToString + ")"
                            ss = -1 * ss
                        End If
                    End If
                    hh = rnd.Next(0, 10)
                    If hh = 0 Then
                        hht = "0"
                    Else
                        If rnd.Next(0, 2) < 1 Then
                            hht = "(+" + hh.ToString + ")"
                        Else
                            hht = "(-" + hh.ToString + ")"
                            hh = -1 * hh
                        End If
                    End If
                    monst = sst + "×" + hht
                    gdata(mondaisu + 1) = monst
                    ' For example "(-3)×(+4)" gives -12.
                    kota = ss * hh
                    gdatakai(mondaisu + 1) = kota
            End Select
            ' Duplicates are judged by text, not by answer, so "(+2)+(+3)" and "(+3)+(+2)" both
            ' count as new.
            For i = 0 To mondaisu
                If gdata(i) = gdata(mondaisu + 1) Then choufuku = True
            Next
        Loop While choufuku = True

        g.FillRectangle(Brushes.White, 0, 0, 170, 170)
        PictureBox2.Image = img
        g1.FillRectangle(Brushes.White, 0, 0, 730, 200)
        ' The problem text is drawn at y = 40 on a freshly whitened canvas, and the old mark is
        ' cleared.
        g1.DrawString(gdata(mondaisu + 1), fnt, Brushes.Black, 0, 40)
        PictureBox1.Image = img1
        TextBox1.Text = ""
        TextBox1.Focus()
        ' chan = False blocks Button1 and Escape from skipping until Kaitou has graded a try.
        chan = False
        chanok = False

        ' The increment comes after storing, so the new problem's slot index equals the updated
        ' mondaisu.
        mondaisu += 1
        Label4.Text = "問題数：" + mondaisu.ToString
        ' Only the first problem of a round starts the stopwatch and the 10 ms clock, and it hides
        ' GroupBox1 until Restart shows it again.
        If mondaisu = 1 Then
            sw.Start()

            Timer1.Interval = 10
            Timer1.Enabled = True
            GroupBox1.Hide()
        End If


    End Sub
    ''' <summary>
    ''' Stops and zeroes the round: it reopens Form61 at the screen's top-left, clears counters,
    ''' labels, arrays and the three bitmaps, and sets chan so the next press draws a first problem.
    ''' </summary>
    Public Sub Restart()
        sw.Reset()
        Form61.Close()
        Form61.Show()
        Form61.Top = 0
        Form61.Left = 0
        chan = True
        chanok = False
        mondaisu = 0
        seitousu = 0
        Label4.Text = "問題数"
        Label5.Text = "正答数"
        Label6.Text = "時間 00:00.00"
        Label6.ForeColor = Color.Black
        sw.Stop()
        Timer1.Enabled = False

        For i = 0 To 100
            gdata(i) = ""
            gdatakai(i) = 0
        Next

        g.FillRectangle(Brushes.White, 0, 0, 170, 170)
        PictureBox2.Image = img
        g1.FillRectangle(Brushes.White, 0, 0, 730, 200)
        PictureBox1.Image = img1

        ' A full white circle erases the timer pie.
        g2.FillPie(Brushes.White, 0, 0, 180, 180, 0, 360)
        PictureBox3.Image = img2
        GroupBox1.Show()
        TextBox1.Focus()
    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Restart()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' chan is True before the first problem and after any graded try, wrong ones included, so
        ' a wrong answer can still be skipped.
        If chan = True Then
            Mondai()
        Else
            TextBox1.Focus()
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Kaitou()
    End Sub
    ''' <summary>
    ''' With chanok set, the call only advances to a new problem. Otherwise it parses the text,
    ''' draws ○ or ×, pads and appends a log line to Form61, and ends the round after 100 problems.
    ''' </summary>
    Public Sub Kaitou()
        Dim kuuhakusu, kaitouti As Integer

        Dim kuuhaku As String = ""
        If chanok = True Then
            chan = True
            Mondai()
        Else
            ' Text that is not a whole number (a lone sign, "3-", too many digits) cannot be
            ' parsed, so it is ignored like empty input, and so is an answer before the first
            ' problem of a round. KeyPress already limits input to digits, signs and backspace.
            If TextBox1.Text = "" Or mondaisu = 0 Then
                TextBox1.Focus()
            ElseIf Not Integer.TryParse(TextBox1.Text, kaitouti) Then
                TextBox1.Focus()
            Else
                If TextBox1.Text <> "" Then
                    ' A retry wipes the mark of the last try first.
                    g.FillRectangle(Brushes.White, 0, 0, 170, 170)

                    ' The answer is compared with kota, the answer of the most recently issued
                    ' problem.
                    If kaitouti = kota Then
                        g.DrawString("○", fntk, Brushes.Red, -23, 5)
                        maru = "○"
                        seitousu += 1
                        Label5.Text = "正答数：" + seitousu.ToString
                        ' The box is cleared below, and Enter on an empty box does not call
                        ' Kaitou, so Button2 or Escape moves on.
                        chanok = True
                    Else
                        g.DrawString("×", fntk, Brushes.Red, -23, 5)
                        maru = "×"
                    End If
                    ' Pads the log line so the mark sits after 16 characters. For example
                    ' "(-7)+(+3)" + "=" + "-4" is 12 characters and gets 4 spaces, and a line of
                    ' 16 or more gets none because the loop is skipped.
                    kuuhakusu = 16 - (monst + "=" + TextBox1.Text).Length
                    For i = 1 To kuuhakusu
                        kuuhaku = kuuhaku & " "
                    Next

                    Form61.RichTextBox1.Text = Form61.RichTextBox1.Text + monst + "=" + TextBox1.Text + kuuhaku + maru + vbCrLf
                    PictureBox2.Image = img

                    chan = True
                    TextBox1.Text = ""

                    ' When a try is graded with 100 problems issued, the clock stops, two messages
                    ' show and the round resets.
                    If mondaisu >= 100 Then
                        sw.Stop()
                        Timer1.Enabled = False
                        Label6.ForeColor = Color.Red
                        MessageBox.Show("100問になりました!")
                        MessageBox.Show("リセットします。")
                        Restart()
                    End If
                End If
            End If
        End If
    End Sub
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Swallows every key except digits, "+", "-" and backspace by setting Handled.
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) AndAlso e.KeyChar <> ControlChars.Back AndAlso e.KeyChar <> "+"c AndAlso e.KeyChar <> "-"c Then e.Handled = True
    End Sub
    Private Sub TextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox2.KeyPress
        ' The limit box takes only digits and backspace.
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) AndAlso e.KeyChar <> ControlChars.Back Then e.Handled = True
    End Sub
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Shows whole seconds, counted as minutes times 60 plus seconds with hours ignored, to
        ' three digits, then hundredths. For example 75.348 s shows "075.34".
        Label6.Text = "時間 " + (sw.Elapsed.Minutes * 60 + sw.Elapsed.Seconds).ToString("000") + "." + (sw.Elapsed.Milliseconds \ 10).ToString("00")

        ' Sweep angle of the clock face in degrees: 45 s of a 90 s limit gives 180. Start angle
        ' -90 begins the sweep at the top. With no limit, or a limit of 0, the face stays blank.
        Dim seigen As Integer
        Dim seigenari As Boolean = Integer.TryParse(TextBox2.Text, seigen)
        ' The "/" gives a Double that is rounded when stored in the Integer, so 1 s of a 7 s limit
        ' gives 51.43, stored as 51.
        If seigenari AndAlso seigen > 0 Then kakudo = 360 * (sw.Elapsed.Minutes * 60 + sw.Elapsed.Seconds) / seigen Else kakudo = 0

        ' Each tick paints over the previous wedge from the top, so the aqua area grows with the
        ' elapsed time.
        g2.FillPie(Brushes.Aqua, 0, 0, 180, 180, -90, kakudo)

        PictureBox3.Image = img2

        ' Time-up fires when the whole elapsed seconds equal the limit, so "090" is 90 s and a
        ' blank limit never times up. This is checked on every 10 ms tick.
        If seigenari AndAlso sw.Elapsed.Minutes * 60 + sw.Elapsed.Seconds = seigen Then
            sw.Stop()
            Timer1.Enabled = False
            Label6.Text = "時間 " + TextBox2.Text + "秒"

            Label6.ForeColor = Color.Red
            ' At time-up the whole disc turns aqua, "Time Up" is drawn on it, and Restart then
            ' whitens it again.
            g2.FillPie(Brushes.Aqua, 0, 0, 180, 180, 0, 360)
            g2.DrawString("Time Up", fnts, Brushes.Blue, 0, 60)
            PictureBox3.Image = img2
            MessageBox.Show("時間が" + TextBox2.Text + "秒に達しました!" & vbCr & vbCr & "リセットします。")
            Restart()
        End If
    End Sub
    ''' <summary>
    ''' Runs the same state reset as Restart, without the label, bitmap and GroupBox1 steps.
    ''' </summary>
    Private Sub Form70_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Form61.Close()
        Form61.Show()
        Form61.Top = 0
        Form61.Left = 0
        chan = True
        chanok = False
        mondaisu = 0
        seitousu = 0

        For i = 0 To 100
            gdata(i) = ""
            gdatakai(i) = 0
        Next

        g2.FillPie(Brushes.White, 0, 0, 180, 180, 0, 360)
        PictureBox3.Image = img2
    End Sub
    Private Sub TextBox1_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles TextBox1.PreviewKeyDown
        ' Enter grades only nonempty text, Escape draws a new problem when chan allows it, and F1
        ' toggles a leading minus sign.
        Select Case e.KeyCode
            Case Keys.Return 'Enter
                If TextBox1.Text <> "" Then Kaitou()

            Case Keys.Escape
                If chan = True Then Mondai()

            Case Keys.F1
                If TextBox1.Text <> "" Then
                    ' A leading "-" is removed along with every other "-" in the text, and
                    ' otherwise one is prepended, so "12" becomes "-12" and then "12" again.
                    If TextBox1.Text.Substring(0, 1) = "-" Then
                        TextBox1.Text = TextBox1.Text.Replace("-", "")
                    Else
                        TextBox1.Text = "-" & TextBox1.Text
                    End If
                End If

        End Select

    End Sub

End Class
