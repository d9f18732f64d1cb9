' Runs a card arithmetic drill in which each question draws two cards from a 26-card set, spades
' counting plus and hearts minus, and the player gives the colour and size of the first value
' minus the second. Mondai sets a question and Kaito marks the reply, and the Boolean fields mchan
' and tchan alternate so that each can run only after the other has. The colour comes from Button1
' to Button3 or F1 to F3 and the number from TextBox1, with Enter or Button4 submitting. Each
' marked reply is drawn into PictureBox29 and appended as a line to Form2's RichTextBox1, and
' every tenth question opens a score report on Form27.
Imports System.Math
Public Class Form20
    ''' <summary>
    ''' img is a 170 by 170 canvas drawn through g; Mondai blanks it white and Kaito paints the ○ or
    ''' × mark on it before PictureBox29 is given it.
    ''' </summary>
    Dim img As New Bitmap(170, 170)
    Dim g As Graphics = Graphics.FromImage(img)
    ''' <summary>
    ''' fnt is large enough for one mark to fill the canvas; fntk writes the correct answer small in
    ''' its top-left corner after a wrong reply.
    ''' </summary>
    Dim fnt As New Font("ＭＳ ゴシック", 120)
    Dim fntk As New Font("ＭＳ ゴシック", 30)
    Dim rnd As New Random()
    ''' <summary>
    ''' ss and hh hold the signed values of the first and second card, kota their difference,
    ''' mondaisu the number of questions set and okkota the number of correct replies.
    ''' </summary>
    Public ss, hh, kota, mondaisu, okkota As Integer
    ''' <summary>
    ''' iniro is the colour the player chose and kotairo the colour of the true answer; both use the
    ''' same three strings so Kaito can compare them directly, and an empty iniro means no colour is
    ''' chosen.
    ''' </summary>
    Public maru, iniro, kotairo, m1st, m2st, monst As String
    ''' <summary>
    ''' mchan True with tchan False means a question is waiting for its answer, and the reverse
    ''' means it has been marked and a new one may be set. Both start False, so neither Mondai nor
    ''' Kaito runs until Form20_Load sets tchan.
    ''' </summary>
    Private mchan, tchan As Boolean
    ''' <summary>
    ''' Does nothing unless the last question has been marked, so Button5 or Escape cannot replace a
    ''' question that is still open.
    ''' </summary>
    Public Sub Mondai()
        If mchan = False And tchan = True Then
            TextBox1.Text = ""
            g.FillRectangle(Brushes.White, 0, 0, 170, 170)
            PictureBox29.Image = img
            TextBox1.Focus()
        Else
            Exit Sub
        End If

        ' rnd.Next(1, 27) yields 1 to 26, so every draw hits a Case: 1 to 13 give a spade worth +1
        ' to +13 and 14 to 26 a heart worth −1 to −13, with the image taken from the matching
        ' PictureBox on Form4. Each m1st text is three characters, padded with a space below 10,
        ' so logged rows line up.
        Select Case rnd.Next(1, 27)
            Case 1
                PictureBox27.Image = Form4.PictureBox1.Image
                ss = 1
                m1st = "♠1 "
            Case 2
                PictureBox27.Image = Form4.PictureBox2.Image
                ss = 2
                m1st = "♠2 "
            Case 3
                PictureBox27.Image = Form4.PictureBox3.Image
                ss = 3
                m1st = "♠3 "
            Case 4
                PictureBox27.Image = Form4.PictureBox4.Image
                ss = 4
                m1st = "♠4 "
            Case 5
                PictureBox27.Image = Form4.PictureBox5.Image
                ss = 5
                m1st = "♠5 "
            Case 6
                PictureBox27.Image = Form4.PictureBox6.Image
                ss = 6
                m1st = "♠6 "
            Case 7
                PictureBox27.Image = Form4.PictureBox7.Image
                ss = 7
                m1st = "♠7 "
            Case 8
                PictureBox27.Image = Form4.PictureBox8.Image
                ss = 8
                m1st = "♠8 "
            Case 9
                PictureBox27.Image = Form4.PictureBox9.Image
                ss = 9
                m1st = "♠9 "
            Case 10
                PictureBox27.Image = Form4.PictureBox10.Image
                ss = 10
                m1st = "♠10"
            Case 11
                PictureBox27.Image = Form4.PictureBox11.Image
                ss = 11
                m1st = "♠11"
            Case 12
                PictureBox27.Image = Form4.PictureBox12.Image
                ss = 12
                m1st = "♠12"
            Case 13
                PictureBox27.Image = Form4.PictureBox13.Image
                ss = 13
                m1st = "♠13"
            Case 14
                PictureBox27.Image = Form4.PictureBox14.Image
                ss = -1
                m1st = "♡1 "
            Case 15
                PictureBox27.Image = Form4.PictureBox15.Image
                ss = -2
                m1st = "♡2 "
            Case 16
                PictureBox27.Image = Form4.PictureBox16.Image
                ss = -3
                m1st = "♡3 "
            Case 17
                PictureBox27.Image = Form4.PictureBox17.Image
                ss = -4
                m1st = "♡4 "
            Case 18
                PictureBox27.Image = Form4.PictureBox18.Image
                ss = -5
                m1st = "♡5 "
            Case 19
                PictureBox27.Image = Form4.PictureBox19.Image
                ss = -6
                m1st = "♡6 "
            Case 20
                PictureBox27.Image = Form4.PictureBox20.Image
                ss = -7
                m1st = "♡7 "
            Case 21
                PictureBox27.Image = Form4.PictureBox21.Image
                ss = -8
                m1st = "♡8 "
            Case 22
                PictureBox27.Image = Form4.PictureBox22.Image
                ss = -9
                m1st = "♡9 "
            Case 23
                PictureBox27.Image = Form4.PictureBox23.Image
                ss = -10
                m1st = "♡10"
            Case 24
                PictureBox27.Image = Form4.PictureBox24.Image
                ss = -11
                m1st = "♡11"
            Case 25
                PictureBox27.Image = Form4.PictureBox25.Image
                ss = -12
                m1st = "♡12"
            Case 26
                PictureBox27.Image = Form4.PictureBox26.Image
                ss = -13
                m1st = "♡13"
        End Select

        ' The second card is drawn independently of the first, so the same card can appear twice,
        ' which makes kota 0.
        Select Case rnd.Next(1, 27)
            Case 1
                PictureBox28.Image = Form4.PictureBox1.Image
                hh = 1
                m2st = "♠1 "
            Case 2
                PictureBox28.Image = Form4.PictureBox2.Image
                hh = 2
                m2st = "♠2 "
            Case 3
                PictureBox28.Image = Form4.PictureBox3.Image
                hh = 3
                m2st = "♠3 "
            Case 4
                PictureBox28.Image = Form4.PictureBox4.Image
                hh = 4
                m2st = "♠4 "
            Case 5
                PictureBox28.Image = Form4.PictureBox5.Image
                hh = 5
                m2st = "♠5 "
            Case 6
                PictureBox28.Image = Form4.PictureBox6.Image
                hh = 6
                m2st = "♠6 "
            Case 7
                PictureBox28.Image = Form4.PictureBox7.Image
                hh = 7
                m2st = "♠7 "
            Case 8
                PictureBox28.Image = Form4.PictureBox8.Image
                hh = 8
                m2st = "♠8 "
            Case 9
                PictureBox28.Image = Form4.PictureBox9.Image
                hh = 9
                m2st = "♠9 "
            Case 10
                PictureBox28.Image = Form4.PictureBox10.Image
                hh = 10
                m2st = "♠10"
            Case 11
                PictureBox28.Image = Form4.PictureBox11.Image
                hh = 11
                m2st = "♠11"
            Case 12
                PictureBox28.Image = Form4.PictureBox12.Image
                hh = 12
                m2st = "♠12"
            Case 13
                PictureBox28.Image = Form4.PictureBox13.Image
                hh = 13
                m2st = "♠13"
            Case 14
                PictureBox28.Image = Form4.PictureBox14.Image
                hh = -1
                m2st = "♡1 "
            Case 15
                PictureBox28.Image = Form4.PictureBox15.Image
                hh = -2
                m2st = "♡2 "
            Case 16
                PictureBox28.Image = Form4.PictureBox16.Image
                hh = -3
                m2st = "♡3 "
            Case 17
                PictureBox28.Image = Form4.PictureBox17.Image
                hh = -4
                m2st = "♡4 "
            Case 18
                PictureBox28.Image = Form4.PictureBox18.Image
                hh = -5
                m2st = "♡5 "
            Case 19
                PictureBox28.Image = Form4.PictureBox19.Image
                hh = -6
                m2st = "♡6 "
            Case 20
                PictureBox28.Image = Form4.PictureBox20.Image
                hh = -7
                m2st = "♡7 "
            Case 21
                PictureBox28.Image = Form4.PictureBox21.Image
                hh = -8
                m2st = "♡8 "
            Case 22
                PictureBox28.Image = Form4.PictureBox22.Image
                hh = -9
                m2st = "♡9 "
            Case 23
                PictureBox28.Image = Form4.PictureBox23.Image
                hh = -10
                m2st = "♡10"
            Case 24
                PictureBox28.Image = Form4.PictureBox24.Image
                hh = -11
                m2st = "♡11"
            Case 25
                PictureBox28.Image = Form4.PictureBox25.Image
                hh = -12
                m2st = "♡12"
            Case 26
                PictureBox28.Image = Form4.PictureBox26.Image
                hh = -13
                m2st = "♡13"
        End Select
        PictureBox27.Left = 42
        PictureBox28.Left = 354

        monst = m1st + "¿" + m2st
        Form2.Label1.Text = "¿はカードの種類を変え@処理"

        ' Example: ♠5 then ♡3 gives 5 − (−3) = 8, above 0, so the answer is 黒 8; ♡4 then ♠2 gives
        ' −4 − 2 = −6, so it is 赤 6; equal values give 0 and 白.
        kota = ss - hh
        Select Case kota
            Case Is < 0
                kotairo = "赤"
            Case 0
                kotairo = "白"
            Case Is > 0
                kotairo = "黒"
        End Select

        ' All three colour buttons come back so the player can pick any colour for the new
        ' question.
        Button1.Show()
        Button2.Show()
        Button3.Show()

        mchan = True
        tchan = False

        ' mondaisu counts questions set rather than answered; Kaito reads it to decide when to
        ' show the report.
        mondaisu = mondaisu + 1
    End Sub
    ''' <summary>
    ''' Closes any open Form19 before showing it, so it is shown afresh.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Form19.Close()
        Form19.Show()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Mondai()
    End Sub

    ''' <summary>
    ''' Clears the colour choice and shows every colour button again without touching the typed
    ''' number.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        iniro = ""
        Button1.Show()
        Button2.Show()
        Button3.Show()


    End Sub

    ''' <summary>
    ''' Handled here rather than in KeyDown so the function keys, Escape and Enter reach this code
    ''' while TextBox1 has focus.
    ''' </summary>
    Private Sub TextBox1_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles TextBox1.PreviewKeyDown
        Select Case e.KeyCode
            Case Keys.Escape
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
                ' Enter submits only when both a colour and some text are given. Button4 has no
                ' such check, and Kaito then marks a reply with no colour as wrong, since an empty
                ' iniro never equals kotairo.
                If iniro = "" Or TextBox1.Text = "" Then
                    Exit Sub
                End If
                Kaito()
        End Select
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Kaito()
    End Sub

    ''' <summary>
    ''' Each colour button hides the other two, so the one left visible shows the current choice.
    ''' </summary>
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

    Public Sub Kaito()
        ' Runs only while a question is waiting, so a second Enter or Button4 click cannot mark
        ' the same question twice or raise okkota again.
        If mchan = True And tchan = False Then
        Else
            Exit Sub
        End If

        ' An empty box leaves all state untouched, so the question stays open.
        If TextBox1.Text <> "" Then
            Dim kaitosu As Integer
            ' Both the number and the colour must match. The number is compared with the absolute
            ' value because kota is negative when red wins. Text that is not a whole number, such
            ' as "3-", is wrong.
            If Integer.TryParse(TextBox1.Text, kaitosu) AndAlso kaitosu = Abs(kota) And kotairo = iniro Then
                g.DrawString("○", fnt, Brushes.Red, -23, 5)
                maru = "○"
                okkota = okkota + 1
            Else
                g.DrawString("×", fnt, Brushes.Red, -23, 5)
                maru = "×"
                ' After a wrong reply the true answer, colour then absolute value, is written in
                ' the corner, for example 黒8.
                g.DrawString(kotairo + Abs(kota).ToString, fntk, Brushes.Red, 0, 0)
            End If
        Else
            Exit Sub
        End If
        PictureBox29.Image = img

        If TextBox1.Text <> "" Then
            ' Two-character replies get two spaces and all others three, so a reply of 8 to ♠5 and
            ' ♡3 logs as "♠5 ¿♡3 =黒8   ○".
            If TextBox1.Text.Length = 2 Then
                Form2.RichTextBox1.Text = Form2.RichTextBox1.Text & monst + "=" + iniro + TextBox1.Text + "  " + maru + vbCrLf
            Else
                Form2.RichTextBox1.Text = Form2.RichTextBox1.Text & monst + "=" + iniro + TextBox1.Text + "   " + maru + vbCrLf
            End If
        End If

        ' Clearing the input and flipping the flags makes Mondai allowed again; the next question
        ' appears only when Escape or Button5 asks for it.
        TextBox1.Text = ""
        iniro = ""
        Button1.Show()
        Button2.Show()
        Button3.Show()
        tchan = True
        mchan = False

        ' mondaisu is the question just marked, so the report appears after the 10th, 20th and so
        ' on. The rate is rounded to one decimal place, for example 17 right out of 30 gives
        ' 56.666… and shows 56.7.
        If mondaisu Mod 10 = 0 Then
            Form27.Close()
            ' Red and green are each 215, 230 or 245. Blue drops by 10 with each report, for
            ' example 240 at 10 questions and 230 at 20, and is 0 from 250 questions on.
            Form27.BackColor = Color.FromArgb(230 + rnd.Next(-1, 2) * 15, 230 + rnd.Next(-1, 2) * 15, Max(250 - mondaisu, 0))
            Form27.Label1.Text = "問題" + mondaisu.ToString + "問中の正答数" + okkota.ToString + "で,正答率" &
                Math.Round(okkota * 100 / mondaisu, 1, MidpointRounding.AwayFromZero) & "％です。"
            Form27.Label2.Text = "続けますか？"
            Form27.StartPosition = FormStartPosition.CenterScreen
            ' ShowDialog blocks until Form27 is closed, so Kaito returns only after the report is
            ' dismissed.
            Form27.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Characters other than digits, backspace, '+' and '-' are swallowed. Enter, whose character
    ''' is below '0', is swallowed too, while PreviewKeyDown still receives its key code.
    ''' </summary>
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) AndAlso e.KeyChar <> ControlChars.Back AndAlso e.KeyChar <> "+"c AndAlso Not e.KeyChar = "-"c Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Form2 is reopened at the screen's top-left to hold the hint text and the answer log. Mondai
    ''' runs first and increments mondaisu, then mondaisu is forced to 1 and okkota to 0, so
    ''' counting starts at the first question whatever the fields held before.
    ''' </summary>
    Private Sub Form20_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Form2.Close()
        Form2.Show()
        Form2.Top = 0
        Form2.Left = 0

        mchan = False
        tchan = True
        Mondai()
        mondaisu = 1
        okkota = 0
    End Sub
End Class
