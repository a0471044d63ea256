''' <summary>
''' What the whole program shares: the options, the licence component and the window-state switch.
''' </summary>
Friend Module Globals

    ''' <summary>
    ''' The one option store: frmScoreboard declares and loads every option, the rest read it.
    ''' </summary>
    Friend SBOptions As New MD.Options.OptionStore

    Friend MyReg As New MD.Registration.RegMain

    ''' <summary>
    ''' True when the option "SaveWindowState" is 1: the windows restore their place and size.
    ''' </summary>
    Friend Function SaveWindowState() As Boolean
        Return Val(SBOptions.Text("SaveWindowState")) = 1
    End Function

End Module
