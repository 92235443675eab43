Public Class Form4

    Private Sub modoru_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles modoru.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The figures of the game that just ended, as Form1.GameOver leaves them in GameState.
    ''' </summary>
    Private Sub Form4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tokuten.Text = GameState.Now_Score
        seikai.Text = GameState.Verdicts(0)
        miss.Text = GameState.Verdicts(1)
        saidairensa.Text = GameState.Max_rensa
    End Sub
End Class
