''' <summary>
''' Receives click events from lbSweeper, lbVoiceTrack and butPlay through Handles clauses, but
''' every handler body is empty, so clicks change nothing.
''' </summary>
Public Class sPlayer2

    Private Sub lbSweeper_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbSweeper.Click

    End Sub

    Private Sub lbVoiceTrack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbVoiceTrack.Click

    End Sub

    Private Sub butPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butPlay.Click

    End Sub
End Class
