<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucInjury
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

    'Required by the Control Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.lblRecoveryTime = New System.Windows.Forms.Label
        Me.lblInjuryTime = New System.Windows.Forms.Label
        Me.lblBloodTime = New System.Windows.Forms.Label
        Me.ledtRecoveryV = New MD.LED.LEDTime
        Me.ledtInjuryV = New MD.LED.LEDTime
        Me.ledtBloodV = New MD.LED.LEDTime
        Me.ledtRecoveryH = New MD.LED.LEDTime
        Me.ledtInjuryH = New MD.LED.LEDTime
        Me.ledtBloodH = New MD.LED.LEDTime
        Me.tmrInjuryClocks = New System.Windows.Forms.Timer(Me.components)
        Me.MyHighlight = New MD.Common.Highlight
        Me.SuspendLayout()
        '
        'lblRecoveryTime
        '
        Me.lblRecoveryTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 38.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRecoveryTime.ForeColor = System.Drawing.Color.White
        Me.lblRecoveryTime.Location = New System.Drawing.Point(134, 355)
        Me.lblRecoveryTime.Name = "lblRecoveryTime"
        Me.lblRecoveryTime.Size = New System.Drawing.Size(684, 60)
        Me.lblRecoveryTime.TabIndex = 17
        Me.lblRecoveryTime.Text = "Recovery Time"
        Me.lblRecoveryTime.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblRecoveryTime.UseMnemonic = False
        '
        'lblInjuryTime
        '
        Me.lblInjuryTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 38.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInjuryTime.ForeColor = System.Drawing.Color.White
        Me.lblInjuryTime.Location = New System.Drawing.Point(134, 179)
        Me.lblInjuryTime.Name = "lblInjuryTime"
        Me.lblInjuryTime.Size = New System.Drawing.Size(684, 60)
        Me.lblInjuryTime.TabIndex = 16
        Me.lblInjuryTime.Text = "Injury Time"
        Me.lblInjuryTime.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblInjuryTime.UseMnemonic = False
        '
        'lblBloodTime
        '
        Me.lblBloodTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 38.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBloodTime.ForeColor = System.Drawing.Color.White
        Me.lblBloodTime.Location = New System.Drawing.Point(134, 3)
        Me.lblBloodTime.Name = "lblBloodTime"
        Me.lblBloodTime.Size = New System.Drawing.Size(684, 60)
        Me.lblBloodTime.TabIndex = 15
        Me.lblBloodTime.Text = "Blood Time"
        Me.lblBloodTime.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblBloodTime.UseMnemonic = False
        '
        'ledtRecoveryV
        '
        Me.ledtRecoveryV.BackColor = System.Drawing.Color.Black
        Me.ledtRecoveryV.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.ledtRecoveryV.FontSize = 93
        Me.ledtRecoveryV.ForeColor = System.Drawing.Color.Red
        Me.ledtRecoveryV.Location = New System.Drawing.Point(550, 422)
        Me.ledtRecoveryV.Name = "ledtRecoveryV"
        Me.ledtRecoveryV.PaddingHoriz = 5
        Me.ledtRecoveryV.PaddingSeparator = 10
        Me.ledtRecoveryV.PaddingVertical = 5
        Me.ledtRecoveryV.Parts = New Long() {CType(99, Long), CType(99, Long)}
        Me.ledtRecoveryV.SeparatorColor = System.Drawing.Color.White
        Me.ledtRecoveryV.ShowSeparators = True
        Me.ledtRecoveryV.Size = New System.Drawing.Size(268, 103)
        Me.ledtRecoveryV.Spacing = 10
        Me.ledtRecoveryV.TabIndex = 5
        Me.ledtRecoveryV.Text = "2:00"
        Me.ledtRecoveryV.TextMode = MD.LED.LEDTime.TextModeEnum.Interpreted
        '
        'ledtInjuryV
        '
        Me.ledtInjuryV.BackColor = System.Drawing.Color.Black
        Me.ledtInjuryV.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.ledtInjuryV.FontSize = 93
        Me.ledtInjuryV.ForeColor = System.Drawing.Color.Red
        Me.ledtInjuryV.Location = New System.Drawing.Point(550, 246)
        Me.ledtInjuryV.Name = "ledtInjuryV"
        Me.ledtInjuryV.PaddingHoriz = 5
        Me.ledtInjuryV.PaddingSeparator = 10
        Me.ledtInjuryV.PaddingVertical = 5
        Me.ledtInjuryV.Parts = New Long() {CType(99, Long), CType(99, Long)}
        Me.ledtInjuryV.SeparatorColor = System.Drawing.Color.White
        Me.ledtInjuryV.ShowSeparators = True
        Me.ledtInjuryV.Size = New System.Drawing.Size(268, 103)
        Me.ledtInjuryV.Spacing = 10
        Me.ledtInjuryV.TabIndex = 3
        Me.ledtInjuryV.Text = "1:30"
        Me.ledtInjuryV.TextMode = MD.LED.LEDTime.TextModeEnum.Interpreted
        '
        'ledtBloodV
        '
        Me.ledtBloodV.BackColor = System.Drawing.Color.Black
        Me.ledtBloodV.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.ledtBloodV.FontSize = 93
        Me.ledtBloodV.ForeColor = System.Drawing.Color.Red
        Me.ledtBloodV.Location = New System.Drawing.Point(550, 69)
        Me.ledtBloodV.Name = "ledtBloodV"
        Me.ledtBloodV.PaddingHoriz = 5
        Me.ledtBloodV.PaddingSeparator = 10
        Me.ledtBloodV.PaddingVertical = 5
        Me.ledtBloodV.Parts = New Long() {CType(99, Long), CType(99, Long)}
        Me.ledtBloodV.SeparatorColor = System.Drawing.Color.White
        Me.ledtBloodV.ShowSeparators = True
        Me.ledtBloodV.Size = New System.Drawing.Size(268, 103)
        Me.ledtBloodV.Spacing = 10
        Me.ledtBloodV.TabIndex = 1
        Me.ledtBloodV.Text = "5:00"
        Me.ledtBloodV.TextMode = MD.LED.LEDTime.TextModeEnum.Interpreted
        '
        'ledtRecoveryH
        '
        Me.ledtRecoveryH.BackColor = System.Drawing.Color.Black
        Me.ledtRecoveryH.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.ledtRecoveryH.FontSize = 93
        Me.ledtRecoveryH.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ledtRecoveryH.Location = New System.Drawing.Point(134, 422)
        Me.ledtRecoveryH.Name = "ledtRecoveryH"
        Me.ledtRecoveryH.PaddingHoriz = 5
        Me.ledtRecoveryH.PaddingSeparator = 10
        Me.ledtRecoveryH.PaddingVertical = 5
        Me.ledtRecoveryH.Parts = New Long() {CType(99, Long), CType(99, Long)}
        Me.ledtRecoveryH.SeparatorColor = System.Drawing.Color.White
        Me.ledtRecoveryH.ShowSeparators = True
        Me.ledtRecoveryH.Size = New System.Drawing.Size(268, 103)
        Me.ledtRecoveryH.Spacing = 10
        Me.ledtRecoveryH.TabIndex = 4
        Me.ledtRecoveryH.Text = "2:00"
        Me.ledtRecoveryH.TextMode = MD.LED.LEDTime.TextModeEnum.Interpreted
        '
        'ledtInjuryH
        '
        Me.ledtInjuryH.BackColor = System.Drawing.Color.Black
        Me.ledtInjuryH.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.ledtInjuryH.FontSize = 93
        Me.ledtInjuryH.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ledtInjuryH.Location = New System.Drawing.Point(134, 246)
        Me.ledtInjuryH.Name = "ledtInjuryH"
        Me.ledtInjuryH.PaddingHoriz = 5
        Me.ledtInjuryH.PaddingSeparator = 10
        Me.ledtInjuryH.PaddingVertical = 5
        Me.ledtInjuryH.Parts = New Long() {CType(99, Long), CType(99, Long)}
        Me.ledtInjuryH.SeparatorColor = System.Drawing.Color.White
        Me.ledtInjuryH.ShowSeparators = True
        Me.ledtInjuryH.Size = New System.Drawing.Size(268, 103)
        Me.ledtInjuryH.Spacing = 10
        Me.ledtInjuryH.TabIndex = 2
        Me.ledtInjuryH.Text = "1:30"
        Me.ledtInjuryH.TextMode = MD.LED.LEDTime.TextModeEnum.Interpreted
        '
        'ledtBloodH
        '
        Me.ledtBloodH.BackColor = System.Drawing.Color.Black
        Me.ledtBloodH.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.ledtBloodH.FontSize = 93
        Me.ledtBloodH.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ledtBloodH.Location = New System.Drawing.Point(134, 69)
        Me.ledtBloodH.Name = "ledtBloodH"
        Me.ledtBloodH.PaddingHoriz = 5
        Me.ledtBloodH.PaddingSeparator = 10
        Me.ledtBloodH.PaddingVertical = 5
        Me.ledtBloodH.Parts = New Long() {CType(99, Long), CType(99, Long)}
        Me.ledtBloodH.SeparatorColor = System.Drawing.Color.White
        Me.ledtBloodH.ShowSeparators = True
        Me.ledtBloodH.Size = New System.Drawing.Size(268, 103)
        Me.ledtBloodH.Spacing = 10
        Me.ledtBloodH.TabIndex = 0
        Me.ledtBloodH.Text = "5:00"
        Me.ledtBloodH.TextMode = MD.LED.LEDTime.TextModeEnum.Interpreted
        '
        'tmrInjuryClocks
        '
        Me.tmrInjuryClocks.Enabled = True
        Me.tmrInjuryClocks.Interval = 50
        '
        'MyHighlight
        '
        Me.MyHighlight.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyHighlight.HideHighlight = False
        Me.MyHighlight.Location = New System.Drawing.Point(428, 251)
        Me.MyHighlight.Name = "MyHighlight"
        Me.MyHighlight.Size = New System.Drawing.Size(96, 30)
        Me.MyHighlight.TabIndex = 68
        Me.MyHighlight.TabStop = False
        Me.MyHighlight.Thickness = CType(0, Long)
        Me.MyHighlight.ThicknessProportion = 1.0!
        '
        'ucInjury
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Controls.Add(Me.MyHighlight)
        Me.Controls.Add(Me.lblRecoveryTime)
        Me.Controls.Add(Me.lblInjuryTime)
        Me.Controls.Add(Me.lblBloodTime)
        Me.Controls.Add(Me.ledtRecoveryV)
        Me.Controls.Add(Me.ledtInjuryV)
        Me.Controls.Add(Me.ledtBloodV)
        Me.Controls.Add(Me.ledtRecoveryH)
        Me.Controls.Add(Me.ledtInjuryH)
        Me.Controls.Add(Me.ledtBloodH)
        Me.Name = "ucInjury"
        Me.Size = New System.Drawing.Size(952, 532)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblRecoveryTime As System.Windows.Forms.Label
    Friend WithEvents lblInjuryTime As System.Windows.Forms.Label
    Friend WithEvents lblBloodTime As System.Windows.Forms.Label
    Friend WithEvents ledtRecoveryV As MD.LED.LEDTime
    Friend WithEvents ledtInjuryV As MD.LED.LEDTime
    Friend WithEvents ledtBloodV As MD.LED.LEDTime
    Friend WithEvents ledtRecoveryH As MD.LED.LEDTime
    Friend WithEvents ledtInjuryH As MD.LED.LEDTime
    Friend WithEvents ledtBloodH As MD.LED.LEDTime
    Friend WithEvents tmrInjuryClocks As System.Windows.Forms.Timer
    Friend WithEvents MyHighlight As MD.Common.Highlight

End Class
