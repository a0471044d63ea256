<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptions
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOptions))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.ksTimeOut = New MD.Options.KeySelect
        Me.btnPrintForm = New System.Windows.Forms.Button
        Me.ksGameClockSwitch = New MD.Options.KeySelect
        Me.ksShowHideInjury = New MD.Options.KeySelect
        Me.ksNoAdvantage = New MD.Options.KeySelect
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.ksRecoveryVisitor = New MD.Options.KeySelect
        Me.ksInjuryVisitor = New MD.Options.KeySelect
        Me.ksBloodVisitor = New MD.Options.KeySelect
        Me.ksRecoveryHome = New MD.Options.KeySelect
        Me.ksInjuryHome = New MD.Options.KeySelect
        Me.ksBloodHome = New MD.Options.KeySelect
        Me.btnResetKeys = New System.Windows.Forms.Button
        Me.ksBuzzer = New MD.Options.KeySelect
        Me.ksPeriodPlus1 = New MD.Options.KeySelect
        Me.ksResetMatch = New MD.Options.KeySelect
        Me.ksVisitorPlus1 = New MD.Options.KeySelect
        Me.ksHomePlus1 = New MD.Options.KeySelect
        Me.ksResetPeriodClock = New MD.Options.KeySelect
        Me.ksStartStopPeriodClock = New MD.Options.KeySelect
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Label2 = New System.Windows.Forms.Label
        Me.udSelectedThickness = New System.Windows.Forms.NumericUpDown
        Me.csSelectedElement = New MD.Options.ColorSelect
        Me.csPeriodTime = New MD.Options.ColorSelect
        Me.csMatchNumber = New MD.Options.ColorSelect
        Me.csScoresHome = New MD.Options.ColorSelect
        Me.csNumberBackground = New MD.Options.ColorSelect
        Me.csText = New MD.Options.ColorSelect
        Me.csScoresVisitor = New MD.Options.ColorSelect
        Me.csBackground = New MD.Options.ColorSelect
        Me.btnResetColors = New System.Windows.Forms.Button
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.tsPlayerNameVisitor = New MD.Options.TextSelect
        Me.tsPlayerNameHome = New MD.Options.TextSelect
        Me.tsTeamNameVisitor = New MD.Options.TextSelect
        Me.tsTeamNameHome = New MD.Options.TextSelect
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.ssEndOfTimeout = New MD.Options.SoundSelect
        Me.ssEndOfPeriod = New MD.Options.SoundSelect
        Me.ssBuzzer = New MD.Options.SoundSelect
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.btnResetAllText = New System.Windows.Forms.Button
        Me.tsRecoveryTimeLabel = New MD.Options.TextSelect
        Me.tsInjuryTimeLabel = New MD.Options.TextSelect
        Me.tsBloodTimeLabel = New MD.Options.TextSelect
        Me.tsTimeAdvantage = New MD.Options.TextSelect
        Me.tsWeight = New MD.Options.TextSelect
        Me.tsPeriod = New MD.Options.TextSelect
        Me.tsMatch = New MD.Options.TextSelect
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.tsTimeOutLength = New MD.Options.TimeSelect
        Me.chkSaveWindowState = New System.Windows.Forms.CheckBox
        Me.cdsPeriodDirection = New MD.Options.ClockDirectionSelect
        Me.tsRecoveryTime = New MD.Options.TimeSelect
        Me.tsInjuryTime = New MD.Options.TimeSelect
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.tsBloodTime = New MD.Options.TimeSelect
        Me.tsPeriodLength2 = New MD.Options.TimeSelect
        Me.tsPeriodLength7 = New MD.Options.TimeSelect
        Me.tsPeriodLength3 = New MD.Options.TimeSelect
        Me.tsPeriodLength4 = New MD.Options.TimeSelect
        Me.tsPeriodLength6 = New MD.Options.TimeSelect
        Me.tsPeriodLength5 = New MD.Options.TimeSelect
        Me.tsPeriodLength8 = New MD.Options.TimeSelect
        Me.tsPeriodLength9 = New MD.Options.TimeSelect
        Me.Label5 = New System.Windows.Forms.Label
        Me.dsDigitType = New MD.Options.DigitTypeSelect
        Me.chkShowControlScreen = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.tsPeriodLength1 = New MD.Options.TimeSelect
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.PrintForm1 = New Microsoft.VisualBasic.PowerPacks.Printing.PrintForm(Me.components)
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.udSelectedThickness, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(773, 409)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.ksTimeOut)
        Me.TabPage1.Controls.Add(Me.btnPrintForm)
        Me.TabPage1.Controls.Add(Me.ksGameClockSwitch)
        Me.TabPage1.Controls.Add(Me.ksShowHideInjury)
        Me.TabPage1.Controls.Add(Me.ksNoAdvantage)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.ksRecoveryVisitor)
        Me.TabPage1.Controls.Add(Me.ksInjuryVisitor)
        Me.TabPage1.Controls.Add(Me.ksBloodVisitor)
        Me.TabPage1.Controls.Add(Me.ksRecoveryHome)
        Me.TabPage1.Controls.Add(Me.ksInjuryHome)
        Me.TabPage1.Controls.Add(Me.ksBloodHome)
        Me.TabPage1.Controls.Add(Me.btnResetKeys)
        Me.TabPage1.Controls.Add(Me.ksBuzzer)
        Me.TabPage1.Controls.Add(Me.ksPeriodPlus1)
        Me.TabPage1.Controls.Add(Me.ksResetMatch)
        Me.TabPage1.Controls.Add(Me.ksVisitorPlus1)
        Me.TabPage1.Controls.Add(Me.ksHomePlus1)
        Me.TabPage1.Controls.Add(Me.ksResetPeriodClock)
        Me.TabPage1.Controls.Add(Me.ksStartStopPeriodClock)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(765, 383)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Key Settings"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'ksTimeOut
        '
        Me.ksTimeOut.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ksTimeOut.BackColor = System.Drawing.Color.Transparent
        Me.ksTimeOut.BackColorActive = System.Drawing.Color.Yellow
        Me.ksTimeOut.BoxWidth = CType(100, Long)
        Me.ksTimeOut.KeyCode = System.Windows.Forms.Keys.None
        Me.ksTimeOut.KeyLabel = "Timeout:"
        Me.ksTimeOut.KeyName = "Timeout"
        Me.ksTimeOut.LabelWidth = CType(150, Long)
        Me.ksTimeOut.Location = New System.Drawing.Point(44, 157)
        Me.ksTimeOut.Name = "ksTimeOut"
        Me.ksTimeOut.Size = New System.Drawing.Size(250, 20)
        Me.ksTimeOut.TabIndex = 9
        '
        'btnPrintForm
        '
        Me.btnPrintForm.Location = New System.Drawing.Point(34, 347)
        Me.btnPrintForm.Name = "btnPrintForm"
        Me.btnPrintForm.Size = New System.Drawing.Size(75, 23)
        Me.btnPrintForm.TabIndex = 20
        Me.btnPrintForm.Text = "Print Keys"
        Me.btnPrintForm.UseVisualStyleBackColor = True
        '
        'ksGameClockSwitch
        '
        Me.ksGameClockSwitch.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ksGameClockSwitch.BackColor = System.Drawing.Color.Transparent
        Me.ksGameClockSwitch.BackColorActive = System.Drawing.Color.Yellow
        Me.ksGameClockSwitch.BoxWidth = CType(100, Long)
        Me.ksGameClockSwitch.KeyCode = System.Windows.Forms.Keys.None
        Me.ksGameClockSwitch.KeyLabel = "Game / clock switch:"
        Me.ksGameClockSwitch.KeyName = "Gane / Clock Switch"
        Me.ksGameClockSwitch.LabelWidth = CType(150, Long)
        Me.ksGameClockSwitch.Location = New System.Drawing.Point(416, 131)
        Me.ksGameClockSwitch.Name = "ksGameClockSwitch"
        Me.ksGameClockSwitch.Size = New System.Drawing.Size(250, 20)
        Me.ksGameClockSwitch.TabIndex = 8
        '
        'ksShowHideInjury
        '
        Me.ksShowHideInjury.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ksShowHideInjury.BackColor = System.Drawing.Color.Transparent
        Me.ksShowHideInjury.BackColorActive = System.Drawing.Color.Yellow
        Me.ksShowHideInjury.BoxWidth = CType(100, Long)
        Me.ksShowHideInjury.KeyCode = System.Windows.Forms.Keys.None
        Me.ksShowHideInjury.KeyLabel = "Show/hide injury:"
        Me.ksShowHideInjury.KeyName = "Show/Hide Injury"
        Me.ksShowHideInjury.LabelWidth = CType(150, Long)
        Me.ksShowHideInjury.Location = New System.Drawing.Point(44, 131)
        Me.ksShowHideInjury.Name = "ksShowHideInjury"
        Me.ksShowHideInjury.Size = New System.Drawing.Size(250, 20)
        Me.ksShowHideInjury.TabIndex = 7
        Me.ksShowHideInjury.TabStop = False
        '
        'ksNoAdvantage
        '
        Me.ksNoAdvantage.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ksNoAdvantage.BackColor = System.Drawing.Color.Transparent
        Me.ksNoAdvantage.BackColorActive = System.Drawing.Color.Yellow
        Me.ksNoAdvantage.BoxWidth = CType(100, Long)
        Me.ksNoAdvantage.KeyCode = System.Windows.Forms.Keys.None
        Me.ksNoAdvantage.KeyLabel = "Set no advantage:"
        Me.ksNoAdvantage.KeyName = "Set No Advantage"
        Me.ksNoAdvantage.LabelWidth = CType(150, Long)
        Me.ksNoAdvantage.Location = New System.Drawing.Point(416, 105)
        Me.ksNoAdvantage.Name = "ksNoAdvantage"
        Me.ksNoAdvantage.Size = New System.Drawing.Size(250, 20)
        Me.ksNoAdvantage.TabIndex = 6
        Me.ksNoAdvantage.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(402, 210)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(128, 13)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "VISITOR CONTROLS"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(31, 210)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(114, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "HOME CONTROLS"
        '
        'ksRecoveryVisitor
        '
        Me.ksRecoveryVisitor.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ksRecoveryVisitor.BackColor = System.Drawing.Color.Transparent
        Me.ksRecoveryVisitor.BackColorActive = System.Drawing.Color.Yellow
        Me.ksRecoveryVisitor.BoxWidth = CType(100, Long)
        Me.ksRecoveryVisitor.KeyCode = System.Windows.Forms.Keys.None
        Me.ksRecoveryVisitor.KeyLabel = "Start/stop recovery:"
        Me.ksRecoveryVisitor.KeyName = "Start/Stop Recovery"
        Me.ksRecoveryVisitor.LabelWidth = CType(150, Long)
        Me.ksRecoveryVisitor.Location = New System.Drawing.Point(416, 304)
        Me.ksRecoveryVisitor.Name = "ksRecoveryVisitor"
        Me.ksRecoveryVisitor.Size = New System.Drawing.Size(250, 20)
        Me.ksRecoveryVisitor.TabIndex = 19
        Me.ksRecoveryVisitor.TabStop = False
        '
        'ksInjuryVisitor
        '
        Me.ksInjuryVisitor.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ksInjuryVisitor.BackColor = System.Drawing.Color.Transparent
        Me.ksInjuryVisitor.BackColorActive = System.Drawing.Color.Yellow
        Me.ksInjuryVisitor.BoxWidth = CType(100, Long)
        Me.ksInjuryVisitor.KeyCode = System.Windows.Forms.Keys.None
        Me.ksInjuryVisitor.KeyLabel = "Start/stop injury:"
        Me.ksInjuryVisitor.KeyName = "Start/Stop Injury"
        Me.ksInjuryVisitor.LabelWidth = CType(150, Long)
        Me.ksInjuryVisitor.Location = New System.Drawing.Point(416, 278)
        Me.ksInjuryVisitor.Name = "ksInjuryVisitor"
        Me.ksInjuryVisitor.Size = New System.Drawing.Size(250, 20)
        Me.ksInjuryVisitor.TabIndex = 17
        Me.ksInjuryVisitor.TabStop = False
        '
        'ksBloodVisitor
        '
        Me.ksBloodVisitor.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ksBloodVisitor.BackColor = System.Drawing.Color.Transparent
        Me.ksBloodVisitor.BackColorActive = System.Drawing.Color.Yellow
        Me.ksBloodVisitor.BoxWidth = CType(100, Long)
        Me.ksBloodVisitor.KeyCode = System.Windows.Forms.Keys.None
        Me.ksBloodVisitor.KeyLabel = "Start/stop blood:"
        Me.ksBloodVisitor.KeyName = "Start/Stop Blood"
        Me.ksBloodVisitor.LabelWidth = CType(150, Long)
        Me.ksBloodVisitor.Location = New System.Drawing.Point(416, 252)
        Me.ksBloodVisitor.Name = "ksBloodVisitor"
        Me.ksBloodVisitor.Size = New System.Drawing.Size(250, 20)
        Me.ksBloodVisitor.TabIndex = 15
        Me.ksBloodVisitor.TabStop = False
        '
        'ksRecoveryHome
        '
        Me.ksRecoveryHome.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ksRecoveryHome.BackColor = System.Drawing.Color.Transparent
        Me.ksRecoveryHome.BackColorActive = System.Drawing.Color.Yellow
        Me.ksRecoveryHome.BoxWidth = CType(100, Long)
        Me.ksRecoveryHome.KeyCode = System.Windows.Forms.Keys.None
        Me.ksRecoveryHome.KeyLabel = "Start/stop recovery:"
        Me.ksRecoveryHome.KeyName = "Start/Stop Recovery"
        Me.ksRecoveryHome.LabelWidth = CType(150, Long)
        Me.ksRecoveryHome.Location = New System.Drawing.Point(44, 304)
        Me.ksRecoveryHome.Name = "ksRecoveryHome"
        Me.ksRecoveryHome.Size = New System.Drawing.Size(250, 20)
        Me.ksRecoveryHome.TabIndex = 18
        Me.ksRecoveryHome.TabStop = False
        '
        'ksInjuryHome
        '
        Me.ksInjuryHome.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ksInjuryHome.BackColor = System.Drawing.Color.Transparent
        Me.ksInjuryHome.BackColorActive = System.Drawing.Color.Yellow
        Me.ksInjuryHome.BoxWidth = CType(100, Long)
        Me.ksInjuryHome.KeyCode = System.Windows.Forms.Keys.None
        Me.ksInjuryHome.KeyLabel = "Start/stop injury:"
        Me.ksInjuryHome.KeyName = "Start/Stop Injury"
        Me.ksInjuryHome.LabelWidth = CType(150, Long)
        Me.ksInjuryHome.Location = New System.Drawing.Point(44, 278)
        Me.ksInjuryHome.Name = "ksInjuryHome"
        Me.ksInjuryHome.Size = New System.Drawing.Size(250, 20)
        Me.ksInjuryHome.TabIndex = 16
        Me.ksInjuryHome.TabStop = False
        '
        'ksBloodHome
        '
        Me.ksBloodHome.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ksBloodHome.BackColor = System.Drawing.Color.Transparent
        Me.ksBloodHome.BackColorActive = System.Drawing.Color.Yellow
        Me.ksBloodHome.BoxWidth = CType(100, Long)
        Me.ksBloodHome.KeyCode = System.Windows.Forms.Keys.None
        Me.ksBloodHome.KeyLabel = "Start/stop blood:"
        Me.ksBloodHome.KeyName = "Start/Stop Blood"
        Me.ksBloodHome.LabelWidth = CType(150, Long)
        Me.ksBloodHome.Location = New System.Drawing.Point(44, 252)
        Me.ksBloodHome.Name = "ksBloodHome"
        Me.ksBloodHome.Size = New System.Drawing.Size(250, 20)
        Me.ksBloodHome.TabIndex = 14
        Me.ksBloodHome.TabStop = False
        '
        'btnResetKeys
        '
        Me.btnResetKeys.Location = New System.Drawing.Point(600, 347)
        Me.btnResetKeys.Name = "btnResetKeys"
        Me.btnResetKeys.Size = New System.Drawing.Size(95, 23)
        Me.btnResetKeys.TabIndex = 21
        Me.btnResetKeys.Text = "Reset All Keys"
        Me.btnResetKeys.UseVisualStyleBackColor = True
        '
        'ksBuzzer
        '
        Me.ksBuzzer.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ksBuzzer.BackColor = System.Drawing.Color.Transparent
        Me.ksBuzzer.BackColorActive = System.Drawing.Color.Yellow
        Me.ksBuzzer.BoxWidth = CType(100, Long)
        Me.ksBuzzer.KeyCode = System.Windows.Forms.Keys.None
        Me.ksBuzzer.KeyLabel = "Sound buzzer:"
        Me.ksBuzzer.KeyName = "Sound Buzzer"
        Me.ksBuzzer.LabelWidth = CType(150, Long)
        Me.ksBuzzer.Location = New System.Drawing.Point(416, 79)
        Me.ksBuzzer.Name = "ksBuzzer"
        Me.ksBuzzer.Size = New System.Drawing.Size(250, 20)
        Me.ksBuzzer.TabIndex = 4
        Me.ksBuzzer.TabStop = False
        '
        'ksPeriodPlus1
        '
        Me.ksPeriodPlus1.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ksPeriodPlus1.BackColor = System.Drawing.Color.Transparent
        Me.ksPeriodPlus1.BackColorActive = System.Drawing.Color.Yellow
        Me.ksPeriodPlus1.BoxWidth = CType(100, Long)
        Me.ksPeriodPlus1.KeyCode = System.Windows.Forms.Keys.None
        Me.ksPeriodPlus1.KeyLabel = "Increment period:"
        Me.ksPeriodPlus1.KeyName = "Increment Period"
        Me.ksPeriodPlus1.LabelWidth = CType(150, Long)
        Me.ksPeriodPlus1.Location = New System.Drawing.Point(416, 53)
        Me.ksPeriodPlus1.Name = "ksPeriodPlus1"
        Me.ksPeriodPlus1.Size = New System.Drawing.Size(250, 20)
        Me.ksPeriodPlus1.TabIndex = 2
        Me.ksPeriodPlus1.TabStop = False
        '
        'ksResetMatch
        '
        Me.ksResetMatch.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ksResetMatch.BackColor = System.Drawing.Color.Transparent
        Me.ksResetMatch.BackColorActive = System.Drawing.Color.Yellow
        Me.ksResetMatch.BoxWidth = CType(100, Long)
        Me.ksResetMatch.KeyCode = System.Windows.Forms.Keys.None
        Me.ksResetMatch.KeyLabel = "Reset match:"
        Me.ksResetMatch.KeyName = "Reset Match"
        Me.ksResetMatch.LabelWidth = CType(150, Long)
        Me.ksResetMatch.Location = New System.Drawing.Point(44, 105)
        Me.ksResetMatch.Name = "ksResetMatch"
        Me.ksResetMatch.Size = New System.Drawing.Size(250, 20)
        Me.ksResetMatch.TabIndex = 5
        Me.ksResetMatch.TabStop = False
        '
        'ksVisitorPlus1
        '
        Me.ksVisitorPlus1.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ksVisitorPlus1.BackColor = System.Drawing.Color.Transparent
        Me.ksVisitorPlus1.BackColorActive = System.Drawing.Color.Yellow
        Me.ksVisitorPlus1.BoxWidth = CType(100, Long)
        Me.ksVisitorPlus1.KeyCode = System.Windows.Forms.Keys.None
        Me.ksVisitorPlus1.KeyLabel = "Score + 1:"
        Me.ksVisitorPlus1.KeyName = "Score + 1"
        Me.ksVisitorPlus1.LabelWidth = CType(150, Long)
        Me.ksVisitorPlus1.Location = New System.Drawing.Point(416, 226)
        Me.ksVisitorPlus1.Name = "ksVisitorPlus1"
        Me.ksVisitorPlus1.Size = New System.Drawing.Size(250, 20)
        Me.ksVisitorPlus1.TabIndex = 13
        Me.ksVisitorPlus1.TabStop = False
        '
        'ksHomePlus1
        '
        Me.ksHomePlus1.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ksHomePlus1.BackColor = System.Drawing.Color.Transparent
        Me.ksHomePlus1.BackColorActive = System.Drawing.Color.Yellow
        Me.ksHomePlus1.BoxWidth = CType(100, Long)
        Me.ksHomePlus1.KeyCode = System.Windows.Forms.Keys.None
        Me.ksHomePlus1.KeyLabel = "Score + 1:"
        Me.ksHomePlus1.KeyName = "Score + 1"
        Me.ksHomePlus1.LabelWidth = CType(150, Long)
        Me.ksHomePlus1.Location = New System.Drawing.Point(44, 226)
        Me.ksHomePlus1.Name = "ksHomePlus1"
        Me.ksHomePlus1.Size = New System.Drawing.Size(250, 20)
        Me.ksHomePlus1.TabIndex = 12
        Me.ksHomePlus1.TabStop = False
        '
        'ksResetPeriodClock
        '
        Me.ksResetPeriodClock.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ksResetPeriodClock.BackColor = System.Drawing.Color.Transparent
        Me.ksResetPeriodClock.BackColorActive = System.Drawing.Color.Yellow
        Me.ksResetPeriodClock.BoxWidth = CType(100, Long)
        Me.ksResetPeriodClock.KeyCode = System.Windows.Forms.Keys.None
        Me.ksResetPeriodClock.KeyLabel = "Reset period clock:"
        Me.ksResetPeriodClock.KeyName = "Reset Period Clock"
        Me.ksResetPeriodClock.LabelWidth = CType(150, Long)
        Me.ksResetPeriodClock.Location = New System.Drawing.Point(44, 79)
        Me.ksResetPeriodClock.Name = "ksResetPeriodClock"
        Me.ksResetPeriodClock.Size = New System.Drawing.Size(250, 20)
        Me.ksResetPeriodClock.TabIndex = 3
        Me.ksResetPeriodClock.TabStop = False
        '
        'ksStartStopPeriodClock
        '
        Me.ksStartStopPeriodClock.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ksStartStopPeriodClock.BackColor = System.Drawing.Color.Transparent
        Me.ksStartStopPeriodClock.BackColorActive = System.Drawing.Color.Yellow
        Me.ksStartStopPeriodClock.BoxWidth = CType(100, Long)
        Me.ksStartStopPeriodClock.KeyCode = System.Windows.Forms.Keys.None
        Me.ksStartStopPeriodClock.KeyLabel = "Start/stop period clock:"
        Me.ksStartStopPeriodClock.KeyName = "Start/Stop Period Clock"
        Me.ksStartStopPeriodClock.LabelWidth = CType(150, Long)
        Me.ksStartStopPeriodClock.Location = New System.Drawing.Point(44, 53)
        Me.ksStartStopPeriodClock.Name = "ksStartStopPeriodClock"
        Me.ksStartStopPeriodClock.Size = New System.Drawing.Size(250, 20)
        Me.ksStartStopPeriodClock.TabIndex = 1
        Me.ksStartStopPeriodClock.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(289, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(186, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Click on current key to change."
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Controls.Add(Me.udSelectedThickness)
        Me.TabPage2.Controls.Add(Me.csSelectedElement)
        Me.TabPage2.Controls.Add(Me.csPeriodTime)
        Me.TabPage2.Controls.Add(Me.csMatchNumber)
        Me.TabPage2.Controls.Add(Me.csScoresHome)
        Me.TabPage2.Controls.Add(Me.csNumberBackground)
        Me.TabPage2.Controls.Add(Me.csText)
        Me.TabPage2.Controls.Add(Me.csScoresVisitor)
        Me.TabPage2.Controls.Add(Me.csBackground)
        Me.TabPage2.Controls.Add(Me.btnResetColors)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(765, 383)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Color Settings"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(53, 162)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Thickness:"
        '
        'udSelectedThickness
        '
        Me.udSelectedThickness.Location = New System.Drawing.Point(118, 160)
        Me.udSelectedThickness.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.udSelectedThickness.Name = "udSelectedThickness"
        Me.udSelectedThickness.Size = New System.Drawing.Size(44, 20)
        Me.udSelectedThickness.TabIndex = 9
        '
        'csSelectedElement
        '
        Me.csSelectedElement.BackColor = System.Drawing.Color.Transparent
        Me.csSelectedElement.ChangeButtonText = "Change"
        Me.csSelectedElement.ColorLabel = "Selected element:"
        Me.csSelectedElement.Location = New System.Drawing.Point(56, 110)
        Me.csSelectedElement.Name = "csSelectedElement"
        Me.csSelectedElement.SelectedColor = System.Drawing.Color.Empty
        Me.csSelectedElement.Size = New System.Drawing.Size(109, 39)
        Me.csSelectedElement.TabIndex = 4
        '
        'csPeriodTime
        '
        Me.csPeriodTime.BackColor = System.Drawing.Color.Transparent
        Me.csPeriodTime.ChangeButtonText = "Change"
        Me.csPeriodTime.ColorLabel = "Time:"
        Me.csPeriodTime.Location = New System.Drawing.Point(395, 47)
        Me.csPeriodTime.Name = "csPeriodTime"
        Me.csPeriodTime.SelectedColor = System.Drawing.Color.Empty
        Me.csPeriodTime.Size = New System.Drawing.Size(86, 39)
        Me.csPeriodTime.TabIndex = 2
        '
        'csMatchNumber
        '
        Me.csMatchNumber.BackColor = System.Drawing.Color.Transparent
        Me.csMatchNumber.ChangeButtonText = "Change"
        Me.csMatchNumber.ColorLabel = "Match #:"
        Me.csMatchNumber.Location = New System.Drawing.Point(560, 47)
        Me.csMatchNumber.Name = "csMatchNumber"
        Me.csMatchNumber.SelectedColor = System.Drawing.Color.Empty
        Me.csMatchNumber.Size = New System.Drawing.Size(86, 39)
        Me.csMatchNumber.TabIndex = 3
        '
        'csScoresHome
        '
        Me.csScoresHome.BackColor = System.Drawing.Color.Transparent
        Me.csScoresHome.ChangeButtonText = "Change"
        Me.csScoresHome.ColorLabel = "Home:"
        Me.csScoresHome.Location = New System.Drawing.Point(220, 110)
        Me.csScoresHome.Name = "csScoresHome"
        Me.csScoresHome.SelectedColor = System.Drawing.Color.Empty
        Me.csScoresHome.Size = New System.Drawing.Size(86, 39)
        Me.csScoresHome.TabIndex = 5
        '
        'csNumberBackground
        '
        Me.csNumberBackground.BackColor = System.Drawing.Color.Transparent
        Me.csNumberBackground.ChangeButtonText = "Change"
        Me.csNumberBackground.ColorLabel = "Number background:"
        Me.csNumberBackground.Location = New System.Drawing.Point(220, 47)
        Me.csNumberBackground.Name = "csNumberBackground"
        Me.csNumberBackground.SelectedColor = System.Drawing.Color.Empty
        Me.csNumberBackground.Size = New System.Drawing.Size(125, 39)
        Me.csNumberBackground.TabIndex = 1
        '
        'csText
        '
        Me.csText.BackColor = System.Drawing.Color.Transparent
        Me.csText.ChangeButtonText = "Change"
        Me.csText.ColorLabel = "Text:"
        Me.csText.Location = New System.Drawing.Point(560, 110)
        Me.csText.Name = "csText"
        Me.csText.SelectedColor = System.Drawing.Color.Empty
        Me.csText.Size = New System.Drawing.Size(86, 39)
        Me.csText.TabIndex = 7
        '
        'csScoresVisitor
        '
        Me.csScoresVisitor.BackColor = System.Drawing.Color.Transparent
        Me.csScoresVisitor.ChangeButtonText = "Change"
        Me.csScoresVisitor.ColorLabel = "Visitor:"
        Me.csScoresVisitor.Location = New System.Drawing.Point(395, 110)
        Me.csScoresVisitor.Name = "csScoresVisitor"
        Me.csScoresVisitor.SelectedColor = System.Drawing.Color.Empty
        Me.csScoresVisitor.Size = New System.Drawing.Size(86, 39)
        Me.csScoresVisitor.TabIndex = 6
        '
        'csBackground
        '
        Me.csBackground.BackColor = System.Drawing.Color.Transparent
        Me.csBackground.ChangeButtonText = "Change"
        Me.csBackground.ColorLabel = "Background:"
        Me.csBackground.Location = New System.Drawing.Point(56, 47)
        Me.csBackground.Name = "csBackground"
        Me.csBackground.SelectedColor = System.Drawing.Color.Empty
        Me.csBackground.Size = New System.Drawing.Size(86, 39)
        Me.csBackground.TabIndex = 0
        '
        'btnResetColors
        '
        Me.btnResetColors.Location = New System.Drawing.Point(600, 347)
        Me.btnResetColors.Name = "btnResetColors"
        Me.btnResetColors.Size = New System.Drawing.Size(95, 23)
        Me.btnResetColors.TabIndex = 10
        Me.btnResetColors.Text = "Reset All Colors"
        Me.btnResetColors.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.tsPlayerNameVisitor)
        Me.TabPage3.Controls.Add(Me.tsPlayerNameHome)
        Me.TabPage3.Controls.Add(Me.tsTeamNameVisitor)
        Me.TabPage3.Controls.Add(Me.tsTeamNameHome)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(765, 383)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Team Settings"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'tsPlayerNameVisitor
        '
        Me.tsPlayerNameVisitor.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.tsPlayerNameVisitor.BackColor = System.Drawing.Color.Transparent
        Me.tsPlayerNameVisitor.BoxWidth = CType(150, Long)
        Me.tsPlayerNameVisitor.LabelWidth = CType(120, Long)
        Me.tsPlayerNameVisitor.Location = New System.Drawing.Point(396, 107)
        Me.tsPlayerNameVisitor.MaxLength = 40
        Me.tsPlayerNameVisitor.Name = "tsPlayerNameVisitor"
        Me.tsPlayerNameVisitor.SelectionLength = 0
        Me.tsPlayerNameVisitor.SelectionStart = 0
        Me.tsPlayerNameVisitor.Size = New System.Drawing.Size(270, 20)
        Me.tsPlayerNameVisitor.TabIndex = 1
        Me.tsPlayerNameVisitor.Text = Nothing
        Me.tsPlayerNameVisitor.TextLabel = "Visitor player name:"
        '
        'tsPlayerNameHome
        '
        Me.tsPlayerNameHome.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.tsPlayerNameHome.BackColor = System.Drawing.Color.Transparent
        Me.tsPlayerNameHome.BoxWidth = CType(150, Long)
        Me.tsPlayerNameHome.LabelWidth = CType(120, Long)
        Me.tsPlayerNameHome.Location = New System.Drawing.Point(73, 107)
        Me.tsPlayerNameHome.MaxLength = 40
        Me.tsPlayerNameHome.Name = "tsPlayerNameHome"
        Me.tsPlayerNameHome.SelectionLength = 0
        Me.tsPlayerNameHome.SelectionStart = 0
        Me.tsPlayerNameHome.Size = New System.Drawing.Size(270, 20)
        Me.tsPlayerNameHome.TabIndex = 0
        Me.tsPlayerNameHome.Text = Nothing
        Me.tsPlayerNameHome.TextLabel = "Home player name:"
        '
        'tsTeamNameVisitor
        '
        Me.tsTeamNameVisitor.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.tsTeamNameVisitor.BackColor = System.Drawing.Color.Transparent
        Me.tsTeamNameVisitor.BoxWidth = CType(150, Long)
        Me.tsTeamNameVisitor.LabelWidth = CType(120, Long)
        Me.tsTeamNameVisitor.Location = New System.Drawing.Point(396, 147)
        Me.tsTeamNameVisitor.MaxLength = 40
        Me.tsTeamNameVisitor.Name = "tsTeamNameVisitor"
        Me.tsTeamNameVisitor.SelectionLength = 0
        Me.tsTeamNameVisitor.SelectionStart = 0
        Me.tsTeamNameVisitor.Size = New System.Drawing.Size(270, 20)
        Me.tsTeamNameVisitor.TabIndex = 3
        Me.tsTeamNameVisitor.Text = Nothing
        Me.tsTeamNameVisitor.TextLabel = "Visitor team name:"
        '
        'tsTeamNameHome
        '
        Me.tsTeamNameHome.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.tsTeamNameHome.BackColor = System.Drawing.Color.Transparent
        Me.tsTeamNameHome.BoxWidth = CType(150, Long)
        Me.tsTeamNameHome.LabelWidth = CType(120, Long)
        Me.tsTeamNameHome.Location = New System.Drawing.Point(73, 147)
        Me.tsTeamNameHome.MaxLength = 40
        Me.tsTeamNameHome.Name = "tsTeamNameHome"
        Me.tsTeamNameHome.SelectionLength = 0
        Me.tsTeamNameHome.SelectionStart = 0
        Me.tsTeamNameHome.Size = New System.Drawing.Size(270, 20)
        Me.tsTeamNameHome.TabIndex = 2
        Me.tsTeamNameHome.Text = Nothing
        Me.tsTeamNameHome.TextLabel = "Home team name:"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.ssEndOfTimeout)
        Me.TabPage4.Controls.Add(Me.ssEndOfPeriod)
        Me.TabPage4.Controls.Add(Me.ssBuzzer)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(765, 383)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Sound Settings"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'ssEndOfTimeout
        '
        Me.ssEndOfTimeout.BackColor = System.Drawing.Color.Transparent
        Me.ssEndOfTimeout.ChangeButtonText = "Change"
        Me.ssEndOfTimeout.ClearButtonText = "Clear"
        Me.ssEndOfTimeout.DefaultButtonText = "Default"
        Me.ssEndOfTimeout.FileNameWidth = CType(100, Long)
        Me.ssEndOfTimeout.Location = New System.Drawing.Point(237, 248)
        Me.ssEndOfTimeout.Name = "ssEndOfTimeout"
        Me.ssEndOfTimeout.Size = New System.Drawing.Size(343, 39)
        Me.ssEndOfTimeout.Sound = Nothing
        Me.ssEndOfTimeout.SoundLabel = "End of Timeout:"
        Me.ssEndOfTimeout.TabIndex = 2
        '
        'ssEndOfPeriod
        '
        Me.ssEndOfPeriod.BackColor = System.Drawing.Color.Transparent
        Me.ssEndOfPeriod.ChangeButtonText = "Change"
        Me.ssEndOfPeriod.ClearButtonText = "Clear"
        Me.ssEndOfPeriod.DefaultButtonText = "Default"
        Me.ssEndOfPeriod.FileNameWidth = CType(100, Long)
        Me.ssEndOfPeriod.Location = New System.Drawing.Point(237, 169)
        Me.ssEndOfPeriod.Name = "ssEndOfPeriod"
        Me.ssEndOfPeriod.Size = New System.Drawing.Size(343, 39)
        Me.ssEndOfPeriod.Sound = Nothing
        Me.ssEndOfPeriod.SoundLabel = "End of period sound:"
        Me.ssEndOfPeriod.TabIndex = 1
        '
        'ssBuzzer
        '
        Me.ssBuzzer.BackColor = System.Drawing.Color.Transparent
        Me.ssBuzzer.ChangeButtonText = "Change"
        Me.ssBuzzer.ClearButtonText = "Clear"
        Me.ssBuzzer.DefaultButtonText = "Default"
        Me.ssBuzzer.FileNameWidth = CType(100, Long)
        Me.ssBuzzer.Location = New System.Drawing.Point(237, 90)
        Me.ssBuzzer.Name = "ssBuzzer"
        Me.ssBuzzer.Size = New System.Drawing.Size(343, 39)
        Me.ssBuzzer.Sound = Nothing
        Me.ssBuzzer.SoundLabel = "Buzzer sound:"
        Me.ssBuzzer.TabIndex = 0
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.btnResetAllText)
        Me.TabPage6.Controls.Add(Me.tsRecoveryTimeLabel)
        Me.TabPage6.Controls.Add(Me.tsInjuryTimeLabel)
        Me.TabPage6.Controls.Add(Me.tsBloodTimeLabel)
        Me.TabPage6.Controls.Add(Me.tsTimeAdvantage)
        Me.TabPage6.Controls.Add(Me.tsWeight)
        Me.TabPage6.Controls.Add(Me.tsPeriod)
        Me.TabPage6.Controls.Add(Me.tsMatch)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(765, 383)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Text Settings"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'btnResetAllText
        '
        Me.btnResetAllText.Location = New System.Drawing.Point(645, 338)
        Me.btnResetAllText.Name = "btnResetAllText"
        Me.btnResetAllText.Size = New System.Drawing.Size(95, 23)
        Me.btnResetAllText.TabIndex = 7
        Me.btnResetAllText.Text = "Reset All Text"
        Me.btnResetAllText.UseVisualStyleBackColor = True
        '
        'tsRecoveryTimeLabel
        '
        Me.tsRecoveryTimeLabel.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.tsRecoveryTimeLabel.BackColor = System.Drawing.Color.Transparent
        Me.tsRecoveryTimeLabel.BoxWidth = CType(150, Long)
        Me.tsRecoveryTimeLabel.LabelWidth = CType(120, Long)
        Me.tsRecoveryTimeLabel.Location = New System.Drawing.Point(247, 285)
        Me.tsRecoveryTimeLabel.MaxLength = 80
        Me.tsRecoveryTimeLabel.Name = "tsRecoveryTimeLabel"
        Me.tsRecoveryTimeLabel.SelectionLength = 0
        Me.tsRecoveryTimeLabel.SelectionStart = 0
        Me.tsRecoveryTimeLabel.Size = New System.Drawing.Size(270, 20)
        Me.tsRecoveryTimeLabel.TabIndex = 6
        Me.tsRecoveryTimeLabel.Text = Nothing
        Me.tsRecoveryTimeLabel.TextLabel = "Recovery time:"
        '
        'tsInjuryTimeLabel
        '
        Me.tsInjuryTimeLabel.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.tsInjuryTimeLabel.BackColor = System.Drawing.Color.Transparent
        Me.tsInjuryTimeLabel.BoxWidth = CType(150, Long)
        Me.tsInjuryTimeLabel.LabelWidth = CType(120, Long)
        Me.tsInjuryTimeLabel.Location = New System.Drawing.Point(247, 246)
        Me.tsInjuryTimeLabel.MaxLength = 80
        Me.tsInjuryTimeLabel.Name = "tsInjuryTimeLabel"
        Me.tsInjuryTimeLabel.SelectionLength = 0
        Me.tsInjuryTimeLabel.SelectionStart = 0
        Me.tsInjuryTimeLabel.Size = New System.Drawing.Size(270, 20)
        Me.tsInjuryTimeLabel.TabIndex = 5
        Me.tsInjuryTimeLabel.Text = Nothing
        Me.tsInjuryTimeLabel.TextLabel = "Injury time:"
        '
        'tsBloodTimeLabel
        '
        Me.tsBloodTimeLabel.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.tsBloodTimeLabel.BackColor = System.Drawing.Color.Transparent
        Me.tsBloodTimeLabel.BoxWidth = CType(150, Long)
        Me.tsBloodTimeLabel.LabelWidth = CType(120, Long)
        Me.tsBloodTimeLabel.Location = New System.Drawing.Point(247, 207)
        Me.tsBloodTimeLabel.MaxLength = 80
        Me.tsBloodTimeLabel.Name = "tsBloodTimeLabel"
        Me.tsBloodTimeLabel.SelectionLength = 0
        Me.tsBloodTimeLabel.SelectionStart = 0
        Me.tsBloodTimeLabel.Size = New System.Drawing.Size(270, 20)
        Me.tsBloodTimeLabel.TabIndex = 4
        Me.tsBloodTimeLabel.Text = Nothing
        Me.tsBloodTimeLabel.TextLabel = "Blood time:"
        '
        'tsTimeAdvantage
        '
        Me.tsTimeAdvantage.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.tsTimeAdvantage.BackColor = System.Drawing.Color.Transparent
        Me.tsTimeAdvantage.BoxWidth = CType(150, Long)
        Me.tsTimeAdvantage.LabelWidth = CType(120, Long)
        Me.tsTimeAdvantage.Location = New System.Drawing.Point(247, 168)
        Me.tsTimeAdvantage.MaxLength = 40
        Me.tsTimeAdvantage.Name = "tsTimeAdvantage"
        Me.tsTimeAdvantage.SelectionLength = 0
        Me.tsTimeAdvantage.SelectionStart = 0
        Me.tsTimeAdvantage.Size = New System.Drawing.Size(270, 20)
        Me.tsTimeAdvantage.TabIndex = 3
        Me.tsTimeAdvantage.Text = Nothing
        Me.tsTimeAdvantage.TextLabel = "Time advantage:"
        '
        'tsWeight
        '
        Me.tsWeight.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.tsWeight.BackColor = System.Drawing.Color.Transparent
        Me.tsWeight.BoxWidth = CType(150, Long)
        Me.tsWeight.LabelWidth = CType(120, Long)
        Me.tsWeight.Location = New System.Drawing.Point(247, 129)
        Me.tsWeight.MaxLength = 30
        Me.tsWeight.Name = "tsWeight"
        Me.tsWeight.SelectionLength = 0
        Me.tsWeight.SelectionStart = 0
        Me.tsWeight.Size = New System.Drawing.Size(270, 20)
        Me.tsWeight.TabIndex = 2
        Me.tsWeight.Text = Nothing
        Me.tsWeight.TextLabel = "Weight:"
        '
        'tsPeriod
        '
        Me.tsPeriod.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.tsPeriod.BackColor = System.Drawing.Color.Transparent
        Me.tsPeriod.BoxWidth = CType(150, Long)
        Me.tsPeriod.LabelWidth = CType(120, Long)
        Me.tsPeriod.Location = New System.Drawing.Point(247, 90)
        Me.tsPeriod.MaxLength = 40
        Me.tsPeriod.Name = "tsPeriod"
        Me.tsPeriod.SelectionLength = 0
        Me.tsPeriod.SelectionStart = 0
        Me.tsPeriod.Size = New System.Drawing.Size(270, 20)
        Me.tsPeriod.TabIndex = 1
        Me.tsPeriod.Text = Nothing
        Me.tsPeriod.TextLabel = "Period:"
        '
        'tsMatch
        '
        Me.tsMatch.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.tsMatch.BackColor = System.Drawing.Color.Transparent
        Me.tsMatch.BoxWidth = CType(150, Long)
        Me.tsMatch.LabelWidth = CType(120, Long)
        Me.tsMatch.Location = New System.Drawing.Point(247, 51)
        Me.tsMatch.MaxLength = 40
        Me.tsMatch.Name = "tsMatch"
        Me.tsMatch.SelectionLength = 0
        Me.tsMatch.SelectionStart = 0
        Me.tsMatch.Size = New System.Drawing.Size(270, 20)
        Me.tsMatch.TabIndex = 0
        Me.tsMatch.Text = Nothing
        Me.tsMatch.TextLabel = "Match #:"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.tsTimeOutLength)
        Me.TabPage5.Controls.Add(Me.chkSaveWindowState)
        Me.TabPage5.Controls.Add(Me.cdsPeriodDirection)
        Me.TabPage5.Controls.Add(Me.tsRecoveryTime)
        Me.TabPage5.Controls.Add(Me.tsInjuryTime)
        Me.TabPage5.Controls.Add(Me.Label9)
        Me.TabPage5.Controls.Add(Me.Label10)
        Me.TabPage5.Controls.Add(Me.tsBloodTime)
        Me.TabPage5.Controls.Add(Me.tsPeriodLength2)
        Me.TabPage5.Controls.Add(Me.tsPeriodLength7)
        Me.TabPage5.Controls.Add(Me.tsPeriodLength3)
        Me.TabPage5.Controls.Add(Me.tsPeriodLength4)
        Me.TabPage5.Controls.Add(Me.tsPeriodLength6)
        Me.TabPage5.Controls.Add(Me.tsPeriodLength5)
        Me.TabPage5.Controls.Add(Me.tsPeriodLength8)
        Me.TabPage5.Controls.Add(Me.tsPeriodLength9)
        Me.TabPage5.Controls.Add(Me.Label5)
        Me.TabPage5.Controls.Add(Me.dsDigitType)
        Me.TabPage5.Controls.Add(Me.chkShowControlScreen)
        Me.TabPage5.Controls.Add(Me.Label4)
        Me.TabPage5.Controls.Add(Me.Label3)
        Me.TabPage5.Controls.Add(Me.tsPeriodLength1)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(765, 383)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Other Settings"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'tsTimeOutLength
        '
        Me.tsTimeOutLength.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.tsTimeOutLength.BackColor = System.Drawing.Color.Transparent
        Me.tsTimeOutLength.BoxWidthHours = CType(40, Long)
        Me.tsTimeOutLength.BoxWidthMinutes = CType(40, Long)
        Me.tsTimeOutLength.BoxWidthSeconds = CType(40, Long)
        Me.tsTimeOutLength.LabelWidth = CType(100, Long)
        Me.tsTimeOutLength.Location = New System.Drawing.Point(442, 340)
        Me.tsTimeOutLength.MaxHours = CType(0, Long)
        Me.tsTimeOutLength.MaxMinutes = CType(99, Long)
        Me.tsTimeOutLength.MaxSeconds = New Decimal(New Integer() {59, 0, 0, 0})
        Me.tsTimeOutLength.Name = "tsTimeOutLength"
        Me.tsTimeOutLength.Size = New System.Drawing.Size(190, 20)
        Me.tsTimeOutLength.TabIndex = 21
        Me.tsTimeOutLength.Time = System.TimeSpan.Parse("00:00:00")
        Me.tsTimeOutLength.TimeLabel = "Timeout length:"
        '
        'chkSaveWindowState
        '
        Me.chkSaveWindowState.AutoSize = True
        Me.chkSaveWindowState.Location = New System.Drawing.Point(94, 306)
        Me.chkSaveWindowState.Name = "chkSaveWindowState"
        Me.chkSaveWindowState.Size = New System.Drawing.Size(188, 17)
        Me.chkSaveWindowState.TabIndex = 7
        Me.chkSaveWindowState.Text = "Save size and position of windows"
        Me.chkSaveWindowState.UseVisualStyleBackColor = True
        '
        'cdsPeriodDirection
        '
        Me.cdsPeriodDirection.BackColor = System.Drawing.Color.Transparent
        Me.cdsPeriodDirection.BoxWidth = CType(70, Long)
        Me.cdsPeriodDirection.ClockDirectionLabel = "Clock direction:"
        Me.cdsPeriodDirection.ClockDirectionSetting = MD.Timing.TimeKeeper.CountDirectionEnum.Down
        Me.cdsPeriodDirection.LabelWidth = CType(100, Long)
        Me.cdsPeriodDirection.Location = New System.Drawing.Point(435, 28)
        Me.cdsPeriodDirection.Name = "cdsPeriodDirection"
        Me.cdsPeriodDirection.Size = New System.Drawing.Size(170, 21)
        Me.cdsPeriodDirection.TabIndex = 8
        '
        'tsRecoveryTime
        '
        Me.tsRecoveryTime.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.tsRecoveryTime.BackColor = System.Drawing.Color.Transparent
        Me.tsRecoveryTime.BoxWidthHours = CType(40, Long)
        Me.tsRecoveryTime.BoxWidthMinutes = CType(40, Long)
        Me.tsRecoveryTime.BoxWidthSeconds = CType(40, Long)
        Me.tsRecoveryTime.LabelWidth = CType(95, Long)
        Me.tsRecoveryTime.Location = New System.Drawing.Point(94, 214)
        Me.tsRecoveryTime.MaxHours = CType(0, Long)
        Me.tsRecoveryTime.MaxMinutes = CType(99, Long)
        Me.tsRecoveryTime.MaxSeconds = New Decimal(New Integer() {59, 0, 0, 0})
        Me.tsRecoveryTime.Name = "tsRecoveryTime"
        Me.tsRecoveryTime.Size = New System.Drawing.Size(185, 20)
        Me.tsRecoveryTime.TabIndex = 5
        Me.tsRecoveryTime.Time = System.TimeSpan.Parse("00:00:00")
        Me.tsRecoveryTime.TimeLabel = "Recovery Time:"
        '
        'tsInjuryTime
        '
        Me.tsInjuryTime.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.tsInjuryTime.BackColor = System.Drawing.Color.Transparent
        Me.tsInjuryTime.BoxWidthHours = CType(40, Long)
        Me.tsInjuryTime.BoxWidthMinutes = CType(40, Long)
        Me.tsInjuryTime.BoxWidthSeconds = CType(40, Long)
        Me.tsInjuryTime.LabelWidth = CType(95, Long)
        Me.tsInjuryTime.Location = New System.Drawing.Point(94, 188)
        Me.tsInjuryTime.MaxHours = CType(0, Long)
        Me.tsInjuryTime.MaxMinutes = CType(99, Long)
        Me.tsInjuryTime.MaxSeconds = New Decimal(New Integer() {59, 0, 0, 0})
        Me.tsInjuryTime.Name = "tsInjuryTime"
        Me.tsInjuryTime.Size = New System.Drawing.Size(185, 20)
        Me.tsInjuryTime.TabIndex = 4
        Me.tsInjuryTime.Time = System.TimeSpan.Parse("00:00:00")
        Me.tsInjuryTime.TimeLabel = "Injury Time:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(233, 146)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(56, 13)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Seconds"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(182, 146)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(51, 13)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Minutes"
        '
        'tsBloodTime
        '
        Me.tsBloodTime.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.tsBloodTime.BackColor = System.Drawing.Color.Transparent
        Me.tsBloodTime.BoxWidthHours = CType(40, Long)
        Me.tsBloodTime.BoxWidthMinutes = CType(40, Long)
        Me.tsBloodTime.BoxWidthSeconds = CType(40, Long)
        Me.tsBloodTime.LabelWidth = CType(95, Long)
        Me.tsBloodTime.Location = New System.Drawing.Point(94, 162)
        Me.tsBloodTime.MaxHours = CType(0, Long)
        Me.tsBloodTime.MaxMinutes = CType(99, Long)
        Me.tsBloodTime.MaxSeconds = New Decimal(New Integer() {59, 0, 0, 0})
        Me.tsBloodTime.Name = "tsBloodTime"
        Me.tsBloodTime.Size = New System.Drawing.Size(185, 20)
        Me.tsBloodTime.TabIndex = 3
        Me.tsBloodTime.Time = System.TimeSpan.Parse("00:00:00")
        Me.tsBloodTime.TimeLabel = "Blood Time:"
        '
        'tsPeriodLength2
        '
        Me.tsPeriodLength2.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.tsPeriodLength2.BackColor = System.Drawing.Color.Transparent
        Me.tsPeriodLength2.BoxWidthHours = CType(40, Long)
        Me.tsPeriodLength2.BoxWidthMinutes = CType(40, Long)
        Me.tsPeriodLength2.BoxWidthSeconds = CType(40, Long)
        Me.tsPeriodLength2.LabelWidth = CType(75, Long)
        Me.tsPeriodLength2.Location = New System.Drawing.Point(467, 115)
        Me.tsPeriodLength2.MaxHours = CType(0, Long)
        Me.tsPeriodLength2.MaxMinutes = CType(99, Long)
        Me.tsPeriodLength2.MaxSeconds = New Decimal(New Integer() {59, 0, 0, 0})
        Me.tsPeriodLength2.Name = "tsPeriodLength2"
        Me.tsPeriodLength2.Size = New System.Drawing.Size(165, 20)
        Me.tsPeriodLength2.TabIndex = 13
        Me.tsPeriodLength2.Time = System.TimeSpan.Parse("00:00:00")
        Me.tsPeriodLength2.TimeLabel = "Period 2:"
        '
        'tsPeriodLength7
        '
        Me.tsPeriodLength7.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.tsPeriodLength7.BackColor = System.Drawing.Color.Transparent
        Me.tsPeriodLength7.BoxWidthHours = CType(40, Long)
        Me.tsPeriodLength7.BoxWidthMinutes = CType(40, Long)
        Me.tsPeriodLength7.BoxWidthSeconds = CType(40, Long)
        Me.tsPeriodLength7.LabelWidth = CType(75, Long)
        Me.tsPeriodLength7.Location = New System.Drawing.Point(467, 245)
        Me.tsPeriodLength7.MaxHours = CType(0, Long)
        Me.tsPeriodLength7.MaxMinutes = CType(99, Long)
        Me.tsPeriodLength7.MaxSeconds = New Decimal(New Integer() {59, 0, 0, 0})
        Me.tsPeriodLength7.Name = "tsPeriodLength7"
        Me.tsPeriodLength7.Size = New System.Drawing.Size(165, 20)
        Me.tsPeriodLength7.TabIndex = 18
        Me.tsPeriodLength7.Time = System.TimeSpan.Parse("00:00:00")
        Me.tsPeriodLength7.TimeLabel = "Period 7:"
        '
        'tsPeriodLength3
        '
        Me.tsPeriodLength3.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.tsPeriodLength3.BackColor = System.Drawing.Color.Transparent
        Me.tsPeriodLength3.BoxWidthHours = CType(40, Long)
        Me.tsPeriodLength3.BoxWidthMinutes = CType(40, Long)
        Me.tsPeriodLength3.BoxWidthSeconds = CType(40, Long)
        Me.tsPeriodLength3.LabelWidth = CType(75, Long)
        Me.tsPeriodLength3.Location = New System.Drawing.Point(467, 141)
        Me.tsPeriodLength3.MaxHours = CType(0, Long)
        Me.tsPeriodLength3.MaxMinutes = CType(99, Long)
        Me.tsPeriodLength3.MaxSeconds = New Decimal(New Integer() {59, 0, 0, 0})
        Me.tsPeriodLength3.Name = "tsPeriodLength3"
        Me.tsPeriodLength3.Size = New System.Drawing.Size(165, 20)
        Me.tsPeriodLength3.TabIndex = 14
        Me.tsPeriodLength3.Time = System.TimeSpan.Parse("00:00:00")
        Me.tsPeriodLength3.TimeLabel = "Period 3:"
        '
        'tsPeriodLength4
        '
        Me.tsPeriodLength4.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.tsPeriodLength4.BackColor = System.Drawing.Color.Transparent
        Me.tsPeriodLength4.BoxWidthHours = CType(40, Long)
        Me.tsPeriodLength4.BoxWidthMinutes = CType(40, Long)
        Me.tsPeriodLength4.BoxWidthSeconds = CType(40, Long)
        Me.tsPeriodLength4.LabelWidth = CType(75, Long)
        Me.tsPeriodLength4.Location = New System.Drawing.Point(467, 167)
        Me.tsPeriodLength4.MaxHours = CType(0, Long)
        Me.tsPeriodLength4.MaxMinutes = CType(99, Long)
        Me.tsPeriodLength4.MaxSeconds = New Decimal(New Integer() {59, 0, 0, 0})
        Me.tsPeriodLength4.Name = "tsPeriodLength4"
        Me.tsPeriodLength4.Size = New System.Drawing.Size(165, 20)
        Me.tsPeriodLength4.TabIndex = 15
        Me.tsPeriodLength4.Time = System.TimeSpan.Parse("00:00:00")
        Me.tsPeriodLength4.TimeLabel = "Period 4:"
        '
        'tsPeriodLength6
        '
        Me.tsPeriodLength6.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.tsPeriodLength6.BackColor = System.Drawing.Color.Transparent
        Me.tsPeriodLength6.BoxWidthHours = CType(40, Long)
        Me.tsPeriodLength6.BoxWidthMinutes = CType(40, Long)
        Me.tsPeriodLength6.BoxWidthSeconds = CType(40, Long)
        Me.tsPeriodLength6.LabelWidth = CType(75, Long)
        Me.tsPeriodLength6.Location = New System.Drawing.Point(467, 219)
        Me.tsPeriodLength6.MaxHours = CType(0, Long)
        Me.tsPeriodLength6.MaxMinutes = CType(99, Long)
        Me.tsPeriodLength6.MaxSeconds = New Decimal(New Integer() {59, 0, 0, 0})
        Me.tsPeriodLength6.Name = "tsPeriodLength6"
        Me.tsPeriodLength6.Size = New System.Drawing.Size(165, 20)
        Me.tsPeriodLength6.TabIndex = 17
        Me.tsPeriodLength6.Time = System.TimeSpan.Parse("00:00:00")
        Me.tsPeriodLength6.TimeLabel = "Period 6:"
        '
        'tsPeriodLength5
        '
        Me.tsPeriodLength5.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.tsPeriodLength5.BackColor = System.Drawing.Color.Transparent
        Me.tsPeriodLength5.BoxWidthHours = CType(40, Long)
        Me.tsPeriodLength5.BoxWidthMinutes = CType(40, Long)
        Me.tsPeriodLength5.BoxWidthSeconds = CType(40, Long)
        Me.tsPeriodLength5.LabelWidth = CType(75, Long)
        Me.tsPeriodLength5.Location = New System.Drawing.Point(467, 193)
        Me.tsPeriodLength5.MaxHours = CType(0, Long)
        Me.tsPeriodLength5.MaxMinutes = CType(99, Long)
        Me.tsPeriodLength5.MaxSeconds = New Decimal(New Integer() {59, 0, 0, 0})
        Me.tsPeriodLength5.Name = "tsPeriodLength5"
        Me.tsPeriodLength5.Size = New System.Drawing.Size(165, 20)
        Me.tsPeriodLength5.TabIndex = 16
        Me.tsPeriodLength5.Time = System.TimeSpan.Parse("00:00:00")
        Me.tsPeriodLength5.TimeLabel = "Period 5:"
        '
        'tsPeriodLength8
        '
        Me.tsPeriodLength8.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.tsPeriodLength8.BackColor = System.Drawing.Color.Transparent
        Me.tsPeriodLength8.BoxWidthHours = CType(40, Long)
        Me.tsPeriodLength8.BoxWidthMinutes = CType(40, Long)
        Me.tsPeriodLength8.BoxWidthSeconds = CType(40, Long)
        Me.tsPeriodLength8.LabelWidth = CType(75, Long)
        Me.tsPeriodLength8.Location = New System.Drawing.Point(467, 271)
        Me.tsPeriodLength8.MaxHours = CType(0, Long)
        Me.tsPeriodLength8.MaxMinutes = CType(99, Long)
        Me.tsPeriodLength8.MaxSeconds = New Decimal(New Integer() {59, 0, 0, 0})
        Me.tsPeriodLength8.Name = "tsPeriodLength8"
        Me.tsPeriodLength8.Size = New System.Drawing.Size(165, 20)
        Me.tsPeriodLength8.TabIndex = 19
        Me.tsPeriodLength8.Time = System.TimeSpan.Parse("00:00:00")
        Me.tsPeriodLength8.TimeLabel = "Period 8:"
        '
        'tsPeriodLength9
        '
        Me.tsPeriodLength9.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.tsPeriodLength9.BackColor = System.Drawing.Color.Transparent
        Me.tsPeriodLength9.BoxWidthHours = CType(40, Long)
        Me.tsPeriodLength9.BoxWidthMinutes = CType(40, Long)
        Me.tsPeriodLength9.BoxWidthSeconds = CType(40, Long)
        Me.tsPeriodLength9.LabelWidth = CType(75, Long)
        Me.tsPeriodLength9.Location = New System.Drawing.Point(467, 297)
        Me.tsPeriodLength9.MaxHours = CType(0, Long)
        Me.tsPeriodLength9.MaxMinutes = CType(99, Long)
        Me.tsPeriodLength9.MaxSeconds = New Decimal(New Integer() {59, 0, 0, 0})
        Me.tsPeriodLength9.Name = "tsPeriodLength9"
        Me.tsPeriodLength9.Size = New System.Drawing.Size(165, 20)
        Me.tsPeriodLength9.TabIndex = 20
        Me.tsPeriodLength9.Time = System.TimeSpan.Parse("00:00:00")
        Me.tsPeriodLength9.TimeLabel = "Period 9:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(432, 70)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(92, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Period lengths:"
        '
        'dsDigitType
        '
        Me.dsDigitType.BackColor = System.Drawing.Color.Transparent
        Me.dsDigitType.BoxWidth = CType(120, Long)
        Me.dsDigitType.DigitSize = CType(45, Long)
        Me.dsDigitType.DigitTypeLabel = "Digit type:"
        Me.dsDigitType.DigitTypeSetting = MD.LED.LEDTypeEnum.Segments
        Me.dsDigitType.Location = New System.Drawing.Point(94, 56)
        Me.dsDigitType.Name = "dsDigitType"
        Me.dsDigitType.Size = New System.Drawing.Size(158, 55)
        Me.dsDigitType.TabIndex = 0
        '
        'chkShowControlScreen
        '
        Me.chkShowControlScreen.AutoSize = True
        Me.chkShowControlScreen.Location = New System.Drawing.Point(94, 283)
        Me.chkShowControlScreen.Name = "chkShowControlScreen"
        Me.chkShowControlScreen.Size = New System.Drawing.Size(123, 17)
        Me.chkShowControlScreen.TabIndex = 6
        Me.chkShowControlScreen.Text = "Show control screen"
        Me.chkShowControlScreen.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(586, 70)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 13)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Seconds"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(535, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Minutes"
        '
        'tsPeriodLength1
        '
        Me.tsPeriodLength1.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.tsPeriodLength1.BackColor = System.Drawing.Color.Transparent
        Me.tsPeriodLength1.BoxWidthHours = CType(40, Long)
        Me.tsPeriodLength1.BoxWidthMinutes = CType(40, Long)
        Me.tsPeriodLength1.BoxWidthSeconds = CType(40, Long)
        Me.tsPeriodLength1.LabelWidth = CType(75, Long)
        Me.tsPeriodLength1.Location = New System.Drawing.Point(467, 89)
        Me.tsPeriodLength1.MaxHours = CType(0, Long)
        Me.tsPeriodLength1.MaxMinutes = CType(99, Long)
        Me.tsPeriodLength1.MaxSeconds = New Decimal(New Integer() {59, 0, 0, 0})
        Me.tsPeriodLength1.Name = "tsPeriodLength1"
        Me.tsPeriodLength1.Size = New System.Drawing.Size(165, 20)
        Me.tsPeriodLength1.TabIndex = 12
        Me.tsPeriodLength1.Time = System.TimeSpan.Parse("00:00:00")
        Me.tsPeriodLength1.TimeLabel = "Period 1:"
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(625, 435)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 1
        Me.btnOk.Text = "OK"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(706, 435)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'PrintForm1
        '
        Me.PrintForm1.DocumentName = "document"
        Me.PrintForm1.Form = Me
        Me.PrintForm1.PrintAction = System.Drawing.Printing.PrintAction.PrintToPrinter
        Me.PrintForm1.PrinterSettings = CType(resources.GetObject("PrintForm1.PrinterSettings"), System.Drawing.Printing.PrinterSettings)
        Me.PrintForm1.PrintFileName = Nothing
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'frmOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(797, 470)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Options - Wrestling Collegiate Scoreboard"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.udSelectedThickness, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents btnResetKeys As System.Windows.Forms.Button
    Friend WithEvents ksBuzzer As MD.Options.KeySelect
    Friend WithEvents ksPeriodPlus1 As MD.Options.KeySelect
    Friend WithEvents ksResetMatch As MD.Options.KeySelect
    Friend WithEvents ksVisitorPlus1 As MD.Options.KeySelect
    Friend WithEvents ksHomePlus1 As MD.Options.KeySelect
    Friend WithEvents ksResetPeriodClock As MD.Options.KeySelect
    Friend WithEvents ksStartStopPeriodClock As MD.Options.KeySelect
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents udSelectedThickness As System.Windows.Forms.NumericUpDown
    Friend WithEvents csSelectedElement As MD.Options.ColorSelect
    Friend WithEvents csPeriodTime As MD.Options.ColorSelect
    Friend WithEvents csMatchNumber As MD.Options.ColorSelect
    Friend WithEvents csScoresHome As MD.Options.ColorSelect
    Friend WithEvents csNumberBackground As MD.Options.ColorSelect
    Friend WithEvents csText As MD.Options.ColorSelect
    Friend WithEvents csScoresVisitor As MD.Options.ColorSelect
    Friend WithEvents csBackground As MD.Options.ColorSelect
    Friend WithEvents btnResetColors As System.Windows.Forms.Button
    Friend WithEvents tsPlayerNameVisitor As MD.Options.TextSelect
    Friend WithEvents tsPlayerNameHome As MD.Options.TextSelect
    Friend WithEvents tsTeamNameVisitor As MD.Options.TextSelect
    Friend WithEvents tsTeamNameHome As MD.Options.TextSelect
    Friend WithEvents ssEndOfPeriod As MD.Options.SoundSelect
    Friend WithEvents ssBuzzer As MD.Options.SoundSelect
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents tsPeriodLength7 As MD.Options.TimeSelect
    Friend WithEvents tsPeriodLength3 As MD.Options.TimeSelect
    Friend WithEvents tsPeriodLength4 As MD.Options.TimeSelect
    Friend WithEvents tsPeriodLength6 As MD.Options.TimeSelect
    Friend WithEvents tsPeriodLength5 As MD.Options.TimeSelect
    Friend WithEvents tsPeriodLength8 As MD.Options.TimeSelect
    Friend WithEvents tsPeriodLength9 As MD.Options.TimeSelect
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dsDigitType As MD.Options.DigitTypeSelect
    Friend WithEvents chkShowControlScreen As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tsPeriodLength1 As MD.Options.TimeSelect
    Friend WithEvents tsPeriodLength2 As MD.Options.TimeSelect
    Friend WithEvents ksRecoveryHome As MD.Options.KeySelect
    Friend WithEvents ksInjuryHome As MD.Options.KeySelect
    Friend WithEvents ksBloodHome As MD.Options.KeySelect
    Friend WithEvents ksRecoveryVisitor As MD.Options.KeySelect
    Friend WithEvents ksInjuryVisitor As MD.Options.KeySelect
    Friend WithEvents ksBloodVisitor As MD.Options.KeySelect
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tsRecoveryTime As MD.Options.TimeSelect
    Friend WithEvents tsInjuryTime As MD.Options.TimeSelect
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents tsBloodTime As MD.Options.TimeSelect
    Friend WithEvents ksNoAdvantage As MD.Options.KeySelect
    Friend WithEvents ksShowHideInjury As MD.Options.KeySelect
    Friend WithEvents ksGameClockSwitch As MD.Options.KeySelect
    Friend WithEvents cdsPeriodDirection As MD.Options.ClockDirectionSelect
    Friend WithEvents btnPrintForm As System.Windows.Forms.Button
    Friend WithEvents PrintForm1 As Microsoft.VisualBasic.PowerPacks.Printing.PrintForm
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents chkSaveWindowState As System.Windows.Forms.CheckBox
    Friend WithEvents ksTimeOut As MD.Options.KeySelect
    Friend WithEvents ssEndOfTimeout As MD.Options.SoundSelect
    Friend WithEvents tsTimeOutLength As MD.Options.TimeSelect
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents tsRecoveryTimeLabel As MD.Options.TextSelect
    Friend WithEvents tsInjuryTimeLabel As MD.Options.TextSelect
    Friend WithEvents tsBloodTimeLabel As MD.Options.TextSelect
    Friend WithEvents tsTimeAdvantage As MD.Options.TextSelect
    Friend WithEvents tsWeight As MD.Options.TextSelect
    Friend WithEvents tsPeriod As MD.Options.TextSelect
    Friend WithEvents tsMatch As MD.Options.TextSelect
    Friend WithEvents btnResetAllText As System.Windows.Forms.Button

End Class
