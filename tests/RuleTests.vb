''' <summary>The rules that play rests on: the keypad, the answer, the questions and the table.</summary>
Public Class RuleTests

    ''' <summary>
    ''' Every rule test needs a running game, so the mode is picked and New Game is pressed.
    ''' </summary>
    Private Function NewGame(ByVal level As Integer) As Form1
        Dim f As Form1 = StartGame(level)
        f.MenuItem2.PerformClick()
        Return f
    End Function

    ''' <summary>Presses key the given times and collects the last character after each press.</summary>
    Private Function Cycle(ByVal f As Form1, ByVal key As Keys, ByVal times As Integer) As String
        ' Right(…, 1) takes the character the last press changed or added.
        Dim seen As String = ""
        For i As Integer = 1 To times
            Press(f, key)
            seen &= Microsoft.VisualBasic.Right(f.nyuuryoku.Text, 1)
        Next
        Return seen
    End Function

    <Fact>
    Public Sub RowKeysCycleForwardsAndMinusStepsBack()
        Dim f As Form1 = NewGame(1)
        ' NumPad7 runs あいうえお, then the small ぁぃぅぇぉ, then wraps to あ. The た row has only っ after と.
        Assert.Equal("あいうえおぁぃぅぇぉあ", Cycle(f, Keys.NumPad7, 11))
        Press(f, Keys.Right)
        Assert.Equal("たちつてとった", Cycle(f, Keys.NumPad4, 7))
        Press(f, Keys.Right)
        Assert.Equal("やゆよゃゅょや", Cycle(f, Keys.NumPad2, 7))
        Press(f, Keys.Right)
        Assert.Equal("わをんーゎわ", Cycle(f, Keys.NumPad0, 6))
        ' Subtract walks the same ring backwards, starting from the last character shown.
        Assert.Equal("ゎーんをわ", Cycle(f, Keys.Subtract, 5))
        Press(f, Keys.Right, Keys.NumPad4)
        ' Straight after a row key, Subtract wraps from た to its last entry っ.
        Assert.Equal("っとてつち", Cycle(f, Keys.Subtract, 5))
        Press(f, Keys.Right, Keys.NumPad7)
        Assert.Equal("ぉぇ", Cycle(f, Keys.Subtract, 2))
        Press(f, Keys.Right, Keys.NumPad2)
        Assert.Equal("ょ", Cycle(f, Keys.Subtract, 1))
        ' Each cycle left its last character in place.
        Assert.Equal("あたやわちぇょ", f.nyuuryoku.Text)

        ' After -, the same key goes on from the character it stepped back to, in かな and カナ.
        Press(f, Keys.Right, Keys.NumPad8, Keys.NumPad8, Keys.Subtract, Keys.NumPad8)
        ' Divide switches to カナ, and the same presses give か, き, back to か, then き; in カナ that is
        ' キ.
        Press(f, Keys.Divide, Keys.NumPad8, Keys.NumPad8, Keys.Subtract, Keys.NumPad8)
        Assert.Equal("あたやわちぇょきキ", f.nyuuryoku.Text)
        Finish(f)
    End Sub

    <Fact>
    Public Sub PlusVoicesOrMakesSmallAndNeedsACharacter()
        Dim f As Form1 = NewGame(1)
        ' + with no character before it is ignored.
        Press(f, Keys.Add)
        Assert.Equal("", f.nyuuryoku.Text)
        Press(f, Keys.NumPad6)
        ' From は, + gives ば, then ぱ, then back to は; on つ it gives っ, then づ, then つ.
        Assert.Equal("ばぱは", Cycle(f, Keys.Add, 3))
        Press(f, Keys.Right, Keys.NumPad4, Keys.NumPad4, Keys.NumPad4)
        Assert.Equal("っづつ", Cycle(f, Keys.Add, 3))
        Finish(f)
    End Sub

    <Fact>
    Public Sub StarDeletesAndInputStopsAt22()
        Dim f As Form1 = NewGame(1)
        ' Alternating 7 and 8 makes each press start a new character; the 23rd is dropped at the
        ' 22 limit.
        For i As Integer = 1 To 23
            Press(f, If(i Mod 2 = 0, Keys.NumPad8, Keys.NumPad7))
        Next
        Assert.Equal(22, f.nyuuryoku.Text.Length)
        Press(f, Keys.Multiply)
        Assert.Equal(21, f.nyuuryoku.Text.Length)
        Assert.EndsWith("かあ", f.nyuuryoku.Text)
        ' After *, a row key starts a new character even when it matches the last one.
        Press(f, Keys.NumPad7)
        Assert.EndsWith("かああ", f.nyuuryoku.Text)
        Finish(f)
    End Sub

    <Fact>
    Public Sub SlashSwitchesKanaKatakanaAndDigits()
        Dim f As Form1 = NewGame(1)
        Press(f, Keys.Divide, Keys.NumPad7)
        Assert.Equal("カナ", f.ModeView.Text)
        ' In 数字 each press adds a full-width character: 7 gives １ twice, 0 gives ０, Subtract gives
        ' ＃ and Add gives ＊.
        Press(f, Keys.Divide, Keys.NumPad7, Keys.NumPad7, Keys.NumPad0, Keys.Subtract, Keys.Add)
        Assert.Equal("数字", f.ModeView.Text)
        Press(f, Keys.Divide, Keys.NumPad7)
        Assert.Equal("かな", f.ModeView.Text)
        Assert.Equal("ア１１０＃＊あ", f.nyuuryoku.Text)
        Finish(f)
    End Sub

    <Fact>
    Public Sub AChainRaisesPointsAndTimeUntilAMiss()
        Dim f As Form1 = NewGame(1)
        ' F12 with soundstop.ini present stops the countdown, so d_time changes only by answer
        ' bonuses.
        IO.File.WriteAllText("soundstop.ini", "")
        Press(f, Keys.F12)
        IO.File.Delete("soundstop.ini")
        Dim points As New List(Of String), bonus As New List(Of Integer)
        For i As Integer = 1 To 4
            If i = 4 Then f.score.Text = "5000"
            Dim before As Integer = Field(f, "d_time")
            TypeText(f, f.sirei.Text)
            Press(f, Keys.Enter)
            Wait(600)
            points.Add(f.score.Text)
            bonus.Add(Field(f, "d_time") - before)
        Next
        ' Points rise 10, +40, +90. With the score at 5000 the fourth answer adds 160, while its
        ' time bonus falls to 49.
        Assert.Equal({"10", "50", "140", "5160"}, points)
        Assert.Equal({55, 60, 65, 49}, bonus)

        ' A miss resets the chain but leaves d_time, and Max_rensa keeps the best chain.
        Dim left As String = Field(f, "d_time")
        Press(f, Keys.NumPad7, Keys.Enter)
        Assert.Equal("0", f.rensa.Text)
        Assert.Equal(left, Field(f, "d_time"))
        Assert.Equal(4, GameState.Max_rensa)
        Finish(f)
    End Sub

    <Fact>
    Public Sub BeginnerModeIsClearedPast9999AndNormalModeGoesOn()
        Dim f As Form1 = NewGame(0)
        ' 9990 plus a first answer worth 10 gives 10000, which passes 9999.
        f.score.Text = "9990"
        Dim seen As New List(Of String)
        AnswerMessageBox(seen)
        TypeText(f, f.sirei.Text)
        Press(f, Keys.Enter)
        Assert.Contains("初心者モードクリア", seen.Single())
        Assert.Equal(0, Field(f, "Playfg"))
        Assert.True(f.MenuItem2.Enabled)
        Assert.Equal("", f.sirei.Text)
        Finish(f)

        f = NewGame(1)
        f.score.Text = "9990"
        TypeText(f, f.sirei.Text)
        Press(f, Keys.Enter)
        Assert.Equal("10000", f.score.Text)
        Assert.Equal(1, Field(f, "Playfg"))
        Finish(f)
    End Sub

    <Fact>
    Public Sub F12StopsTheCountdownOnlyWithSoundstopIni()
        Dim f As Form1 = NewGame(1)
        ' Without soundstop.ini, F12 leaves the countdown running.
        Press(f, Keys.F12)
        Dim shown As String = f.time.Text
        Wait(300)
        Assert.NotEqual(shown, f.time.Text)

        IO.File.WriteAllText("soundstop.ini", "")
        Press(f, Keys.F12)
        IO.File.Delete("soundstop.ini")
        Wait(100) ' a tick sent before F12 is still shown
        shown = f.time.Text
        Wait(300)
        Assert.Equal(shown, f.time.Text)
        ' Unlike a pause, the stopped countdown still takes keypad input.
        Press(f, Keys.NumPad7)
        Assert.Equal("あ", f.nyuuryoku.Text)
        Finish(f)
    End Sub

    <Fact>
    Public Sub EveryQuestionFitsTheInputAndCanBeTyped()
        Dim f As Form1 = NewGame(1)
        Dim toi() As String = Field(f, "toi")
        ' toisuu is the last index in use. Typing each question back exactly also shows that it
        ' fits the 22-character limit.
        Dim count As Integer = Field(f, "toisuu") + 1
        Assert.InRange(count, 200, 601)
        For Each question As String In toi.Take(count)
            TypeText(f, question)
            Assert.Equal(question, f.nyuuryoku.Text)
            ' One * per character empties the input for the next question.
            For Each c As Char In question
                Press(f, Keys.Multiply)
            Next
        Next
        Finish(f)
    End Sub

    <Fact>
    Public Sub QuestionsComeFromTheFirst200UntilNormalModePasses5000()
        Dim f As Form1 = NewGame(0)
        Dim toi() As String = Field(f, "toi")
        ' draw calls mondai 300 times and maps each shown question to its index in toi.
        Dim draw As Func(Of Integer()) = Function() Enumerable.Range(0, 300).Select(Function(i)
                                                                                      GetType(Form1).GetMethod("mondai", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, Nothing)
                                                                                      Return Array.IndexOf(toi, f.sirei.Text)
                                                                                  End Function).ToArray()
        ' Even with 6000 points, beginner mode draws only from the first 200 and never repeats the
        ' previous question.
        f.score.Text = "6000"
        Dim beginner() As Integer = draw()
        Assert.True(beginner.Max() < 200)
        Assert.DoesNotContain(Enumerable.Range(1, 299), Function(i) beginner(i) = beginner(i - 1))

        GameState.Level = 1
        Assert.True(draw().Max() >= 200)
        ' At exactly 5000 the draw stays in the first 200, so the score must pass 5000, not just
        ' reach it.
        f.score.Text = "5000"
        Assert.True(draw().Max() < 200)
        Finish(f)
    End Sub

    <Fact>
    Public Sub AnEqualScoreGoesBelowAndEmptyRowsCountAsZero()
        IO.File.Delete("hiscore.txt")
        ' Only row 0 (あ, 500) has a score; the other rows are empty.
        Array.Clear(GameState.HiScore, 0, 20)
        GameState.HiScore(0, 0) = "あ"
        GameState.HiScore(0, 1) = "500"
        Dim f As Form1 = StartGame(1)
        ' い with 500 ties row 0 and goes below it. う with 20 beats empty row 2, which counts as 0.
        For Each entry In {"500 い", "20 う"}
            f.score.Text = entry.Split(" "c)(0)
            Answer(Of Form4)(Sub(r) r.modoru.PerformClick())
            Answer(Of Form3)(Sub(n)
                                 n.namae.Text = entry.Split(" "c)(1)
                                 n.touroku.PerformClick()
                             End Sub)
            GameOver(f)
        Next
        Assert.Equal({"あ", "500", "い", "500", "う", "20", Nothing}, {GameState.HiScore(0, 0), GameState.HiScore(0, 1), GameState.HiScore(1, 0), GameState.HiScore(1, 1), GameState.HiScore(2, 0), GameState.HiScore(2, 1), GameState.HiScore(3, 0)})
        Finish(f)
        ' Removing the file keeps later StartGame loads from reading these rows back.
        IO.File.Delete("hiscore.txt")
    End Sub
End Class
