''' <summary>
''' Runs a drill in subtracting one signed integer from another. Each question draws two random
''' values from ±1 to ±13 onto picture cards. The user picks the sign of the difference with
''' Button1–Button3 or F1–F3 and types its size into TextBox1. Mondai poses a question and Kaito
''' marks it, and the mchan/tchan flags make the two alternate, so neither runs again until the
''' other has. Kaito draws ○ or × into the mark image, appends the question and answer to Form2's
''' log, and every tenth question opens Form29 with the running accuracy.
''' </summary>
Public Class Form22
    ''' <summary>
    ''' Each bitmap is drawn through one Graphics object kept for the form's lifetime: img holds the
    ''' mark, and img1 and img2 hold the two operand cards. They are repainted in place and
    ''' reassigned to their picture boxes after drawing.
    ''' </summary>
    Dim img As New Bitmap(170, 170)
    Dim img1 As New Bitmap(260, 356)
    Dim img2 As New Bitmap(260, 356)
    Dim g As Graphics = Graphics.FromImage(img)
    Dim g1 As Graphics = Graphics.FromImage(img1)
    Dim g2 As Graphics = Graphics.FromImage(img2)
    '予め用意したGDI+グラフィック描画先から描画レディのGraphicsオブジェクトを取得
    Dim fntk As New Font("ＭＳ ゴシック", 30)
    Dim fnt As New Font("MS UI Gothic", 120)
    Dim fnt1 As New Font("ＭＳ ゴシック", 120)
    Dim rnd As New System.Random()
    ''' <summary>
    ''' ss and hh are the operands and kota is ss - hh. mondaisu counts questions posed and is
    ''' raised in Mondai; okkota counts correct answers. Both feed the report in Kaito.
    ''' </summary>
    Public ss, hh, kota, mondaisu, okkota As Integer
    ''' <summary>
    ''' iniro holds the chosen sign and kotairo the sign of kota, each as "－", "＋" or the full-width
    ''' space used for zero. Marking compares them as strings.
    ''' </summary>
    Public maru, iniro, kotairo, m1st, m2st, monst As String
    ''' <summary>
    ''' mchan True with tchan False means a question awaits an answer; mchan False with tchan True
    ''' means it was answered and a new one may be posed.
    ''' </summary>
    Dim mchan, tchan As Boolean
    Public Sub Mondai()
        ' A new question is posed only once the last one is answered; otherwise focus just
        ' returns, so pressing Button5 repeatedly cannot skip an unanswered question.
        If mchan = False And tchan = True Then
            TextBox1.Text = ""
            g.FillRectangle(Brushes.White, 0, 0, 170, 170)
            PictureBox29.Image = img
            TextBox1.Focus()
        Else
            TextBox1.Focus()
            Exit Sub
        End If
        '1┣2┣3┣4┣5┣6┣7┣8┣9┣10┣11┣12┣13
        '14┣15┣16┣17┣18┣19┣20┣21┣22┣23┣24┣25┣26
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
        ' The second operand is drawn independently, so hh may equal ss and give a difference of
        ' 0.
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
        ' Clearing both cards first stops the previous question's digits from showing through.
        g1.FillRectangle(Brushes.White, 0, 0, 260, 356)
        g2.FillRectangle(Brushes.Plum, 0, 0, 260, 356)
        Dim xx, yy As Integer
        yy = 90
        ' The x offset depends on the text length. "+5" starts at 10 and "+12" at -20. For
        ' negatives, ToString includes the minus sign, so -5 has length 2 and starts at 20, while
        ' -12 has length 3 and starts at -20.
        If ss > 0 Then
            If ss.ToString.Length = 1 Then xx = 10 Else xx = -20
            g1.DrawString(m1st, fnt, Brushes.Black, xx, yy)
        Else
            If ss.ToString.Length = 2 Then xx = 20 Else xx = -20
            g1.DrawString(m1st, fnt, Brushes.Black, xx, yy)
        End If
        PictureBox27.Image = img1
        If hh > 0 Then
            If hh.ToString.Length = 1 Then xx = 10 Else xx = -20
            g2.DrawString(m2st, fnt, Brushes.Black, xx, yy)
        Else
            If hh.ToString.Length = 2 Then xx = 20 Else xx = -20
            g2.DrawString(m2st, fnt, Brushes.Black, xx, yy)
        End If
        PictureBox28.Image = img2
        ' Wraps the second operand in its closing bracket while keeping four characters: "+5 "
        ' becomes "+5) " and "-12" becomes "-12)". monst is therefore always nine characters, e.g.
        ' "+5 ¿(+5) " or "+12¿(-12)".
        If m2st.IndexOf(" ") > 0 Then
            m2st = m2st.Replace(" ", "") + ") "
        Else
            m2st = m2st + ")"
        End If
        PictureBox27.Left = 42
        PictureBox28.Left = 354
        monst = m1st + "¿(" + m2st
        Form2.Label1.Text = "¿は(　)内の符号を変え@処理"
        ' Worked example: ss = 3 and hh = -8 give kota = 11, sign "＋" and an expected typed answer
        ' of 11. kota ranges from -26 to 26.
        kota = ss - hh
        ' Sign and size are checked separately. A zero difference needs the full-width space,
        ' chosen with Button3 or F3, plus a typed 0.
        Select Case kota
            Case Is < 0
                kotairo = "－"
            Case Is = 0
                kotairo = "　"
            Case Is > 0
                kotairo = "＋"
        End Select
        Button1.Show()
        Button2.Show()
        Button3.Show()
        ' Switches to the waiting state so Kaito accepts an answer and Mondai will not replace the
        ' question.
        mchan = True
        tchan = False
        mondaisu = mondaisu + 1
    End Sub
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        ' Closing first means Show brings up a freshly created default instance rather than the
        ' open one.
        Form26.Close()
        Form26.Show()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Mondai()
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' Clears the chosen sign and shows all three sign buttons again, the same as F4.
        iniro = ""
        Button1.Show()
        Button2.Show()
        Button3.Show()
    End Sub

    Private Sub TextBox1_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles TextBox1.PreviewKeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                ' Escape moves to the next question only after the current one has been marked.
                If Not mchan And tchan = True Then
                    Mondai()
                End If
            Case Keys.F1
                ' F1–F3 mirror Button1–Button3: the chosen sign's button stays visible and the
                ' other two hide, which shows the choice.
                Button1.Show()
                Button2.Hide()
                Button3.Hide()
                iniro = "－"
                TextBox1.Focus()
            Case Keys.F2
                Button1.Hide()
                Button2.Show()
                Button3.Hide()
                iniro = "＋"
                TextBox1.Focus()
            Case Keys.F3
                Button1.Hide()
                Button2.Hide()
                Button3.Show()
                iniro = "　"
                TextBox1.Focus()
            Case Keys.F4
                Button1.Show()
                Button2.Show()
                Button3.Show()
                iniro = ""
            Case Keys.Enter
                ' Enter needs both a sign and a number. Button4 calls Kaito without this check,
                ' and there a missing sign never matches kotairo, so the answer is marked wrong.
                If iniro = "" Or TextBox1.Text = "" Then
                    Exit Sub
                End If
                Kaito()
        End Select
    End Sub
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Kaito()
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        iniro = "－"
        Button1.Show()
        Button2.Hide()
        Button3.Hide()
        TextBox1.Focus()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        iniro = "＋"
        Button1.Hide()
        Button2.Show()
        Button3.Hide()
        TextBox1.Focus()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        iniro = "　"
        Button1.Hide()
        Button2.Hide()
        Button3.Show()
        TextBox1.Focus()
    End Sub
    Public Sub Kaito()
        ' Marks only while a question is waiting, so pressing again after marking does nothing.
        If mchan = True And tchan = False Then
        Else
            Exit Sub
        End If

        ' With an empty box nothing is marked or logged, yet the state below still flips to
        ' answered.
        If TextBox1.Text <> "" Then
            Dim kaitosu As Integer
            ' An answer is correct only when the text parses to the absolute difference and the
            ' chosen sign matches. For kota = -4, "4" or "+4" with "－" passes, while "-4" parses
            ' to -4 and fails.
            If Integer.TryParse(TextBox1.Text, kaitosu) AndAlso kaitosu = Math.Abs(kota) And kotairo = iniro Then
                g.DrawString("○", fnt1, Brushes.Red, -23, 5)
                maru = "○"
                okkota = okkota + 1
            Else
                g.DrawString("×", fnt1, Brushes.Red, -23, 5)
                maru = "×"
                ' On a wrong answer, the correct sign and size, e.g. "－4", is written small in the
                ' corner of the mark image.
                g.DrawString(kotairo + Math.Abs(kota).ToString, fntk, Brushes.Red, 0, 0)
            End If
        End If
        PictureBox29.Image = img
        If TextBox1.Text <> "" Then
            ' Two-character answers get two spaces and others three, so marks for one- and
            ' two-character answers line up in the log.
            If TextBox1.Text.Length = 2 Then
                Form2.RichTextBox1.Text = Form2.RichTextBox1.Text + monst + "=" + iniro + TextBox1.Text + "  " + maru + vbCrLf
            Else
                Form2.RichTextBox1.Text = Form2.RichTextBox1.Text + monst + "=" + iniro + TextBox1.Text + "   " + maru + vbCrLf
            End If
        End If
        ' Resets the sign choice and the input, then enters the answered state so Mondai or Escape
        ' can pose the next question.
        Button1.Show()
        Button2.Show()
        Button3.Show()
        iniro = ""
        TextBox1.Text = ""
        tchan = True
        mchan = False
        ' mondaisu counts questions posed, so the report follows the 10th, 20th and later answers.
        ' Red and green are each set to a random value from 200 to 250 in steps of 10.
        If mondaisu Mod 10 = 0 Then
            Form29.Close()
            ' Blue drops by 10 with each report, down to 0 from question 250 on.
            Form29.BackColor = Color.FromArgb(250 - rnd.Next(0, 6) * 10, 250 - rnd.Next(0, 6) * 10, Math.Max(250 - mondaisu, 0))
            ' Accuracy is okkota*100/mondaisu rounded to one decimal away from zero: 2 of 30 gives
            ' 6.666…, shown as 6.7.
            Form29.Label1.Text = "問題" + mondaisu.ToString + "問中の正答数" + okkota.ToString + "で,正答率" & Math.Round((okkota * 100) / mondaisu, 1, MidpointRounding.AwayFromZero) & "％です。"
            Form29.Label2.Text = "続けますか？"
            Form29.StartPosition = FormStartPosition.CenterScreen
            Form29.ShowDialog()
        End If
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Only digits, Backspace, '+' and '-' reach the box; setting Handled drops any other
        ' character.
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) AndAlso
            e.KeyChar <> ControlChars.Back AndAlso
       e.KeyChar <> "+"c AndAlso
       e.KeyChar <> "-"c Then
            'ControlChars.Backは、BackSpaceキーを表す
            e.Handled = True
        End If
    End Sub

    Private Sub Form22_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Form2 carries the instruction label and the answer log and is placed at the screen's
        ' top-left corner.
        Form2.Close()
        Form2.Show()
        Form2.Top = 0
        Form2.Left = 0
        ' Starts in the answered state so that Mondai's guard lets the first question through.
        mchan = False
        tchan = True
        Mondai()
        ' Mondai has already raised mondaisu, so setting it to 1 here fixes the first question's
        ' count; okkota starts at 0.
        mondaisu = 1
        okkota = 0
    End Sub
End Class
