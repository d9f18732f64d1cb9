''' <summary>
''' Runs a drill in which two random cards are dealt, worth 1 to 13 when ♠ or −1 to −13 when ♡, and
''' the player answers with a colour for the sign of their sum and a number for its size. Mondai
''' deals and Kaito marks, and the flags mchan and tchan make them alternate. The colour comes from
''' Button1–3 or F1–F3 into iniro, the number from TextBox1, and Enter or Button4 submits. Each
''' marked answer is logged to Form2's RichTextBox1 and drawn as ○ or × on a bitmap in PictureBox29,
''' and each tenth question opens Form5 with the score.
''' </summary>
Public Class Form10
    ''' <summary>
    ''' Canvas for the ○/× mark; g draws onto it, and it is assigned to PictureBox29 again after
    ''' each change so the box shows the new drawing.
    ''' </summary>
    Dim img As New Bitmap(170, 170)
    Dim g As Graphics = Graphics.FromImage(img)
    Dim fnt As New Font("ＭＳ ゴシック", 120)
    Dim fntk As New Font("ＭＳ ゴシック", 30)
    Dim rnd As New Random
    ''' <summary>
    ''' ss and hh hold the two card values, kota their sum (−26 to 26), mondaisu the questions dealt
    ''' and okkota the correct answers.
    ''' </summary>
    Dim ss, hh, kota, mondaisu, okkota As Integer
    ''' <summary>
    ''' kotairo is the colour the sum calls for, iniro the one the player picked (empty when none),
    ''' and m1st, m2st and monst are the card labels written to the log.
    ''' </summary>
    Dim maru, iniro, kotairo, m1st, m2st, monst As String
    ''' <summary>
    ''' mchan is True while a question awaits an answer; tchan is True once it has been marked and
    ''' the next one may be dealt.
    ''' </summary>
    Dim mchan, tchan As Boolean

    Sub Mondai()

        ' Deals only after the previous question has been marked; otherwise the open question
        ' stays and the call just refocuses the text box.
        If mchan = False And tchan = True Then
            TextBox1.Text = ""
            ' Wipes the previous ○ or × from the shared bitmap.
            g.FillRectangle(Brushes.White, 0, 0, 170, 170)
            PictureBox29.Image = img
            TextBox1.Focus()
        Else
            TextBox1.Focus()
            Exit Sub
        End If

        ' Next(1, 27) returns 1 to 26: cases 1–13 are ♠ worth 1 to 13, and cases 14–26 are ♡ worth
        ' −1 to −13. Each label is three characters wide, padded with a space below 10, so the
        ' log's question column stays aligned.
        Select Case rnd.Next(1, 27)
            Case 1
                PictureBox27.Image = Form4.PictureBox1.Image : ss = 1 : m1st = "♠1 "
            Case 2
                PictureBox27.Image = Form4.PictureBox2.Image : ss = 2 : m1st = "♠2 "
            Case 3
                PictureBox27.Image = Form4.PictureBox3.Image : ss = 3 : m1st = "♠3 "
            Case 4
                PictureBox27.Image = Form4.PictureBox4.Image : ss = 4 : m1st = "♠4 "
            Case 5
                PictureBox27.Image = Form4.PictureBox5.Image : ss = 5 : m1st = "♠5 "
            Case 6
                PictureBox27.Image = Form4.PictureBox6.Image : ss = 6 : m1st = "♠6 "
            Case 7
                PictureBox27.Image = Form4.PictureBox7.Image : ss = 7 : m1st = "♠7 "
            Case 8
                PictureBox27.Image = Form4.PictureBox8.Image : ss = 8 : m1st = "♠8 "
            Case 9
                PictureBox27.Image = Form4.PictureBox9.Image : ss = 9 : m1st = "♠9 "
            Case 10
                PictureBox27.Image = Form4.PictureBox10.Image : ss = 10 : m1st = "♠10"
            Case 11
                PictureBox27.Image = Form4.PictureBox11.Image : ss = 11 : m1st = "♠11"
            Case 12
                PictureBox27.Image = Form4.PictureBox12.Image : ss = 12 : m1st = "♠12"
            Case 13
                PictureBox27.Image = Form4.PictureBox13.Image : ss = 13 : m1st = "♠13"
            Case 14
                PictureBox27.Image = Form4.PictureBox14.Image : ss = -1 : m1st = "♡1 "
            Case 15
                PictureBox27.Image = Form4.PictureBox15.Image : ss = -2 : m1st = "♡2 "
            Case 16
                PictureBox27.Image = Form4.PictureBox16.Image : ss = -3 : m1st = "♡3 "
            Case 17
                PictureBox27.Image = Form4.PictureBox17.Image : ss = -4 : m1st = "♡4 "
            Case 18
                PictureBox27.Image = Form4.PictureBox18.Image : ss = -5 : m1st = "♡5 "
            Case 19
                PictureBox27.Image = Form4.PictureBox19.Image : ss = -6 : m1st = "♡6 "
            Case 20
                PictureBox27.Image = Form4.PictureBox20.Image : ss = -7 : m1st = "♡7 "
            Case 21
                PictureBox27.Image = Form4.PictureBox21.Image : ss = -8 : m1st = "♡8 "
            Case 22
                PictureBox27.Image = Form4.PictureBox22.Image : ss = -9 : m1st = "♡9 "
            Case 23
                PictureBox27.Image = Form4.PictureBox23.Image : ss = -10 : m1st = "♡10"
            Case 24
                PictureBox27.Image = Form4.PictureBox24.Image : ss = -11 : m1st = "♡11"
            Case 25
                PictureBox27.Image = Form4.PictureBox25.Image : ss = -12 : m1st = "♡12"
            Case 26
                PictureBox27.Image = Form4.PictureBox26.Image : ss = -13 : m1st = "♡13"


        End Select

        ' The second card is drawn independently of the first, so both can be the same card.
        Select Case rnd.Next(1, 27)
            Case 1
                PictureBox28.Image = Form4.PictureBox1.Image : hh = 1 : m2st = "♠1 "
            Case 2
                PictureBox28.Image = Form4.PictureBox2.Image : hh = 2 : m2st = "♠2 "
            Case 3
                PictureBox28.Image = Form4.PictureBox3.Image : hh = 3 : m2st = "♠3 "
            Case 4
                PictureBox28.Image = Form4.PictureBox4.Image : hh = 4 : m2st = "♠4 "
            Case 5
                PictureBox28.Image = Form4.PictureBox5.Image : hh = 5 : m2st = "♠5 "
            Case 6
                PictureBox28.Image = Form4.PictureBox6.Image : hh = 6 : m2st = "♠6 "
            Case 7
                PictureBox28.Image = Form4.PictureBox7.Image : hh = 7 : m2st = "♠7 "
            Case 8
                PictureBox28.Image = Form4.PictureBox8.Image : hh = 8 : m2st = "♠8 "
            Case 9
                PictureBox28.Image = Form4.PictureBox9.Image : hh = 9 : m2st = "♠9 "
            Case 10
                PictureBox28.Image = Form4.PictureBox10.Image : hh = 10 : m2st = "♠10"
            Case 11
                PictureBox28.Image = Form4.PictureBox11.Image : hh = 11 : m2st = "♠11"
            Case 12
                PictureBox28.Image = Form4.PictureBox12.Image : hh = 12 : m2st = "♠12"
            Case 13
                PictureBox28.Image = Form4.PictureBox13.Image : hh = 13 : m2st = "♠13"
            Case 14
                PictureBox28.Image = Form4.PictureBox14.Image : hh = -1 : m2st = "♡1 "
            Case 15
                PictureBox28.Image = Form4.PictureBox15.Image : hh = -2 : m2st = "♡2 "
            Case 16
                PictureBox28.Image = Form4.PictureBox16.Image : hh = -3 : m2st = "♡3 "
            Case 17
                PictureBox28.Image = Form4.PictureBox17.Image : hh = -4 : m2st = "♡4 "
            Case 18
                PictureBox28.Image = Form4.PictureBox18.Image : hh = -5 : m2st = "♡5 "
            Case 19
                PictureBox28.Image = Form4.PictureBox19.Image : hh = -6 : m2st = "♡6 "
            Case 20
                PictureBox28.Image = Form4.PictureBox20.Image : hh = -7 : m2st = "♡7 "
            Case 21
                PictureBox28.Image = Form4.PictureBox21.Image : hh = -8 : m2st = "♡8 "
            Case 22
                PictureBox28.Image = Form4.PictureBox22.Image : hh = -9 : m2st = "♡9 "
            Case 23
                PictureBox28.Image = Form4.PictureBox23.Image : hh = -10 : m2st = "♡10"
            Case 24
                PictureBox28.Image = Form4.PictureBox24.Image : hh = -11 : m2st = "♡11"
            Case 25
                PictureBox28.Image = Form4.PictureBox25.Image : hh = -12 : m2st = "♡12"
            Case 26
                PictureBox28.Image = Form4.PictureBox26.Image : hh = -13 : m2st = "♡13"
        End Select

        PictureBox27.Left = 42
        PictureBox28.Left = 354
        monst = m1st + "@" + m2st

        Form2.Label1.Text = "@は処理記号を表す"

        ' Example: ♠3 and ♡8 give 3 + (−8) = −5, so the expected answer is 赤 with 5; equal values
        ' of opposite suits give 0 and 白.
        kota = ss + hh
        Select Case kota
            Case < 0
                kotairo = "赤"
            Case 0
                kotairo = "白"
            Case > 0
                kotairo = "黒"
        End Select

        Button1.Show()
        Button2.Show()
        Button3.Show()
        ' Flipping the flags lets Kaito accept an answer and makes further Mondai calls return
        ' early until it has.
        tchan = False
        mchan = True
        mondaisu += 1
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Form16.Close()
        Form16.Show()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Call Mondai()
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' Clears the colour choice and shows all three buttons again, as F4 does.
        iniro = ""
        Button1.Show()
        Button2.Show()
        Button3.Show()
        TextBox1.Focus()
    End Sub

    Private Sub TextBox1_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles TextBox1.PreviewKeyDown

        Select Case e.KeyCode
            Case Keys.Escape
                ' Escape deals a new question only once the current one has been marked.
                If mchan = False And tchan = True Then Call Mondai()
            Case Keys.F1
                ' F1–F3 mirror Button1–3 by setting the colour and leaving only its button
                ' visible; F4 clears the choice and shows all three.
                Button1.Show() : Button2.Hide() : Button3.Hide() : iniro = "赤" : TextBox1.Focus()
            Case Keys.F2
                Button1.Hide() : Button2.Show() : Button3.Hide() : iniro = "黒" : TextBox1.Focus()
            Case Keys.F3
                Button1.Hide() : Button2.Hide() : Button3.Show() : iniro = "白" : TextBox1.Focus()
            Case Keys.F4
                Button1.Show() : Button2.Show() : Button3.Show() : iniro = ""
            Case Keys.Enter
                ' Enter needs both a colour and a number, whereas Button4 calls Kaito without the
                ' colour check.
                If iniro = "" Or TextBox1.Text = "" Then Exit Sub
                Call Kaito()
        End Select

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Call Kaito()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        iniro = "赤"
        Button1.Show() : Button2.Hide() : Button3.Hide() : TextBox1.Focus()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        iniro = "黒"
        Button1.Hide() : Button2.Show() : Button3.Hide() : TextBox1.Focus()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        iniro = "白"
        Button1.Hide() : Button2.Hide() : Button3.Show() : TextBox1.Focus()
    End Sub

    Sub Kaito()
        ' Refuses to mark when no question is open, so the same answer cannot be scored twice.
        If mchan = True And tchan = False Then TextBox1.Focus() Else Exit Sub

        If TextBox1.Text <> "" Then
            Dim kaitosu As Integer
            ' kotairo is always one of the three colours, so answering with no colour chosen (via
            ' the 解答 button) is marked wrong. A negative entry never matches, because Abs(kota) is
            ' never negative, and text that is not a whole number, such as "3-", is wrong too.
            If Integer.TryParse(TextBox1.Text, kaitosu) AndAlso kaitosu = Math.Abs(kota) And kotairo = iniro Then
                g.DrawString("○", fnt, Brushes.Red, -23, 5)
                maru = "○"
                okkota += 1
            Else
                g.DrawString("×", fnt, Brushes.Red, -23, 5)
                maru = "×"
                ' On a wrong answer, the expected reply, such as 赤5, is drawn in the smaller font
                ' at the top left over the ×.
                g.DrawString(kotairo + Math.Abs(kota).ToString, fntk, Brushes.Red, 0, 0)
            End If
        Else
            Exit Sub
        End If

        PictureBox29.Image = img

        If TextBox1.Text <> "" Then
            ' A two-character entry gets one fewer space than the others, so one- and
            ' two-character answers put the mark in the same column.
            If TextBox1.Text.Length = 2 Then
                Form2.RichTextBox1.Text = Form2.RichTextBox1.Text + monst + "=" + iniro + TextBox1.Text + "  " + maru + vbCrLf
            Else
                Form2.RichTextBox1.Text = Form2.RichTextBox1.Text + monst + "=" + iniro + TextBox1.Text + "   " + maru + vbCrLf
            End If
        End If

        Button1.Show() : Button2.Show() : Button3.Show()

        ' Resets the input and flags so the next Mondai call is accepted; the next question is not
        ' dealt automatically.
        TextBox1.Text = ""
        iniro = ""
        tchan = True
        mchan = False

        ' mondaisu counts dealt questions and this runs after marking, so the report follows the
        ' 10th, 20th, 30th answer and so on.
        If mondaisu Mod 10 = 0 Then
            ' Form5 is closed before it is set up, so ShowDialog is not called on a form that is
            ' already showing.
            Form5.Close()
            ' The blue component drops by 10 with each report: 200 at question 10, 190 at question
            ' 20, and 0 from question 210 on.
            Form5.BackColor = Color.FromArgb(250, 250, Math.Max(210 - mondaisu, 0))
            ' The rate is rounded to one decimal place with halves away from zero: 17 right out of
            ' 30 gives 56.666… and shows 56.7.
            Form5.Label1.Text = "問題" + mondaisu.ToString + "問中の正答数" + okkota.ToString + "で,正答率" + CStr(Math.Round(okkota * 100 / mondaisu, 1, MidpointRounding.AwayFromZero)) + "％です。"
            Form5.Label2.Text = "続けますか？"
            Form5.StartPosition = FormStartPosition.CenterScreen
            Form5.ShowDialog()
        End If
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Only digits, Backspace, + and − reach the box, and every other character, including
        ' Enter's, is swallowed here; PreviewKeyDown still sees Enter and the function keys.
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) AndAlso e.KeyChar <> ControlChars.Back AndAlso e.KeyChar <> "+"c AndAlso e.KeyChar <> "-"c Then e.Handled = True
    End Sub

    ''' <summary>
    ''' The flags start in the marked state so the first Mondai call is accepted; Mondai raises
    ''' mondaisu, which is then set to 1 for this first question, and the score is cleared.
    ''' </summary>
    Private Sub Form10_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Form2.Close()
        Form2.Show()
        Form2.Top = 0
        Form2.Left = 0
        mchan = False
        tchan = True
        Call Mondai()
        mondaisu = 1
        okkota = 0
    End Sub

End Class
