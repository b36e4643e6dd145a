''' <summary>
''' Runs the countdown window through one two-second countdown, calling its private tick handler
''' directly. At each stage it checks the shown time, the panel colour and the sounds collected from
''' standard error.
''' </summary>
Public Class TimerTests

    <Fact>
    Public Sub Timer_CountsDown_WarnsInYellow_AtZeroShowsItsMessageOnRedAndSounds_UntilSilenced()
        EnsureStarted()
        ' A two-second length with a one-second warning gives three stages, each about a second
        ' apart.
        TimerLength = New TimeSpan(0, 0, 2)
        WarningTime = New TimeSpan(0, 0, 1)
        TimerMessage = "Tea is ready"
        AudibleAlarm = True
        TimerEnabled = True
        Dim Timer As frmTimer = Global.projWorldAlarmClock.My.MyProject.Forms.frmTimer
        Timer.Show()
        Dim Tick As Action = Sub() CallPrivate(Timer, "tmrCountdownTimer_Tick", Timer, EventArgs.Empty)

        Timer.btnTimerStart.PerformClick()
        Tick()
        Assert.Equal("00:00:01", Timer.lblTimerValue.Text)
        Assert.Equal(Color.White, Timer.pnlTimerValue.BackColor)

        ' At 1.1 seconds in, the remaining time reaches the warning length.
        Threading.Thread.Sleep(1100)
        Tick()
        Assert.Equal("00:00:00", Timer.lblTimerValue.Text)
        Assert.Equal(Color.Yellow, Timer.pnlTimerValue.BackColor)

        Threading.Thread.Sleep(1000)
        ' Only this tick's sounds are collected, once the countdown has run out.
        Dim Sounds() As String = SoundsPlayedBy(Tick)
        Assert.NotEmpty(Sounds)
        Assert.All(Sounds, Sub(Sound) Assert.Contains("alarm.wav", Sound))
        Assert.Equal("Tea is ready", Timer.lblTimerValue.Text)
        Assert.Equal(Color.Red, Timer.pnlTimerValue.BackColor)

        Timer.btnTimerSilence.PerformClick()
        ' Silencing stops the sound, but the panel stays red.
        Assert.Empty(SoundsPlayedBy(Tick))
        Assert.Equal(Color.Red, Timer.pnlTimerValue.BackColor)
        Timer.btnTimerStart.PerformClick()
    End Sub

End Class
