''' <summary>
''' Runs a drill in adding two signed whole numbers shown as number cards, black for positive and
''' red for negative. Mondai draws a new pair and works out the colour and size of their sum. Kaito
''' checks the colour the user picked (red, black, or white for zero) and the number typed, marks
''' the answer, and adds a line to the log on Form2. The flags mchan and tchan swap on every call,
''' so Mondai and Kaito must run in turn: a new question only after an answer, and an answer only
''' while a question is open. After every tenth answered question, Form6 opens as a modal dialog
''' with the running score.
''' </summary>
Public Class Form11
    ''' <summary>
    ''' img holds the result mark, and img1 and img2 hold the two cards. Each Graphics keeps drawing
    ''' into its own bitmap, so every redraw must first fill it with white.
    ''' </summary>
    Dim img As New Bitmap(170, 170)
    Dim img1 As New Bitmap(256, 356)
    Dim img2 As New Bitmap(256, 356)
    Dim g As Graphics = Graphics.FromImage(img)
    Dim g1 As Graphics = Graphics.FromImage(img1)
    Dim g2 As Graphics = Graphics.FromImage(img2)
    Dim fntk As New Font("ＭＳ ゴシック", 30)
    Dim fnt As New Font("ＭＳ ゴシック", 120)
    ''' <summary>
    ''' mchan is True while a question is shown and unanswered. tchan is True once the last question
    ''' has been answered. Form11_Load sets them to False and True so that the first Mondai goes
    ''' ahead.
    ''' </summary>
    Dim mchan, tchan As Boolean
    Dim rnd As New Random
    Public ss, hh, kota, mondaisu, okkota As Integer
    Public maru, iniro, kotairo, m1st, m2st, monst As String
    Sub Mondai()
        ' Once a question is open, later calls only return focus to the text box, so the open
        ' question is never replaced before it is answered.
        If mchan = False And tchan = True Then
            TextBox1.Text = ""
            g.FillRectangle(Brushes.White, 0, 0, 170, 170)
            PictureBox29.Image = img
            TextBox1.Focus()
        Else
            TextBox1.Focus()
            Return
        End If
        ' rnd.Next(1, 27) gives 1 to 26. Cases 1 to 13 give +1 to +13 and cases 14 to 26 give -1
        ' to -13, so zero is never drawn and the sum falls between -26 and 26. Each string is
        ' padded to three characters so the log columns line up.
        Select Case rnd.Next(1, 27)
            Case 1 : ss = 1 : m1st = "+1 "
            Case 2 : ss = 2 : m1st = "+2 "
            Case 3 : ss = 3 : m1st = "+3 "
            Case 4 : ss = 4 : m1st = "+4 "
            Case 5 : ss = 5 : m1st = "+5 "
            Case 6 : ss = 6 : m1st = "+6 "
            Case 7 : ss = 7 : m1st = "+7 "
            Case 8 : ss = 8 : m1st = "+8 "
            Case 9 : ss = 9 : m1st = "+9 "
            Case 10 : ss = 10 : m1st = "+10"
            Case 11 : ss = 11 : m1st = "+11"
            Case 12 : ss = 12 : m1st = "+12"
            Case 13 : ss = 13 : m1st = "+13"
            Case 14 : ss = -1 : m1st = "-1 "
            Case 15 : ss = -2 : m1st = "-2 "
            Case 16 : ss = -3 : m1st = "-3 "
            Case 17 : ss = -4 : m1st = "-4 "
            Case 18 : ss = -5 : m1st = "-5 "
            Case 19 : ss = -6 : m1st = "-6 "
            Case 20 : ss = -7 : m1st = "-7 "
            Case 21 : ss = -8 : m1st = "-8 "
            Case 22 : ss = -9 : m1st = "-9 "
            Case 23 : ss = -10 : m1st = "-10"
            Case 24 : ss = -11 : m1st = "-11"
            Case 25 : ss = -12 : m1st = "-12"
            Case 26 : ss = -13 : m1st = "-13"
        End Select
        Select Case rnd.Next(1, 27)
            Case 1 : hh = 1 : m2st = "+1 "
            Case 2 : hh = 2 : m2st = "+2 "
            Case 3 : hh = 3 : m2st = "+3 "
            Case 4 : hh = 4 : m2st = "+4 "
            Case 5 : hh = 5 : m2st = "+5 "
            Case 6 : hh = 6 : m2st = "+6 "
            Case 7 : hh = 7 : m2st = "+7 "
            Case 8 : hh = 8 : m2st = "+8 "
            Case 9 : hh = 9 : m2st = "+9 "
            Case 10 : hh = 10 : m2st = "+10"
            Case 11 : hh = 11 : m2st = "+11"
            Case 12 : hh = 12 : m2st = "+12"
            Case 13 : hh = 13 : m2st = "+13"
            Case 14 : hh = -1 : m2st = "-1 "
            Case 15 : hh = -2 : m2st = "-2 "
            Case 16 : hh = -3 : m2st = "-3 "
            Case 17 : hh = -4 : m2st = "-4 "
            Case 18 : hh = -5 : m2st = "-5 "
            Case 19 : hh = -6 : m2st = "-6 "
            Case 20 : hh = -7 : m2st = "-7 "
            Case 21 : hh = -8 : m2st = "-8 "
            Case 22 : hh = -9 : m2st = "-9 "
            Case 23 : hh = -10 : m2st = "-10"
            Case 24 : hh = -11 : m2st = "-11"
            Case 25 : hh = -12 : m2st = "-12"
            Case 26 : hh = -13 : m2st = "-13"
        End Select
        g1.FillRectangle(Brushes.White, 0, 0, 256, 356)
        g2.FillRectangle(Brushes.White, 0, 0, 256, 356)
        Dim ii, i As Integer
        i = 90
        ' The sign is removed and the colour carries it instead. One-digit numbers are drawn at
        ' x=65 and two-digit numbers at x=20. For example, -5 is drawn as a red "5" at x=65.
        If Math.Abs(ss).ToString.Length = 1 Then ii = 65 Else ii = 20
        If ss > 0 Then
            g1.DrawString(m1st.Replace("+", "").Replace("-", ""), fnt, Brushes.Black, ii, i)
        Else
            g1.DrawString(m1st.Replace("+", "").Replace("-", ""), fnt, Brushes.Red, ii, i)
        End If
        PictureBox27.Image = img1
        If Math.Abs(hh).ToString.Length = 1 Then ii = 65 Else ii = 20
        If hh > 0 Then
            g2.DrawString(m2st.Replace("+", "").Replace("-", ""), fnt, Brushes.Black, ii, i)
        Else
            g2.DrawString(m2st.Replace("+", "").Replace("-", ""), fnt, Brushes.Red, ii, i)
        End If
        PictureBox28.Image = img2
        ' The log shows signs as colour words, so "-5 " becomes "赤5 ".
        m1st = m1st.Replace("+", "黒").Replace("-", "赤")
        m2st = m2st.Replace("+", "黒").Replace("-", "赤")
        PictureBox27.Left = 42
        PictureBox28.Left = 354
        monst = m1st & "@" & m2st
        Form2.Label1.Text = "@は処理記号を表す"
        ' Example: ss=-5 and hh=+8 give kota=3, so kotairo is 黒 and the right answer is black and
        ' 3. With ss=4 and hh=-4 the answer is 白 and 0.
        kota = ss + hh
        Select Case kota
            Case Is < 0 : kotairo = "赤"
            Case Is = 0 : kotairo = "白"
            Case Is > 0 : kotairo = "黒"
        End Select
        Button1.Show()
        Button2.Show()
        Button3.Show()
        mchan = True
        tchan = False
        ' mondaisu counts the questions posed. Kaito reads it to decide when to show the score.
        mondaisu = mondaisu + 1
    End Sub
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        ' Closing Form17 and then showing it opens it again fresh.
        Form17.Close()
        Form17.Show()
    End Sub
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Mondai()
    End Sub
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' Clears the colour choice and shows all three colour buttons again, as F4 does.
        iniro = ""
        Button1.Show()
        Button2.Show()
        Button3.Show()
        TextBox1.Focus()
    End Sub
    Private Sub TextBox1_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles TextBox1.PreviewKeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                ' Escape moves to a new question only after the current one has been answered.
                If mchan = False And tchan = True Then
                    Mondai()
                End If
            Case Keys.F1
                Button1.Show()
                Button2.Hide()
                Button3.Hide()
                iniro = "赤"
                TextBox1.Focus()
            Case Keys.F2
                Button1.Hide()
                Button2.Show()
                Button3.Hide()
                iniro = "黒"
                TextBox1.Focus()
            Case Keys.F3
                Button1.Hide()
                Button2.Hide()
                Button3.Show()
                iniro = "白"
                TextBox1.Focus()
            Case Keys.F4
                Button1.Show()
                Button2.Show()
                Button3.Show()
                iniro = ""
            Case Keys.Enter
                ' Enter needs both a chosen colour and some text. Kaito checks the same again, so
                ' Button4 cannot get round it.
                If iniro = "" Or TextBox1.Text = "" Then Return
                Kaito()
        End Select
    End Sub
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Kaito()
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        iniro = "赤"
        Button1.Show()
        Button2.Hide()
        Button3.Hide()
        TextBox1.Focus()
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        iniro = "黒"
        Button1.Hide()
        Button2.Show()
        Button3.Hide()
        TextBox1.Focus()
    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        iniro = "白"
        Button1.Hide()
        Button2.Hide()
        Button3.Show()
        TextBox1.Focus()
    End Sub
    ''' <summary>
    ''' Does nothing unless a colour is chosen, text has been typed and a question is open.
    ''' </summary>
    Sub Kaito()
        If iniro = "" Or TextBox1.Text = "" Then Return
        If mchan = True And tchan = False Then
            TextBox1.Focus()
        Else
            Return
        End If

        If TextBox1.Text <> "" Then
            Dim kaitosu As Integer
            ' Both the number and the colour must match, and the number is compared with
            ' Abs(kota). Text that is not a whole number, such as "3-", is wrong.
            If Integer.TryParse(TextBox1.Text, kaitosu) AndAlso kaitosu = Math.Abs(kota) And kotairo = iniro Then
                ' The mark is drawn on top of whatever img already holds. Mondai wipes img before
                ' the next question.
                g.DrawString("○", fnt, Brushes.Red, -23, 5)
                maru = "○"
                okkota = okkota + 1
            Else
                g.DrawString("×", fnt, Brushes.Red, -23, 5)
                maru = "×"
                ' On a wrong answer, the expected colour and size are also written in small type,
                ' for example "黒3".
                g.DrawString(kotairo & Math.Abs(kota).ToString, fntk, Brushes.Red, 0, 0)
            End If
        End If
        PictureBox29.Image = img
        If TextBox1.Text <> "" Then
            ' Answers of two characters get two spaces and all others get three, so one-digit and
            ' two-digit answers put the mark in the same column.
            If TextBox1.Text.Length = 2 Then
                Form2.RichTextBox1.Text = Form2.RichTextBox1.Text & monst & "=" & iniro & TextBox1.Text & "  " & maru & vbCrLf
            Else
                Form2.RichTextBox1.Text = Form2.RichTextBox1.Text & monst & "=" & iniro & TextBox1.Text & "   " & maru & vbCrLf
            End If
        End If
        Button1.Show()
        Button2.Show()
        Button3.Show()
        ' Clears the input and swaps the flags, so Escape or Button5 can now draw the next
        ' question.
        TextBox1.Text = ""
        iniro = ""
        tchan = True
        mchan = False
        ' mondaisu goes up when a question is posed, so this runs after the 10th, 20th and later
        ' answers. ShowDialog blocks until Form6 closes. The rate is rounded to one decimal place,
        ' for example 7 correct out of 10 gives 70.
        If mondaisu Mod 10 = 0 Then
            Form6.Close()
            ' Blue drops by 10 with each report, down to 0 from question 210 on.
            Form6.BackColor = Color.FromArgb(255, 255, Math.Max(210 - mondaisu, 0))
            Form6.Label1.Text = "問題" & mondaisu.ToString() & "問中の正答数" & okkota.ToString() & "で,正答率" & Math.Round(okkota * 100 / mondaisu, 1, MidpointRounding.AwayFromZero) & "％です。"
            Form6.Label2.Text = "続けますか？"
            Form6.StartPosition = FormStartPosition.CenterScreen
            Form6.ShowDialog()
        End If
    End Sub
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Only digits, backspace, plus and minus reach the box. Setting Handled swallows every
        ' other key.
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) AndAlso e.KeyChar <> ControlChars.Back AndAlso e.KeyChar <> "+"c AndAlso e.KeyChar <> "-"c Then
            e.Handled = True
        End If
    End Sub
    Private Sub Form11_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Form2 is reopened and pinned to the top-left corner of the screen, because it holds the
        ' hint label and the answer log.
        Form2.Close()
        Form2.Show()
        Form2.Top = 0
        Form2.Left = 0
        mchan = False : tchan = True
        Mondai()
        ' This reset runs after Mondai has already counted the first question, so the count starts
        ' at 1 and the score at 0 whatever they held before.
        okkota = 0 : mondaisu = 1
    End Sub
End Class
