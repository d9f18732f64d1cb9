''' <summary>
''' Runs a card-arithmetic drill: Mondai draws two signed values from ±1 to ±13, paints each as a
''' card whose number is black when positive and red when negative, and stores their difference as
''' the expected answer. The user picks a colour (red, black or white for zero) with Button1 to
''' Button3 or F1 to F3, then types the magnitude. Kaito scores the answer, draws ○ or × and appends
''' a line to the log on Form2. The mchan/tchan pair makes Mondai and Kaito alternate: each only
''' runs in the state the other leaves behind. After every tenth question Kaito shows a summary on
''' Form28.
''' </summary>
Public Class Form21
    ''' <summary>
    ''' img holds the ○/× mark for PictureBox29, while img1 and img2 are the two card faces; each
    ''' Graphics below stays bound to its bitmap, so redrawing a bitmap and reassigning it to its
    ''' PictureBox refreshes the picture.
    ''' </summary>
    Dim img As New Bitmap(170, 170) : Dim img1 As New Bitmap(256, 356) : Dim img2 As New Bitmap(256, 356)
    Dim g As Graphics = Graphics.FromImage(img)
    Dim g1 As Graphics = Graphics.FromImage(img1)
    Dim g2 As Graphics = Graphics.FromImage(img2)

    Dim fntk As New System.Drawing.Font("ＭＳ ゴシック", 30)
    Dim fnt As New System.Drawing.Font("ＭＳ ゴシック", 120)
    ''' <summary>
    ''' mchan True with tchan False means a question is waiting for an answer; mchan False with
    ''' tchan True means it has been answered and the next one may be drawn.
    ''' </summary>
    Dim mchan As Boolean
    Dim tchan As Boolean
    Dim rnd As New Random
    Public ss As Integer
    Public hh As Integer
    Public kota As Integer
    Public mondaisu As Integer
    Public okkota As Integer
    Public maru As String
    Public iniro As String
    Public kotairo As String
    Public m1st As String
    Public m2st As String
    Public monst As String
    ''' <summary>
    ''' Draws a new question only from the answered state, so calling it while a question is open,
    ''' for example through Button5 or Escape, changes nothing.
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
        ' Next(1, 27) returns 1 to 26: draws 1 to 13 give the positive value itself, and draws 14
        ' to 26 give -(n-13). For example, 15 gives ss = -2 and the label "-2 ". Each label is
        ' padded to three characters.
        Select Case rnd.Next(1, 27)
            Case 1
                ss = 1
                m1st = "+1 "
            Case 2
                ss = 2
                m1st = "+2 "
            Case 3
                ss = 3
                m1st = "+3 "
            Case 4
                ss = 4
                m1st = "+4 "
            Case 5
                ss = 5
                m1st = "+5 "
            Case 6
                ss = 6
                m1st = "+6 "
            Case 7
                ss = 7
                m1st = "+7 "
            Case 8
                ss = 8
                m1st = "+8 "
            Case 9
                ss = 9
                m1st = "+9 "
            Case 10
                ss = 10
                m1st = "+10"
            Case 11
                ss = 11
                m1st = "+11"
            Case 12
                ss = 12
                m1st = "+12"
            Case 13
                ss = 13
                m1st = "+13"
            Case 14
                ss = -1
                m1st = "-1 "
            Case 15
                ss = -2
                m1st = "-2 "
            Case 16
                ss = -3
                m1st = "-3 "
            Case 17
                ss = -4
                m1st = "-4 "
            Case 18
                ss = -5
                m1st = "-5 "
            Case 19
                ss = -6
                m1st = "-6 "
            Case 20
                ss = -7
                m1st = "-7 "
            Case 21
                ss = -8
                m1st = "-8 "
            Case 22
                ss = -9
                m1st = "-9 "
            Case 23
                ss = -10
                m1st = "-10"
            Case 24
                ss = -11
                m1st = "-11"
            Case 25
                ss = -12
                m1st = "-12"
            Case 26
                ss = -13
                m1st = "-13"
        End Select
        ' The second card is drawn the same way and independently, so both cards can carry the
        ' same value.
        Select Case rnd.Next(1, 27)
            Case 1
                hh = 1
                m2st = "+1 "
            Case 2
                hh = 2
                m2st = "+2 "
            Case 3
                hh = 3
                m2st = "+3 "
            Case 4
                hh = 4
                m2st = "+4 "
            Case 5
                hh = 5
                m2st = "+5 "
            Case 6
                hh = 6
                m2st = "+6 "
            Case 7
                hh = 7
                m2st = "+7 "
            Case 8
                hh = 8
                m2st = "+8 "
            Case 9
                hh = 9
                m2st = "+9 "
            Case 10
                hh = 10
                m2st = "+10"
            Case 11
                hh = 11
                m2st = "+11"
            Case 12
                hh = 12
                m2st = "+12"
            Case 13
                hh = 13
                m2st = "+13"
            Case 14
                hh = -1
                m2st = "-1 "
            Case 15
                hh = -2
                m2st = "-2 "
            Case 16
                hh = -3
                m2st = "-3 "
            Case 17
                hh = -4
                m2st = "-4 "
            Case 18
                hh = -5
                m2st = "-5 "
            Case 19
                hh = -6
                m2st = "-6 "
            Case 20
                hh = -7
                m2st = "-7 "
            Case 21
                hh = -8
                m2st = "-8 "
            Case 22
                hh = -9
                m2st = "-9 "
            Case 23
                hh = -10
                m2st = "-10"
            Case 24
                hh = -11
                m2st = "-11"
            Case 25
                hh = -12
                m2st = "-12"
            Case 26
                hh = -13
                m2st = "-13"
        End Select
        ' The second card gets a thistle background so it can be told apart from the white first
        ' card.
        g1.FillRectangle(Brushes.White, 0, 0, 256, 356)
        g2.FillRectangle(Brushes.Thistle, 0, 0, 256, 356)
        Dim xx As Integer
        Dim yy As Integer = 90
        ' One-digit numbers start further right than two-digit ones, so both sit roughly centred
        ' on the 256-pixel-wide card.
        If Math.Abs(ss).ToString.Length = 1 Then
            xx = 65
        Else
            xx = 20
        End If
        ' The card shows only the magnitude, so the ink colour is the only sign it carries: black
        ' for positive, red for negative.
        If ss > 0 Then
            g1.DrawString(m1st.Replace("+", "").Replace("-", ""), fnt, Brushes.Black, xx, yy)
        Else
            g1.DrawString(m1st.Replace("+", "").Replace("-", ""), fnt, Brushes.Red, xx, yy)
        End If
        PictureBox27.Image = img1
        If Math.Abs(hh).ToString.Length = 1 Then
            xx = 65
        Else
            xx = 20
        End If
        If hh > 0 Then
            g2.DrawString(m2st.Replace("+", "").Replace("-", ""), fnt, Brushes.Black, xx, yy)
        Else
            g2.DrawString(m2st.Replace("+", "").Replace("-", ""), fnt, Brushes.Red, xx, yy)
        End If
        PictureBox28.Image = img2
        ' The sign characters become colour words, so "-2 " turns into "赤2 "; these forms are what
        ' the log shows.
        m1st = m1st.Replace("+", "黒").Replace("-", "赤")
        m2st = m2st.Replace("+", "黒").Replace("-", "赤")
        PictureBox27.Left = 42
        PictureBox28.Left = 354
        monst = m1st & "¿" & m2st
        Form2.Label1.Text = "¿はカードの色を変え@処理"
        ' The expected answer is the first card minus the second. For example, ss = 3 and hh = -5
        ' give kota = 8, so the answer is 黒 8; ss = hh gives 0, so the answer is 白 0.
        kota = ss - hh
        Select Case Math.Sign(kota)
            Case -1
                kotairo = "赤"
            Case 0
                kotairo = "白"
            Case 1
                kotairo = "黒"
        End Select
        Button1.Show()
        Button2.Show()
        Button3.Show()
        ' Switches to the waiting state, which is the only state in which Kaito will score.
        mchan = True
        tchan = False
        mondaisu = mondaisu + 1
    End Sub

    ''' <summary>
    ''' Closes Form25 and then shows it again.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Form25.Close()
        Form25.Show()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Mondai()
    End Sub

    ''' <summary>
    ''' Clears the chosen colour and shows all three colour buttons again, the same as F4.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        iniro = ""
        Button1.Show()
        Button2.Show()
        Button3.Show()
    End Sub

    ''' <summary>
    ''' F1 to F3 copy the colour buttons, hiding the other two so the current choice can be seen.
    ''' Enter only submits once both a colour and an answer are present.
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
                If iniro = "" Or TextBox1.Text = "" Then
                    Exit Sub
                End If
                Kaito()
        End Select
    End Sub

    ''' <summary>
    ''' Unlike Enter, this calls Kaito without checking the colour or the text first.
    ''' </summary>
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
    ''' Scores the open question, logs it, and returns the form to the answered state so Mondai can
    ''' run again.
    ''' </summary>
    Public Sub Kaito()
        If mchan = True And tchan = False Then
        Else
            Exit Sub
        End If
        Dim kaitosu As Integer
        ' With an empty text box nothing is scored or logged, but the question is still closed and
        ' the count moves on.
        If TextBox1.Text <> "" Then
            ' The typed number must equal |kota| and the chosen colour must match kotairo. "+8"
            ' parses to 8, but "-8" can never match, because it is compared with an absolute
            ' value.
            If Integer.TryParse(TextBox1.Text, kaitosu) AndAlso kaitosu = Math.Abs(kota) And kotairo = iniro Then
                g.DrawString("○", fnt, Brushes.Red, -23, 5)
                maru = "○"
                okkota = okkota + 1
            Else
                g.DrawString("×", fnt, Brushes.Red, -23, 5)
                maru = "×"
                ' On a wrong answer, the correct colour and magnitude are written in the small
                ' font in the mark's corner.
                g.DrawString(kotairo & Math.Abs(kota).ToString, fntk, Brushes.Red, 0, 0)
            End If
        End If
        PictureBox29.Image = img
        If TextBox1.Text <> "" Then
            ' Two-character answers get one less trailing space, so the ○/× column lines up for
            ' one- and two-character answers. An example log line is "赤2 ¿黒5 =黒7   ○".
            If TextBox1.Text.Length = 2 Then
                Form2.RichTextBox1.Text = Form2.RichTextBox1.Text + monst + "=" + iniro + TextBox1.Text + "  " + maru + vbCrLf
            Else
                Form2.RichTextBox1.Text = Form2.RichTextBox1.Text + monst + "=" + iniro + TextBox1.Text + "   " + maru + vbCrLf
            End If
        End If
        ' Clears the answer, the colour and the button filter so the next question starts blank.
        TextBox1.Text = ""
        iniro = ""
        Button1.Show()
        Button2.Show()
        Button3.Show()
        tchan = True
        mchan = False
        ' mondaisu is the number of the question just answered, so the summary appears after
        ' questions 10, 20 and so on.
        If mondaisu Mod 10 = 0 Then
            Form28.Close()
            ' Next(-2, 2) yields -2 to 1, so the red and green parts range from 180 to 255. Blue
            ' drops by 10 with each report, down to 0 from question 250 on.
            Form28.BackColor = Color.FromArgb(230 + rnd.Next(-2, 2) * 25, 230 + rnd.Next(-2, 2) * 25, Math.Max(250 - mondaisu, 0))
            ' The rate is rounded to one decimal place, with halves rounded away from zero. For
            ' example, 17 correct out of 30 gives 56.666..., which shows as 56.7.
            Form28.Label1.Text = "問題" + mondaisu.ToString + "問中の正答数" + okkota.ToString + "で,正答率" & Math.Round(okkota * 100 / mondaisu, 1, MidpointRounding.AwayFromZero) & "％です。"
            Form28.Label2.Text = "続けますか？"
            Form28.StartPosition = FormStartPosition.CenterScreen
            Form28.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Drops every typed character other than digits, backspace, '+' and '-'. Pasted text is not
    ''' filtered here, which is why Kaito still parses with TryParse.
    ''' </summary>
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) AndAlso e.KeyChar <> ControlChars.Back AndAlso e.KeyChar <> "+"c AndAlso e.KeyChar <> "-"c Then
            'キーが"0"～"9"、バックスペース、"+"、"-"でない場合はイベントをキャンセルする
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Reopens Form2 at the top-left corner of the screen to hold the log, then puts the form in
    ''' the answered state so that the first Mondai call is allowed.
    ''' </summary>
    Private Sub Form21_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Form2.Close()
        Form2.Show()
        Form2.Top = 0
        Form2.Left = 0
        mchan = False
        tchan = True
        Mondai()
        ' The counters are reset after Mondai has already added one, so the first question is
        ' counted as number 1 and no answers are scored yet.
        mondaisu = 1
        okkota = 0
    End Sub
End Class
