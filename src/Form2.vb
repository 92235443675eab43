''' <summary>
''' Shows a ten-row high-score table, filling each pair of name and score labels from HiScore when
''' the form loads; the modoru button closes the form.
''' </summary>
Public Class Form2

    Private Sub modoru_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles modoru.Click
        Me.Close()
    End Sub

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Row index N-1 fills label pair N, with column 0 going to the name label and column 1 to
        ' the score label. HiScore is read only here, so the table shows its values as of this
        ' load.
        PlayerName1Label.Text = HiScore(0, 0)
        Score1Label.Text = HiScore(0, 1)
        PlayerName2Label.Text = HiScore(1, 0)
        Score2Label.Text = HiScore(1, 1)
        PlayerName3Label.Text = HiScore(2, 0)
        Score3Label.Text = HiScore(2, 1)
        PlayerName4Label.Text = HiScore(3, 0)
        Score4Label.Text = HiScore(3, 1)
        PlayerName5Label.Text = HiScore(4, 0)
        Score5Label.Text = HiScore(4, 1)
        PlayerName6Label.Text = HiScore(5, 0)
        Score6Label.Text = HiScore(5, 1)
        PlayerName7Label.Text = HiScore(6, 0)
        Score7Label.Text = HiScore(6, 1)
        PlayerName8Label.Text = HiScore(7, 0)
        Score8Label.Text = HiScore(7, 1)
        PlayerName9Label.Text = HiScore(8, 0)
        Score9Label.Text = HiScore(8, 1)
        PlayerName10Label.Text = HiScore(9, 0)
        Score10Label.Text = HiScore(9, 1)
    End Sub
End Class
