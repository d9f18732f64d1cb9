''' <summary>
''' Runs a drill in adding two signed integers: Mondai draws two random non-zero values from -13 to
''' 13 as large text on two bitmaps, stores their sum and its sign, and shows three sign buttons.
''' The user picks the sign with Button1 to Button3 or F1 to F3 and types the magnitude; Enter or
''' Button4 calls Kaito, which marks the answer with ○ or ×, appends a line to Form2's RichTextBox1,
''' and every tenth question shows a score summary in Form7. The flags mchan and tchan switch
''' between a question waiting for an answer and an answered question, so each question is scored
''' once.
''' </summary>
Public Class Form12

    ''' <summary>
    ''' Mark area shown in PictureBox29; Mondai blanks it and Kaito draws ○ or × on it.
    ''' </summary>
    Dim img As New Bitmap(170, 170)
    ''' <summary>
    ''' img1 and img2 hold the first and second operand, drawn by g1 and g2 and shown in
    ''' PictureBox27 and PictureBox28.
    ''' </summary>
    Dim img1 As New Bitmap(260, 356)
    Dim img2 As New Bitmap(260, 356)
    Dim g As Graphics = Graphics.FromImage(img)
    Dim g1 As Graphics = Graphics.FromImage(img1)
    Dim g2 As Graphics = Graphics.FromImage(img2)
    Dim fntk As New Font("ＭＳ ゴシック", 30)
    Dim fnt As New Font("MS UI Gothic", 120)
    Dim fnt1 As New Font("ＭＳ ゴシック", 120)
    Dim rnd As New Random
    ''' <summary>
    ''' ss and hh are the operands and kota is their sum; mondaisu counts questions asked, including
    ''' the current one, and okkota counts correct answers.
    ''' </summary>
    Public ss, hh, kota, mondaisu, okkota As Integer
    ''' <summary>
    ''' iniro is the sign the user picked and kotairo is the correct sign: full-width minus,
    ''' full-width plus, or a full-width space for a zero sum; Kaito compares the two strings
    ''' directly.
    ''' </summary>
    Public maru, iniro, kotairo, m1st, m2st, monst As String
    ''' <summary>
    ''' mchan True with tchan False means a question is waiting for an answer; mchan False with
    ''' tchan True means it has been answered and a new one may be drawn.
    ''' </summary>
    Dim mchan As Boolean
    Dim tchan As Boolean



    Public Sub Mondai()

        ' In the answered state, clear the typed answer and the old mark before drawing a new
        ' question; in any other state, return without changing the current question.
        If mchan = False And tchan = True Then
            TextBox1.Text = ""
            g.FillRectangle(Brushes.White, 0, 0, 170, 170)
            PictureBox29.Image = img
            TextBox1.Focus()

        Else
            TextBox1.Focus()
            Return
        End If
        ' Next(1, 27) yields 1 to 26; cases 1 to 13 give +1 to +13 and cases 14 to 26 give -1 to
        ' -13, so zero is never drawn. Each label is padded to three characters.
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

        g1.FillRectangle(Brushes.White, 0, 0, 260, 356)
        g2.FillRectangle(Brushes.White, 0, 0, 260, 356)
        Dim xx, yy As Integer
        ' The x offset depends on the text width: a positive one-digit value such as "+7 " starts
        ' at 10, and "+12" starts at -20.
        yy = 90
        If ss > 0 Then
            If ss.ToString.Length = 1 Then
                xx = 10
            Else
                xx = -20
            End If
            g1.DrawString(m1st, fnt, Brushes.Black, xx, yy)
        Else
            If ss.ToString.Length = 2 Then
                xx = 20
            Else
                xx = -20
            End If
            g1.DrawString(m1st, fnt, Brushes.Black, xx, yy)
        End If
        PictureBox27.Image = img1
        If hh > 0 Then
            If hh.ToString.Length = 1 Then
                xx = 10
            Else
                xx = -20
            End If
            g2.DrawString(m2st, fnt, Brushes.Black, xx, yy)
        Else
            If hh.ToString.Length = 2 Then
                xx = 20
            Else
                xx = -20
            End If
            g2.DrawString(m2st, fnt, Brushes.Black, xx, yy)
        End If
        PictureBox28.Image = img2
        PictureBox27.Left = 42
        PictureBox28.Left = 354

        ' The @ stands in for the operator in the log line that Kaito writes.
        monst = m1st & "@" & m2st
        Form2.Label1.Text = "@は処理記号を表す"
        kota = ss + hh
        ' Sum -4 gives full-width minus, 9 gives full-width plus, and 0 gives the full-width
        ' space, which matches Button3 or F3.
        Select Case kota
            Case Is < 0
                kotairo = "－"
            Case 0
                kotairo = "　"
            Case Is > 0
                kotairo = "＋"
        End Select
        Button1.Show()
        Button2.Show()
        Button3.Show()
        ' Switching to the waiting state stops Escape, Button5 and Load from drawing another
        ' question until Kaito has scored this one.
        mchan = True
        tchan = False
        mondaisu += 1

    End Sub


    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click

        ' Closing before Show gives a fresh instance of the default form.
        Form18.Close()
        Form18.Show()

    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click

        ' Mondai ignores the call while the current question is still unanswered.
        Call Mondai()

    End Sub

    ''' <summary>
    ''' Clears the sign choice and shows all three sign buttons again; Kaito will not score until a
    ''' sign is picked.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click

        iniro = ""
        Button1.Show()
        Button2.Show()
        Button3.Show()
        TextBox1.Focus()

    End Sub
    ''' <summary>
    ''' PreviewKeyDown handles Escape, F1 to F4 and Enter, none of which reach the KeyPress filter
    ''' as characters.
    ''' </summary>
    Private Sub TextBox1_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles TextBox1.PreviewKeyDown

        Select Case e.KeyCode
            Case Keys.Escape
                ' Escape draws a new question only after the current one has been answered.
                If mchan = False And tchan = True Then Call Mondai()

            ' F1 to F3 match Button1 to Button3: they set the sign and hide the other two buttons,
            ' so the visible button shows the choice.
            Case Keys.F1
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
            ' F4 clears the choice like Button6 but does not move focus.
            Case Keys.F4
                Button1.Show()
                Button2.Show()
                Button3.Show()
                iniro = ""
            Case Keys.Return
                ' Both a sign and a magnitude are needed; Kaito checks the same thing again, so
                ' Button4 follows the same rule.
                If iniro = "" Or TextBox1.Text = "" Then Exit Sub
                Call Kaito()

        End Select

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click

        Call Kaito()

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
    ''' <summary>
    ''' Scores the current answer, logs it, returns to the answered state, and shows a summary after
    ''' every tenth question.
    ''' </summary>
    Public Sub Kaito()


        If iniro = "" Or TextBox1.Text = "" Then Exit Sub
        ' An answer is scored only while a question is waiting, so pressing Enter twice cannot
        ' score the same question twice.
        If mchan = True And tchan = False Then
            TextBox1.Focus()
        Else
            Exit Sub
        End If

        If TextBox1.Text <> "" Then
            Dim kaitosu As Integer
            ' The typed text is compared with the size of the sum and the sign separately; for 5 +
            ' -9 = -4, the user must pick minus and type 4. A typed "-4" parses to -4 and is
            ' marked wrong.
            If Integer.TryParse(TextBox1.Text, kaitosu) AndAlso kaitosu = Math.Abs(kota) And kotairo = iniro Then
                g.DrawString("○", fnt1, Brushes.Red, -23, 5)
                maru = "○"
                okkota += 1
            Else
                g.DrawString("×", fnt1, Brushes.Red, -23, 5)
                maru = "×"
                ' On a wrong answer, the correct answer is written small in the top-left corner,
                ' such as "－4".
                g.DrawString(kotairo & Math.Abs(kota).ToString, fntk, Brushes.Red, 0, 0)
            End If
        End If

        PictureBox29.Image = img
        If TextBox1.Text <> "" Then
            ' Two-digit answers get two spaces and shorter ones get three, so ○ and × line up in
            ' the log.
            If TextBox1.Text.Length = 2 Then
                Form2.RichTextBox1.Text = Form2.RichTextBox1.Text & monst & "=" & iniro & TextBox1.Text & "  " & maru & vbCrLf
            Else
                Form2.RichTextBox1.Text = Form2.RichTextBox1.Text & monst & "=" & iniro & TextBox1.Text & "   " & maru & vbCrLf

            End If

        End If

        Button1.Show()
        Button2.Show()
        Button3.Show()
        iniro = ""
        TextBox1.Text = ""
        tchan = True
        mchan = False
        ' mondaisu counts the question just answered, so the summary appears after questions 10,
        ' 20, 30 and so on.
        If mondaisu Mod 10 = 0 Then
            Form7.Close()
            ' Red and green are 205, 230 or 255 each (Next(-1, 2) gives -1, 0 or 1). Blue falls by
            ' 10 per summary: 240 at 10 questions, 200 at 50, and 0 from 250 on.
            Form7.BackColor = Color.FromArgb(230 + rnd.Next(-1, 2) * 25, 230 + rnd.Next(-1, 2) * 25, Math.Max(250 - mondaisu, 0))
            ' The rate has one decimal: 13 correct out of 20 gives 65 and 7 out of 15 gives 46.7.
            Form7.Label1.Text = "問題" & mondaisu.ToString & "問中の正答数" & okkota.ToString & "で,正答率" & Math.Round(okkota * 100 / mondaisu, 1, MidpointRounding.AwayFromZero) & "％です。"

            Form7.Label2.Text = "続けますか？"

            Form7.StartPosition = FormStartPosition.CenterScreen
            Form7.ShowDialog()

        End If

    End Sub

    ''' <summary>
    ''' Allows digits, Backspace, plus and minus; other keys are dropped before they reach the box.
    ''' </summary>
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        'キー入力可能なのは数字だけで、正負の符号を扱うからマイナス、プラスでもよい
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) AndAlso e.KeyChar <> ControlChars.Back AndAlso e.KeyChar <> "+"c AndAlso e.KeyChar <> "-"c Then
            'Back、符号以外の何らかのキーが押された時は、その入力をキャンセルする
            e.Handled = True
        End If
        'ControlChars.BackはBackSpaceキーのこと
        'KeyPressEventArgsクラスは以下のプロパティを提供します
        'KeyChar はイベントで押されたキーの Char を表しています。
        'Handled はキーイベントを操作側が処理したかどうかを表す Boolean 値です。

    End Sub

    Private Sub Form12_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Closing Form2 before showing it starts a new, empty log, placed at the top-left of the
        ' screen.
        Form2.Close()
        Form2.Show()
        Form2.Top = 0
        Form2.Left = 0

        ' Setting the answered state first lets Mondai pass its guard and draw the first question.
        mchan = False
        tchan = True
        Call Mondai()
        ' Mondai has already raised mondaisu from 0 to 1, so setting it to 1 again only confirms
        ' the count for the first question.
        mondaisu = 1
        okkota = 0


    End Sub


End Class
