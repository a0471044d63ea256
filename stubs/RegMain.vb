' Stand-in for the maker's licence component (MD.Registration.RegMain), which can't be had here:
' a plain stand-in written from the callers in src/ that always answers "not registered". No key,
' setting, date or test makes any program code or feature registered: the copy runs as an
' unlimited trial when TrialUnlimited was called, registered features stay disabled, and the
' check during the run shows an "unregistered copy" notice.
Namespace MD.Registration

    ''' <summary>
    ''' The licence check. It keeps the setup the program gives it and answers every question as
    ''' for an unregistered copy.
    ''' </summary>
    Public Class RegMain

        Public Enum VerifyRegReturn
            Quit
            [Continue]
        End Enum

        Public Enum FeatureStateReturn
            Enable
            Disable
        End Enum

        Public Property HideSerialReg As Boolean
        Public Property RegisterNowURL As String
        Public Property Icon As Icon
        ''' <summary>The forms that show the "unregistered copy" notice of VerifyRegDuringRun.</summary>
        Public ReadOnly Property UnlicensedNoticeContainers As New List(Of Control)

        Private mTrial As Boolean

        ''' <summary>Nothing is registered, so the program's codes are not kept.</summary>
        Public Sub AddLowerProgramCode(ByVal code As Long)
        End Sub

        Public Sub AddSiteLicenseProgramCode(ByVal code As Long, ByVal count As Integer, ByVal lowerCode As Long)
        End Sub

        ''' <summary>An unregistered copy may run as a trial without limit.</summary>
        Public Sub TrialUnlimited()
            mTrial = True
        End Sub

        ''' <summary>Nothing is registered: Continue (as a trial) after TrialUnlimited, else Quit.</summary>
        Public Function VerifyRegStartUp() As VerifyRegReturn
            If mTrial Then Return VerifyRegReturn.Continue
            Return VerifyRegReturn.Quit
        End Function

        ''' <summary>No code is registered, so every code needs an override.</summary>
        Public Function ProgramCodeRequiresOverride(ByVal code As Long) As Boolean
            Return True
        End Function

        ''' <summary>No feature is registered: Disable, with no dialog.</summary>
        Public Function FeatureEnable(ByVal code As Long, ByVal featureName As String) As FeatureStateReturn
            Return FeatureStateReturn.Disable
        End Function

        ''' <summary>
        ''' Shows an "unregistered copy" notice, naming the features in names, across the top of
        ''' each live container for the given seconds, then takes it away. It does not block.
        ''' </summary>
        Public Sub VerifyRegDuringRun(ByVal seconds As Integer, ByVal code As Long, ByVal names As Microsoft.VisualBasic.Collection)
            Dim text As String = "Unregistered copy"
            If names IsNot Nothing AndAlso names.Count > 0 Then
                Dim features As New List(Of String)
                For Each n As Object In names
                    features.Add(CStr(n))
                Next
                text &= " - unregistered features: " & String.Join(", ", features)
            End If

            Dim notices As New List(Of Label)
            For Each c As Control In UnlicensedNoticeContainers
                If c.IsDisposed Then Continue For
                Dim lbl As New Label With {.Text = text, .AutoSize = False, .TextAlign = ContentAlignment.MiddleCenter,
                    .BackColor = Color.Yellow, .ForeColor = Color.Black, .Font = New Font(SystemFonts.DefaultFont.FontFamily, 14, FontStyle.Bold),
                    .Bounds = New Rectangle(0, 0, c.ClientSize.Width, 36), .Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right}
                c.Controls.Add(lbl)
                lbl.BringToFront()
                notices.Add(lbl)
            Next

            Dim tmr As New System.Windows.Forms.Timer With {.Interval = Math.Max(1, seconds) * 1000}
            AddHandler tmr.Tick, Sub()
                                     tmr.Stop()
                                     tmr.Dispose()
                                     For Each lbl As Label In notices
                                         If lbl.Parent IsNot Nothing Then lbl.Parent.Controls.Remove(lbl)
                                         lbl.Dispose()
                                     Next
                                 End Sub
            tmr.Start()
        End Sub

    End Class

End Namespace
