''' <summary>
''' A dialog opened from Form1's MenuItem6, closed by its modoru button.
''' </summary>
Public Class Form6

    Private Sub modoru_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles modoru.Click
        Me.Close()
    End Sub
End Class
