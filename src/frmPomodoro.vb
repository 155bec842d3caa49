''' <summary>
''' Runs a Pomodoro-style timer that cycles through four work sessions with three short breaks
''' between them, then a big break. Pressing Start moves to the next stage, reads that stage's
''' length in minutes from a shared settings form and records the start time. Each timer tick works
''' out the time left from the clock, minus the seconds spent paused, and shows it as mm:ss in a
''' label and the window title. When the time reaches zero, the tick calls the Start/Stop handler to
''' finish the stage. The button captions also serve as state, because the handlers branch on the
''' caption text, so those strings must match exactly.
''' </summary>
Public Class frmPomodoro
    ''' <summary>
    ''' Rows are indexed by Stage - 1. Column 0 is the suffix the tick adds to the title while
    ''' counting down, and column 1 is the title shown after a stage stops.
    ''' </summary>
    Dim NextStage(,) As String = { _
        {" (s1)", "1st break next"}, _
        {" (b1)", "2nd session next"}, _
        {" (2s)", "2nd break next"}, _
        {" (2b)", "3rd session next"}, _
        {" (3s)", "3rd break next"}, _
        {" (3b)", "4th session next"}, _
        {" (4s)", "big break next"}, _
        {" (bb)", "1st session next"}}

    Dim TimeAtStart, TimeatPauseStart As DateTime
    ''' <summary>
    ''' Whole seconds spent paused during the current stage. Stop clears it to zero, and Timer1_Tick
    ''' subtracts it from the wall-clock elapsed time.
    ''' </summary>
    Dim CumlPauseTime As Integer
    Dim Duration As TimeSpan
    ''' <summary>
    ''' The remaining-time fields keep their values from the last tick, and the Stop branch reads
    ''' them to tell whether the stage ran out or was stopped by hand.
    ''' </summary>
    Dim MinutesElapsed, SecondsElapsed, MinutesRemaining, SecondsRemaining, TargetSeconds As Int16
    ''' <summary>
    ''' Created once in Load and reused, so its controls keep their values for as long as this form
    ''' lives.
    ''' </summary>
    Dim frmSet As frmSettings
    Dim Stage As StageEnum
    ''' <summary>
    ''' Holds the label's original background, captured in Load so that Stop can undo the warning
    ''' colours.
    ''' </summary>
    Dim ControlColor As System.Drawing.Color
    Enum StageEnum As Short
        FirstSession = 1
        FirstBreak = 2
        SecondSession = 3
        SecondBreak = 4
        ThirdSession = 5
        ThirdBreak = 6
        FourthSession = 7
        BigBreak = 8
    End Enum


    Private Sub btnStartStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStartStop.Click
        Select Case btnStartStop.Text
            Case "Start"
                'start session
                If frmSet.chkTickingSoundsOn.Checked Then
                    ' Fade-out mode plays the clip once, while the other mode loops a single beat
                    ' until it is stopped.
                    If frmSet.chkFadeOutTicking.Checked Then
                        My.Computer.Audio.Play(My.Resources.clock4_fadeout_, AudioPlayMode.Background)
                    Else
                        My.Computer.Audio.Play(My.Resources.clock4_one_beat_only_for_repeating_, AudioPlayMode.BackgroundLoop)
                    End If
                End If

                ' Stage starts at 0, so the first Start gives FirstSession, and after BigBreak it
                ' wraps back to FirstSession.
                Stage += 1
                If Stage > StageEnum.BigBreak Then Stage = StageEnum.FirstSession

                Select Case Stage
                    Case StageEnum.FirstSession, StageEnum.SecondSession, StageEnum.ThirdSession, StageEnum.FourthSession
                        ' Converts the setting from minutes to seconds, so a setting of 25 gives
                        ' 1500.
                        TargetSeconds = Convert.ToInt32(frmSet.SessionSetting.Value) * 60
                    Case StageEnum.FirstBreak, StageEnum.SecondBreak, StageEnum.ThirdBreak
                        TargetSeconds = Convert.ToInt32(frmSet.BreakSetting.Value) * 60
                    Case StageEnum.BigBreak
                        TargetSeconds = Convert.ToInt32(frmSet.BigBreakSetting.Value) * 60
                End Select

                TimeAtStart = Now() ' record start time
                btnStartStop.Text = "Stop"
                btnStartStop.BackColor = Color.Red
                Timer1.Enabled = True
                btnPause.Enabled = True
                'disable settings
                frmSet.SessionSetting.Enabled = False
                frmSet.BreakSetting.Enabled = False
                frmSet.BigBreakSetting.Enabled = False

            Case "Stop"
                'reset stages and timer
                lblTimeLeft.BackColor = ControlColor

                ' This is true when Timer1_Tick reached zero and called this handler. It restores
                ' a minimized window so the end of the stage is seen.
                If MinutesRemaining <= 0 And SecondsRemaining <= 0 Then
                    'end of session sounds
                    If Me.WindowState = FormWindowState.Minimized Then
                        Me.WindowState = FormWindowState.Normal
                    End If

                    If frmSet.chkAlarmSoundsOn.CheckState = CheckState.Checked Then
                        My.Computer.Audio.Play(My.Resources.alarm_clock__short_, AudioPlayMode.Background)
                    ElseIf frmSet.chkBeepSoundsOn.CheckState = CheckState.Checked Then
                        My.Computer.Audio.Play(My.Resources.Windows_User_Account_Control, AudioPlayMode.Background)
                    Else
                        My.Computer.Audio.Stop()
                    End If

                Else
                    My.Computer.Audio.Stop()
                End If
                ' Stage is not changed here, so stopping early still lets the next Start move on
                ' to the following stage.
                Me.Text = NextStage(Stage - 1, 1)


                'reset timer
                Timer1.Enabled = False
                btnPause.Enabled = False

                ' This is cleared so the next stage starts with no pause time.
                CumlPauseTime = 0

                'revert button
                btnStartStop.Text = "Start"
                btnPause.Text = "Pause"
                btnStartStop.BackColor = Color.LightGreen

                'enable settings
                frmSet.SessionSetting.Enabled = True
                frmSet.BreakSetting.Enabled = True
                frmSet.BigBreakSetting.Enabled = True

        End Select

    End Sub

    Private Sub btnPause_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPause.Click
        Select Case btnPause.Text
            Case "Pause"
                My.Computer.Audio.Stop() 'stop the ticking sound
                btnPause.Text = "Resume"
                ' Disabling the timer freezes the display, and the elapsed time is corrected later
                ' by the pause length.
                Timer1.Enabled = False
                TimeatPauseStart = Now()
            Case "Resume"
                If frmSet.chkTickingSoundsOn.Checked Then
                    ' In fade-out mode nothing is replayed on resume, so the ticking stays silent
                    ' for the rest of the stage.
                    If frmSet.chkFadeOutTicking.Checked Then
                    Else
                        My.Computer.Audio.Play(My.Resources.clock4_one_beat_only_for_repeating_, AudioPlayMode.BackgroundLoop)
                    End If
                End If
                btnPause.Text = "Pause"
                Timer1.Enabled = True
                ' Pause length is added in whole seconds, because CumlPauseTime is an Integer.
                Duration = Now() - TimeatPauseStart 'calculate pause time
                CumlPauseTime = CumlPauseTime + Duration.TotalSeconds
        End Select
    End Sub

    Private Sub frmPomodoro_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        'ignore enter key on the task description
        If e.KeyChar = ControlChars.Cr Then
            ' Enter is swallowed only when the task box has focus, and focus moves to Start/Stop
            ' instead.
            If txtTaskDescription.Focused Then
                e.Handled = True
                btnStartStop.Focus()
            End If
        End If
    End Sub

    Private Sub frmPomodoro_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        frmSet = New frmSettings
        btnStartStop.BackColor = Color.LightGreen
        ControlColor = lblTimeLeft.BackColor
        ' The About dialog is modal, so it blocks until the user closes it.
        frmAbout.ShowDialog()

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Duration = Now() - TimeAtStart
        ' Elapsed time is measured from the clock rather than by counting ticks, so late or missed
        ' ticks do not make the timer drift.
        SecondsElapsed = Duration.TotalSeconds - CumlPauseTime
        SecondsRemaining = TargetSeconds - SecondsElapsed

        'change colours when time is running out
        If SecondsRemaining < (TargetSeconds / 4) Then lblTimeLeft.BackColor = Color.LightSalmon
        ' This check runs after the quarter-time check, so it overrides it. For a 1500-second
        ' stage, the label turns LightSalmon below 375 seconds left and OrangeRed below 150.
        If SecondsRemaining < (TargetSeconds / 10) Then lblTimeLeft.BackColor = Color.OrangeRed

        ' For example, 125 seconds left gives Fix(2.08) = 2 minutes, then 125 - 120 = 5 seconds,
        ' shown as "02:05".
        MinutesRemaining = Fix(SecondsRemaining / 60)
        SecondsRemaining = SecondsRemaining - (MinutesRemaining * 60)
        lblTimeLeft.Text = Format(MinutesRemaining, "00") & ":" & Format(SecondsRemaining, "00")

        Me.Text = lblTimeLeft.Text & NextStage(Stage - 1, 0)

        If MinutesRemaining <= 0 And SecondsRemaining <= 0 Then
            ' The button caption is "Stop" at this point, so the call runs the Stop branch with
            ' its alarm and reset.
            btnStartStop_Click(btnStartStop, e)
        End If


    End Sub

    Private Sub txtTaskDescription_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtTaskDescription.MouseClick
        txtTaskDescription.SelectAll()
    End Sub

    Private Sub btnSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSettings.Click
        ' Showing the form with this window as owner reuses the same settings instance each time.
        frmSet.Show(Me)
        frmSet.Focus()
    End Sub

    Private Sub frmPomodoro_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'minimize instead of close
        If Me.WindowState <> FormWindowState.Minimized And e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.WindowState = FormWindowState.Minimized
        End If
    End Sub
End Class
