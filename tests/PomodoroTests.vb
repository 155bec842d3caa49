'One test a job the user does, through a real frmPomodoro driven by its controls and its timer.
Public Class PomodoroTests
    Implements IDisposable

    'Each test's forms go with it, whether it passed or not.
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
    End Sub

    'Shows a frmPomodoro; its Load shows the about box modally, which a timer closes.
    Private Shared Function Open() As frmPomodoro
        Dim closer As New Timer With {.Interval = 100}
        AddHandler closer.Tick, Sub() CType(Application.OpenForms("frmAbout"), frmAbout)?.btnOK.PerformClick()
        closer.Start()
        Dim f As New frmPomodoro
        f.Show()
        closer.Dispose()
        Return f
    End Function

    Private Shared Function Settings(f As frmPomodoro) As frmSettings
        f.btnSettings.PerformClick()
        Return f.OwnedForms.OfType(Of frmSettings).Single
    End Function

    'Moves the recorded time of the field back by the given seconds, then lets the timer tick.
    'The real time that passes too may take a second off, so checks leave that second open.
    Private Shared Sub Pass(f As frmPomodoro, seconds As Integer, Optional field As String = "TimeAtStart")
        Dim info = GetType(frmPomodoro).GetField(field, BindingFlags.NonPublic Or BindingFlags.Instance)
        info.SetValue(f, CDate(info.GetValue(f)).AddSeconds(-seconds))
        Dim until = Now.AddMilliseconds(200)
        Do While Now < until
            Application.DoEvents()
        Loop
    End Sub

    'The player My.Computer.Audio was given last (Mono keeps it in m_Player).
    Private Shared Function Player() As Media.SoundPlayer
        Dim audio = Global.WindowsApplication1.My.MyProject.Computer.Audio
        Return audio.GetType().GetField("m_Player", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(audio)
    End Function

    'Asserts which clip My.Computer.Audio was given last, told by its length.
    Private Shared Sub AssertPlayed(clip As IO.Stream)
        Assert.Equal(clip.Length, Player().Stream.Length)
    End Sub

    Private Shared Sub AssertStopped(f As frmPomodoro, title As String)
        Assert.Equal(title, f.Text)
        Assert.Equal("Start", f.btnStartStop.Text)
        Assert.Equal(Color.LightGreen, f.btnStartStop.BackColor)
        Assert.False(f.btnPause.Enabled)
        Assert.Equal(SystemColors.Control, f.lblTimeLeft.BackColor)
        Dim s = Settings(f)
        Assert.True(s.SessionSetting.Enabled And s.BreakSetting.Enabled And s.BigBreakSetting.Enabled)
    End Sub

    <Fact> Sub StartShowsAboutFirstThenMainWindow()
        Dim seen As New List(Of String)
        Dim watcher As New Timer With {.Interval = 200}
        AddHandler watcher.Tick,
            Sub()
                Dim about = CType(Application.OpenForms("frmAbout"), frmAbout)
                Dim main = CType(Application.OpenForms("frmPomodoro"), frmPomodoro)
                If about IsNot Nothing AndAlso about.Visible Then
                    seen.Add("about, modal: " & about.Modal)
                    about.btnOK.PerformClick()
                ElseIf main IsNot Nothing AndAlso main.Visible Then
                    seen.Add(main.Text & " " & main.lblTimeLeft.Text & " " & main.btnStartStop.BackColor.Name & " " & main.btnPause.Enabled)
                    main.Close()
                    main.Close()
                End If
            End Sub
        watcher.Start()
        Global.WindowsApplication1.My.MyApplication.Main(New String() {})
        watcher.Dispose()
        Assert.Equal({"about, modal: True", "Pomodoro 25:00 LightGreen False"}, seen)
    End Sub

    <Fact> Sub StartCountsDownSessionAndLocksMinutes()
        Dim f = Open()
        f.btnStartStop.PerformClick()
        Pass(f, 85)
        Assert.True(f.Text Like "23:3? (s1)", f.Text)
        Assert.Equal("Stop", f.btnStartStop.Text)
        Assert.Equal(Color.Red, f.btnStartStop.BackColor)
        Assert.True(f.btnPause.Enabled)
        AssertPlayed(Sounds.clock4_one_beat_only_for_repeating_)
        Dim s = Settings(f)
        Assert.False(s.SessionSetting.Enabled Or s.BreakSetting.Enabled Or s.BigBreakSetting.Enabled)
    End Sub

    <Fact> Sub LabelTurnsSalmonBelowAQuarterAndOrangeRedBelowATenth()
        Dim f = Open()
        f.btnStartStop.PerformClick()
        Dim colours As New List(Of Color)
        For Each seconds In {1120, 10, 215, 10} 'to 380, 370, 155 and 145 seconds left of 1500
            Pass(f, seconds)
            colours.Add(f.lblTimeLeft.BackColor)
        Next
        Assert.Equal({SystemColors.Control, Color.LightSalmon, Color.LightSalmon, Color.OrangeRed}, colours)
    End Sub

    <Fact> Sub StageEndsByItselfAndRestoresTheWindow()
        Dim f = Open()
        f.btnStartStop.PerformClick()
        f.WindowState = FormWindowState.Minimized
        Pass(f, 1500)
        Assert.Equal(FormWindowState.Normal, f.WindowState)
        Assert.Equal("00:00", f.lblTimeLeft.Text)
        AssertStopped(f, "1st break next")
        AssertPlayed(Sounds.alarm_clock__short_)
        Dim s = Settings(f)
        s.chkAlarmSoundsOn.Checked = False
        s.chkBeepSoundsOn.Checked = True
        f.btnStartStop.PerformClick()
        Pass(f, 300)
        AssertStopped(f, "2nd session next")
        AssertPlayed(Sounds.Windows_User_Account_Control)
        s.chkBeepSoundsOn.Checked = False
        f.btnStartStop.PerformClick()
        Pass(f, 1500)
        AssertStopped(f, "2nd break next")
        Assert.True(GetType(Media.SoundPlayer).GetField("stopped", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Player()), "the ticking still loops")
    End Sub

    <Fact> Sub StopByHandEndsTheStage()
        Dim f = Open()
        f.btnStartStop.PerformClick()
        Pass(f, 1395)
        f.btnStartStop.PerformClick()
        Assert.True(f.lblTimeLeft.Text Like "01:4?", f.lblTimeLeft.Text)
        AssertStopped(f, "1st break next")
        AssertPlayed(Sounds.clock4_one_beat_only_for_repeating_)
    End Sub

    <Fact> Sub EachStartMovesToTheNextOfEightStagesAndWraps()
        Dim f = Open()
        Dim s = Settings(f)
        s.SessionSetting.Value = 3
        s.BreakSetting.Value = 2
        s.BigBreakSetting.Value = 4
        Dim expected = {"02:5? (s1)", "1st break next", "01:5? (b1)", "2nd session next", "02:5? (2s)", "2nd break next",
                        "01:5? (2b)", "3rd session next", "02:5? (3s)", "3rd break next", "01:5? (3b)", "4th session next",
                        "02:5? (4s)", "big break next", "03:5? (bb)", "1st session next", "02:5? (s1)", "1st break next"}
        Dim seen As New List(Of String)
        For i = 1 To 9
            f.btnStartStop.PerformClick()
            Pass(f, 5)
            seen.Add(f.Text)
            f.btnStartStop.PerformClick()
            seen.Add(f.Text)
        Next
        Assert.True(String.Join("|", seen) Like String.Join("|", expected), String.Join("|", seen))
    End Sub

    <Fact> Sub PauseStopsTheCountdownAndResumeLeavesThePausedTimeOut()
        Dim f = Open()
        Settings(f).chkFadeOutTicking.Checked = True
        f.btnStartStop.PerformClick()
        AssertPlayed(Sounds.clock4_fadeout_)
        Pass(f, 25)
        f.btnPause.PerformClick()
        Assert.Equal("Resume", f.btnPause.Text)
        Pass(f, 120) 'two minutes of pause, as the start time sees them
        Assert.True(f.lblTimeLeft.Text Like "24:3?", f.lblTimeLeft.Text)
        Pass(f, 120, "TimeatPauseStart")
        f.btnPause.PerformClick()
        Assert.Equal("Pause", f.btnPause.Text)
        AssertPlayed(Sounds.clock4_fadeout_)
        Pass(f, 0)
        Assert.True(f.lblTimeLeft.Text Like "24:3?", f.lblTimeLeft.Text)
    End Sub

    <Fact> Sub SettingsWindowKeepsItsValuesAcrossCloses()
        Dim f = Open()
        Dim s = Settings(f)
        s.SessionSetting.Value = 1
        s.BreakSetting.Value = 2
        s.Close()
        Assert.False(s.Visible)
        Assert.Same(s, Settings(f))
        Assert.True(s.Visible)
        f.btnStartStop.PerformClick()
        Pass(f, 5)
        Assert.True(f.Text Like "00:5? (s1)", f.Text)
        Assert.Equal(2D, s.BreakSetting.Value)
    End Sub

    <Fact> Sub TaskDescriptionSelectsOnClickAndEnterMovesToStart()
        Dim f = Open()
        Dim txt = f.txtTaskDescription
        Dim protectedCall = BindingFlags.InvokeMethod Or BindingFlags.NonPublic Or BindingFlags.Instance
        Dim typed = False
        AddHandler txt.KeyPress, Sub() typed = True
        txt.Select(0, 0)
        txt.GetType().InvokeMember("OnMouseClick", protectedCall, Nothing, txt, {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
        Assert.Equal(txt.Text.Length, txt.SelectionLength)
        txt.Focus()
        txt.GetType().InvokeMember("WndProc", protectedCall, Nothing, txt, {Message.Create(txt.Handle, &H102, New IntPtr(13), IntPtr.Zero)})
        Assert.True(f.btnStartStop.Focused)
        Assert.False(typed)
    End Sub

    <Fact> Sub CloseMinimizesThenEndsWhenMinimized()
        Dim f = Open()
        f.Close()
        Assert.Equal(FormWindowState.Minimized, f.WindowState)
        Assert.False(f.IsDisposed)
        f.Close()
        Assert.True(f.IsDisposed)
    End Sub
End Class
