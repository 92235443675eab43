' Runs a timed typing game in which the player copies Japanese phrases on the numeric keypad,
' using phone-style multi-tap input. Load shows a title dialog, then fills the character tables
' and loads the questions, images, sounds and high scores; the menu starts a round. KeyDown hands
' each key to mozi, which builds the input text from the row si, position bo and layer ex of the
' last character: mozi2 steps forward, the Subtract branch steps back, and min switches layers.
' Enter sends the text to check, which scores it, adds time and draws the next question with
' mondai, while ProTimer counts d_time down and calls GameOver at zero. Playfg (0 idle, 1 playing,
' 2 paused) gates the key and pause handling, and maekey/imakey decide whether a press continues
' the last character or starts a new one.
Imports System.Reflection
Imports System.Text
Imports System.Threading
Imports System.IO
Imports System.Timers
Imports System.Runtime.InteropServices

Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' GetKeyState reports the toggle state in its low bit, so 0 means NumLock is off; a
    ''' keybd_event press followed by a release flips it. The keypad sends the NumPad0 to NumPad9
    ''' codes that mozi relies on only while NumLock is on.
    ''' </summary>
    Declare Function GetKeyState Lib "user32" (ByVal nVirtKey As Integer) As Integer
    Declare Sub keybd_event Lib "user32" (ByVal bVk As Byte, ByVal bScan As Byte, ByVal dwFlags As Integer, ByVal dwExtraInfo As IntPtr)
    Public Const VK_NUMLOCK As Integer = &H90
    Public Const VK_CAPITAL As Integer = &H14
    Public Const KEYEVENTF_KEYUP As Integer = &H2
    ''' <summary>
    ''' With SND_MEMORY, PlaySound takes a whole wav image as a byte array instead of a file name;
    ''' check plays buffer1 or buffer2 this way with SND_ASYNC so the game keeps running during the
    ''' sound.
    ''' </summary>
    <DllImport("winmm.dll", EntryPoint:="PlaySound")> _
    Private Shared Function PlaySound(<MarshalAs(UnmanagedType.LPArray)> ByVal pszSound() As Byte, _
                ByVal hModule As Integer, _
                ByVal dwFlags As Integer) As Integer
    End Function
    Private Const SND_ASYNC As Integer = &H1
    Private Const SND_MEMORY As Integer = &H4
    Private Const SND_LOOP As Integer = &H8
    ''' <summary>
    ''' MCI string commands drive the three background tracks through the aliases bgm2, bgm3 and
    ''' bgm4 opened in Form1_Load; when a reply is requested it lands in r.
    ''' </summary>
    Declare Function mciSendString Lib "winmm.dll" _
            Alias "mciSendStringA" (ByVal lpstrCommand As String, _
            ByVal lpstrReturnString As System.Text.StringBuilder, _
            ByVal uReturnLength As Integer, ByVal hwndCallback As Integer) As Integer

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' d_time holds the remaining time as a string of tenths of a second, so "600" is 60.0 s. VB
    ''' turns it into a number whenever it is added to, subtracted from or compared with a number,
    ''' and back into a string on assignment.
    ''' </summary>
    Dim presskey$, toi$(600), hantei$, d_time$      '問題・判定・タイマー用
    ''' <summary>
    ''' mode picks the character set: 0 hiragana, 1 katakana, 2 digits. si, bo and ex are the row,
    ''' position and layer indices of the last typed character in hiragana/katakana, and mozisuu is
    ''' the number of characters in nyuuryoku.
    ''' </summary>
    Dim mode As Integer = 0, mozicode%, mozisuu%, bo%, si%, ex%    'モード・文字コード・文字数・文字判定用
    ''' <summary>
    ''' toisuu ends up as the index of the last loaded question, one less than the line count.
    ''' </summary>
    Dim toisuu%, bai%                          '問題数・得点倍率
    ''' <summary>
    ''' Playfg is 0 when idle, 1 while playing and 2 while paused. zenkai holds the previous
    ''' question index so mondai can avoid repeats. Curfg flips on each Timer6 tick between drawing
    ''' and erasing the cursor.
    ''' </summary>
    Dim Playfg%, zenkai%, Enterfg%, Curfg% '　ゲーム進行・前回問題・エンター連打防止・カーソル画像
    ''' <summary>
    ''' Curfg2 becomes 1 after Right or the backspace key and moves the drawn cursor one cell past
    ''' the last character; appending a character or pressing Enter sets it back to 0.
    ''' </summary>
    Dim Curfg2%     　　　　　　'　カーソル移動＆backspaceキー判定
    ''' <summary>
    ''' comment counts Timer6 ticks since the last verdict; on the third tick the neutral face
    ''' returns.
    ''' </summary>
    Dim comment%  　　　　　'　顔画像
    ''' <summary>
    ''' GameOver sets endfg to 1 so that the next Timer4 tick starts the game-over track.
    ''' </summary>
    Dim endfg%  　    '　ゲームオーバー時の音楽

    ''' <summary>
    ''' PB_Pos(0) is where PB_Nor is placed and PB_Pos(1) where PB_H is placed to show the key just
    ''' pressed.
    ''' </summary>
    Dim PB_Pos(1) As Point '画像座標指定
    ''' <summary>
    ''' As the code uses them, kao(0) is the idle face, kao(1) the playing face, kao(2) the correct
    ''' face and kao(3) the wrong face.
    ''' </summary>
    Dim kao(3) As Bitmap

    ''' <summary>
    ''' imakey is the key being handled and maekey the one before it; when they are equal, mozi
    ''' treats the press as another tap on the same key and cycles the last character instead of
    ''' adding one. keys_KeyDown copies imakey into maekey after each press, so code that wants to
    ''' keep a chain going sets imakey back to maekey.
    ''' </summary>
    Dim maekey, imakey As Keys         '前キー判定&連打キー用

    ''' <summary>
    ''' Relative path, so the file is read and written in the working directory. Its lines come in
    ''' pairs, and GameOver reads the second line of each pair as a score.
    ''' </summary>
    Dim HS_fn As String = "hiscore.txt"  'ハイスコアファイル

    ''' <summary>
    ''' In tenths of a second: 600 is 60.0 s.
    ''' </summary>
    Dim seigen As Integer = 600    '制限時間

    ''' <summary>
    ''' These hold the OK and NG wav files for PlaySound with SND_MEMORY and SND_ASYNC. That call
    ''' reads the bytes after it returns, so the buffers stay as fields, pinned for the life of the
    ''' form.
    ''' </summary>
    Dim buffer1() As Byte                   'バッファー
    Dim buffer2() As Byte

    ''' <summary>
    ''' r receives MCI status replies; Timer4 reads their first four characters.
    ''' </summary>
    Dim r As New StringBuilder(256)     '再生用

    Dim cursol As New Pen(Color.Blue, 2)    'カーソルカラー

    ''' <summary>
    ''' A 100 ms interval is one tenth of a second, so each Elapsed event takes 1 off d_time.
    ''' </summary>
    Dim ProTimer As New System.Timers.Timer(100)


    ''' <summary>
    ''' hiragana(row, position, layer): row is the keypad key (0 あ to 9 わ), position runs along the
    ''' row, layer 0 is the base character, 1 the voiced or small form, and 2 the semi-voiced form
    ''' or づ. Layer 3 and every unset cell stay Nothing, which VB's = treats as equal to "", and min
    ''' relies on this to wrap the layer back to 0.
    ''' </summary>
    Dim hiragana(,,) As String = New String(9, 4, 3) {} '文字配置
    ''' <summary>
    ''' seet fills katakana at the same indices as hiragana; min checks only hiragana for which
    ''' cells exist, so the two tables must stay in step. Positions beyond 4 are never filled.
    ''' </summary>
    Dim katakana(,,) As String = New String(9, 9, 3) {}
    Dim suuzi(9) As String

    ''' <summary>
    ''' Puts the form in its idle state: stops all music and both game timers, clears the question
    ''' and counters, shows the idle face and re-enables New Game. It reads kao(0), so it must run
    ''' after loadfile.
    ''' </summary>
    Private Sub def()

        mciSendString("stop bgm2", r, 0, 0) '音楽再生準備
        mciSendString("stop bgm3", r, 0, 0)
        mciSendString("stop bgm4", r, 0, 0)
        ProTimer.Stop()
        Timer6.Stop()

        sirei.Text = ""
        score.Text = 0
        rensa.Text = 0
        time.Text = "0.0"
        ModeView.Text = "かな"
        PicBox_kao.Image = kao(0)
        Me.BackColor = Color.FromKnownColor(KnownColor.Control)

        Playfg = 0
        WaitPB.Visible = False
        MenuItem2.Enabled = True
        MenuItem9.Text = "一時停止(&P)"
    End Sub

    '起動時
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The position is stored in GameState before the form is hidden for the title dialog, and
        ' it is read back from there before the form is shown again.
        GameState.Pos_top = Me.Top
        GameState.Pos_left = Me.Left
        Me.Hide()
        Dim f As New Form5 'タイトル画面
        f.ShowDialog(Me)
        f.Dispose()
        ' closefg 1 closes the game instead of starting it, once Load has returned: Mono raises Load
        ' while it creates the window and fails if the form is closed there.
        If GameState.closefg = 1 Then   '終了判定
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
            Exit Sub
        End If
        Me.Top = GameState.Pos_top
        Me.Left = GameState.Pos_left
        Me.Show()

        ' seet fills the character tables and loadfile loads the images, questions, sounds and
        ' scores; both must finish before def, which uses kao(0), and before any round starts.
        seet()
        loadfile()      'ファイルロード

        ' NumLock is switched on so that keypad keys arrive as NumPad codes; Timer4 repeats this
        ' check on every tick.
        If GetKeyState(VK_NUMLOCK) = 0 Then   'NumLockを点灯

            keybd_event(VK_NUMLOCK, 0, 0, 0)
            keybd_event(VK_NUMLOCK, 0, KEYEVENTF_KEYUP, 0)

        End If

        ' From how they are used later, bgm2 is the main track, bgm3 plays when less than ten
        ' seconds remain, and bgm4 plays at game over. The files are opened relative to the
        ' working directory.
        mciSendString("open .\mus\MAIN.wav alias bgm2", r, 0, 0) '音楽再生準備
        mciSendString("open .\mus\CD.wav alias bgm3", r, 0, 0)
        mciSendString("open .\mus\GO.wav alias bgm4", r, 0, 0)

        ' With the form as SynchronizingObject, each Elapsed event is marshalled onto the form's
        ' thread, so ProTimer_Tick can update controls directly instead of running on a pool
        ' thread.
        ProTimer.SynchronizingObject = Me   'ティックはフォームのスレッドで
        AddHandler ProTimer.Elapsed, AddressOf ProTimer_Tick

        def()
    End Sub

    '5音の配置
    Private Sub seet()
        ' The base layer follows the kana row order, and the row index matches the keypad key. Row
        ' 7 has three positions and row 9 has four, the last being the long-vowel mark.
        hiragana(0, 0, 0) = "あ"
        hiragana(0, 1, 0) = "い"
        hiragana(0, 2, 0) = "う"
        hiragana(0, 3, 0) = "え"
        hiragana(0, 4, 0) = "お"
        hiragana(1, 0, 0) = "か"
        hiragana(1, 1, 0) = "き"
        hiragana(1, 2, 0) = "く"
        hiragana(1, 3, 0) = "け"
        hiragana(1, 4, 0) = "こ"
        hiragana(2, 0, 0) = "さ"
        hiragana(2, 1, 0) = "し"
        hiragana(2, 2, 0) = "す"
        hiragana(2, 3, 0) = "せ"
        hiragana(2, 4, 0) = "そ"
        hiragana(3, 0, 0) = "た"
        hiragana(3, 1, 0) = "ち"
        hiragana(3, 2, 0) = "つ"
        hiragana(3, 3, 0) = "て"
        hiragana(3, 4, 0) = "と"
        hiragana(4, 0, 0) = "な"
        hiragana(4, 1, 0) = "に"
        hiragana(4, 2, 0) = "ぬ"
        hiragana(4, 3, 0) = "ね"
        hiragana(4, 4, 0) = "の"
        hiragana(5, 0, 0) = "は"
        hiragana(5, 1, 0) = "ひ"
        hiragana(5, 2, 0) = "ふ"
        hiragana(5, 3, 0) = "へ"
        hiragana(5, 4, 0) = "ほ"
        hiragana(6, 0, 0) = "ま"
        hiragana(6, 1, 0) = "み"
        hiragana(6, 2, 0) = "む"
        hiragana(6, 3, 0) = "め"
        hiragana(6, 4, 0) = "も"
        hiragana(7, 0, 0) = "や"
        hiragana(7, 1, 0) = "ゆ"
        hiragana(7, 2, 0) = "よ"
        hiragana(8, 0, 0) = "ら"
        hiragana(8, 1, 0) = "り"
        hiragana(8, 2, 0) = "る"
        hiragana(8, 3, 0) = "れ"
        hiragana(8, 4, 0) = "ろ"
        hiragana(9, 0, 0) = "わ"
        hiragana(9, 1, 0) = "を"
        hiragana(9, 2, 0) = "ん"
        hiragana(9, 3, 0) = "ー"

        ' Layer 1 holds the small vowels, the voiced forms, and the small っ, ゃ, ゅ, ょ, ゎ. Rows 4, 6
        ' and 8 have no layer 1, so + leaves their characters unchanged.
        hiragana(0, 0, 1) = "ぁ"
        hiragana(0, 1, 1) = "ぃ"
        hiragana(0, 2, 1) = "ぅ"
        hiragana(0, 3, 1) = "ぇ"
        hiragana(0, 4, 1) = "ぉ"
        hiragana(1, 0, 1) = "が"
        hiragana(1, 1, 1) = "ぎ"
        hiragana(1, 2, 1) = "ぐ"
        hiragana(1, 3, 1) = "げ"
        hiragana(1, 4, 1) = "ご"
        hiragana(2, 0, 1) = "ざ"
        hiragana(2, 1, 1) = "じ"
        hiragana(2, 2, 1) = "ず"
        hiragana(2, 3, 1) = "ぜ"
        hiragana(2, 4, 1) = "ぞ"
        hiragana(3, 0, 1) = "だ"
        hiragana(3, 1, 1) = "ぢ"
        hiragana(3, 2, 1) = "っ"
        hiragana(3, 3, 1) = "で"
        hiragana(3, 4, 1) = "ど"
        hiragana(5, 0, 1) = "ば"
        hiragana(5, 1, 1) = "び"
        hiragana(5, 2, 1) = "ぶ"
        hiragana(5, 3, 1) = "べ"
        hiragana(5, 4, 1) = "ぼ"
        hiragana(7, 0, 1) = "ゃ"
        hiragana(7, 1, 1) = "ゅ"
        hiragana(7, 2, 1) = "ょ"
        hiragana(9, 0, 1) = "ゎ"

        ' Layer 2 holds づ and the semi-voiced は-row forms; in the other rows + wraps from layer 1
        ' straight back to 0, e.g. か → が → か.
        hiragana(3, 2, 2) = "づ"
        hiragana(5, 0, 2) = "ぱ"
        hiragana(5, 1, 2) = "ぴ"
        hiragana(5, 2, 2) = "ぷ"
        hiragana(5, 3, 2) = "ぺ"
        hiragana(5, 4, 2) = "ぽ"

        katakana(0, 0, 0) = "ア"
        katakana(0, 1, 0) = "イ"
        katakana(0, 2, 0) = "ウ"
        katakana(0, 3, 0) = "エ"
        katakana(0, 4, 0) = "オ"
        katakana(1, 0, 0) = "カ"
        katakana(1, 1, 0) = "キ"
        katakana(1, 2, 0) = "ク"
        katakana(1, 3, 0) = "ケ"
        katakana(1, 4, 0) = "コ"
        katakana(2, 0, 0) = "サ"
        katakana(2, 1, 0) = "シ"
        katakana(2, 2, 0) = "ス"
        katakana(2, 3, 0) = "セ"
        katakana(2, 4, 0) = "ソ"
        katakana(3, 0, 0) = "タ"
        katakana(3, 1, 0) = "チ"
        katakana(3, 2, 0) = "ツ"
        katakana(3, 3, 0) = "テ"
        katakana(3, 4, 0) = "ト"
        katakana(4, 0, 0) = "ナ"
        katakana(4, 1, 0) = "ニ"
        katakana(4, 2, 0) = "ヌ"
        katakana(4, 3, 0) = "ネ"
        katakana(4, 4, 0) = "ノ"
        katakana(5, 0, 0) = "ハ"
        katakana(5, 1, 0) = "ヒ"
        katakana(5, 2, 0) = "フ"
        katakana(5, 3, 0) = "ヘ"
        katakana(5, 4, 0) = "ホ"
        katakana(6, 0, 0) = "マ"
        katakana(6, 1, 0) = "ミ"
        katakana(6, 2, 0) = "ム"
        katakana(6, 3, 0) = "メ"
        katakana(6, 4, 0) = "モ"
        katakana(7, 0, 0) = "ヤ"
        katakana(7, 1, 0) = "ユ"
        katakana(7, 2, 0) = "ヨ"
        katakana(8, 0, 0) = "ラ"
        katakana(8, 1, 0) = "リ"
        katakana(8, 2, 0) = "ル"
        katakana(8, 3, 0) = "レ"
        katakana(8, 4, 0) = "ロ"
        katakana(9, 0, 0) = "ワ"
        katakana(9, 1, 0) = "ヲ"
        katakana(9, 2, 0) = "ン"
        katakana(9, 3, 0) = "ー"

        katakana(0, 0, 1) = "ァ"
        katakana(0, 1, 1) = "ィ"
        katakana(0, 2, 1) = "ゥ"
        katakana(0, 3, 1) = "ェ"
        katakana(0, 4, 1) = "ォ"
        katakana(1, 0, 1) = "ガ"
        katakana(1, 1, 1) = "ギ"
        katakana(1, 2, 1) = "グ"
        katakana(1, 3, 1) = "ゲ"
        katakana(1, 4, 1) = "ゴ"
        katakana(2, 0, 1) = "ザ"
        katakana(2, 1, 1) = "ジ"
        katakana(2, 2, 1) = "ズ"
        katakana(2, 3, 1) = "ゼ"
        katakana(2, 4, 1) = "ゾ"
        katakana(3, 0, 1) = "ダ"
        katakana(3, 1, 1) = "ヂ"
        katakana(3, 2, 1) = "ッ"
        katakana(3, 3, 1) = "デ"
        katakana(3, 4, 1) = "ド"
        katakana(5, 0, 1) = "バ"
        katakana(5, 1, 1) = "ビ"
        katakana(5, 2, 1) = "ブ"
        katakana(5, 3, 1) = "ベ"
        katakana(5, 4, 1) = "ボ"
        katakana(7, 0, 1) = "ャ"
        katakana(7, 1, 1) = "ュ"
        katakana(7, 2, 1) = "ョ"
        katakana(9, 0, 1) = "ヮ"

        katakana(3, 2, 2) = "ヅ"
        katakana(5, 0, 2) = "パ"
        katakana(5, 1, 2) = "ピ"
        katakana(5, 2, 2) = "プ"
        katakana(5, 3, 2) = "ペ"
        katakana(5, 4, 2) = "ポ"

        ' Full-width digits. mozi2 maps row si to suuzi(si+1) and row 9 to suuzi(0), so each digit
        ' sits where a phone keypad has it.
        suuzi(0) = "０"
        suuzi(1) = "１"
        suuzi(2) = "２"
        suuzi(3) = "３"
        suuzi(4) = "４"
        suuzi(5) = "５"
        suuzi(6) = "６"
        suuzi(7) = "７"
        suuzi(8) = "８"
        suuzi(9) = "９"

    End Sub

    '新ゲーム
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click

        ' Clearing maekey and imakey makes the first key start a new character, and bo, ex and
        ' mode return to the start of a row in hiragana.
        maekey = 0
        imakey = 0
        mozisuu = 0
        ex = 0
        bo = 0
        bai = 0
        mode = 0

        ModeView.Text = "かな"
        nyuuryoku.Text = ""

        score.Text = 0
        rensa.Text = 0
        ' d_time becomes "600", and Mid takes "60" and "0" to show "60.0"; this slicing assumes
        ' three digits, whereas ProTimer_Tick formats any length.
        d_time = seigen
        time.Text = Mid$(d_time, 1, 2) & "." & Mid$(d_time, 3, 2)

        ' As check updates them, Verdicts(0) counts correct answers, Verdicts(1) wrong answers,
        ' and Max_rensa holds the longest streak.
        GameState.Verdicts(0) = 0
        GameState.Verdicts(1) = 0
        GameState.Max_rensa = 0

        ' mondai runs after score.Text is reset to 0, so the first question comes from the first
        ' 200 lines.
        mondai() 'はじめの問題

        Playfg = 1
        PicBox_kao.Image = kao(1)
        MenuItem9.Enabled = True

        ' ProTimer drives the countdown and Timer6 drives the cursor, the face and the Enter lock;
        ' the main track starts from its beginning.
        ProTimer.Start()
        Timer6.Start()
        mciSendString("play bgm2 from 0", r, 0, 0)

    End Sub

    '一時停止
    Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click

        ' PlayStop tests the old Playfg, so it must run before Playfg changes: with 1 it shows the
        ' pause picture, otherwise it hides it. On resume the music is not restarted here; Timer4
        ' finds the track stopped and plays the one that fits the remaining time.
        If Playfg = 1 Then   '一時停止
            PlayStop()
            Playfg = 2
            ProTimer.Stop()
            Timer6.Stop()
        ElseIf Playfg = 2 Then  '再開
            PlayStop()
            Playfg = 1
            ProTimer.Start()
            Timer6.Start()
        Else
            PlayStop()
        End If

    End Sub

    'スコア表
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        ' The score table opens modally and is disposed once it closes.
        Dim f As New Form2
        f.ShowInTaskbar = False
        f.ShowDialog(Me)
        f.Dispose()

    End Sub

    'ゲーム中止
    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem10.Click
        ' Stops the countdown and music and goes back to the title dialog, then either closes the
        ' form (closefg 1) or resets it through def and shows it again. The form is fully created
        ' by now, so Close is called directly.
        Playfg = 0
        ProTimer.Stop()
        SoundStop()
        GameState.Pos_top = Me.Top
        GameState.Pos_left = Me.Left
        Me.Hide()
        Dim f As New Form5 'タイトル画面
        f.ShowDialog(Me)
        f.Dispose()
        If GameState.closefg = 1 Then   '終了判定
            Me.Close()
            Exit Sub
        End If
        def()
        Me.Top = GameState.Pos_top
        Me.Left = GameState.Pos_left
        Me.Show()

    End Sub

    '終了
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        ' The MCI aliases are closed before exiting; Form1_Closed does the same when the form
        ' closes some other way.
        SoundStop()
        mciSendString("close bgm2", r, 0, 0) '音楽を解放
        mciSendString("close bgm3", r, 0, 0)
        mciSendString("close bgm4", r, 0, 0)
        Application.Exit()
    End Sub

    'ゲーム説明
    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        Dim f As New Form6
        f.ShowInTaskbar = False
        f.ShowDialog()
        f.Dispose()
    End Sub

    'バージョン情報
    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        MsgBox("K-Typing　Ver1.00" + vbCrLf + vbCrLf + "Copyright(C) 2004 drarovan All right reserved.")
    End Sub

    '問題ファイル読み込み
    Private Sub loadfile()

        ' Loads everything from embedded resources except the high-score file, which is read from
        ' the working directory only when it exists.
        Dim tx$
        Dim Asm As Assembly = Assembly.GetExecutingAssembly()
        Dim x% = 0, RStream As System.IO.StreamReader
        Dim y%, z%
        Dim br As BinaryReader

        '=========================AssemblyからImageをロード==============================
        '顔
        For x = 0 To 3
            ' kao0.jpg to kao3.jpg become kao(0) to kao(3); if a resource name does not match, the
            ' stream is Nothing and the Bitmap load fails.
            kao(x) = New Bitmap(Asm.GetManifestResourceStream("携帯タイピング.kao" & x & ".jpg"))
        Next
        '問題
        RStream = New System.IO.StreamReader(Asm.GetManifestResourceStream("携帯タイピング.mondai.txt"), System.Text.Encoding.GetEncoding("shift-jis"))
        ' Each line of mondai.txt, decoded as Shift-JIS, becomes one question, and toi has room
        ' for 601 of them. toisuu counts the lines and then drops by 1, so 350 lines leave it at
        ' 349, the highest index.
        x = 0
        Do While RStream.Peek() > -1
            toi(x) = RStream.ReadLine()
            x += 1
            toisuu += 1
        Loop
        RStream.Close()
        toisuu -= 1

        '音楽wav
        br = New BinaryReader(Asm.GetManifestResourceStream("携帯タイピング.OK.wav"))
        buffer1 = br.ReadBytes(CInt(br.BaseStream.Length))
        br = New BinaryReader(Asm.GetManifestResourceStream("携帯タイピング.NG.wav"))
        buffer2 = br.ReadBytes(CInt(br.BaseStream.Length))
        GCHandle.Alloc(buffer1, GCHandleType.Pinned)
        GCHandle.Alloc(buffer2, GCHandleType.Pinned)


        'ハイスコア
        If File.Exists(HS_fn) Then

            FileOpen(2, HS_fn, OpenMode.Input)
            Do While Not EOF(2)
                tx = LineInput(2)
                GameState.HiScore(y, z) = tx
                If z = 1 Then
                    y += 1
                End If
                If z = 0 Then
                    z = 1
                Else
                    z = 0
                End If
            Loop
            FileClose(2)
        End If

    End Sub

    '問題
    Private Sub mondai()

        ' Picks a random question index and shows that question in sirei. Randomize reseeds from
        ' the system timer on every call.
        Dim number%
        Randomize()     'ランダム

        If GameState.Level = 0 Then    '初心者
            number = Int(Rnd() * (200))
        Else
            If CDbl(score.Text) > 5000 Then
                number = Int(Rnd() * (toisuu + 1))
            Else
                number = Int(Rnd() * (200))
            End If

        End If
        ' If the index repeats the previous one, the method draws again by recursion. zenkai keeps
        ' its value across rounds and starts at 0, so index 0 cannot be the first question after
        ' start-up.
        If zenkai = number Then  '前回と同じなら再抽選
            mondai()
            Exit Sub
        Else
            zenkai = number
        End If

        sirei.Text = toi(number)  '問題出し
    End Sub

    'キー読み込み
    Private Sub keys_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        ' While playing, F12 stops the countdown, but only if soundstop.ini exists in the working
        ' directory; the music and the other timers keep running.
        If Playfg = 1 And e.KeyCode = Keys.F12 Then
            If System.IO.File.Exists("soundstop.ini") Then
                ProTimer.Stop()
            End If
        End If
        ' Space toggles pause like the menu item, but here only ProTimer is stopped and started,
        ' and Timer6 keeps running.
        If Playfg = 1 And e.KeyCode = Keys.Space Then   '一時停止

            PlayStop()
            Playfg = 2
            ProTimer.Stop()

        ElseIf Playfg = 2 And e.KeyCode = Keys.Space Then      '再開

            PlayStop()
            Playfg = 1
            ProTimer.Start()

        ElseIf Playfg = 1 Then 'ゲーム中ならキー判定

            ' imakey is set before mozi so that mozi can compare it with maekey; afterwards maekey
            ' takes whatever value imakey ended with, which mozi may have set back to the old key
            ' to keep a multi-tap chain going.
            imakey = e.KeyCode
            mozi(e.KeyCode)
            maekey = imakey
        End If

    End Sub

    '矢印キー、1～0
    Private Sub mozi(ByVal sender As Object)

        ' Dispatches one key. The digit keys set the row si and fall through to mozi2 and the
        ' append-or-replace step at the end, while the operator keys, Enter and Right act and exit
        ' early. Each key also shows a pressed-key picture, which ProTimer_Tick hides on its next
        ' tick.
        Select Case sender

            ' Keys map by position onto a phone keypad: 7 8 9 give the rows あ か さ, 4 5 6 give た な
            ' は, 1 2 3 give ま や ら, and 0 gives わ. PB_Pos holds the pixel position of the key
            ' picture.
            Case Keys.NumPad7   '7
                PB_Nor.Image = IL_Nor.Images(0)
                PB_Pos(0).X = 69
                PB_Pos(0).Y = 241
                KeyPush_Nor()
                si = 0

            Case Keys.NumPad8   '8
                si = 1
                PB_Nor.Image = IL_Nor.Images(1)
                PB_Pos(0).X = 122
                PB_Pos(0).Y = 241
                KeyPush_Nor()

            Case Keys.NumPad9   '9
                si = 2
                PB_Nor.Image = IL_Nor.Images(2)
                PB_Pos(0).X = 175
                PB_Pos(0).Y = 241
                KeyPush_Nor()

            Case Keys.NumPad4   '4
                si = 3
                PB_Nor.Image = IL_Nor.Images(3)
                PB_Pos(0).X = 69
                PB_Pos(0).Y = 281
                KeyPush_Nor()

            Case Keys.NumPad5   '5
                si = 4
                PB_Nor.Image = IL_Nor.Images(4)
                PB_Pos(0).X = 122
                PB_Pos(0).Y = 281
                KeyPush_Nor()

            Case Keys.NumPad6   '6
                si = 5
                PB_Nor.Image = IL_Nor.Images(5)
                PB_Pos(0).X = 175
                PB_Pos(0).Y = 281
                KeyPush_Nor()

            Case Keys.NumPad1   '1
                si = 6
                PB_Nor.Image = IL_Nor.Images(6)
                PB_Pos(0).X = 69
                PB_Pos(0).Y = 321
                KeyPush_Nor()

            Case Keys.NumPad2   '2
                si = 7
                PB_Nor.Image = IL_Nor.Images(7)
                PB_Pos(0).X = 122
                PB_Pos(0).Y = 321
                KeyPush_Nor()

            Case Keys.NumPad3   '3
                si = 8
                PB_Nor.Image = IL_Nor.Images(8)
                PB_Pos(0).X = 175
                PB_Pos(0).Y = 321
                KeyPush_Nor()

            ' NumPad0 shows PB_W wherever that picture already sits, without moving it.
            Case Keys.NumPad0   '0
                si = 9
                PB_W.Visible = True

            ' Divide cycles the character set hiragana → katakana → digits → hiragana. It exits
            ' early, and because imakey stays Divide, the next digit key starts a new character.
            Case Keys.Divide  '/
                PB_Nor.Image = IL_Nor.Images(9)
                PB_Pos(0).X = 122
                PB_Pos(0).Y = 201
                KeyPush_Nor()

                Select Case mode
                    Case 0
                        mode = 1
                        ModeView.Text = "カナ"
                    Case 1
                        mode = 2
                        ModeView.Text = "数字"
                    Case 2
                        mode = 0
                        ModeView.Text = "かな"
                End Select
                Exit Sub

            ' Multiply works as backspace: it drops the last character and decrements mozisuu, and
            ' does nothing when the box is empty.
            Case Keys.Multiply  '*
                PB_Nor.Image = IL_Nor.Images(10)
                PB_Pos(0).X = 175
                PB_Pos(0).Y = 201
                KeyPush_Nor()

                If mozisuu = 0 Then
                Else
                    nyuuryoku.Text = Microsoft.VisualBasic.Left$(nyuuryoku.Text, mozisuu - 1)
                    mozisuu -= 1
                    Curfg2 = 1
                End If
                Exit Sub

            ' In the kana modes, Subtract steps the last character backwards through its row, the
            ' reverse of mozi2; in digit mode it appends a full-width ＃.
            Case Keys.Subtract  '-
                PB_Nor.Image = IL_Nor.Images(11)
                PB_Pos(0).X = 228
                PB_Pos(0).Y = 201
                KeyPush_Nor()

                If imakey = Keys.Add Then
                    Exit Sub
                Else

                    Select Case mode
                        Case 0
                            'かなのminus
                            If mozisuu = 0 Then
                            Else

                                ' Each row below reverses its forward cycle in mozi2; nothing
                                ' changes when the box is empty.
                                Select Case si
                                    ' In the あ row, going back from position 0 wraps to position 4
                                    ' and flips the small/normal layer: あ → ぉ, ぁ → お.
                                    Case 0  'あ行
                                        If bo = 0 Then
                                            bo = 4
                                            If ex = 0 Then
                                                ex = 1
                                            ElseIf ex = 1 Then
                                                ex = 0

                                            End If
                                            presskey = hiragana(si, bo, ex)
                                        Else
                                            bo -= 1
                                            presskey = hiragana(si, bo, ex)
                                        End If

                                    ' In the た row the order is た → っ → と → て → つ → ち → た. A
                                    ' voiced or semi-voiced character such as だ or づ (ex 2, or ex
                                    ' 1 other than っ) is left unchanged and the chain is kept.
                                    Case 3  'た行
                                        If ex = 2 Or (bo <> 2 And ex = 1) Then
                                            imakey = maekey
                                            Exit Sub
                                        Else
                                            If bo = 0 Then
                                                bo = 2
                                                ex = 1
                                                presskey = hiragana(si, bo, ex)
                                            Else
                                                If bo = 2 And ex = 1 Then
                                                    bo = 5
                                                    ex = 0
                                                End If
                                                bo -= 1
                                                presskey = hiragana(si, bo, ex)
                                            End If
                                        End If

                                    ' In the や row, position 0 wraps to position 2 and flips the
                                    ' layer: や → ょ, ゃ → よ.
                                    Case 7  'や行
                                        If bo = 0 Then
                                            bo = 2
                                            If ex = 0 Then
                                                ex = 1
                                            ElseIf ex = 1 Then
                                                ex = 0

                                            End If
                                            presskey = hiragana(si, bo, ex)
                                        Else
                                            bo -= 1
                                            presskey = hiragana(si, bo, ex)
                                        End If


                                    ' In the わ row the order is わ → ゎ → ー → ん → を → わ.
                                    Case 9  'わ行
                                        If bo = 0 Then
                                            If ex = 0 Then
                                                ex = 1
                                            ElseIf ex = 1 Then
                                                bo = 3
                                                ex = 0

                                            End If
                                            presskey = hiragana(si, bo, ex)
                                        Else
                                            bo -= 1
                                            presskey = hiragana(si, bo, ex)
                                        End If

                                    ' The other rows wrap from position 0 to 4 and keep the layer,
                                    ' e.g. か → こ.
                                    Case Else
                                        If bo = 0 Then
                                            bo = 4
                                            presskey = hiragana(si, bo, ex)
                                        Else
                                            bo -= 1
                                            presskey = hiragana(si, bo, ex)
                                        End If

                                End Select
                                ' Setting imakey back to maekey keeps the chain, so another tap on
                                ' the row key continues forward from the new character; after a +,
                                ' imakey stays Subtract and the next tap starts a new character.
                                If maekey <> Keys.Add Then
                                    imakey = maekey
                                End If

                                ' Only the last character is replaced; the ones before it stay as
                                ' they are.
                                nyuuryoku.Text = Microsoft.VisualBasic.Left$(nyuuryoku.Text, mozisuu - 1) & presskey
                            End If
                            Exit Sub

                        ' The same backward steps as the hiragana branch, but reading katakana.
                        Case 1
                            'カナマイナス
                            If mozisuu = 0 Then
                            Else

                                Select Case si
                                    Case 0  'あ行
                                        If bo = 0 Then
                                            bo = 4
                                            If ex = 0 Then
                                                ex = 1
                                            ElseIf ex = 1 Then
                                                ex = 0

                                            End If
                                            presskey = katakana(si, bo, ex)
                                        Else
                                            bo -= 1
                                            presskey = katakana(si, bo, ex)
                                        End If

                                    Case 3  'た行
                                        If ex = 2 Or (bo <> 2 And ex = 1) Then
                                            imakey = maekey
                                            Exit Sub
                                        Else
                                            If bo = 0 Then
                                                bo = 2
                                                ex = 1
                                                presskey = katakana(si, bo, ex)
                                            Else
                                                If bo = 2 And ex = 1 Then
                                                    bo = 5
                                                    ex = 0
                                                End If
                                                bo -= 1
                                                presskey = katakana(si, bo, ex)
                                            End If
                                        End If

                                    Case 7  'や行
                                        If bo = 0 Then
                                            bo = 2
                                            If ex = 0 Then
                                                ex = 1
                                            ElseIf ex = 1 Then
                                                ex = 0

                                            End If
                                            presskey = katakana(si, bo, ex)
                                        Else
                                            bo -= 1
                                            presskey = katakana(si, bo, ex)
                                        End If

                                    Case 9  'わ行
                                        If bo = 0 Then
                                            If ex = 0 Then
                                                ex = 1
                                            ElseIf ex = 1 Then
                                                bo = 3
                                                ex = 0

                                            End If
                                            presskey = katakana(si, bo, ex)
                                        Else
                                            bo -= 1
                                            presskey = katakana(si, bo, ex)
                                        End If

                                    Case Else
                                        If bo = 0 Then
                                            bo = 4
                                            presskey = katakana(si, bo, ex)
                                        Else
                                            bo -= 1
                                            presskey = katakana(si, bo, ex)
                                        End If

                                End Select
                                If maekey <> Keys.Add Then
                                    imakey = maekey
                                End If

                                nyuuryoku.Text = Microsoft.VisualBasic.Left$(nyuuryoku.Text, mozisuu - 1) & presskey
                            End If
                            Exit Sub

                        ' In digit mode the minus key types ＃ as a new character.
                        Case 2
                            '数字マイナス
                            presskey = "＃"

                            nyuuryoku.Text = nyuuryoku.Text & presskey


                            mozisuu += 1
                            Exit Sub

                    End Select

                End If

            ' Add (drawn with the tall key picture PB_H) moves the last character to its next
            ' layer through min; imakey stays Add, so the next digit starts a new character.
            Case Keys.Add  '+
                PB_H.Image = IL_H.Images(0)
                PB_Pos(1).X = 228
                PB_Pos(1).Y = 241
                KeyPush_H()
                min()
                Exit Sub

            ' Enter submits the box to check and clears it. Enterfg stays 1 until the next Timer6
            ' tick, so a held or quickly repeated Enter submits only once.
            Case Keys.Enter  'エンター
                If Enterfg = 0 Then
                    PB_H.Image = IL_H.Images(1)
                    PB_Pos(1).X = 228
                    PB_Pos(1).Y = 321
                    KeyPush_H()
                    check(nyuuryoku.Text)
                    nyuuryoku.Text = ""
                    mozisuu = 0
                    Enterfg = 1
                    Curfg2 = 0
                    Timer6.Start()
                End If
                Exit Sub

            ' Right only moves the cursor drawing, but because imakey stays Right it ends the
            ' chain, so the same key can type the same character twice, as in か, Right, か.
            Case Keys.Right      '→
                PB_Nor.Image = IL_Nor.Images(12)
                PB_Pos(0).X = 16
                PB_Pos(0).Y = 361
                KeyPush_Nor()

                Curfg2 = 1
                Exit Sub

            ' Restoring imakey lets any other key pass without breaking or continuing a multi-tap
            ' chain.
            Case Else
                imakey = maekey
                Exit Sub
        End Select

        ' Only the ten digit keys get this far; mozi2 sets presskey and the row state from mode,
        ' si and the chain.
        mozi2()

        ' Pressing the same key again replaces the last character with the next one in its cycle;
        ' a different key appends a character, up to 22 in total.
        If maekey = imakey Then
            nyuuryoku.Text = Microsoft.VisualBasic.Left$(nyuuryoku.Text, mozisuu - 1) & presskey
        ElseIf mozisuu < 22 Then
            nyuuryoku.Text = nyuuryoku.Text & presskey
            mozisuu += 1
            Curfg2 = 0
        End If
    End Sub

    '文字代入
    Private Sub mozi2()

        ' Works out presskey for a digit key. A new key starts at position 0, layer 0 of its row;
        ' a repeated key advances bo and, at the end of some rows, switches ex, so each row has
        ' its own cycle. Digit mode ignores the chain.
        Select Case mode
            Case 0 'かな
                If maekey <> imakey Then
                    bo = 0
                    ex = 0
                    presskey = hiragana(si, 0, ex)

                Else

                    If maekey = imakey Then
                        Select Case si
                            ' In the あ row the order is あいうえお, then ぁぃぅぇぉ, then あ again, so six
                            ' taps give ぁ.
                            Case 0  'あ行
                                If bo = 4 Then
                                    bo = 0
                                    If ex = 0 Then
                                        ex = 1
                                    ElseIf ex = 1 Then
                                        ex = 0
                                    End If
                                    presskey = hiragana(si, bo, ex)
                                Else
                                    bo += 1
                                    presskey = hiragana(si, bo, ex)
                                End If

                            ' In the た row the order is たちつてと, then っ, then た; from っ, bo is set
                            ' to -1 so that the shared bo += 1 lands on 0.
                            Case 3  'た行
                                If bo = 4 Then
                                    bo = 2
                                    ex = 1
                                    presskey = hiragana(si, bo, ex)
                                Else
                                    If bo = 2 And ex = 1 Then
                                        bo = -1
                                        ex = 0

                                    End If
                                    bo += 1
                                    presskey = hiragana(si, bo, ex)
                                End If

                            ' In the や row the order is やゆよ, then ゃゅょ, then や.
                            Case 7  'や行
                                If bo = 2 Then
                                    bo = 0
                                    If ex = 0 Then
                                        ex = 1
                                    ElseIf ex = 1 Then
                                        ex = 0
                                    End If
                                    presskey = hiragana(si, bo, ex)
                                Else
                                    bo += 1
                                    presskey = hiragana(si, bo, ex)
                                End If

                            ' In the わ row the order is わをんー, then ゎ, then わ; from ゎ, bo goes to
                            ' -1 and then to 0, with the layer cleared.
                            Case 9  'わ行
                                If bo = 3 Then
                                    bo = 0
                                    ex = 1
                                    presskey = hiragana(si, bo, ex)
                                Else
                                    If bo = 0 And ex = 1 Then
                                        bo = -1
                                        ex = 0

                                    End If
                                    bo += 1
                                    presskey = hiragana(si, bo, ex)
                                End If

                            ' The other rows cycle through five positions and keep ex, e.g. ら → り
                            ' → る → れ → ろ → ら.
                            Case Else
                                If bo = 4 Then
                                    bo = 0
                                    presskey = hiragana(si, bo, ex)
                                Else
                                    bo += 1
                                    presskey = hiragana(si, bo, ex)
                                End If

                        End Select
                    End If
                End If

            ' Katakana follows the same cycles as hiragana.
            Case 1 'カナ
                If maekey <> imakey Then
                    bo = 0
                    ex = 0
                    presskey = katakana(si, 0, ex)

                Else

                    If maekey = imakey Then
                        Select Case si
                            Case 0  'あ行
                                If bo = 4 Then
                                    bo = 0
                                    If ex = 0 Then
                                        ex = 1
                                    ElseIf ex = 1 Then
                                        ex = 0
                                    End If
                                    presskey = katakana(si, bo, ex)
                                Else
                                    bo += 1
                                    presskey = katakana(si, bo, ex)
                                End If

                            Case 3  'た行
                                If bo = 4 Then
                                    bo = 2
                                    ex = 1
                                    presskey = katakana(si, bo, ex)
                                Else
                                    If bo = 2 And ex = 1 Then
                                        bo = -1
                                        ex = 0

                                    End If
                                    bo += 1
                                    presskey = katakana(si, bo, ex)
                                End If

                            Case 7  'や行
                                If bo = 2 Then
                                    bo = 0
                                    If ex = 0 Then
                                        ex = 1
                                    ElseIf ex = 1 Then
                                        ex = 0
                                    End If
                                    presskey = katakana(si, bo, ex)
                                Else
                                    bo += 1
                                    presskey = katakana(si, bo, ex)
                                End If

                            Case 9  'わ行
                                If bo = 3 Then
                                    bo = 0
                                    ex = 1
                                    presskey = katakana(si, bo, ex)
                                Else
                                    If bo = 0 And ex = 1 Then
                                        bo = -1
                                        ex = 0

                                    End If
                                    bo += 1
                                    presskey = katakana(si, bo, ex)
                                End If

                            Case Else
                                If bo = 4 Then
                                    bo = 0
                                    presskey = katakana(si, bo, ex)
                                Else
                                    bo += 1
                                    presskey = katakana(si, bo, ex)
                                End If

                        End Select
                    End If
                End If
            ' Each row gives one digit: NumPad7 (si 0) gives １, and NumPad0 (si 9) gives ０.
            Case 2  '数字
                If si = 9 Then
                    presskey = suuzi(0)
                    ' Adding 100 moves maekey away from the code of the key just pressed, so the
                    ' last step in mozi takes the append branch and repeated taps type repeated
                    ' digits; keys_KeyDown then overwrites maekey with imakey.
                    maekey += 100

                Else
                    presskey = suuzi(si + 1)
                    maekey += 100

                End If

        End Select

    End Sub

    'プラス
    Private Sub min()
        ' Moves the last character to its next layer and keeps its row and position, e.g. は → ば →
        ' ぱ → は.
        Select Case mode
            Case 0      'かな
                If mozisuu = 0 Then
                    Exit Sub
                End If

                ' An unset layer ex+1 means the character has no further form, so it wraps to
                ' layer 0: か → が → か, while な stays な. From layer 2 the test looks at layer 3,
                ' which is never set, so the wrap also happens here.
                If hiragana(si, bo, ex + 1) = "" Then
                    ex = 0
                    presskey = hiragana(si, bo, ex)
                Else
                    If ex = 2 Then
                        ex = -1
                    End If
                    ex = ex + 1
                    presskey = hiragana(si, bo, ex)

                End If

                nyuuryoku.Text = Microsoft.VisualBasic.Left$(nyuuryoku.Text, mozisuu - 1) & presskey

            Case 1  'カナ
                If mozisuu = 0 Then
                    Exit Sub
                End If

                ' The hiragana table decides which layers exist; katakana has a character at each
                ' of the same indices.
                If hiragana(si, bo, ex + 1) = "" Then
                    ex = 0
                    presskey = katakana(si, bo, ex)
                Else
                    If ex = 2 Then
                        ex = -1
                    End If
                    ex += 1
                    presskey = katakana(si, bo, ex)
                End If

                nyuuryoku.Text = Microsoft.VisualBasic.Left$(nyuuryoku.Text, mozisuu - 1) & presskey

            Case 2 '数字
                ' In digit mode a full-width ＊ is appended, even when the box is empty.
                nyuuryoku.Text = nyuuryoku.Text & "＊"
                mozisuu += 1

        End Select

    End Sub

    '正解判定
    Private Sub check(ByVal sender As String)

        ' Compares the typed text with the question exactly, so full-width and small forms must
        ' match.
        If sirei.Text = sender Then
            ' Points use the streak before this answer: 10 × (streak + 1)², so a streak of 0 gives
            ' +10 and a streak of 3 gives +160.
            score.Text = CDbl(score.Text) + 10 * (CDbl(rensa.Text) + 1) ^ 2

            rensa.Text = CDbl(rensa.Text) + 1
            If GameState.Max_rensa < CDbl(rensa.Text) Then
                GameState.Max_rensa = rensa.Text
            End If
            ' The bonus, in tenths, uses the updated streak and score: below 5000 it is 50 + 5 ×
            ' streak (streak 4 gives 70, i.e. 7.0 s), otherwise 45 + streak (streak 4 gives 49).
            If CDbl(score.Text) < 5000 Then
                d_time = d_time + (50 + CDbl(rensa.Text) * 5)  '秒プラス
            Else
                d_time = d_time + (45 + CDbl(rensa.Text))
            End If
            ' Resetting comment keeps the verdict face and background on screen for three Timer6
            ' ticks.
            comment = 0
            Me.BackColor = Color.Pink
            ' SND_ASYNC returns at once, and SND_MEMORY plays straight from the pinned buffer.
            PlaySound(buffer1, 0, SND_ASYNC Or SND_MEMORY)
            GameState.Verdicts(0) += 1
            PicBox_kao.Image = kao(2)

            ' At beginner level, going over 9999 points clears the game: def resets the form and
            ' the method returns before a new question is drawn, and GameOver does not run on this
            ' path.
            If GameState.Level = 0 And CDbl(score.Text) > 9999 Then
                ProTimer.Stop()
                MsgBox("初心者モードクリア！" + vbCrLf + "次はノーマルモードにチャレンジしてね♪", , "おめでとう")
                def()
                Exit Sub
            End If
        Else
            ' A wrong answer resets the streak but leaves the score and time unchanged.
            rensa.Text = 0
            comment = 0
            Me.BackColor = Color.DimGray
            PlaySound(buffer2, 0, SND_ASYNC Or SND_MEMORY)
            GameState.Verdicts(1) += 1
            PicBox_kao.Image = kao(3)

        End If
        ' A new question follows either verdict.
        mondai()
    End Sub

    'ポーズ
    Private Sub PlayStop()
        ' Shows or hides the pause picture based on the current Playfg, so callers change Playfg
        ' afterwards. Showing the picture also stops the music and disables New Game.
        Dim chara As Integer
        Dim Asm As Assembly

        If Playfg = 1 Then
            WaitPB.Width = 540
            WaitPB.Height = 416
            Randomize()     'ランダム
            ' Rnd lies in [0, 1), so Int(2 * Rnd() + 1) is 1 or 2 and chara is 0 or 1, choosing
            ' b1.jpg or b2.jpg.
            chara = Int(2 * Rnd() + 1) - 1    'キャラ
            Asm = Assembly.GetExecutingAssembly()
            ' Each pause disposes the previous pause bitmap before loading a new one.
            If Not WaitPB.Image Is Nothing Then WaitPB.Image.Dispose()
            If chara = 0 Then
                WaitPB.Image = New Bitmap(Asm.GetManifestResourceStream("携帯タイピング.b1.jpg"))
            Else
                WaitPB.Image = New Bitmap(Asm.GetManifestResourceStream("携帯タイピング.b2.jpg"))
            End If
            WaitPB.Visible = True
            MenuItem2.Enabled = False
            MenuItem9.Text = "再開(&P)"
            SoundStop()
        Else
            WaitPB.Visible = False
            MenuItem2.Enabled = True
            MenuItem9.Text = "一時停止(&P)"
        End If
    End Sub

    'BGM停止
    Private Sub SoundStop()

        ' Stops all three tracks but leaves them open, so they can be played again from 0.
        mciSendString("stop bgm2", r, 0, 0) '音楽再生準備
        mciSendString("stop bgm3", r, 0, 0)
        mciSendString("stop bgm4", r, 0, 0)

    End Sub

    '機能キー表示
    Private Sub KeyPush_Nor()
        ' Moves the key picture to the position mozi set and shows it until the next ProTimer
        ' tick.
        PB_Nor.Location = PB_Pos(0)
        PB_Nor.Visible = True
    End Sub
    'エンターキー表示
    Private Sub KeyPush_H()
        PB_H.Location = PB_Pos(1)
        PB_H.Visible = True
    End Sub

    'タイマー
    Private Sub ProTimer_Tick(ByVal source As Object, ByVal e As ElapsedEventArgs)
        ' Hiding the key pictures here makes each key highlight last at most one 100 ms tick.
        PB_Nor.Visible = False
        PB_W.Visible = False
        PB_H.Visible = False

        ' Each tick takes one tenth of a second off.
        d_time = d_time - 1
        ' Places a decimal point before the last digit: "599" becomes "59.9", "45" becomes "4.5",
        ' and "5" becomes "0.5".
        Select Case d_time.Length
            Case 1
                time.Text = "0." & Mid(d_time, 1, 1)
            Case Else
                time.Text = Mid(d_time, 1, d_time.Length - 1) & "." & Mid(d_time, d_time.Length, 1)
        End Select

        ' Below 100 tenths (10.0 s) the time turns red.
        If d_time < 100 Then
            time.ForeColor = Color.Red
        Else
            time.ForeColor = Color.Black
        End If

        ' d_time only changes in whole steps, so the countdown reaches exactly 0.
        If d_time = 0 Then
            GameOver()    'ゲームオーバー

        End If
    End Sub

    'ゲームオーバー
    Private Sub GameOver()
        ' Stops play and shows the result dialog. At normal level, if the score beats the tenth
        ' high-score entry, it shows the high-score dialog and then, after that dialog closes,
        ' rewrites hiscore.txt from GameState.HiScore.
        Dim f4 As Form4, f3 As Form3 'ゲームオーバー
        Playfg = 0
        ProTimer.Stop()
        Timer6.Stop()
        SoundStop()


        MenuItem9.Enabled = False

        Dim x As Integer
        ' An empty tenth entry counts as 0, so in that case any score above 0 qualifies.
        If (GameState.HiScore(9, 1) = "") Then
            x = 0
        Else
            x = CType(GameState.HiScore(9, 1), Integer)
        End If


        GameState.Now_Score = CType(score.Text, Integer)

        f4 = New Form4
        f4.ShowInTaskbar = False
        ' endfg is set before the modal dialog opens; Timer4 keeps ticking while the dialog is up
        ' and starts the game-over track.
        endfg = 1
        f4.ShowDialog(Me)
        f4.Dispose()

        If GameState.Level <> 0 Then
            If CDbl(score.Text) > x Then         'ノーマルだったら
                f3 = New Form3
                f3.ShowInTaskbar = False
                f3.ShowDialog(Me)
                f3.Dispose()

                Dim i%
                ' Writes ten pairs with each value on its own line, the same layout loadfile reads
                ' back.
                FileOpen(1, HS_fn, OpenMode.Output)
                For i = 0 To 9
                    Print(1, GameState.HiScore(i, 0) & vbCrLf)
                    Print(1, GameState.HiScore(i, 1) & vbCrLf)
                Next
                FileClose(1)

            End If
        End If

        ' Repainting the input box removes any cursor line drawn on it through CreateGraphics.
        nyuuryoku.Refresh()
        sirei.Text = ""
        nyuuryoku.Text = ""
        PicBox_kao.Image = kao(0)
        Me.BackColor = Color.FromKnownColor(KnownColor.Control)
    End Sub

    '現在の時間
    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        ' Shows the clock, keeps NumLock on, and picks the background track from the remaining
        ' time.
        ima.Text = Now()
        If GetKeyState(VK_NUMLOCK) = 0 Then   'NumLockを点灯
            keybd_event(VK_NUMLOCK, 0, 0, 0)
            keybd_event(VK_NUMLOCK, 0, KEYEVENTF_KEYUP, 0)
        End If

        If Playfg = 1 Then
            ' Between 10.1 and 10.9 s all music stops, above 11.0 s the main track plays, and
            ' below 10.0 s bgm3 plays; at exactly 100 or 110 tenths none of the branches runs.
            If d_time < 110 And d_time > 100 Then   'BGM停止
                SoundStop()
            ElseIf d_time > 110 Then
                ' The other track is stopped first so that only one plays; the status reply, which
                ' starts with "stop" when the track is not playing, then restarts the track after
                ' a pause or when it has ended.
                mciSendString("stop bgm3", r, 32, 0) '音楽再生準備
                mciSendString("status bgm2 mode", r, 32, 0)
                If (Microsoft.VisualBasic.Left$(r.ToString, 4) = "stop") Then
                    mciSendString("play bgm2 from 0", r, 0, 0)
                End If
            ElseIf d_time < 100 Then
                mciSendString("stop bgm2", r, 32, 0) '音楽再生準備
                mciSendString("status bgm3 mode", r, 32, 0)
                If (Microsoft.VisualBasic.Left$(r.ToString, 4) = "stop") Then
                    mciSendString("play bgm3 from 0", r, 0, 0)
                End If
            End If
        End If

        ' Starts the game-over track once after GameOver sets the flag.
        If endfg = 1 Then
            SoundStop()
            mciSendString("play bgm4 from 0", r, 0, 0)
            endfg = 0
        End If
    End Sub

    '顔タイマー
    Private Sub Timer6_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer6.Tick
        ' Re-arms Enter, restores the neutral face on the third tick after a verdict, and blinks
        ' the input cursor.
        Enterfg = 0
        comment += 1

        If comment = 3 Then
            PicBox_kao.Image = kao(1)
            Me.BackColor = Color.FromKnownColor(KnownColor.Control)
            comment = 0
        End If

        ' On one tick a blue line is drawn straight onto the box; on the next tick Refresh
        ' repaints the box and erases it.
        If Curfg = 0 Then
            Dim g As Graphics = nyuuryoku.CreateGraphics()
            If mozisuu = 0 Then
                g.DrawLine(cursol, mozisuu * 22, 20, mozisuu * 22 + 22, 20) 'カーソル表示
            ElseIf mozisuu > 0 And mozisuu < 12 Then
                ' Cells are 22 px wide, in two rows of 11 at y 20 and y 40. With 3 characters and
                ' Curfg2 0 the line runs from x 44 to 66 under the third character; with Curfg2 1
                ' it runs from 66 to 88, the next empty cell; with 12 characters it moves to the
                ' second row at x 0 to 22.
                g.DrawLine(cursol, (mozisuu - 1) * 22 + Curfg2 * 22, 20, (mozisuu - 1) * 22 + 22 + Curfg2 * 22, 20) 'カーソル表示
            ElseIf mozisuu > 11 And mozisuu < 23 Then
                g.DrawLine(cursol, (mozisuu - 12) * 22 + Curfg2 * 22, 40, (mozisuu - 12) * 22 + 22 + Curfg2 * 22, 40) 'カーソル表示
            End If
            g.Dispose()

            Curfg = 1

        Else
            nyuuryoku.Refresh()
            Curfg = 0
        End If

    End Sub

    'フォームを閉じる
    Private Sub Form1_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Closing the form releases the MCI devices as well, which covers closes that do not go
        ' through the Exit menu item.
        SoundStop()

        mciSendString("close bgm2", r, 0, 0) '音楽を解放
        mciSendString("close bgm3", r, 0, 0)
        mciSendString("close bgm4", r, 0, 0)

    End Sub

End Class
