''' <summary>
''' The six games of two cards: Form10, Form11 and Form12 add the cards; Form20, Form21 and Form22
''' turn the right card first. Button1 to Button3 pick red/minus, black/plus and white/none.
''' </summary>
<Collection("Ui")>
Public Class CardGameTests
    ' Deck values 1 to 13 are +1 to +13 (♠, black), 14 to 26 are -1 to -13 (♡, red).
    <Theory>
    <InlineData(1, "Form10", "Form16", "4", "♠7 @♡3 =黒4   ○")>
    <InlineData(2, "Form11", "Form17", "4", "黒7 @赤3 =黒4   ○")>
    <InlineData(3, "Form12", "Form18", "4", "+7 @-3 =＋4   ○")>
    <InlineData(4, "Form20", "Form19", "10", "♠7 ¿♡3 =黒10  ○")>
    <InlineData(5, "Form21", "Form25", "10", "黒7 ¿赤3 =黒10  ○")>
    <InlineData(6, "Form22", "Form26", "10", "+7 ¿(-3) =＋10  ○")>
    Sub GameFromTheMenuMarksAnswersInTheLog(menuButton As Integer, name As String, example As String, right As String, line As String)
        Run(Sub()
                ' Values 7 and 16 make the first question ♠7 ♡3, which adds to 黒4 and turned gives
                ' 7-(-3) = 黒10; values 4 and 4 make the second question ♠4 ♠4.
                Deal(Game(name), 7, 16, 4, 4)
                Forms.Form1.Show()
                Click(Forms.Form1, "Button" & menuButton)
                Dim g = Game(name)
                ' Opening a card game from the menu also shows Form2, the log that the marks are
                ' read from.
                Assert.True(Forms.Form2.Visible)
                Click(g, "Button2")
                Type(g, right)
                Press(g, Keys.Enter)
                Press(g, Keys.Escape)
                Click(g, "Button1")
                Type(g, "0")
                ' ♠4 ♠4 sums to +8 and turned gives 0, so red 0 is wrong either way; Button4
                ' submits the answer as Enter does, and its line ends with ×.
                Click(g, "Button4")
                Dim log = Forms.Form2.RichTextBox1.Lines
                Assert.Equal(line, log(0))
                Assert.EndsWith("×", log(1))
                ' Button7 opens the example window of this game, such as Form16 for Form10.
                Click(g, "Button7")
                Assert.True(Application.OpenForms(example).Visible)
            End Sub)
    End Sub

    ' Adding: ♠7 ♡3 gives +4, ♠4 ♡4 gives 0, ♡5 ♡6 gives -11. Turning the right card: ♠7 ♡3 gives
    ' +10, ♠4 ♠4 gives 0, ♡5 ♠6 gives -11. An answer with a sign after the digit is wrong.
    <Theory>
    <InlineData("Form10", 4, New Integer() {7, 16, 4, 17, 18, 19, 7, 16})>
    <InlineData("Form11", 4, New Integer() {7, 16, 4, 17, 18, 19, 7, 16})>
    <InlineData("Form12", 4, New Integer() {7, 16, 4, 17, 18, 19, 7, 16})>
    <InlineData("Form20", 10, New Integer() {7, 16, 4, 4, 18, 6, 7, 16})>
    <InlineData("Form21", 10, New Integer() {7, 16, 4, 4, 18, 6, 7, 16})>
    <InlineData("Form22", 10, New Integer() {7, 16, 4, 4, 18, 6, 7, 16})>
    Sub ColourOrSignAndNumberFollowTheRule(name As String, plus As Integer, deck As Integer())
        Run(Sub()
                Deal(Game(name), deck)
                Dim g = Game(name)
                g.Show()
                ' Each question gets a colour button, a typed number, Enter, then Escape for the
                ' next; red 11 is right both for ♡5 ♡6 (-11) and for ♡5 ♠6 turned (-5-6), and the
                ' fourth gives red to a black answer.
                For Each q In {({"Button2", plus}), ({"Button3", 0}), ({"Button1", 11}), ({"Button1", plus}), ({"Button2", "1-"})}
                    Click(g, q(0))
                    Type(g, q(1).ToString)
                    Press(g, Keys.Enter)
                    Press(g, Keys.Escape)
                Next
                ' Only the last character of each of the first five log lines, the mark, is
                ' compared.
                Assert.Equal({"○", "○", "○", "×", "×"}, Forms.Form2.RichTextBox1.Lines.Take(5).Select(Function(l) l.Substring(l.Length - 1)))
            End Sub)
    End Sub

    <Theory>
    <InlineData("Form10")>
    <InlineData("Form11")>
    <InlineData("Form12")>
    <InlineData("Form20")>
    <InlineData("Form21")>
    <InlineData("Form22")>
    Sub QuestionWaitsForAColourAndAnAnswer(name As String)
        Run(Sub()
                Deal(Game(name), 7, 16, 4, 4)
                Dim g = Game(name)
                g.Show()
                ' The answer is typed before any colour is chosen, so it is not marked and the log
                ' stays empty.
                Press(g, Keys.Escape)
                Type(g, "4")
                Press(g, Keys.Enter)
                Assert.Equal("", Forms.Form2.RichTextBox1.Text)
                Click(g, "Button3")
                Press(g, Keys.F4)
                Press(g, Keys.Enter)
                Assert.Equal("", Forms.Form2.RichTextBox1.Text)
                ' After F2, Enter marks the question: exactly one non-empty line with the dealt 7,
                ' and a second Enter adds no other line.
                Press(g, Keys.F2)
                Press(g, Keys.Enter)
                Press(g, Keys.Enter)
                Assert.Equal(1, Forms.Form2.RichTextBox1.Lines.Count(Function(l) l <> ""))
                Assert.Contains("7 ", Forms.Form2.RichTextBox1.Text)
            End Sub)
    End Sub

    ' With every card +1 the sum is 黒2 (＋2) and the turned difference is 白0 (なし0). The report's
    ' colour darkens with each report, and the game goes on past question 250.
    <Theory>
    <InlineData("Form10", "Form5", "Button2", "2")>
    <InlineData("Form11", "Form6", "Button2", "2")>
    <InlineData("Form12", "Form7", "Button2", "2")>
    <InlineData("Form20", "Form27", "Button3", "0")>
    <InlineData("Form21", "Form28", "Button3", "0")>
    <InlineData("Form22", "Form29", "Button3", "0")>
    Sub ReportEveryTenQuestionsAsksToGoOn(name As String, report As String, colour As String, right As String)
        ' The modal handler fills reports in the order the reports open, and g is kept so its
        ' disposal can be checked after the run.
        Dim reports As New List(Of String)
        Dim g As Form = Nothing
        Run(Sub()
                ' Every card is ♠1, and 260 questions of two cards take 520 values, all from this
                ' queue of 600.
                Deal(Game(name), Enumerable.Repeat(1, 600).ToArray())
                g = Game(name)
                g.Show()
                For i = 1 To 260
                    Press(g, Keys.Escape)
                    Click(g, colour)
                    ' Questions 8, 9 and 10 of each ten get 9, which is wrong, so every report
                    ' sees 7 right of 10 (70%), and after 260 questions 26 × 7 = 182.
                    Type(g, If((i - 1) Mod 10 >= 7, "9", right))
                    Press(g, Keys.Enter)
                    If i = 250 Then Assert.True(g.Visible)
                Next
            End Sub, Sub(f)
                         Assert.Equal(report, f.Name)
                         reports.Add(f.Controls("Label1").Text & f.Controls("Label2").Text)
                         ' The first 25 reports go on; the 26th, after question 260, picks いいえ,
                         ' which closes the game as well.
                         Click(f, If(reports.Count < 26, "Button1", "Button2"))
                     End Sub)
        Assert.Equal(26, reports.Count)
        Assert.Equal({"問題10問中の正答数7で,正答率70％です。続けますか？", "問題20問中の正答数14で,正答率70％です。続けますか？", "問題260問中の正答数182で,正答率70％です。続けますか？"}, {reports(0), reports(1), reports(25)})
        Assert.True(g.IsDisposed)
    End Sub
End Class
