''' <summary>
''' Runs a countdown window: a tick handler compares the stored start time plus the configured
''' length against the clock on each tick. It paints the remaining time, a warning colour, or an
''' expired message with an optional repeating alarm sound. Three buttons set the shared flags
''' TimerRunning and AlarmSilenced, which the tick handler reads every time it runs. Size, position,
''' topmost state and visibility come from settings applied by FormatTimerDisplay, which the load
''' handler calls first and other code can call again after settings change.
''' </summary>
Public Class frmTimer

    Dim TimerStartTime As Date
    'Boolean to track timer running state
    Dim TimerRunning As Boolean
    ''' <summary>
    ''' True blocks the alarm sound; it starts true and is cleared only by Start or Reset, so an
    ''' idle form never sounds.
    ''' </summary>
    Dim AlarmSilenced As Boolean

    Private Sub frmTimer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Initialise display
        FormatTimerDisplay()
        TimerRunning = False
        AlarmSilenced = True
        ' Silence stays disabled until an alarm actually sounds, and Reset stays disabled until a
        ' countdown is started.
        btnTimerSilence.Enabled = False
        btnTimerReset.Enabled = False
    End Sub

    Private Sub frmTimer_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp, _
        pnlTimerValue.MouseUp, lblTimerValue.MouseUp, pnlTimer.MouseUp
        'Check if right-button clicked to pop up settings form
        If e.Button = Windows.Forms.MouseButtons.Right And Not frmSetup.Visible Then
            ' The dialog is modal, so the clock display is reformatted only after settings close;
            ' the Visible check stops a second dialog opening while one is already up.
            frmSetup.ShowDialog()
            frmClock.FormatClockDisplay()
        End If
    End Sub

    Private Sub btnTimerReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTimerReset.Click
        'Reset timer
        TimerStartTime = Now()
        ' Restarts the full countdown from now and re-arms the alarm, leaving the button states as
        ' they are.
        TimerRunning = True
        AlarmSilenced = False
    End Sub

    Private Sub btnTimerSilence_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTimerSilence.Click
        'Silence timer
        TimerRunning = True
        AlarmSilenced = True
    End Sub

    Private Sub btnTimerStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTimerStart.Click
        'Start or stop countdown
        If TimerRunning Then
            'Is running - stop
            TimerStartTime = Now()
            TimerRunning = False
            AlarmSilenced = True
            btnTimerStart.Text = "Start"
            btnTimerSilence.Enabled = False
            btnTimerReset.Enabled = False
        Else
            'Start
            TimerStartTime = Now()
            TimerRunning = True
            AlarmSilenced = False
            btnTimerStart.Text = "Stop"
            btnTimerSilence.Enabled = False
            btnTimerReset.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Each tick recomputes the display from the start time and the current clock, so a late or
    ''' missed tick does not make the countdown drift.
    ''' </summary>
    Private Sub tmrCountdownTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrCountdownTimer.Tick
        Dim pos As Integer
        Dim tspRemaining As TimeSpan
        Dim msg As String

        If TimerRunning Then
            'We have a running countdown
            tspRemaining = TimerStartTime + TimerLength - Now()
            msg = tspRemaining.ToString
            'Remove milliseconds
            pos = InStr(msg, ".")
            If pos > 0 Then
                msg = Strings.Left(msg, (pos - 1))
            End If
            lblTimerValue.Text = msg
            ' Once the remaining time reaches zero or goes negative, the computed text is replaced
            ' by the configured message, or by 00:00:00 when that message is blank or only spaces.
            If tspRemaining <= TimeSpan.Zero Then
                'End of countdown
                If Len(Trim(TimerMessage)) = 0 Then
                    lblTimerValue.Text = "00:00:00"
                Else
                    lblTimerValue.Text = TimerMessage
                End If
                lblTimerValue.ForeColor = Color.Yellow
                pnlTimerValue.BackColor = Color.Red
                ' Lets the new colours paint before the sound starts.
                Application.DoEvents()
                If AudibleAlarm And Not AlarmSilenced Then
                    'Sound alarm
                    AlarmSilenced = False
                    btnTimerSilence.Enabled = True
                    Call PlaySound(Application.StartupPath + "\alarm.wav", 0, SND_FILENAME Or SND_ASYNC)
                End If
            Else
                ' Warning colours apply while the remaining time is above zero but no more than
                ' WarningTime.
                If tspRemaining <= WarningTime Then
                    'Warning
                    lblTimerValue.Text = msg
                    lblTimerValue.ForeColor = Color.Black
                    pnlTimerValue.BackColor = Color.Yellow
                Else
                    'Normal
                    lblTimerValue.Text = msg
                    lblTimerValue.ForeColor = Color.Black
                    pnlTimerValue.BackColor = Color.White
                End If
            End If
        Else
            ' When stopped, the display shows the full configured length, trimmed of fractions in
            ' the same way.
            msg = TimerLength.ToString("c")
            'Remove milliseconds
            pos = InStr(msg, ".")
            If pos > 0 Then
                msg = Strings.Left(msg, (pos - 1))
            End If
            lblTimerValue.Text = msg
            lblTimerValue.ForeColor = Color.Black
            pnlTimerValue.BackColor = Color.White
        End If
        Application.DoEvents()
    End Sub

    Private Sub SetTimerSize(ByVal lclTimerSize As enumTimerSize)
        'Arrange timer size and buttons
        With GetTimerSizeInfo(lclTimerSize)
            'Set timer form and panel sizes
            Me.Size = New Size(.PanelW, .PanelH)
            pnlTimer.Size = New Size(.PanelW, .PanelH)
            ' The value panel is inset 8 pixels on each side and leaves 48 pixels at the bottom
            ' for the button row.
            pnlTimerValue.Size = New Size(.PanelW - 16, .PanelH - 48)
            pnlTimerValue.Location = New Point(8, 8)
            'Set timer value label position
            lblTimerValue.Size = New Size(.PanelW - 20, .PanelH - 52)
            lblTimerValue.Location = New Point(2, 2)
            lblTimerValue.Font = New Font("Arial", .TimerFont, FontStyle.Bold)
            'Set timer start button position
            btnTimerStart.Width = (pnlTimerValue.Width - 16) \ 3
            ' The button row sits 8 pixels below the value panel.
            btnTimerStart.Location = New Point(8, pnlTimerValue.Top + pnlTimerValue.Height + 8)
            btnTimerStart.Font = New Font("Arial", .ButtonFont)
            'Set timer silence button position
            btnTimerSilence.Width = btnTimerStart.Width
            btnTimerSilence.Location = New Point(btnTimerStart.Left + btnTimerStart.Width + 8, btnTimerStart.Top)
            btnTimerSilence.Font = New Font("Arial", .ButtonFont)
            'Set timer reset button position
            btnTimerReset.Width = btnTimerStart.Width
            btnTimerReset.Location = New Point(btnTimerSilence.Left + btnTimerSilence.Width + 8, btnTimerStart.Top)
            btnTimerReset.Font = New Font("Arial", .ButtonFont)
        End With
    End Sub

    Public Sub FormatTimerDisplay()
        'Based on current settings, format timer
        ' display
        Call SetTimerSize(TimerSize)
        ' Settings are read again on every call, so calling this after they change applies the new
        ' position, topmost state and visibility.
        Me.Location = TimerPosition
        Me.TopMost = TimerAlwaysOnTop
        Me.Visible = TimerEnabled
        Application.DoEvents()
    End Sub

End Class
