' Control window that forwards its key presses and its closing to frmScoreboard, and remembers its
' own placement through a WindowState object created on load and saved after closing.
Option Explicit On 

Friend Class frmController

    Private m_oWindowState As MD.Common.WindowState
    Private Const cWindowName As String = "Control"

    Private Sub frmController_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Not m_oWindowState Is Nothing Then
            m_oWindowState.Save()
        End If
    End Sub

    Private Sub frmController_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Hands this form's closing arguments to the scoreboard's close logic.
        frmScoreboard.CloseScoreboard(e)
    End Sub

    Private Sub frmController_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode
            Case Windows.Forms.Keys.F11
                ' Only F11 is handled here; every other key goes to the scoreboard handler as if
                ' pressed there.
                m_oWindowState.FlipFullScreen()
            Case Else
                frmScoreboard.frmScoreboard_KeyDown(sender, e)
        End Select

    End Sub

    Private Sub frmController_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        frmScoreboard.frmScoreboard_KeyUp(sender, e)
    End Sub

    Private Sub frmController_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ScoreboardController.RecordProps()
        m_oWindowState = New MD.Common.WindowState("Wrestling Collegiate Scoreboard", cWindowName, Me)
        ' The WindowState is built either way, so closing still saves it; only restoring depends
        ' on SaveWindowState().
        If SaveWindowState() Then
            m_oWindowState.Load()
        End If
    End Sub

End Class
