''' <summary>
''' Form51, Form55 and Form58 add 2, 3 and 4 cards (♠ positive, ♡ negative) against the clock.
''' </summary>
<Collection("Ui")>
Public Class AdditionTests
    ' Deck values 1 to 13 are +1 to +13 (♠), 14 to 26 are -1 to -13 (♡).
    <Theory>
    <InlineData(7, "Form51", "6-8=-2          ○", New Integer() {6, 21, 1, 14})>
    <InlineData(8, "Form55", "6-8-1=-3        ○", New Integer() {6, 21, 14, 1, 1, 15})>
    <InlineData(9, "Form58", "6-8-1+1=-2      ○", New Integer() {6, 21, 14, 1, 1, 14, 1, 14})>
    Sub AddingFromTheMenuStopsAtTheTarget(menuButton As Integer, name As String, line As String, deck As Integer())
        Dim boxes = Run(Sub()
                            Deal(Game(name), deck)
                            Forms.Form1.Show()
                            Click(Forms.Form1, "Button" & menuButton)
                            Dim g = Game(name)
                            ' With no target yet, an answer is marked and the clock runs on.
                            g.Controls("TextBox2").Text = ""
                            Press(g, Keys.Escape)
                            ' A sign after the digit is not a number, so Enter leaves it unmarked.
                            Type(g, "2-")
                            Press(g, Keys.Enter)
                            Assert.Equal("", Forms.Form52.RichTextBox1.Text)
                            g.Controls("TextBox1").Text = ""
                            Type(g, line.Substring(line.IndexOf("=") + 2, 1))
                            Press(g, Keys.F1)
                            Press(g, Keys.Enter)
                            g.Controls("TextBox2").Text = "2"
                            Press(g, Keys.Escape)
                            Type(g, "9")
                            Press(g, Keys.Enter)
                            Assert.NotEqual(Color.Red, g.Controls("Label6").ForeColor)
                            Type(g, "0")
                            Click(g, "Button2")
                            Assert.Equal(Color.Red, g.Controls("Label6").ForeColor)
                            Assert.Equal("正答数：2", g.Controls("Label5").Text)
                            Dim log = Forms.Form52.RichTextBox1.Lines
                            Assert.Equal(line, log(0))
                            Assert.Matches("=9 +×$", log(1))
                            Assert.Matches("=0 +○$", log(2))
                        End Sub)
        Assert.Equal("正答数が2に達しました!", Message(boxes.Single()))
    End Sub

    <Theory>
    <InlineData("Form51")>
    <InlineData("Form55")>
    <InlineData("Form58")>
    Sub NoticeTellsTheCountsAtTheSetTime(name As String)
        Run(Sub()
                Dim g = Game(name)
                g.Show()
                g.Controls("TextBox3").Text = "00:01"
                Press(g, Keys.Escape)
                WaitUntil(Function() g.Controls("Label10").Text <> "の時の問題数と正答数を知らせる")
                Assert.Equal("の問題数は1で，正答数は0です。", g.Controls("Label10").Text)
                ' The tick that shows the notice sets the clock just before it reads the time again,
                ' so the clock may still show the last hundredths of the second before.
                Assert.Matches("^時間 00:0(0\.9\d|1\.\d\d)$", g.Controls("Label6").Text)
            End Sub)
    End Sub

    <Theory>
    <InlineData("Form51", "PictureBox1", "PictureBox2")>
    <InlineData("Form55", "PictureBox1", "PictureBox2", "PictureBox4")>
    <InlineData("Form58", "PictureBox1", "PictureBox2", "PictureBox4", "PictureBox5")>
    Sub ResetBlanksEveryCardAndCountsAgain(name As String, ParamArray cards As String())
        Run(Sub()
                Dim g = Game(name)
                g.Show()
                Press(g, Keys.Escape)
                Click(g, "Button3")
                Dim blank = CType(g.Controls("PictureBox3"), PictureBox).Image
                For Each card In cards
                    Assert.Same(blank, CType(g.Controls(card), PictureBox).Image)
                Next
                Press(g, Keys.Escape)
                Assert.Equal("問題数：1", g.Controls("Label4").Text)
            End Sub)
    End Sub
End Class
