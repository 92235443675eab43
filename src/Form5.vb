Public Class Form5

    ''' <summary>
    ''' Opens where Form1 stood: Form1 keeps its place in GameState while it is hidden behind this
    ''' dialog and takes it back when the dialog closes.
    ''' </summary>
    Private Sub Form5_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Top = GameState.Pos_top
        Me.Left = GameState.Pos_left
    End Sub

    '初心者モード
    Private Sub syosinsya_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles syosinsya.Click
        GameState.Level = 0
        Me.Close()
    End Sub

    'ノーマルモード
    Private Sub normal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles normal.Click
        GameState.Level = 1
        Me.Close()
    End Sub

    ''' <summary>
    ''' ControlBox is off, so the buttons are the only way out; closefg 1 makes Form1 close the game.
    ''' </summary>
    Private Sub syuuryou_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles syuuryou.Click
        GameState.closefg = 1
        Me.Close()
    End Sub

    Private Sub Form5_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        GameState.Pos_top = Me.Top
        GameState.Pos_left = Me.Left
    End Sub
End Class
