Imports System.Drawing.Printing
Imports System.Text.RegularExpressions

''' <summary>
''' The number drills: 九九 in order (Form65) with its printed sheet (Form66), and the signed number
''' drills of 100 (Form70) and 152 (Form71) problems.
''' </summary>
<Collection("Ui")>
Public Class DrillTests
    ''' <summary>Works out a problem of Form70 or Form71 such as "(-3)+(+5)", "  -3+5" or " 3×4".</summary>
    Private Shared Function Solve(problem As String) As Integer
        ' Spaces and brackets are removed first, so "(-3)+(+5)" becomes "-3++5", which is an
        ' optional sign and one digit, the operator, then another signed digit; "0-(+2)" likewise
        ' gives 0, "-" and +2.
        Dim m = Regex.Match(Regex.Replace(problem, "[ ()]", ""), "^([+-]?\d)([+×-])([+-]?\d)$")
        ' CInt reads a leading sign, so "+5" is 5 and "-3" is -3.
        Dim a = CInt(m.Groups(1).Value), b = CInt(m.Groups(3).Value)
        ' An operator that is neither "+" nor "-" is "×", so it multiplies; "-3++5" gives -3 + 5 =
        ' 2.
        Return If(m.Groups(2).Value = "+", a + b, If(m.Groups(2).Value = "-", a - b, a * b))
    End Function

    ''' <summary>Deals the next problem of a drill and answers it right.</summary>
    Private Shared Sub AnswerRight(drill As Form, answer As Func(Of Integer))
        ' Escape deals the problem first, and answer is a function so that it is only evaluated
        ' afterwards, reading the new problem.
        Press(drill, Keys.Escape)
        Type(drill, answer().ToString)
        Press(drill, Keys.Enter)
    End Sub

    <Fact>
    Sub MultiplicationFromTheMenuGoesInOrder()
        Run(Sub()
                Forms.Form1.Show()
                ' Button10 of the menu opens the 九九 drill Form65 together with its log Form61.
                Click(Forms.Form1, "Button10")
                Dim d = Forms.Form65
                Assert.True(Forms.Form61.Visible)
                ' The first problem in table order is 1×1, answered 1.
                AnswerRight(d, Function() 1)
                ' Button2 moves on to the next problem, 1×2, with no Escape.
                Click(d, "Button2")
                ' A sign after the digit is not a number, so Enter leaves it unmarked.
                Type(d, "2+")
                Press(d, Keys.Enter)
                d.TextBox1.Text = ""
                Type(d, "3")
                Press(d, Keys.Enter)
                ' The wrong 3 for 1×2 is logged with ×, and the unmarked "2+" left no line between
                ' the two.
                Assert.Equal({"1×1=1            ○", "1×2=3            ×"}, Forms.Form61.RichTextBox1.Lines.Take(2))
                Assert.Equal("問題数：2", d.Label4.Text)
                Assert.Equal("正答数：1", d.Label5.Text)
                ' The clock label reads plain "時間" until a tick writes the time as
                ' minutes:seconds.hundredths.
                WaitUntil(Function() d.Label6.Text <> "時間")
                Assert.Matches("^時間 00:0\d\.\d\d$", d.Label6.Text)
            End Sub)
    End Sub

    <Fact>
    Sub MultiplicationEndsAfterAllEightyOne()
        Dim boxes = Run(Sub()
                            Dim d = Forms.Form65
                            d.Show()
                            For i = 1 To 9
                                For j = 1 To 9
                                    Press(d, Keys.Escape)
                                    ' Problems come in table order: slot 9*(i-1)+j holds i×j, so
                                    ' 3×4 is slot 22.
                                    Assert.Equal($"{i}×{j}", d.gdata(9 * (i - 1) + j))
                                    ' Only 9×9 gives 81, so this checks the count just before the
                                    ' last answer, 80 right so far.
                                    If i * j = 81 Then Assert.Equal("正答数：80", d.Label5.Text)
                                    Type(d, (i * j).ToString)
                                    Press(d, Keys.Enter)
                                Next
                            Next
                            ' After the 81st answer the drill resets: the counter shows its bare
                            ' caption and the log is empty.
                            Assert.Equal("問題数", d.Label4.Text)
                            Assert.Equal("", Forms.Form61.RichTextBox1.Text)
                        End Sub)
        ' The one modal that opens is the end message, which Run's default handler closes.
        Assert.Equal("九九が全て終了しました!" & vbCr & vbCr & "リセットします。", Message(boxes.Single()))
    End Sub

    <Fact>
    Sub MultiplicationResetStartsTheClockAgain()
        Run(Sub()
                Dim d = Forms.Form65
                d.Show()
                Press(d, Keys.Escape)
                ' A full second passes first, so a clock that went on counting after reset would
                ' read 00:01 or more.
                WaitUntil(Function() d.Label6.Text.StartsWith("時間 00:01"))
                Click(d, "Button3")
                Press(d, Keys.Escape)
                ' After Button3 and a new Escape, the clock starts again from zero.
                WaitUntil(Function() d.Label6.Text <> "時間 00:00.00")
                Assert.StartsWith("時間 00:00.", d.Label6.Text)
            End Sub)
    End Sub

    ''' <summary>A clock ticking at 995 to 999 ms shows .99, never three digits of hundredths.</summary>
    <Theory>
    <InlineData("Form51")>
    <InlineData("Form55")>
    <InlineData("Form58")>
    <InlineData("Form65")>
    <InlineData("Form70")>
    <InlineData("Form71")>
    Sub ClockShowsTwoDigitsOfHundredths(name As String)
        Run(Sub()
                Dim d = Game(name)
                d.Show()
                Press(d, Keys.Escape)
                ' The Stopwatch field sw and the handler Timer1_Tick are private, so they are
                ' reached by reflection.
                Dim hidden = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
                Dim sw As Stopwatch = d.GetType().GetField("sw", hidden).GetValue(d)
                Dim tick = d.GetType().GetMethod("Timer1_Tick", hidden)
                Dim before As TimeSpan
                ' Spins until the elapsed time lies 995 to 999 ms past a whole second, then runs
                ' one tick by hand; 995 ms over ten is 99.5, which rounded would show three
                ' digits.
                Do
                    before = sw.Elapsed
                    If before.Milliseconds >= 995 Then tick.Invoke(d, {Nothing, EventArgs.Empty})
                Loop Until before.Milliseconds >= 995 AndAlso sw.Elapsed.Seconds = before.Seconds
                Assert.EndsWith(".99", d.Controls("Label6").Text)
            End Sub)
    End Sub

    <Fact>
    Sub SheetPrintsTheProblemsThenTheAnswers()
        ' The printer stand-in (stubs/printer.sh) writes each print as a PDF file into ~/PDF.
        Dim folder = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        IO.Directory.CreateDirectory(folder)
        ' Files already in the folder are noted, so the new PDF is the one file that this print
        ' adds.
        Dim before = IO.Directory.GetFiles(folder)
        Run(Sub()
                Forms.Form1.Show()
                Click(Forms.Form1, "Button10")
                ' Button4 of Form65 fills gdata and gdatakai and opens the Form66 preview; 3×4
                ' sits at slot 9*(3-1)+4 = 22 with answer 12.
                Click(Forms.Form65, "Button4")
                Assert.Equal("3×4", Forms.Form65.gdata(22))
                Assert.Equal(12, Forms.Form65.gdatakai(22))
                Assert.True(Forms.Form66.Visible)
                ' The user looks at the preview for a second before printing.
                Dim shown = Now
                WaitUntil(Function() (Now - shown).TotalSeconds > 1)
                Click(Forms.Form66, "Button1")
            End Sub)
        ' The folder is polled every 100 ms for up to 20 s until a new file appears; Single then
        ' fails if none or several appeared.
        Dim clock = Diagnostics.Stopwatch.StartNew()
        Do Until IO.Directory.GetFiles(folder).Length > before.Length OrElse clock.Elapsed.TotalSeconds > 20
            Threading.Thread.Sleep(100)
        Loop
        Threading.Thread.Sleep(500)
        Dim pdf = IO.Directory.GetFiles(folder).Except(before).Single()
        ' pdftotext -layout writes the text to standard output ("-") and ends each page with a
        ' form feed (char 12), so splitting on it gives one string per page.
        Dim pages = Process.Start(New ProcessStartInfo("pdftotext", $"-layout ""{pdf}"" -") With {.UseShellExecute = False, .RedirectStandardOutput = True}).StandardOutput.ReadToEnd().Split(ChrW(12))
        Assert.Contains("九九練習(順)問題", pages(0))
        Assert.Contains("3×4=", pages(0))
        Assert.Contains("9×9=", pages(0))
        ' The problem page shows "3×4=" without the product; only the second page adds the
        ' answers.
        Assert.DoesNotContain("=12", pages(0))
        Assert.Contains("九九練習(順)解答", pages(1))
        Assert.Contains("3×4=12", pages(1))
        Assert.Contains("9×9=81", pages(1))
    End Sub
    <Theory>
    <InlineData(11, "Form70")>
    <InlineData(12, "Form71")>
    Sub SignedDrillFromTheMenuMarksAnswersUntilTimeUp(menuButton As Integer, name As String)
        Dim clockAtTimeUp As String = Nothing
        Dim d As Form = Nothing
        Dim boxes = Run(Sub()
                            Forms.Form1.Show()
                            ' Menu buttons 11 and 12 open Form70 and Form71, each with the log
                            ' Form61.
                            Click(Forms.Form1, "Button" & menuButton)
                            d = Game(name)
                            Assert.True(Forms.Form61.Visible)
                            ' An answer before the first problem is not marked.
                            Type(d, "0")
                            Press(d, Keys.Enter)
                            Assert.Equal("", Forms.Form61.RichTextBox1.Text)
                            ' With nothing marked, Label5 still shows its bare caption and no
                            ' count.
                            Assert.Equal("正答数", d.Controls("Label5").Text)
                            d.Controls("TextBox1").Text = ""
                            ' With no time limit the clock runs on.
                            d.Controls("TextBox2").Text = ""
                            Press(d, Keys.Escape)
                            ' With no limit the clock shows seconds as 000.dd; a match of .10 to
                            ' .99 shows it has started without reaching one second.
                            Dim running = "^時間 000\.[1-9]\d$"
                            WaitUntil(Function() Regex.IsMatch(d.Controls("Label6").Text, running))
                            Assert.Matches(running, d.Controls("Label6").Text)
                            ' A one-second limit is set while the clock runs, and it ends the
                            ' round further on.
                            d.Controls("TextBox2").Text = "1"
                            ' monst is read late-bound by name and holds the current problem text,
                            ' which Solve works out.
                            Dim problem As String = CallByName(d, "monst", CallType.Get)
                            Dim answer = Solve(problem)
                            ' A sign after the digit is not a number, so Enter leaves it unmarked.
                            Type(d, "1-")
                            Press(d, Keys.Enter)
                            Assert.Equal("", Forms.Form61.RichTextBox1.Text)
                            d.Controls("TextBox1").Text = ""
                            ' F1 puts a minus before the number, so 3 becomes -3; for an answer of
                            ' 0 or more it is pressed a second time to remove it (2, -2, 2), and
                            ' the log then shows =2.
                            Type(d, Math.Abs(answer).ToString)
                            Press(d, Keys.F1)
                            Assert.Equal("-" & Math.Abs(answer), d.Controls("TextBox1").Text)
                            If answer >= 0 Then Press(d, Keys.F1)
                            Press(d, Keys.Enter)
                            Press(d, Keys.Escape)
                            Type(d, "99")
                            Press(d, Keys.Enter)
                            Dim log = Forms.Form61.RichTextBox1.Lines
                            ' Regex.Escape keeps the brackets and plus signs of the problem
                            ' literal in the pattern.
                            Assert.Matches("^" & Regex.Escape(problem & "=" & answer) & " *○$", log(0))
                            Assert.Matches("=99 *×$", log(1))
                            ' Time-up resets the round: a new log, and the pattern can be chosen.
                            WaitUntil(Function() d.Controls("GroupBox1").Visible)
                            Assert.Equal("問題数", d.Controls("Label4").Text)
                            Assert.Equal("", Forms.Form61.RichTextBox1.Text)
                        End Sub, Sub(f)
                                     ' Runs while the time-up message is open, so it records what
                                     ' the clock showed at that moment, 時間 1秒.
                                     clockAtTimeUp = d.Controls("Label6").Text
                                     f.Close()
                                 End Sub)
        Assert.Equal("時間が1秒に達しました!" & vbCr & vbCr & "リセットします。", Message(boxes.Single()))
        Assert.Equal("時間 1秒", clockAtTimeUp)
    End Sub

    ' The problem shapes: "(-3)+(+5)", "0-(+2)", "  -3+5", " 3×4" and "(-3)×0".
    <Theory>
    <InlineData("Form70", "RadioButton1", "^(0|\([+-]\d\))\+(0|\([+-]\d\))$")>
    <InlineData("Form70", "RadioButton2", "^(0|\([+-]\d\))-(0|\([+-]\d\))$")>
    <InlineData("Form70", "RadioButton3", "^(0|\([+-]\d\))[+-](0|\([+-]\d\))$")>
    <InlineData("Form70", "RadioButton4", "^  -?\d[+-]\d$")>
    <InlineData("Form70", "RadioButton5", "^ \d×\d$")>
    <InlineData("Form70", "RadioButton6", "^(0|\([+-]\d\))×(0|\([+-]\d\))$")>
    <InlineData("Form71", "RadioButton1", "^(0|\([+-]\d\))[+-](0|\([+-]\d\))$")>
    <InlineData("Form71", "RadioButton2", "^((0|\([+-]\d\))[+-](0|\([+-]\d\))|  -?\d[+-]\d)$")>
    <InlineData("Form71", "RadioButton3", "^((0|\([+-]\d\))[+-×](0|\([+-]\d\))|  -?\d[+-]\d| \d×\d)$")>
    Sub PatternDealsItsKindOfProblem(name As String, pattern As String, shape As String)
        Run(Sub()
                Dim d = Game(name)
                d.Show()
                ' Clicking the radio button picks the problem pattern before the first problem is
                ' dealt.
                Click(d, pattern)
                For i = 1 To 30
                    ' Each of the thirty problems is answered right and must match the pattern's
                    ' shape; Form70's RadioButton5, for instance, gives problems such as " 3×4".
                    AnswerRight(d, Function() Solve(CallByName(d, "monst", CallType.Get)))
                    Assert.Matches(shape, CStr(CallByName(d, "monst", CallType.Get)))
                Next
                ' Thirty right answers give exactly 30 log lines ending in ○.
                Assert.Equal(30, Forms.Form61.RichTextBox1.Lines.Count(Function(l) l.EndsWith("○")))
            End Sub)
    End Sub

    <Theory>
    <InlineData("Form70", 100)>
    <InlineData("Form71", 152)>
    Sub RoundEndsAfterItsLastProblem(name As String, count As Integer)
        Dim boxes = Run(Sub()
                            Dim d = Game(name)
                            d.Show()
                            ' A round has 100 problems in Form70 and 152 in Form71; answering all
                            ' of them ends it.
                            For i = 1 To count
                                AnswerRight(d, Function() Solve(CallByName(d, "monst", CallType.Get)))
                            Next
                            ' After the last problem the round resets as it does at time-up:
                            ' Label4 shows its bare caption and GroupBox1 shows again.
                            Assert.Equal("問題数", d.Controls("Label4").Text)
                            Assert.True(d.Controls("GroupBox1").Visible)
                        End Sub)
        ' Two messages open in this order: the count reached, then the reset notice.
        Assert.Equal({count & "問になりました!", "リセットします。"}, boxes.Select(Function(b) Message(b)))
    End Sub
End Class
