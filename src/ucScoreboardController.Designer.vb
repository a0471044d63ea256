<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucScoreboardController
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.lblCreatedBy = New System.Windows.Forms.Label()
        Me.lblTeamNameVisitor = New System.Windows.Forms.Label()
        Me.lednMatchNumber = New MD.LED.LEDNumber()
        Me.lednWeight = New MD.LED.LEDNumber()
        Me.lednTeamScoreVisitor = New MD.LED.LEDNumber()
        Me.lednTeamScoreHome = New MD.LED.LEDNumber()
        Me.lednPeriod = New MD.LED.LEDNumber()
        Me.lednPlayerScoreVisitor = New MD.LED.LEDNumber()
        Me.lednPlayerScoreHome = New MD.LED.LEDNumber()
        Me.ledtPeriodTime = New MD.LED.LEDTime()
        Me.lblTimeAdvantage = New System.Windows.Forms.Label()
        Me.lblTeamNameHome = New System.Windows.Forms.Label()
        Me.lblWeight = New System.Windows.Forms.Label()
        Me.lblPeriod = New System.Windows.Forms.Label()
        Me.lblMatchNumber = New System.Windows.Forms.Label()
        Me.lblPlayerNameVisitor = New System.Windows.Forms.Label()
        Me.lblPlayerNameHome = New System.Windows.Forms.Label()
        Me.ledtTimeAdvantage = New MD.LED.LEDTime()
        Me.btnScoreHomePlus1 = New System.Windows.Forms.Button()
        Me.btnScoreVisitorPlus1 = New System.Windows.Forms.Button()
        Me.btnPeriodPlus1 = New System.Windows.Forms.Button()
        Me.btnPeriodMinus1 = New System.Windows.Forms.Button()
        Me.btnPeriodClockReset = New System.Windows.Forms.Button()
        Me.btnPeriodClockStartStop = New System.Windows.Forms.Button()
        Me.btnResetMatch = New System.Windows.Forms.Button()
        Me.btnTeamScoreHomeMinus1 = New System.Windows.Forms.Button()
        Me.btnTeamScoreHomePlus1 = New System.Windows.Forms.Button()
        Me.btnTeamScoreVisitorMinus1 = New System.Windows.Forms.Button()
        Me.btnTeamScoreVisitorPlus1 = New System.Windows.Forms.Button()
        Me.shpTimeAdvantageHome = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.shpTimeAdvantageVisitor = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.tsPeriodTime = New MD.Options.TimeSelect()
        Me.btnPeriodTimeSet = New System.Windows.Forms.Button()
        Me.btnTimeAdvantageSetH = New System.Windows.Forms.Button()
        Me.tsTimeAdvantage = New MD.Options.TimeSelect()
        Me.btnTimeAdvantageSetV = New System.Windows.Forms.Button()
        Me.btnScoreHomeMinus1 = New System.Windows.Forms.Button()
        Me.btnScoreVisitorMinus1 = New System.Windows.Forms.Button()
        Me.MyHighlight = New MD.Common.Highlight()
        Me.btnShowInjury = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.lblTimeout = New System.Windows.Forms.Label()
        Me.btnTimeOut = New System.Windows.Forms.Button()
        Me.btnGameClock = New System.Windows.Forms.Button()
        Me.btnOptions = New System.Windows.Forms.Button()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.btnBuzzer = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblCreatedBy
        '
        Me.lblCreatedBy.AutoSize = True
        Me.lblCreatedBy.BackColor = System.Drawing.Color.Transparent
        Me.lblCreatedBy.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreatedBy.ForeColor = System.Drawing.Color.White
        Me.lblCreatedBy.Location = New System.Drawing.Point(327, 161)
        Me.lblCreatedBy.Name = "lblCreatedBy"
        Me.lblCreatedBy.Size = New System.Drawing.Size(206, 20)
        Me.lblCreatedBy.TabIndex = 54
        Me.lblCreatedBy.Text = "www.vendor-site.example"
        Me.lblCreatedBy.UseMnemonic = False
        '
        'lblTeamNameVisitor
        '
        Me.lblTeamNameVisitor.BackColor = System.Drawing.Color.Transparent
        Me.lblTeamNameVisitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeamNameVisitor.ForeColor = System.Drawing.Color.White
        Me.lblTeamNameVisitor.Location = New System.Drawing.Point(664, 346)
        Me.lblTeamNameVisitor.Name = "lblTeamNameVisitor"
        Me.lblTeamNameVisitor.Size = New System.Drawing.Size(257, 38)
        Me.lblTeamNameVisitor.TabIndex = 53
        Me.lblTeamNameVisitor.Text = "Visitor Teamg"
        Me.lblTeamNameVisitor.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblTeamNameVisitor.UseMnemonic = False
        '
        'lednMatchNumber
        '
        Me.lednMatchNumber.BackColor = System.Drawing.Color.Black
        Me.lednMatchNumber.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.lednMatchNumber.FontDigitFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lednMatchNumber.FontSize = 100
        Me.lednMatchNumber.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lednMatchNumber.Location = New System.Drawing.Point(37, 225)
        Me.lednMatchNumber.MaxValue = CType(9999, Long)
        Me.lednMatchNumber.Name = "lednMatchNumber"
        Me.lednMatchNumber.PaddingHoriz = 5
        Me.lednMatchNumber.PaddingVertical = 5
        Me.lednMatchNumber.Size = New System.Drawing.Size(264, 110)
        Me.lednMatchNumber.Spacing = 10
        Me.lednMatchNumber.TabIndex = 3
        Me.lednMatchNumber.Text = "8"
        '
        'lednWeight
        '
        Me.lednWeight.BackColor = System.Drawing.Color.Black
        Me.lednWeight.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.lednWeight.FontDigitFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lednWeight.FontSize = 100
        Me.lednWeight.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lednWeight.Location = New System.Drawing.Point(716, 225)
        Me.lednWeight.MaxValue = CType(999, Long)
        Me.lednWeight.Name = "lednWeight"
        Me.lednWeight.PaddingHoriz = 5
        Me.lednWeight.PaddingVertical = 5
        Me.lednWeight.Size = New System.Drawing.Size(198, 110)
        Me.lednWeight.Spacing = 10
        Me.lednWeight.TabIndex = 5
        Me.lednWeight.Text = "8"
        '
        'lednTeamScoreVisitor
        '
        Me.lednTeamScoreVisitor.BackColor = System.Drawing.Color.Black
        Me.lednTeamScoreVisitor.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.lednTeamScoreVisitor.FontDigitFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lednTeamScoreVisitor.FontSize = 95
        Me.lednTeamScoreVisitor.ForeColor = System.Drawing.Color.Red
        Me.lednTeamScoreVisitor.Location = New System.Drawing.Point(763, 389)
        Me.lednTeamScoreVisitor.MaxValue = CType(199, Long)
        Me.lednTeamScoreVisitor.Name = "lednTeamScoreVisitor"
        Me.lednTeamScoreVisitor.PaddingHoriz = 5
        Me.lednTeamScoreVisitor.PaddingVertical = 5
        Me.lednTeamScoreVisitor.Size = New System.Drawing.Size(147, 105)
        Me.lednTeamScoreVisitor.Spacing = 10
        Me.lednTeamScoreVisitor.TabIndex = 8
        Me.lednTeamScoreVisitor.Text = "8"
        '
        'lednTeamScoreHome
        '
        Me.lednTeamScoreHome.BackColor = System.Drawing.Color.Black
        Me.lednTeamScoreHome.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.lednTeamScoreHome.FontDigitFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lednTeamScoreHome.FontSize = 95
        Me.lednTeamScoreHome.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lednTeamScoreHome.Location = New System.Drawing.Point(44, 389)
        Me.lednTeamScoreHome.MaxValue = CType(199, Long)
        Me.lednTeamScoreHome.Name = "lednTeamScoreHome"
        Me.lednTeamScoreHome.PaddingHoriz = 5
        Me.lednTeamScoreHome.PaddingVertical = 5
        Me.lednTeamScoreHome.Size = New System.Drawing.Size(147, 105)
        Me.lednTeamScoreHome.Spacing = 10
        Me.lednTeamScoreHome.TabIndex = 6
        Me.lednTeamScoreHome.Text = "8"
        '
        'lednPeriod
        '
        Me.lednPeriod.BackColor = System.Drawing.Color.Black
        Me.lednPeriod.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.lednPeriod.FontDigitFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lednPeriod.FontSize = 80
        Me.lednPeriod.ForeColor = System.Drawing.Color.Yellow
        Me.lednPeriod.Location = New System.Drawing.Point(449, 231)
        Me.lednPeriod.MaxValue = CType(9, Long)
        Me.lednPeriod.Name = "lednPeriod"
        Me.lednPeriod.PaddingHoriz = 5
        Me.lednPeriod.PaddingVertical = 5
        Me.lednPeriod.Size = New System.Drawing.Size(54, 90)
        Me.lednPeriod.Spacing = 10
        Me.lednPeriod.TabIndex = 4
        Me.lednPeriod.Text = "8"
        '
        'lednPlayerScoreVisitor
        '
        Me.lednPlayerScoreVisitor.BackColor = System.Drawing.Color.Black
        Me.lednPlayerScoreVisitor.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.lednPlayerScoreVisitor.FontDigitFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lednPlayerScoreVisitor.FontSize = 115
        Me.lednPlayerScoreVisitor.ForeColor = System.Drawing.Color.Red
        Me.lednPlayerScoreVisitor.Location = New System.Drawing.Point(778, 46)
        Me.lednPlayerScoreVisitor.MaxValue = CType(99, Long)
        Me.lednPlayerScoreVisitor.Name = "lednPlayerScoreVisitor"
        Me.lednPlayerScoreVisitor.PaddingHoriz = 5
        Me.lednPlayerScoreVisitor.PaddingVertical = 5
        Me.lednPlayerScoreVisitor.Size = New System.Drawing.Size(148, 125)
        Me.lednPlayerScoreVisitor.Spacing = 10
        Me.lednPlayerScoreVisitor.TabIndex = 2
        Me.lednPlayerScoreVisitor.Text = "8"
        '
        'lednPlayerScoreHome
        '
        Me.lednPlayerScoreHome.BackColor = System.Drawing.Color.Black
        Me.lednPlayerScoreHome.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.lednPlayerScoreHome.FontDigitFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lednPlayerScoreHome.FontSize = 115
        Me.lednPlayerScoreHome.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lednPlayerScoreHome.Location = New System.Drawing.Point(27, 46)
        Me.lednPlayerScoreHome.MaxValue = CType(99, Long)
        Me.lednPlayerScoreHome.Name = "lednPlayerScoreHome"
        Me.lednPlayerScoreHome.PaddingHoriz = 5
        Me.lednPlayerScoreHome.PaddingVertical = 5
        Me.lednPlayerScoreHome.Size = New System.Drawing.Size(148, 125)
        Me.lednPlayerScoreHome.Spacing = 10
        Me.lednPlayerScoreHome.TabIndex = 0
        Me.lednPlayerScoreHome.Text = "8"
        '
        'ledtPeriodTime
        '
        Me.ledtPeriodTime.BackColor = System.Drawing.Color.Black
        Me.ledtPeriodTime.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.ledtPeriodTime.FontDigitFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ledtPeriodTime.FontSize = 100
        Me.ledtPeriodTime.ForeColor = System.Drawing.Color.Yellow
        Me.ledtPeriodTime.Location = New System.Drawing.Point(288, 11)
        Me.ledtPeriodTime.Name = "ledtPeriodTime"
        Me.ledtPeriodTime.PaddingHoriz = 5
        Me.ledtPeriodTime.PaddingSeparator = 10
        Me.ledtPeriodTime.PaddingVertical = 5
        Me.ledtPeriodTime.Parts = New Long() {CType(99, Long), CType(99, Long)}
        Me.ledtPeriodTime.SeparatorColor = System.Drawing.Color.White
        Me.ledtPeriodTime.ShowSeparators = True
        Me.ledtPeriodTime.Size = New System.Drawing.Size(285, 110)
        Me.ledtPeriodTime.Spacing = 10
        Me.ledtPeriodTime.TabIndex = 1
        Me.ledtPeriodTime.Text = "99:59"
        Me.ledtPeriodTime.TextMode = MD.LED.LEDTime.TextModeEnum.Interpreted
        '
        'lblTimeAdvantage
        '
        Me.lblTimeAdvantage.BackColor = System.Drawing.Color.Transparent
        Me.lblTimeAdvantage.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeAdvantage.ForeColor = System.Drawing.Color.White
        Me.lblTimeAdvantage.Location = New System.Drawing.Point(359, 329)
        Me.lblTimeAdvantage.Name = "lblTimeAdvantage"
        Me.lblTimeAdvantage.Size = New System.Drawing.Size(235, 33)
        Me.lblTimeAdvantage.TabIndex = 52
        Me.lblTimeAdvantage.Text = "Time Advantage"
        Me.lblTimeAdvantage.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblTimeAdvantage.UseMnemonic = False
        '
        'lblTeamNameHome
        '
        Me.lblTeamNameHome.BackColor = System.Drawing.Color.Transparent
        Me.lblTeamNameHome.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeamNameHome.ForeColor = System.Drawing.Color.White
        Me.lblTeamNameHome.Location = New System.Drawing.Point(31, 346)
        Me.lblTeamNameHome.Name = "lblTeamNameHome"
        Me.lblTeamNameHome.Size = New System.Drawing.Size(257, 38)
        Me.lblTeamNameHome.TabIndex = 51
        Me.lblTeamNameHome.Text = "Home Teamg"
        Me.lblTeamNameHome.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblTeamNameHome.UseMnemonic = False
        '
        'lblWeight
        '
        Me.lblWeight.BackColor = System.Drawing.Color.Transparent
        Me.lblWeight.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWeight.ForeColor = System.Drawing.Color.White
        Me.lblWeight.Location = New System.Drawing.Point(716, 183)
        Me.lblWeight.Name = "lblWeight"
        Me.lblWeight.Size = New System.Drawing.Size(198, 38)
        Me.lblWeight.TabIndex = 50
        Me.lblWeight.Text = "Weight"
        Me.lblWeight.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblWeight.UseMnemonic = False
        '
        'lblPeriod
        '
        Me.lblPeriod.BackColor = System.Drawing.Color.Transparent
        Me.lblPeriod.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPeriod.ForeColor = System.Drawing.Color.White
        Me.lblPeriod.Location = New System.Drawing.Point(321, 188)
        Me.lblPeriod.Name = "lblPeriod"
        Me.lblPeriod.Size = New System.Drawing.Size(311, 38)
        Me.lblPeriod.TabIndex = 49
        Me.lblPeriod.Text = "Period"
        Me.lblPeriod.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblPeriod.UseMnemonic = False
        '
        'lblMatchNumber
        '
        Me.lblMatchNumber.BackColor = System.Drawing.Color.Transparent
        Me.lblMatchNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMatchNumber.ForeColor = System.Drawing.Color.White
        Me.lblMatchNumber.Location = New System.Drawing.Point(37, 183)
        Me.lblMatchNumber.Name = "lblMatchNumber"
        Me.lblMatchNumber.Size = New System.Drawing.Size(264, 38)
        Me.lblMatchNumber.TabIndex = 48
        Me.lblMatchNumber.Text = "Match #"
        Me.lblMatchNumber.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMatchNumber.UseMnemonic = False
        '
        'lblPlayerNameVisitor
        '
        Me.lblPlayerNameVisitor.BackColor = System.Drawing.Color.Transparent
        Me.lblPlayerNameVisitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlayerNameVisitor.ForeColor = System.Drawing.Color.White
        Me.lblPlayerNameVisitor.Location = New System.Drawing.Point(684, 4)
        Me.lblPlayerNameVisitor.Name = "lblPlayerNameVisitor"
        Me.lblPlayerNameVisitor.Size = New System.Drawing.Size(262, 38)
        Me.lblPlayerNameVisitor.TabIndex = 47
        Me.lblPlayerNameVisitor.Text = "Visitor Contenderg"
        Me.lblPlayerNameVisitor.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblPlayerNameVisitor.UseMnemonic = False
        '
        'lblPlayerNameHome
        '
        Me.lblPlayerNameHome.BackColor = System.Drawing.Color.Transparent
        Me.lblPlayerNameHome.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlayerNameHome.ForeColor = System.Drawing.Color.White
        Me.lblPlayerNameHome.Location = New System.Drawing.Point(15, 4)
        Me.lblPlayerNameHome.Name = "lblPlayerNameHome"
        Me.lblPlayerNameHome.Size = New System.Drawing.Size(262, 38)
        Me.lblPlayerNameHome.TabIndex = 46
        Me.lblPlayerNameHome.Text = "Home Contender"
        Me.lblPlayerNameHome.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblPlayerNameHome.UseMnemonic = False
        '
        'ledtTimeAdvantage
        '
        Me.ledtTimeAdvantage.BackColor = System.Drawing.Color.Black
        Me.ledtTimeAdvantage.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.ledtTimeAdvantage.FontDigitFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ledtTimeAdvantage.FontSize = 80
        Me.ledtTimeAdvantage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ledtTimeAdvantage.Location = New System.Drawing.Point(359, 368)
        Me.ledtTimeAdvantage.Name = "ledtTimeAdvantage"
        Me.ledtTimeAdvantage.PaddingHoriz = 5
        Me.ledtTimeAdvantage.PaddingSeparator = 10
        Me.ledtTimeAdvantage.PaddingVertical = 5
        Me.ledtTimeAdvantage.Parts = New Long() {CType(99, Long), CType(99, Long)}
        Me.ledtTimeAdvantage.SeparatorColor = System.Drawing.Color.White
        Me.ledtTimeAdvantage.ShowSeparators = True
        Me.ledtTimeAdvantage.Size = New System.Drawing.Size(235, 90)
        Me.ledtTimeAdvantage.Spacing = 10
        Me.ledtTimeAdvantage.TabIndex = 7
        Me.ledtTimeAdvantage.Text = "99.9 "
        Me.ledtTimeAdvantage.TextMode = MD.LED.LEDTime.TextModeEnum.Interpreted
        '
        'btnScoreHomePlus1
        '
        Me.btnScoreHomePlus1.Location = New System.Drawing.Point(181, 46)
        Me.btnScoreHomePlus1.Name = "btnScoreHomePlus1"
        Me.btnScoreHomePlus1.Size = New System.Drawing.Size(75, 45)
        Me.btnScoreHomePlus1.TabIndex = 55
        Me.btnScoreHomePlus1.TabStop = False
        Me.btnScoreHomePlus1.Text = "+ 1"
        Me.btnScoreHomePlus1.UseVisualStyleBackColor = True
        '
        'btnScoreVisitorPlus1
        '
        Me.btnScoreVisitorPlus1.Location = New System.Drawing.Point(697, 45)
        Me.btnScoreVisitorPlus1.Name = "btnScoreVisitorPlus1"
        Me.btnScoreVisitorPlus1.Size = New System.Drawing.Size(75, 45)
        Me.btnScoreVisitorPlus1.TabIndex = 56
        Me.btnScoreVisitorPlus1.TabStop = False
        Me.btnScoreVisitorPlus1.Text = "+ 1"
        Me.btnScoreVisitorPlus1.UseVisualStyleBackColor = True
        '
        'btnPeriodPlus1
        '
        Me.btnPeriodPlus1.Location = New System.Drawing.Point(509, 228)
        Me.btnPeriodPlus1.Name = "btnPeriodPlus1"
        Me.btnPeriodPlus1.Size = New System.Drawing.Size(75, 45)
        Me.btnPeriodPlus1.TabIndex = 57
        Me.btnPeriodPlus1.TabStop = False
        Me.btnPeriodPlus1.Text = "+ 1"
        Me.btnPeriodPlus1.UseVisualStyleBackColor = True
        '
        'btnPeriodMinus1
        '
        Me.btnPeriodMinus1.Location = New System.Drawing.Point(509, 279)
        Me.btnPeriodMinus1.Name = "btnPeriodMinus1"
        Me.btnPeriodMinus1.Size = New System.Drawing.Size(75, 45)
        Me.btnPeriodMinus1.TabIndex = 58
        Me.btnPeriodMinus1.TabStop = False
        Me.btnPeriodMinus1.Text = "- 1"
        Me.btnPeriodMinus1.UseVisualStyleBackColor = True
        '
        'btnPeriodClockReset
        '
        Me.btnPeriodClockReset.BackColor = System.Drawing.Color.Transparent
        Me.btnPeriodClockReset.Location = New System.Drawing.Point(579, 57)
        Me.btnPeriodClockReset.Name = "btnPeriodClockReset"
        Me.btnPeriodClockReset.Size = New System.Drawing.Size(87, 40)
        Me.btnPeriodClockReset.TabIndex = 60
        Me.btnPeriodClockReset.TabStop = False
        Me.btnPeriodClockReset.Text = "Reset Clock"
        Me.btnPeriodClockReset.UseVisualStyleBackColor = True
        '
        'btnPeriodClockStartStop
        '
        Me.btnPeriodClockStartStop.BackColor = System.Drawing.Color.Transparent
        Me.btnPeriodClockStartStop.Location = New System.Drawing.Point(579, 11)
        Me.btnPeriodClockStartStop.Name = "btnPeriodClockStartStop"
        Me.btnPeriodClockStartStop.Size = New System.Drawing.Size(87, 40)
        Me.btnPeriodClockStartStop.TabIndex = 61
        Me.btnPeriodClockStartStop.TabStop = False
        Me.btnPeriodClockStartStop.Text = "Start/Stop Clock"
        Me.btnPeriodClockStartStop.UseVisualStyleBackColor = True
        '
        'btnResetMatch
        '
        Me.btnResetMatch.Location = New System.Drawing.Point(480, 491)
        Me.btnResetMatch.Name = "btnResetMatch"
        Me.btnResetMatch.Size = New System.Drawing.Size(80, 33)
        Me.btnResetMatch.TabIndex = 62
        Me.btnResetMatch.TabStop = False
        Me.btnResetMatch.Text = "New Match"
        Me.btnResetMatch.UseVisualStyleBackColor = True
        '
        'btnTeamScoreHomeMinus1
        '
        Me.btnTeamScoreHomeMinus1.Location = New System.Drawing.Point(197, 440)
        Me.btnTeamScoreHomeMinus1.Name = "btnTeamScoreHomeMinus1"
        Me.btnTeamScoreHomeMinus1.Size = New System.Drawing.Size(75, 45)
        Me.btnTeamScoreHomeMinus1.TabIndex = 64
        Me.btnTeamScoreHomeMinus1.TabStop = False
        Me.btnTeamScoreHomeMinus1.Text = "- 1"
        Me.btnTeamScoreHomeMinus1.UseVisualStyleBackColor = True
        '
        'btnTeamScoreHomePlus1
        '
        Me.btnTeamScoreHomePlus1.Location = New System.Drawing.Point(197, 389)
        Me.btnTeamScoreHomePlus1.Name = "btnTeamScoreHomePlus1"
        Me.btnTeamScoreHomePlus1.Size = New System.Drawing.Size(75, 45)
        Me.btnTeamScoreHomePlus1.TabIndex = 63
        Me.btnTeamScoreHomePlus1.TabStop = False
        Me.btnTeamScoreHomePlus1.Text = "+ 1"
        Me.btnTeamScoreHomePlus1.UseVisualStyleBackColor = True
        '
        'btnTeamScoreVisitorMinus1
        '
        Me.btnTeamScoreVisitorMinus1.Location = New System.Drawing.Point(682, 440)
        Me.btnTeamScoreVisitorMinus1.Name = "btnTeamScoreVisitorMinus1"
        Me.btnTeamScoreVisitorMinus1.Size = New System.Drawing.Size(75, 45)
        Me.btnTeamScoreVisitorMinus1.TabIndex = 66
        Me.btnTeamScoreVisitorMinus1.TabStop = False
        Me.btnTeamScoreVisitorMinus1.Text = "- 1"
        Me.btnTeamScoreVisitorMinus1.UseVisualStyleBackColor = True
        '
        'btnTeamScoreVisitorPlus1
        '
        Me.btnTeamScoreVisitorPlus1.Location = New System.Drawing.Point(682, 389)
        Me.btnTeamScoreVisitorPlus1.Name = "btnTeamScoreVisitorPlus1"
        Me.btnTeamScoreVisitorPlus1.Size = New System.Drawing.Size(75, 45)
        Me.btnTeamScoreVisitorPlus1.TabIndex = 65
        Me.btnTeamScoreVisitorPlus1.TabStop = False
        Me.btnTeamScoreVisitorPlus1.Text = "+ 1"
        Me.btnTeamScoreVisitorPlus1.UseVisualStyleBackColor = True
        '
        'shpTimeAdvantageHome
        '
        Me.shpTimeAdvantageHome.FillColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.shpTimeAdvantageHome.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.shpTimeAdvantageHome.Location = New System.Drawing.Point(312, 335)
        Me.shpTimeAdvantageHome.Name = "shpTimeAdvantageHome"
        Me.shpTimeAdvantageHome.SelectionColor = System.Drawing.Color.Transparent
        Me.shpTimeAdvantageHome.Size = New System.Drawing.Size(40, 25)
        '
        'shpTimeAdvantageVisitor
        '
        Me.shpTimeAdvantageVisitor.FillColor = System.Drawing.Color.Red
        Me.shpTimeAdvantageVisitor.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.shpTimeAdvantageVisitor.Location = New System.Drawing.Point(600, 335)
        Me.shpTimeAdvantageVisitor.Name = "shpTimeAdvantageVisitor"
        Me.shpTimeAdvantageVisitor.SelectionColor = System.Drawing.Color.Transparent
        Me.shpTimeAdvantageVisitor.Size = New System.Drawing.Size(40, 25)
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.shpTimeAdvantageVisitor, Me.shpTimeAdvantageHome})
        Me.ShapeContainer1.Size = New System.Drawing.Size(952, 532)
        Me.ShapeContainer1.TabIndex = 68
        Me.ShapeContainer1.TabStop = False
        '
        'tsPeriodTime
        '
        Me.tsPeriodTime.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.tsPeriodTime.BackColor = System.Drawing.Color.Transparent
        Me.tsPeriodTime.BoxWidthHours = CType(40, Long)
        Me.tsPeriodTime.BoxWidthMinutes = CType(40, Long)
        Me.tsPeriodTime.BoxWidthSeconds = CType(50, Long)
        Me.tsPeriodTime.ForeColor = System.Drawing.Color.White
        Me.tsPeriodTime.LabelFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.tsPeriodTime.LabelWidth = CType(80, Long)
        Me.tsPeriodTime.Location = New System.Drawing.Point(290, 130)
        Me.tsPeriodTime.MaxHours = CType(0, Long)
        Me.tsPeriodTime.MaxMinutes = CType(99, Long)
        Me.tsPeriodTime.MaxSeconds = New Decimal(New Integer() {599, 0, 0, 65536})
        Me.tsPeriodTime.Name = "tsPeriodTime"
        Me.tsPeriodTime.SecondsDecimals = CType(1, Byte)
        Me.tsPeriodTime.Size = New System.Drawing.Size(180, 20)
        Me.tsPeriodTime.TabIndex = 69
        Me.tsPeriodTime.TabStop = False
        Me.tsPeriodTime.Time = System.TimeSpan.Parse("00:00:00")
        Me.tsPeriodTime.TimeFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsPeriodTime.TimeLabel = "Period Time:"
        '
        'btnPeriodTimeSet
        '
        Me.btnPeriodTimeSet.BackColor = System.Drawing.Color.Transparent
        Me.btnPeriodTimeSet.Location = New System.Drawing.Point(474, 129)
        Me.btnPeriodTimeSet.Name = "btnPeriodTimeSet"
        Me.btnPeriodTimeSet.Size = New System.Drawing.Size(65, 23)
        Me.btnPeriodTimeSet.TabIndex = 70
        Me.btnPeriodTimeSet.TabStop = False
        Me.btnPeriodTimeSet.Text = "Set Time"
        Me.btnPeriodTimeSet.UseVisualStyleBackColor = True
        '
        'btnTimeAdvantageSetH
        '
        Me.btnTimeAdvantageSetH.Location = New System.Drawing.Point(493, 462)
        Me.btnTimeAdvantageSetH.Name = "btnTimeAdvantageSetH"
        Me.btnTimeAdvantageSetH.Size = New System.Drawing.Size(86, 23)
        Me.btnTimeAdvantageSetH.TabIndex = 72
        Me.btnTimeAdvantageSetH.TabStop = False
        Me.btnTimeAdvantageSetH.Text = "Set Ad Home"
        Me.btnTimeAdvantageSetH.UseVisualStyleBackColor = True
        '
        'tsTimeAdvantage
        '
        Me.tsTimeAdvantage.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.tsTimeAdvantage.BackColor = System.Drawing.Color.Transparent
        Me.tsTimeAdvantage.BoxWidthHours = CType(40, Long)
        Me.tsTimeAdvantage.BoxWidthMinutes = CType(40, Long)
        Me.tsTimeAdvantage.BoxWidthSeconds = CType(50, Long)
        Me.tsTimeAdvantage.ForeColor = System.Drawing.Color.White
        Me.tsTimeAdvantage.LabelFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.tsTimeAdvantage.LabelWidth = CType(105, Long)
        Me.tsTimeAdvantage.Location = New System.Drawing.Point(282, 463)
        Me.tsTimeAdvantage.MaxHours = CType(0, Long)
        Me.tsTimeAdvantage.MaxMinutes = CType(99, Long)
        Me.tsTimeAdvantage.MaxSeconds = New Decimal(New Integer() {599, 0, 0, 65536})
        Me.tsTimeAdvantage.Name = "tsTimeAdvantage"
        Me.tsTimeAdvantage.SecondsDecimals = CType(1, Byte)
        Me.tsTimeAdvantage.Size = New System.Drawing.Size(205, 20)
        Me.tsTimeAdvantage.TabIndex = 71
        Me.tsTimeAdvantage.TabStop = False
        Me.tsTimeAdvantage.Time = System.TimeSpan.Parse("00:00:00")
        Me.tsTimeAdvantage.TimeFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsTimeAdvantage.TimeLabel = "Time Advantage:"
        '
        'btnTimeAdvantageSetV
        '
        Me.btnTimeAdvantageSetV.Location = New System.Drawing.Point(585, 462)
        Me.btnTimeAdvantageSetV.Name = "btnTimeAdvantageSetV"
        Me.btnTimeAdvantageSetV.Size = New System.Drawing.Size(86, 23)
        Me.btnTimeAdvantageSetV.TabIndex = 73
        Me.btnTimeAdvantageSetV.TabStop = False
        Me.btnTimeAdvantageSetV.Text = "Set Ad Visitor"
        Me.btnTimeAdvantageSetV.UseVisualStyleBackColor = True
        '
        'btnScoreHomeMinus1
        '
        Me.btnScoreHomeMinus1.Location = New System.Drawing.Point(181, 97)
        Me.btnScoreHomeMinus1.Name = "btnScoreHomeMinus1"
        Me.btnScoreHomeMinus1.Size = New System.Drawing.Size(75, 45)
        Me.btnScoreHomeMinus1.TabIndex = 74
        Me.btnScoreHomeMinus1.TabStop = False
        Me.btnScoreHomeMinus1.Text = "- 1"
        Me.btnScoreHomeMinus1.UseVisualStyleBackColor = True
        '
        'btnScoreVisitorMinus1
        '
        Me.btnScoreVisitorMinus1.Location = New System.Drawing.Point(697, 96)
        Me.btnScoreVisitorMinus1.Name = "btnScoreVisitorMinus1"
        Me.btnScoreVisitorMinus1.Size = New System.Drawing.Size(75, 45)
        Me.btnScoreVisitorMinus1.TabIndex = 75
        Me.btnScoreVisitorMinus1.TabStop = False
        Me.btnScoreVisitorMinus1.Text = "- 1"
        Me.btnScoreVisitorMinus1.UseVisualStyleBackColor = True
        '
        'MyHighlight
        '
        Me.MyHighlight.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyHighlight.HideHighlight = False
        Me.MyHighlight.Location = New System.Drawing.Point(600, 190)
        Me.MyHighlight.Name = "MyHighlight"
        Me.MyHighlight.Size = New System.Drawing.Size(96, 30)
        Me.MyHighlight.TabIndex = 67
        Me.MyHighlight.TabStop = False
        Me.MyHighlight.Thickness = CType(0, Long)
        Me.MyHighlight.ThicknessProportion = 1.0!
        '
        'btnShowInjury
        '
        Me.btnShowInjury.Location = New System.Drawing.Point(566, 491)
        Me.btnShowInjury.Name = "btnShowInjury"
        Me.btnShowInjury.Size = New System.Drawing.Size(80, 33)
        Me.btnShowInjury.TabIndex = 76
        Me.btnShowInjury.TabStop = False
        Me.btnShowInjury.Text = "Injury"
        Me.btnShowInjury.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(652, 491)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(80, 33)
        Me.btnExit.TabIndex = 77
        Me.btnExit.TabStop = False
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'lblTimeout
        '
        Me.lblTimeout.AutoSize = True
        Me.lblTimeout.BackColor = System.Drawing.Color.Black
        Me.lblTimeout.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeout.ForeColor = System.Drawing.Color.Red
        Me.lblTimeout.Location = New System.Drawing.Point(543, 130)
        Me.lblTimeout.Name = "lblTimeout"
        Me.lblTimeout.Size = New System.Drawing.Size(30, 20)
        Me.lblTimeout.TabIndex = 118
        Me.lblTimeout.Text = "TO"
        Me.lblTimeout.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblTimeout.UseMnemonic = False
        Me.lblTimeout.Visible = False
        '
        'btnTimeOut
        '
        Me.btnTimeOut.BackColor = System.Drawing.Color.Transparent
        Me.btnTimeOut.Location = New System.Drawing.Point(579, 148)
        Me.btnTimeOut.Name = "btnTimeOut"
        Me.btnTimeOut.Size = New System.Drawing.Size(87, 23)
        Me.btnTimeOut.TabIndex = 117
        Me.btnTimeOut.TabStop = False
        Me.btnTimeOut.Text = "Timeout"
        Me.btnTimeOut.UseVisualStyleBackColor = True
        '
        'btnGameClock
        '
        Me.btnGameClock.BackColor = System.Drawing.Color.Transparent
        Me.btnGameClock.Location = New System.Drawing.Point(579, 103)
        Me.btnGameClock.Name = "btnGameClock"
        Me.btnGameClock.Size = New System.Drawing.Size(87, 40)
        Me.btnGameClock.TabIndex = 116
        Me.btnGameClock.TabStop = False
        Me.btnGameClock.Text = "Game / Clock"
        Me.btnGameClock.UseVisualStyleBackColor = True
        '
        'btnOptions
        '
        Me.btnOptions.BackColor = System.Drawing.Color.Transparent
        Me.btnOptions.Location = New System.Drawing.Point(308, 491)
        Me.btnOptions.Name = "btnOptions"
        Me.btnOptions.Size = New System.Drawing.Size(80, 33)
        Me.btnOptions.TabIndex = 120
        Me.btnOptions.TabStop = False
        Me.btnOptions.Text = "Options"
        Me.btnOptions.UseVisualStyleBackColor = True
        '
        'btnHelp
        '
        Me.btnHelp.BackColor = System.Drawing.Color.Transparent
        Me.btnHelp.Location = New System.Drawing.Point(220, 491)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(80, 33)
        Me.btnHelp.TabIndex = 119
        Me.btnHelp.TabStop = False
        Me.btnHelp.Text = "Help"
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'btnBuzzer
        '
        Me.btnBuzzer.BackColor = System.Drawing.Color.Transparent
        Me.btnBuzzer.Location = New System.Drawing.Point(394, 491)
        Me.btnBuzzer.Name = "btnBuzzer"
        Me.btnBuzzer.Size = New System.Drawing.Size(80, 33)
        Me.btnBuzzer.TabIndex = 121
        Me.btnBuzzer.TabStop = False
        Me.btnBuzzer.Text = "Buzzer"
        Me.btnBuzzer.UseVisualStyleBackColor = True
        '
        'ucScoreboardController
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Controls.Add(Me.btnBuzzer)
        Me.Controls.Add(Me.btnOptions)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.lblTimeout)
        Me.Controls.Add(Me.btnTimeOut)
        Me.Controls.Add(Me.btnGameClock)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnShowInjury)
        Me.Controls.Add(Me.btnScoreVisitorMinus1)
        Me.Controls.Add(Me.btnScoreHomeMinus1)
        Me.Controls.Add(Me.btnTimeAdvantageSetV)
        Me.Controls.Add(Me.btnTimeAdvantageSetH)
        Me.Controls.Add(Me.tsTimeAdvantage)
        Me.Controls.Add(Me.btnPeriodTimeSet)
        Me.Controls.Add(Me.tsPeriodTime)
        Me.Controls.Add(Me.MyHighlight)
        Me.Controls.Add(Me.btnTeamScoreVisitorMinus1)
        Me.Controls.Add(Me.btnTeamScoreVisitorPlus1)
        Me.Controls.Add(Me.btnTeamScoreHomeMinus1)
        Me.Controls.Add(Me.btnTeamScoreHomePlus1)
        Me.Controls.Add(Me.btnResetMatch)
        Me.Controls.Add(Me.btnPeriodClockStartStop)
        Me.Controls.Add(Me.btnPeriodClockReset)
        Me.Controls.Add(Me.btnPeriodMinus1)
        Me.Controls.Add(Me.btnPeriodPlus1)
        Me.Controls.Add(Me.btnScoreVisitorPlus1)
        Me.Controls.Add(Me.btnScoreHomePlus1)
        Me.Controls.Add(Me.lblCreatedBy)
        Me.Controls.Add(Me.lblTeamNameVisitor)
        Me.Controls.Add(Me.lednMatchNumber)
        Me.Controls.Add(Me.lednWeight)
        Me.Controls.Add(Me.lednTeamScoreVisitor)
        Me.Controls.Add(Me.lednTeamScoreHome)
        Me.Controls.Add(Me.lednPeriod)
        Me.Controls.Add(Me.lednPlayerScoreVisitor)
        Me.Controls.Add(Me.lednPlayerScoreHome)
        Me.Controls.Add(Me.ledtPeriodTime)
        Me.Controls.Add(Me.lblTimeAdvantage)
        Me.Controls.Add(Me.lblTeamNameHome)
        Me.Controls.Add(Me.lblWeight)
        Me.Controls.Add(Me.lblPeriod)
        Me.Controls.Add(Me.lblMatchNumber)
        Me.Controls.Add(Me.lblPlayerNameVisitor)
        Me.Controls.Add(Me.lblPlayerNameHome)
        Me.Controls.Add(Me.ledtTimeAdvantage)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Name = "ucScoreboardController"
        Me.Size = New System.Drawing.Size(952, 532)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblCreatedBy As System.Windows.Forms.Label
    Friend WithEvents lblTeamNameVisitor As System.Windows.Forms.Label
    Friend WithEvents lednMatchNumber As MD.LED.LEDNumber
    Friend WithEvents lednWeight As MD.LED.LEDNumber
    Friend WithEvents lednTeamScoreVisitor As MD.LED.LEDNumber
    Friend WithEvents lednTeamScoreHome As MD.LED.LEDNumber
    Friend WithEvents lednPeriod As MD.LED.LEDNumber
    Friend WithEvents lednPlayerScoreVisitor As MD.LED.LEDNumber
    Friend WithEvents lednPlayerScoreHome As MD.LED.LEDNumber
    Friend WithEvents ledtPeriodTime As MD.LED.LEDTime
    Friend WithEvents lblTimeAdvantage As System.Windows.Forms.Label
    Friend WithEvents lblTeamNameHome As System.Windows.Forms.Label
    Friend WithEvents lblWeight As System.Windows.Forms.Label
    Friend WithEvents lblPeriod As System.Windows.Forms.Label
    Friend WithEvents lblMatchNumber As System.Windows.Forms.Label
    Friend WithEvents lblPlayerNameVisitor As System.Windows.Forms.Label
    Friend WithEvents lblPlayerNameHome As System.Windows.Forms.Label
    Friend WithEvents ledtTimeAdvantage As MD.LED.LEDTime
    Friend WithEvents btnScoreHomePlus1 As System.Windows.Forms.Button
    Friend WithEvents btnScoreVisitorPlus1 As System.Windows.Forms.Button
    Friend WithEvents btnPeriodPlus1 As System.Windows.Forms.Button
    Friend WithEvents btnPeriodMinus1 As System.Windows.Forms.Button
    Friend WithEvents btnPeriodClockReset As System.Windows.Forms.Button
    Friend WithEvents btnPeriodClockStartStop As System.Windows.Forms.Button
    Friend WithEvents btnResetMatch As System.Windows.Forms.Button
    Friend WithEvents btnTeamScoreHomeMinus1 As System.Windows.Forms.Button
    Friend WithEvents btnTeamScoreHomePlus1 As System.Windows.Forms.Button
    Friend WithEvents btnTeamScoreVisitorMinus1 As System.Windows.Forms.Button
    Friend WithEvents btnTeamScoreVisitorPlus1 As System.Windows.Forms.Button
    Friend WithEvents MyHighlight As MD.Common.Highlight
    Friend WithEvents shpTimeAdvantageHome As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents shpTimeAdvantageVisitor As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents tsPeriodTime As MD.Options.TimeSelect
    Friend WithEvents btnPeriodTimeSet As System.Windows.Forms.Button
    Friend WithEvents btnTimeAdvantageSetH As System.Windows.Forms.Button
    Friend WithEvents tsTimeAdvantage As MD.Options.TimeSelect
    Friend WithEvents btnTimeAdvantageSetV As System.Windows.Forms.Button
    Friend WithEvents btnScoreHomeMinus1 As System.Windows.Forms.Button
    Friend WithEvents btnScoreVisitorMinus1 As System.Windows.Forms.Button
    Friend WithEvents btnShowInjury As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents lblTimeout As System.Windows.Forms.Label
    Friend WithEvents btnTimeOut As System.Windows.Forms.Button
    Friend WithEvents btnGameClock As System.Windows.Forms.Button
    Friend WithEvents btnOptions As System.Windows.Forms.Button
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents btnBuzzer As System.Windows.Forms.Button

End Class
