Namespace Common

    ''' <summary>
    ''' Holds back a control's layout while its children are moved, then repaints it once.
    ''' </summary>
    Public Class RedrawCover

        Private m_Control As Control

        Public Sub New(ByVal control As Control)
            m_Control = control
        End Sub

        Public Sub Cover()
            m_Control.SuspendLayout()
        End Sub

        Public Sub Uncover()
            m_Control.ResumeLayout()
            m_Control.Refresh()
        End Sub

    End Class

End Namespace
