''' <summary>
''' Runs a timed drill of integer arithmetic problems. Mondai builds each problem's text and its
''' answer kota, stores them at index mondaisu+1 of gdata and gdatakai, redraws it and then advances
''' the counter. Kaitou checks the typed answer against kota, marks it ○ or × and appends a line to
''' Form61's RichTextBox1. The flags chan and chanok decide whether a key or button draws a new
''' problem or checks an answer. Timer1, started with the first problem, updates the clock and a pie
''' countdown against the limit in TextBox2. Restart clears all state after time-up, after 152
''' problems or on Button3.
''' </summary>
Public Class Form71
    ''' <summary>
    ''' The three bitmaps are each drawn only through the Graphics created beside them and are
    ''' reassigned to their PictureBox after drawing: img holds the ○/× mark, img1 the problem text
    ''' and img2 the timer pie.
    ''' </summary>
    Dim img As New Bitmap(170, 170)
    Dim g As Graphics = Graphics.FromImage(img)
    Dim img1 As New Bitmap(730, 200)
    Dim g1 As Graphics = Graphics.FromImage(img1)
    Dim img2 As New Bitmap(180, 180)
    Dim g2 As Graphics = Graphics.FromImage(img2)
    Dim sw As New Stopwatch()
    Dim fntk As New Font("ＭＳ ゴシック", 120)
    Dim fnt As New Font("ＭＳ Ｐゴシック", 100)
    Dim fnts As New Font("ＭＳ Ｐゴシック", 35)
    Dim rnd As New Random()
    ''' <summary>
    ''' ss and hh hold the operands as signed values once their sign is chosen, kota holds the
    ''' expected answer, and monpattern holds the problem type taken from the radio buttons.
    ''' </summary>
    Private ss, hh, kota, inkota, monpattern As Integer
    ''' <summary>
    ''' sst and hht are the operands as shown, monst is the whole problem as shown and logged, and
    ''' maru is the mark of the last check.
    ''' </summary>
    Public sst, hht, maru, monst As String
    ''' <summary>
    ''' chan allows Button1 or Escape to draw a new problem. chanok is set by a correct answer so
    ''' that the next Kaitou call moves on instead of checking again. choufuku flags a repeated
    ''' problem.
    ''' </summary>
    Private chan, chanok, choufuku As Boolean
    Private mondaisu, seitousu As Integer
    Private kakudo As Integer
    ''' <summary>
    ''' Slots 1 to 152 hold one round's problems in order, and slot 0 stays "". gdatakai holds the
    ''' answers at the same indexes.
    ''' </summary>
    Dim gdata(152) As String
    Dim gdatakai(152) As Integer

    Public Sub Mondai()
1:
        choufuku = False
        ' The checked radio button sets the type. If none is checked, monpattern keeps its
        ' previous value.
        If RadioButton1.Checked = True Then
            monpattern = 1
        End If
        If RadioButton2.Checked = True Then
            monpattern = 2
        End If
        If RadioButton3.Checked = True Then
            monpattern = 3
        End If
        Select Case monpattern
            Case 1
                ' Operands run from 0 to 9. A nonzero operand gets a random sign and brackets, so
                ' ss = 4 made negative gives sst "(-4)" and ss = -4.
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

                ' A coin flip picks subtraction or addition of the signed values. For example
                ' "(-4)-(+3)" gives kota = -4 - 3 = -7.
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

            Case 2
                ' Next(1, 4) yields 1 to 3, so two draws in three use the bracketed form and one
                ' uses the sign-shorthand form.
                Select Case rnd.Next(1, 4)
                    Case 1 To 2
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

                    Case 3
                        ' Shorthand form: the first term is written bare or with a leading minus,
                        ' and the second always carries its sign and is added.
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
                            ' The "0" set here is always replaced by "-0" or "+0", so the second
                            ' term always shows a sign.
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


                        ' For example ss = -5 and hh = -3 show as "  -5-3" with kota = -8. The two
                        ' leading spaces only shift the text on the bitmap and in the log.
                        monst = "  " + sst + hht
                        gdata(mondaisu + 1) = monst
                        kota = ss + hh
                        gdatakai(mondaisu + 1) = kota
                End Select

            Case 3
                ' Next(1, 6) yields 1 to 5: two in five bracketed sums, one in five shorthand sums
                ' and two in five products.
                Select Case rnd.Next(1, 6)
                    Case 1 To 2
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

                    Case 3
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
                        kota = ss + hh
                        gdatakai(mondaisu + 1) = kota
                    Case 4 To 5
                        ' Half the products use unsigned digits, so " 7×8" gives 56. The other
                        ' half use bracketed signed operands, so "(-2)×(+3)" gives -6.
                        If rnd.Next(0, 2) < 1 Then
                            ss = rnd.Next(0, 10)

                            sst = ss.ToString
                            hh = rnd.Next(0, 10)

                            hht = hh.ToString

                            monst = " " + sst + "×" + hht
                            gdata(mondaisu + 1) = monst
                            kota = ss * hh
                            gdatakai(mondaisu + 1) = kota
                        Else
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
                            kota = ss * hh
                            gdatakai(mondaisu + 1) = kota
                        End If

                End Select

        End Select
        ' The new text is compared with every stored slot from 0 to mondaisu. Any match sends
        ' control back to label 1 to build another problem, so no text repeats within a round.
        For i = 0 To mondaisu
            If gdata(i) = gdata(mondaisu + 1) Then
                choufuku = True
            End If
        Next
        If choufuku = True Then
            GoTo 1
        End If

        ' The old mark is wiped and the problem is drawn at y = 40 on a cleared canvas.
        g.FillRectangle(Brushes.White, 0, 0, 170, 170)
        PictureBox2.Image = img
        g1.FillRectangle(Brushes.White, 0, 0, 730, 200)
        g1.DrawString(gdata(mondaisu + 1), fnt, Brushes.Black, 0, 40)
        PictureBox1.Image = img1
        TextBox1.Text = ""
        TextBox1.Focus()
        chan = False
        chanok = False
        ' The counter moves only after the problem is stored at mondaisu+1, so gdata(mondaisu) is
        ' the current problem from here on.
        mondaisu = mondaisu + 1
        Label4.Text = "問題数：" + mondaisu.ToString
        ' Only the first problem of a round starts the stopwatch and the 10 ms timer and hides
        ' GroupBox1. Restart shows GroupBox1 again.
        If mondaisu = 1 Then
            sw.Start()
            Timer1.Interval = 10
            Timer1.Enabled = True
            GroupBox1.Hide()

        End If

    End Sub
    ''' <summary>
    ''' Returns the form to its loaded state. sw.Reset also zeroes the elapsed time that Timer1_Tick
    ''' reads.
    ''' </summary>
    Public Sub Restart()
        sw.Reset()
        ' Form61 is closed and shown again at the top-left of the screen before any new lines are
        ' appended to it.
        Form61.Close()
        Form61.Show()
        Form61.Top = 0
        Form61.Left = 0
        ' chan = True lets Button1 or Escape draw the first problem of the next round.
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
        ' Every slot from 0 to 152 is cleared, so the duplicate check starts empty.
        For i = 0 To 152
            gdata(i) = ""
            gdatakai(i) = 0
        Next
        g.FillRectangle(Brushes.White, 0, 0, 170, 170)
        PictureBox2.Image = img
        g1.FillRectangle(Brushes.White, 0, 0, 730, 200)
        PictureBox1.Image = img1
        ' A full white pie erases the countdown drawn by the timer.
        g2.FillPie(Brushes.White, 0, 0, 180, 180, 0, 360)
        PictureBox3.Image = img2
        GroupBox1.Show()
        TextBox1.Focus()
    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Restart()
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' While a problem is waiting for an answer, chan is False and the button only returns
        ' focus to the answer box.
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
    ''' Reached from Button2 and from Enter. After a correct answer chanok is True, and the call
    ''' draws the next problem instead of checking again.
    ''' </summary>
    Public Sub Kaitou()
        Dim kuuhakusu, kaitouti As Integer
        Dim kuuhaku As String = ""
        If chanok = True Then
            chan = True
            Mondai()

        Else

            ' An answer before the first problem of a round is ignored.
            If TextBox1.Text = "" Or mondaisu = 0 Then
                TextBox1.Focus()

            Else
                ' Text that is not a whole number (a lone sign, "3-", too many digits) cannot be
                ' parsed as a number, so it is ignored.
                If Not Int32.TryParse(TextBox1.Text, kaitouti) Then
                    TextBox1.Focus()

                Else
                    If TextBox1.Text <> "" Then
                        ' A retry wipes the mark of the last try first.
                        g.FillRectangle(Brushes.White, 0, 0, 170, 170)
                        ' kota still belongs to the problem on screen. A wrong answer leaves
                        ' chanok False so the same problem can be tried again, and each try is
                        ' logged.
                        If kaitouti = kota Then
                            g.DrawString("○", fntk, Brushes.Red, -23, 5)
                            maru = "○"
                            seitousu = seitousu + 1
                            Label5.Text = "正答数：" + seitousu.ToString
                            chanok = True
                        Else
                            g.DrawString("×", fntk, Brushes.Red, -23, 5)
                            maru = "×"
                        End If
                    End If

                    ' The log line is padded toward 16 characters so the marks line up. Lines with
                    ' × get one space less. For example "(-4)-(+3)=-7" is 12 characters and gets 4
                    ' spaces, and "(-2)×(+3)=-6" is also 12 and gets 3.
                    If monst.IndexOf("×") >= 0 Then
                        kuuhakusu = (16 - (monst + "=" + TextBox1.Text).Length) - 1
                    Else
                        kuuhakusu = 16 - (monst + "=" + TextBox1.Text).Length
                    End If

                    ' When the line is longer than the limit, kuuhakusu is negative and no spaces
                    ' are added.
                    For j As Integer = 1 To kuuhakusu
                        kuuhaku += " "
                    Next

                    ' Each attempt is appended as one line ending in vbCrLf.
                    Form61.RichTextBox1.Text = Form61.RichTextBox1.Text + monst + "=" + TextBox1.Text + kuuhaku + maru + vbCrLf

                    PictureBox2.Image = img
                    ' Setting chan here lets Button1 or Escape skip to a new problem even after a
                    ' wrong answer.
                    chan = True
                    TextBox1.Text = ""
                    ' The round ends once an answer is checked with mondaisu at 152, the last
                    ' index the arrays hold.
                    If mondaisu >= 152 Then
                        sw.Stop()
                        Timer1.Enabled = False
                        Label6.ForeColor = Color.Red
                        MessageBox.Show("152問になりました!")
                        MessageBox.Show("リセットします。")
                        Restart()

                    End If
                End If
            End If
        End If

    End Sub
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Only digits, Backspace, + and - are accepted as typed keys. Text that gets in by other
        ' routes is still screened by TryParse in Kaitou.
        If Not ((e.KeyChar >= "0"c AndAlso e.KeyChar <= "9"c) OrElse e.KeyChar = ControlChars.Back OrElse e.KeyChar = "+"c OrElse e.KeyChar = "-"c) Then
            e.Handled = True
        End If
    End Sub
    Private Sub TextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox2.KeyPress
        ' Only digits and Backspace are accepted, so the limit is typed as whole seconds.
        If Not ((e.KeyChar >= "0"c AndAlso e.KeyChar <= "9"c) OrElse e.KeyChar = ControlChars.Back) Then
            e.Handled = True
        End If
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        ' Hours are dropped. Minutes are folded into a 3-digit seconds count, and hundredths come
        ' from milliseconds \ 10.
        Label6.Text = "時間 " & (sw.Elapsed.Minutes * 60 + sw.Elapsed.Seconds).ToString("000") & "." & (sw.Elapsed.Milliseconds \ 10).ToString("00")
        ' TextBox2 is read on every tick. For example, 45 s out of 90 sweeps 180 degrees clockwise
        ' from the top. With no limit, or a limit of 0, the face stays blank.
        Dim seigen As Integer
        Dim seigenari As Boolean = Int32.TryParse(TextBox2.Text, seigen)
        If seigenari AndAlso seigen > 0 Then kakudo = 360 * (sw.Elapsed.Minutes * 60 + sw.Elapsed.Seconds) / seigen Else kakudo = 0
        ' Each tick paints a pie over the last one with a sweep at least as wide, so the aqua area
        ' grows until Restart paints it white.
        g2.FillPie(Brushes.Aqua, 0, 0, 180, 180, -90, kakudo)
        PictureBox3.Image = img2
        ' The limit is compared as a number, so "090" is 90 s, and a blank limit never times up.
        ' The 10 ms tick means every whole second is seen.
        If seigenari AndAlso sw.Elapsed.Minutes * 60 + sw.Elapsed.Seconds = seigen Then ' 制限時間に達したとき
            sw.Stop()
            Timer1.Enabled = False
            ' The label shows the limit exactly as it was typed, leading zeros included.
            Label6.Text = "時間 " & TextBox2.Text & "秒"
            Label6.ForeColor = Color.Red
            ' A full aqua disk is drawn first so that "Time Up" is drawn over a filled face.
            g2.FillPie(Brushes.Aqua, 0, 0, 180, 180, 0, 360)
            g2.DrawString("Time Up", fnts, Brushes.Blue, 0, 60)
            PictureBox3.Image = img2
            MessageBox.Show("時間が" & TextBox2.Text & "秒に達しました!" & vbCr & vbCr & "リセットします。")
            Restart()

        End If
    End Sub

    ''' <summary>
    ''' Sets the same starting flags and empty slots as Restart, and opens Form61 at the top-left so
    ''' the log is visible beside this form.
    ''' </summary>
    Private Sub Form71_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Form61.Close()
        Form61.Show()
        Form61.Top = 0
        Form61.Left = 0
        chan = True
        chanok = False
        mondaisu = 0
        seitousu = 0
        For i = 0 To 152
            gdata(i) = ""
            gdatakai(i) = 0
        Next
        g2.FillPie(Brushes.White, 0, 0, 180, 180, 0, 360)
        PictureBox3.Image = img2
    End Sub

    Private Sub TextBox1_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles TextBox1.PreviewKeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                ' Kaitou empties the box after each check, so Enter does nothing until something
                ' is typed. Button2 calls Kaitou without this test.
                If TextBox1.Text <> "" Then
                    Kaitou()
                End If
            Case Keys.Escape
                ' Escape draws a new problem only when chan allows it, the same rule as Button1.
                If chan = True Then
                    Mondai()
                End If
            Case Keys.F1
                If TextBox1.Text <> "" Then
                    ' F1 toggles the sign. A leading minus is removed together with every other
                    ' '-', so "-12" becomes "12" and "-3-" becomes "3". Otherwise a minus is
                    ' prefixed, so "12" becomes "-12".
                    If TextBox1.Text.Substring(0, 1) = "-" Then
                        TextBox1.Text = TextBox1.Text.Replace("-", "")
                    Else
                        TextBox1.Text = "-" + TextBox1.Text
                    End If
                End If
        End Select


    End Sub

End Class
