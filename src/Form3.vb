Public Class Form3

    ''' <summary>
    ''' Puts the name and GameState.Now_Score into HiScore at their rank, highest score first: the
    ''' rows below move down one and the tenth drops off, as Form2 sorts nothing. An empty row
    ''' counts as 0, and a score equal to a row's goes below it.
    ''' </summary>
    Private Sub touroku_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles touroku.Click
        Dim i%, j%
        For i = 0 To 9
            If GameState.Now_Score > Val(GameState.HiScore(i, 1)) Then
                Exit For
            End If
        Next
        ' GameOver opens this form only for a score above row 9, so i stops at a row.
        For j = 9 To i + 1 Step -1
            GameState.HiScore(j, 0) = GameState.HiScore(j - 1, 0)
            GameState.HiScore(j, 1) = GameState.HiScore(j - 1, 1)
        Next
        GameState.HiScore(i, 0) = namae.Text
        GameState.HiScore(i, 1) = GameState.Now_Score
        Me.Close()
    End Sub
End Class
