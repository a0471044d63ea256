Namespace Common

    ''' <summary>
    ''' Shows an RTF help file, read-only, in a window of its own.
    ''' </summary>
    Public Class HelpFile

        Private m_Icon As Icon
        Private m_Title As String
        Private m_Path As String
        Private m_Window As Form

        Public Sub New(ByVal icon As Icon, ByVal title As String, ByVal path As String)
            m_Icon = icon
            m_Title = title
            m_Path = path
        End Sub

        ''' <summary>
        ''' Shows the help window owned by owner, or brings it forward when it is open already.
        ''' </summary>
        Public Sub Show(ByVal owner As Form)
            If m_Window IsNot Nothing AndAlso Not m_Window.IsDisposed Then
                m_Window.Activate()
                Exit Sub
            End If
            m_Window = New Form With {.Text = m_Title, .Icon = m_Icon, .ShowInTaskbar = False, .Size = New Size(640, 480)}
            Dim Box As New RichTextBox With {.Dock = DockStyle.Fill, .ReadOnly = True}
            m_Window.Controls.Add(Box)
            m_Window.Show(owner)
            ' Loaded once shown: Mono's RichTextBox fails laying out RTF with several fonts when
            ' its handle is created with the text already in it.
            Box.LoadFile(m_Path, RichTextBoxStreamType.RichText)
        End Sub

    End Class

End Namespace
