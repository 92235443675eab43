''' <summary>One test for each thing the player does, each played through Form1 and its dialogs.</summary>
Public Class PlayTests

    <Fact>
    Public Sub TitlePicksTheModeWhileTheBoardWaitsHidden()
        Dim boardHidden As Boolean
        Dim f As Form1 = Nothing
        GameState.closefg = 0
        ' The watcher is armed before Show because the test expects Show to return only after the
        ' title is answered; boardHidden records Form1's visibility at that moment.
        Answer(Of Form5)(Sub(t)
                             boardHidden = Not f.Visible
                             t.normal.PerformClick()
                         End Sub)
        ' The lambda reads f when it runs, not when it is made, so f can be assigned after the
        ' watcher starts.
        f = New Form1
        f.Show()
        Assert.True(boardHidden)
        Assert.True(f.Visible)
        Assert.Equal(1, GameState.Level)
        Finish(f)

        ' Quitting from the title sets closefg to 1, and the Wait gives Form1 time to close and
        ' dispose itself.
        Answer(Of Form5)(Sub(t) t.syuuryou.PerformClick())
        f = New Form1
        f.Show()
        Wait(100)
        Assert.Equal(1, GameState.closefg)
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub F1StartsANewGame()
        Dim f As Form1 = StartGame(1)
        ' MenuItem2 starts a game. At Level 1 with score 0, which is not above 5000, the first
        ' question comes from the first 200 entries of toi.
        f.MenuItem2.PerformClick()
        Assert.Equal("0", f.score.Text)
        Assert.Equal("0", f.rensa.Text)
        Assert.Equal("60.0", f.time.Text)
        Assert.Contains(f.sirei.Text, DirectCast(Field(f, "toi"), String()).Take(200))
        ' Music asks MCI for the mode of the alias bgm2, so "playing" means the game track was
        ' opened and started.
        Assert.Equal("playing", Music("bgm2"))
        ' 400 ms lets the countdown tick at least once, so the shown time drops below 60.
        Wait(400)
        Assert.True(CDbl(f.time.Text) < 60)
        Finish(f)
    End Sub

    <Fact>
    Public Sub KeypadTypesLikeAPhone()
        Dim f As Form1 = StartGame(1)
        f.MenuItem2.PerformClick()
        ' NumPad7 twice gives あ then い in the same place. NumPad8 starts か in a new place, +
        ' voices it to が, Right confirms it, and the next NumPad8 starts a fresh か.
        Press(f, Keys.NumPad7, Keys.NumPad7, Keys.NumPad8, Keys.Add, Keys.Right, Keys.NumPad8)
        Assert.Equal("いがか", f.nyuuryoku.Text)
        Finish(f)
    End Sub

    <Fact>
    Public Sub EnterJudgesTheAnswer()
        Dim f As Form1 = StartGame(1)
        f.MenuItem2.PerformClick()
        Dim question As String = f.sirei.Text
        ' TypeText finds each character in Form1's own tables, so it can type any question
        ' exactly.
        TypeText(f, question)
        Press(f, Keys.Enter)
        Assert.Equal("10", f.score.Text)
        Assert.Equal("1", f.rensa.Text)
        Assert.Equal(Color.Pink, f.BackColor)
        Assert.NotEqual(question, f.sirei.Text)
        Assert.Equal("", f.nyuuryoku.Text)

        ' After a wrong answer the score is kept, the chain drops to 0 and the board turns
        ' DimGray; Verdicts then counts one right answer and one miss.
        Wait(600)
        Press(f, Keys.NumPad7, Keys.Enter)
        Assert.Equal("10", f.score.Text)
        Assert.Equal("0", f.rensa.Text)
        Assert.Equal(Color.DimGray, f.BackColor)
        Assert.Equal(1, GameState.Verdicts(0))
        Assert.Equal(1, GameState.Verdicts(1))
        Finish(f)
    End Sub

    <Fact>
    Public Sub PauseCoversTheBoardAndStopsTheCountdown()
        Dim f As Form1 = StartGame(1)
        f.MenuItem2.PerformClick()
        ' MenuItem9 pauses the game: WaitPB covers the board, the caption becomes 再開(&P), the time
        ' holds and keypad presses are ignored.
        f.MenuItem9.PerformClick()
        Assert.True(f.WaitPB.Visible)
        Assert.Equal("再開(&P)", f.MenuItem9.Text)
        Dim paused As String = f.time.Text
        Wait(400)
        Assert.Equal(paused, f.time.Text)
        Press(f, Keys.NumPad7)
        Assert.Equal("", f.nyuuryoku.Text)

        ' Space toggles the pause from the keyboard, so two presses resume the game and then pause
        ' it again.
        Press(f, Keys.Space)
        Assert.False(f.WaitPB.Visible)
        Wait(400)
        Assert.NotEqual(paused, f.time.Text)
        Press(f, Keys.Space)
        Assert.True(f.WaitPB.Visible)
        Finish(f)
    End Sub

    <Fact>
    Public Sub CountdownEndsInTheResult()
        Dim f As Form1 = StartGame(0)
        f.MenuItem2.PerformClick()
        TypeText(f, f.sirei.Text)
        Press(f, Keys.Enter)
        ' A small d_time turns the clock red, swaps bgm2 for bgm3 and lets the countdown run out
        ' within the test.
        SetField(f, "d_time", "25")
        Wait(300)
        Assert.Equal(Color.Red, f.time.ForeColor)
        Assert.Equal("playing", Music("bgm3"))
        Assert.Equal("stopped", Music("bgm2"))

        ' The countdown ends the game on the board's own thread.
        Dim board As Thread = Thread.CurrentThread, onBoard As Boolean
        Dim shown As String = Nothing
        Dim result As Thread = Answer(Of Form4)(Sub(r)
                                                    onBoard = Thread.CurrentThread Is board
                                                    shown = String.Join(" ", r.tokuten.Text, r.seikai.Text, r.miss.Text, r.saidairensa.Text)
                                                    r.modoru.PerformClick()
                                                End Sub)
        ' Polling with Wait keeps this thread pumping messages. The board's timer can then fire
        ' and the result dialog it opens can be answered; Join would block that.
        Do While result.IsAlive
            Wait(50)
        Loop
        ' 10 points, 1 right answer, 0 misses and a best chain of 1, all from the single answer
        ' typed above.
        Assert.Equal("10 1 0 1", shown)
        Assert.True(onBoard)
        Wait(300)
        ' After the result, pausing is disabled and bgm4 plays.
        Assert.False(f.MenuItem9.Enabled)
        Assert.Equal("playing", Music("bgm4"))
        f.Close()
    End Sub

    <Fact>
    Public Sub HighScoreTakesItsRankAndIsReadBackAtTheNextStart()
        ' With the file deleted, StartGame finds nothing to read over the rows set below.
        IO.File.Delete("hiscore.txt")
        ' The rows hold 1000 down to 100 in steps of 100, so 750 belongs between 800 in row 2 and
        ' 700 in row 3.
        For i As Integer = 0 To 9
            GameState.HiScore(i, 0) = "p" & i
            GameState.HiScore(i, 1) = 1000 - i * 100
        Next
        Dim f As Form1 = StartGame(1)
        f.score.Text = "750"
        ' Both watchers are armed before GameOver, which shows the result dialog and then the name
        ' dialog, each of which must be answered.
        Answer(Of Form4)(Sub(r) r.modoru.PerformClick())
        Answer(Of Form3)(Sub(n)
                             n.namae.Text = "はなこ"
                             n.touroku.PerformClick()
                         End Sub)
        GameOver(f)
        ' 750 goes in at row 3. p3 (700) and every row below move down one, and p9 drops off,
        ' leaving p8 in row 9.
        Assert.Equal({"p2", "800", "はなこ", "750", "p3", "700"}, {GameState.HiScore(2, 0), GameState.HiScore(2, 1), GameState.HiScore(3, 0), GameState.HiScore(3, 1), GameState.HiScore(4, 0), GameState.HiScore(4, 1)})
        Assert.Equal("p8", GameState.HiScore(9, 0))
        Assert.True(IO.File.Exists("hiscore.txt"))

        ' Beginner mode, and a score not above the tenth row, ask for no name.
        Dim asked As Boolean
        ' One watcher covers the whole loop, so asked is set if any of the games shows the name
        ' dialog.
        Dim nameWatch As Thread = Answer(Of Form3)(Sub(n)
                                                       asked = True
                                                       n.touroku.PerformClick()
                                                   End Sub)
        ' Each entry holds a level and a score. 200 is not above row 9, which now holds p8 with
        ' 200.
        For Each game In {"0 9999", "1 200"}
            GameState.Level = game.Split(" "c)(0)
            f.score.Text = game.Split(" "c)(1)
            Answer(Of Form4)(Sub(r) r.modoru.PerformClick())
            GameOver(f)
        Next
        Assert.False(asked)
        ' Abort ends the watcher, which would otherwise keep polling for up to 30 s and could
        ' answer a later Form3.
        nameWatch.Abort()
        Finish(f)

        ' The rows are copied and then all 20 cells cleared, so the equality holds only if Form1's
        ' load reads them back from hiscore.txt.
        Dim written As String(,) = DirectCast(GameState.HiScore.Clone(), String(,))
        Array.Clear(GameState.HiScore, 0, 20)
        f = StartGame(1)
        Assert.Equal(written, GameState.HiScore)
        Finish(f)
    End Sub

    <Fact>
    Public Sub ScoreTableShowsTheRanks()
        Dim f As Form1 = StartGame(1)
        ' The rows are set after StartGame so its load cannot replace them; Form2 is expected to
        ' show row 0 as rank 1 and row 9 as rank 10.
        GameState.HiScore(0, 0) = "たろう"
        GameState.HiScore(0, 1) = "1200"
        GameState.HiScore(9, 0) = "じろう"
        GameState.HiScore(9, 1) = "20"
        Dim shown As String = Nothing
        Answer(Of Form2)(Sub(t)
                             shown = String.Join(" ", t.PlayerName1Label.Text, t.Score1Label.Text, t.PlayerName10Label.Text, t.Score10Label.Text)
                             t.modoru.PerformClick()
                         End Sub)
        f.MenuItem4.PerformClick()
        Assert.Equal("たろう 1200 じろう 20", shown)
        Finish(f)
    End Sub

    <Fact>
    Public Sub BackToTheTitleEndsTheGame()
        Dim f As Form1 = StartGame(1)
        f.MenuItem2.PerformClick()
        Dim boardHidden As Boolean, timeAtTitle As String = Nothing, timeLater As String = Nothing
        ' The title handler samples d_time twice, 300 ms apart, while the title is open.
        Answer(Of Form5)(Sub(t)
                             boardHidden = Not f.Visible
                             ' The countdown of the left game does not run on behind the title.
                             timeAtTitle = Field(f, "d_time")
                             ' Wait pumps messages on the board's thread here, so a running
                             ' countdown would change d_time.
                             Wait(300)
                             timeLater = Field(f, "d_time")
                             t.syosinsya.PerformClick()
                         End Sub)
        ' MenuItem10 returns to the title. After beginner mode is picked, the board comes back
        ' with no game running.
        f.MenuItem10.PerformClick()
        Assert.True(boardHidden)
        Assert.Equal(timeAtTitle, timeLater)
        Assert.True(f.Visible)
        Assert.Equal(0, GameState.Level)
        Assert.True(f.MenuItem2.Enabled)
        Assert.Equal("", f.sirei.Text)
        Dim stopped As String = f.time.Text
        Wait(300)
        Assert.Equal(stopped, f.time.Text)
        Assert.Equal("stopped", Music("bgm2"))

        ' Quitting from this title leaves the form disposed by the time PerformClick returns.
        Answer(Of Form5)(Sub(t) t.syuuryou.PerformClick())
        f.MenuItem10.PerformClick()
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub ExitClosesTheGameAndItsMusic()
        Dim f As Form1 = StartGame(1)
        ' An empty MCI reply means the bgm2 alias no longer exists, so the music was closed, not
        ' only stopped.
        f.MenuItem5.PerformClick()
        Assert.True(f.IsDisposed)
        Assert.Equal("", Music("bgm2"))
    End Sub

    <Fact>
    Public Sub HowToPlayOpensAndCloses()
        Dim f As Form1 = StartGame(1)
        Dim text As String = Nothing
        Answer(Of Form6)(Sub(h)
                             text = h.setumei.Text
                             h.modoru.PerformClick()
                         End Sub)
        f.MenuItem6.PerformClick()
        Assert.Contains("テンキー", text)
        Assert.Empty(Application.OpenForms.OfType(Of Form6)())
        Finish(f)
    End Sub

    <Fact>
    Public Sub VersionBoxNamesTheVersion()
        Dim f As Form1 = StartGame(1)
        Dim seen As New List(Of String)
        ' AnswerMessageBox reads the box's text field and clicks its first button; Single fails
        ' unless exactly one box was seen.
        AnswerMessageBox(seen)
        f.MenuItem7.PerformClick()
        Assert.Contains("Ver1.00", seen.Single())
        Finish(f)
    End Sub

    <Fact>
    Public Sub ClockTicksAndNumLockIsSwitchedBackOn()
        Dim f As Form1 = StartGame(1)
        ' &H90 is the NumLock virtual key and GetKeyState returns 1 while it is toggled on. The
        ' two keybd_event calls press and release it, and the form's timer is expected to turn it
        ' back on and fill ima with a date.
        Assert.Equal(1, GetKeyState(&H90))
        keybd_event(&H90, 0, 0, 0)
        keybd_event(&H90, 0, 2, 0)
        Assert.Equal(0, GetKeyState(&H90))
        f.ima.Text = ""
        Wait(400)
        Assert.Equal(1, GetKeyState(&H90))
        Assert.True(IsDate(f.ima.Text))
        Finish(f)
    End Sub
End Class
