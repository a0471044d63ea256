Imports Microsoft.Win32

Namespace Common

    ''' <summary>
    ''' Keeps a form's bounds and its normal or maximized state under
    ''' HKEY_CURRENT_USER\Software\&lt;appName&gt;\&lt;windowName&gt;, and switches the form to full
    ''' screen and back.
    ''' </summary>
    Public Class WindowState

        Private m_KeyPath As String
        Private m_Form As Form
        Private m_FullScreen As Boolean
        ' What the form was before full screen.
        Private m_OldBounds As Rectangle
        Private m_OldState As FormWindowState
        Private m_OldBorder As FormBorderStyle
        Private m_OldTopMost As Boolean

        Public Sub New(ByVal appName As String, ByVal windowName As String, ByVal form As Form)
            m_KeyPath = "Software\" & appName & "\" & windowName
            m_Form = form
        End Sub

        ''' <summary>
        ''' Restores the saved bounds and state; False when nothing was saved.
        ''' </summary>
        Public Function Load() As Boolean
            Using Key As RegistryKey = Registry.CurrentUser.OpenSubKey(m_KeyPath)
                If Key Is Nothing OrElse Key.GetValue("Width") Is Nothing Then Return False
                m_Form.StartPosition = FormStartPosition.Manual
                m_Form.WindowState = FormWindowState.Normal
                m_Form.Bounds = New Rectangle(CInt(Key.GetValue("Left")), CInt(Key.GetValue("Top")), CInt(Key.GetValue("Width")), CInt(Key.GetValue("Height")))
                If CStr(Key.GetValue("State")) = FormWindowState.Maximized.ToString Then m_Form.WindowState = FormWindowState.Maximized
            End Using
            Return True
        End Function

        ''' <summary>
        ''' Stores the normal bounds and whether the form is maximized (as it was before full
        ''' screen, when full screen is on).
        ''' </summary>
        Public Sub Save()
            Dim Bounds As Rectangle = m_Form.Bounds
            Dim State As FormWindowState = m_Form.WindowState
            If m_FullScreen Then
                Bounds = m_OldBounds
                State = m_OldState
            ElseIf State <> FormWindowState.Normal Then
                Bounds = m_Form.RestoreBounds
            End If
            If State <> FormWindowState.Maximized Then State = FormWindowState.Normal
            Using Key As RegistryKey = Registry.CurrentUser.CreateSubKey(m_KeyPath)
                Key.SetValue("Left", Bounds.Left)
                Key.SetValue("Top", Bounds.Top)
                Key.SetValue("Width", Bounds.Width)
                Key.SetValue("Height", Bounds.Height)
                Key.SetValue("State", State.ToString)
                Key.Flush()
            End Using
        End Sub

        ''' <summary>
        ''' Full screen: no border, covering the form's screen, on top. Called again, puts back
        ''' what the form was before.
        ''' </summary>
        Public Sub FlipFullScreen()
            If Not m_FullScreen Then
                m_OldState = m_Form.WindowState
                m_OldBounds = If(m_OldState = FormWindowState.Normal, m_Form.Bounds, m_Form.RestoreBounds)
                m_OldBorder = m_Form.FormBorderStyle
                m_OldTopMost = m_Form.TopMost
                m_Form.WindowState = FormWindowState.Normal
                m_Form.FormBorderStyle = FormBorderStyle.None
                m_Form.Bounds = Screen.FromControl(m_Form).Bounds
                m_Form.TopMost = True
            Else
                m_Form.FormBorderStyle = m_OldBorder
                m_Form.Bounds = m_OldBounds
                m_Form.WindowState = m_OldState
                m_Form.TopMost = m_OldTopMost
            End If
            m_FullScreen = Not m_FullScreen
        End Sub

    End Class

End Namespace
