<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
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
        Me.lblSession = New System.Windows.Forms.Label
        Me.SessionSetting = New System.Windows.Forms.NumericUpDown
        Me.lblBreak = New System.Windows.Forms.Label
        Me.BreakSetting = New System.Windows.Forms.NumericUpDown
        Me.lblBigBreak = New System.Windows.Forms.Label
        Me.BigBreakSetting = New System.Windows.Forms.NumericUpDown
        Me.chkTickingSoundsOn = New System.Windows.Forms.CheckBox
        Me.chkFadeOutTicking = New System.Windows.Forms.CheckBox
        Me.chkAlarmSoundsOn = New System.Windows.Forms.CheckBox
        Me.chkBeepSoundsOn = New System.Windows.Forms.CheckBox
        CType(Me.SessionSetting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BreakSetting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BigBreakSetting, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblSession
        '
        Me.lblSession.Location = New System.Drawing.Point(12, 14)
        Me.lblSession.Name = "lblSession"
        Me.lblSession.Size = New System.Drawing.Size(110, 13)
        Me.lblSession.TabIndex = 0
        Me.lblSession.Text = "Session (minutes)"
        '
        'SessionSetting
        '
        Me.SessionSetting.Location = New System.Drawing.Point(128, 12)
        Me.SessionSetting.Name = "SessionSetting"
        Me.SessionSetting.Size = New System.Drawing.Size(50, 20)
        Me.SessionSetting.TabIndex = 1
        Me.SessionSetting.Value = New Decimal(New Integer() {25, 0, 0, 0})
        '
        'lblBreak
        '
        Me.lblBreak.Location = New System.Drawing.Point(12, 40)
        Me.lblBreak.Name = "lblBreak"
        Me.lblBreak.Size = New System.Drawing.Size(110, 13)
        Me.lblBreak.TabIndex = 2
        Me.lblBreak.Text = "Break (minutes)"
        '
        'BreakSetting
        '
        Me.BreakSetting.Location = New System.Drawing.Point(128, 38)
        Me.BreakSetting.Name = "BreakSetting"
        Me.BreakSetting.Size = New System.Drawing.Size(50, 20)
        Me.BreakSetting.TabIndex = 3
        Me.BreakSetting.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'lblBigBreak
        '
        Me.lblBigBreak.Location = New System.Drawing.Point(12, 66)
        Me.lblBigBreak.Name = "lblBigBreak"
        Me.lblBigBreak.Size = New System.Drawing.Size(110, 13)
        Me.lblBigBreak.TabIndex = 4
        Me.lblBigBreak.Text = "Big break (minutes)"
        '
        'BigBreakSetting
        '
        Me.BigBreakSetting.Location = New System.Drawing.Point(128, 64)
        Me.BigBreakSetting.Name = "BigBreakSetting"
        Me.BigBreakSetting.Size = New System.Drawing.Size(50, 20)
        Me.BigBreakSetting.TabIndex = 5
        Me.BigBreakSetting.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'chkTickingSoundsOn
        '
        Me.chkTickingSoundsOn.Checked = True
        Me.chkTickingSoundsOn.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTickingSoundsOn.Location = New System.Drawing.Point(12, 92)
        Me.chkTickingSoundsOn.Name = "chkTickingSoundsOn"
        Me.chkTickingSoundsOn.Size = New System.Drawing.Size(166, 17)
        Me.chkTickingSoundsOn.TabIndex = 6
        Me.chkTickingSoundsOn.Text = "Ticking sounds"
        '
        'chkFadeOutTicking
        '
        Me.chkFadeOutTicking.Location = New System.Drawing.Point(12, 115)
        Me.chkFadeOutTicking.Name = "chkFadeOutTicking"
        Me.chkFadeOutTicking.Size = New System.Drawing.Size(166, 17)
        Me.chkFadeOutTicking.TabIndex = 7
        Me.chkFadeOutTicking.Text = "Fade out ticking"
        '
        'chkAlarmSoundsOn
        '
        Me.chkAlarmSoundsOn.Checked = True
        Me.chkAlarmSoundsOn.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAlarmSoundsOn.Location = New System.Drawing.Point(12, 138)
        Me.chkAlarmSoundsOn.Name = "chkAlarmSoundsOn"
        Me.chkAlarmSoundsOn.Size = New System.Drawing.Size(166, 17)
        Me.chkAlarmSoundsOn.TabIndex = 8
        Me.chkAlarmSoundsOn.Text = "Alarm sounds"
        '
        'chkBeepSoundsOn
        '
        Me.chkBeepSoundsOn.Location = New System.Drawing.Point(12, 161)
        Me.chkBeepSoundsOn.Name = "chkBeepSoundsOn"
        Me.chkBeepSoundsOn.Size = New System.Drawing.Size(166, 17)
        Me.chkBeepSoundsOn.TabIndex = 9
        Me.chkBeepSoundsOn.Text = "Beep sounds"
        '
        'frmSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(190, 190)
        Me.Controls.Add(Me.chkBeepSoundsOn)
        Me.Controls.Add(Me.chkAlarmSoundsOn)
        Me.Controls.Add(Me.chkFadeOutTicking)
        Me.Controls.Add(Me.chkTickingSoundsOn)
        Me.Controls.Add(Me.BigBreakSetting)
        Me.Controls.Add(Me.lblBigBreak)
        Me.Controls.Add(Me.BreakSetting)
        Me.Controls.Add(Me.lblBreak)
        Me.Controls.Add(Me.SessionSetting)
        Me.Controls.Add(Me.lblSession)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.Name = "frmSettings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Settings"
        CType(Me.SessionSetting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BreakSetting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BigBreakSetting, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblSession As System.Windows.Forms.Label
    Friend WithEvents SessionSetting As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblBreak As System.Windows.Forms.Label
    Friend WithEvents BreakSetting As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblBigBreak As System.Windows.Forms.Label
    Friend WithEvents BigBreakSetting As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkTickingSoundsOn As System.Windows.Forms.CheckBox
    Friend WithEvents chkFadeOutTicking As System.Windows.Forms.CheckBox
    Friend WithEvents chkAlarmSoundsOn As System.Windows.Forms.CheckBox
    Friend WithEvents chkBeepSoundsOn As System.Windows.Forms.CheckBox

End Class
