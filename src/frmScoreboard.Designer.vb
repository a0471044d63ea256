<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScoreboard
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmScoreboard))
        Me.tmrReg = New System.Windows.Forms.Timer(Me.components)
        Me.ScoreboardControl = New Wrestling_Scoreboard_Pro.ucScoreboard
        Me.InjuryControl = New Wrestling_Scoreboard_Pro.ucInjury
        Me.SuspendLayout()
        '
        'tmrReg
        '
        Me.tmrReg.Interval = 240000
        '
        'ScoreboardControl
        '
        Me.ScoreboardControl.Cursor = System.Windows.Forms.Cursors.Cross
        Me.ScoreboardControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ScoreboardControl.Location = New System.Drawing.Point(0, 0)
        Me.ScoreboardControl.Name = "ScoreboardControl"
        Me.ScoreboardControl.Size = New System.Drawing.Size(952, 532)
        Me.ScoreboardControl.TabIndex = 0
        '
        'InjuryControl
        '
        Me.InjuryControl.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.InjuryControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.InjuryControl.Location = New System.Drawing.Point(0, 0)
        Me.InjuryControl.Name = "InjuryControl"
        Me.InjuryControl.Size = New System.Drawing.Size(952, 532)
        Me.InjuryControl.TabIndex = 1
        Me.InjuryControl.Visible = False
        '
        'frmScoreboard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(952, 532)
        Me.Controls.Add(Me.ScoreboardControl)
        Me.Controls.Add(Me.InjuryControl)
        Me.Cursor = System.Windows.Forms.Cursors.Cross
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmScoreboard"
        Me.Text = "Scoreboard - Wrestling Collegiate Scoreboard"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tmrReg As System.Windows.Forms.Timer
    Friend WithEvents ScoreboardControl As Wrestling_Scoreboard_Pro.ucScoreboard
    Friend WithEvents InjuryControl As Wrestling_Scoreboard_Pro.ucInjury

End Class
