''' <summary>
''' Shown over the scoreboard at start; closes itself after a few seconds, or at a click or a key.
''' </summary>
Friend Class frmSplash

    Private Sub frmSplash_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        tmrClose.Enabled = True
    End Sub

    Private Sub CloseSplash(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrClose.Tick, Me.Click, lblTitle.Click, Me.KeyDown
        tmrClose.Enabled = False
        Me.Close()
    End Sub

End Class
