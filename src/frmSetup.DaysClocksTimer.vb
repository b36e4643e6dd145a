' Event handlers on the setup form copy each change on the alarm-day, clock and timer controls
' into shared settings such as AlarmInfo, ClockSetupInfo, DisplayArrangement, ClockSize and
' TimerLength, and set SetupChanged. Every handler except the two position buttons does nothing
' while InitializingDisplay is true, so values the form assigns to its own controls are not taken
' as user edits. AlarmInfo and ClockSetupInfo entries are updated by reading an entry into a
' local, changing one field and storing the local back. Display-type clicks also reformat the
' clock and timer forms, and the position buttons open frmPosition modally.
Imports System.Drawing.Text

Partial Public Class frmSetup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One handler serves all 35 day boxes of the five alarms. Instead of toggling one day, it
    ''' rebuilds the whole day list of the alarm whose box changed, so after each change the stored
    ''' text reflects every box of that alarm.
    ''' </summary>
    Private Sub chkAlarmDay_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkAlarm1Sat.CheckedChanged, chkAlarm1Fri.CheckedChanged, chkAlarm1Thu.CheckedChanged, chkAlarm1Wed.CheckedChanged, chkAlarm1Tue.CheckedChanged, chkAlarm1Mon.CheckedChanged, chkAlarm1Sun.CheckedChanged, chkAlarm2Sat.CheckedChanged, chkAlarm2Fri.CheckedChanged, chkAlarm2Thu.CheckedChanged, chkAlarm2Wed.CheckedChanged, chkAlarm2Tue.CheckedChanged, chkAlarm2Mon.CheckedChanged, chkAlarm2Sun.CheckedChanged, chkAlarm3Sat.CheckedChanged, chkAlarm3Fri.CheckedChanged, chkAlarm3Thu.CheckedChanged, chkAlarm3Wed.CheckedChanged, chkAlarm3Tue.CheckedChanged, chkAlarm3Mon.CheckedChanged, chkAlarm3Sun.CheckedChanged, chkAlarm4Sat.CheckedChanged, chkAlarm4Fri.CheckedChanged, chkAlarm4Thu.CheckedChanged, chkAlarm4Wed.CheckedChanged, chkAlarm4Tue.CheckedChanged, chkAlarm4Mon.CheckedChanged, chkAlarm4Sun.CheckedChanged, chkAlarm5Sat.CheckedChanged, chkAlarm5Fri.CheckedChanged, chkAlarm5Thu.CheckedChanged, chkAlarm5Wed.CheckedChanged, chkAlarm5Tue.CheckedChanged, chkAlarm5Mon.CheckedChanged, chkAlarm5Sun.CheckedChanged
        'Save alarm day settings

        If Not InitializingDisplay Then

            ' Zero-based index into AlarmInfo, taken from the first digit pattern that matches the
            ' sender's name. For example, chkAlarm3Tue fails "*1*" and "*2*" and matches "*3*",
            ' giving 2. sender is typed Object, so Name is looked up late-bound at run time. If no
            ' pattern matches, the Byte keeps its default of 0.
            Dim bytAlarmNr As Byte
            ' Collects "|Day" pieces in Sunday-to-Saturday order. The leading bar is removed after
            ' the Select.
            Dim strAlarmDay As String

            'Determine which alarm # is involved

            If sender.Name Like "*1*" Then
                bytAlarmNr = 0
            ElseIf sender.Name Like "*2*" Then
                bytAlarmNr = 1
            ElseIf sender.Name Like "*3*" Then
                bytAlarmNr = 2
            ElseIf sender.Name Like "*4*" Then
                bytAlarmNr = 3
            ElseIf sender.Name Like "*5*" Then
                bytAlarmNr = 4
            End If

            'Build selected alarm day desription for selected alarm

            strAlarmDay = ""

            ' Only the seven boxes of the selected alarm are read. WeekdayName with abbreviate
            ' True and vbSunday as the first day maps 1 to Sunday through 7 to Saturday and
            ' returns short names that depend on the current culture. For example, with Mon and
            ' Wed checked in an English culture the text grows to "|Mon|Wed".
            Select Case bytAlarmNr

                Case 0 'Alarm #1

                    If chkAlarm1Sun.Checked Then strAlarmDay = strAlarmDay & "|" & WeekdayName(1, True, vbSunday)
                    If chkAlarm1Mon.Checked Then strAlarmDay = strAlarmDay & "|" & WeekdayName(2, True, vbSunday)
                    If chkAlarm1Tue.Checked Then strAlarmDay = strAlarmDay & "|" & WeekdayName(3, True, vbSunday)
                    If chkAlarm1Wed.Checked Then strAlarmDay = strAlarmDay & "|" & WeekdayName(4, True, vbSunday)
                    If chkAlarm1Thu.Checked Then strAlarmDay = strAlarmDay & "|" & WeekdayName(5, True, vbSunday)
                    If chkAlarm1Fri.Checked Then strAlarmDay = strAlarmDay & "|" & WeekdayName(6, True, vbSunday)
                    If chkAlarm1Sat.Checked Then strAlarmDay = strAlarmDay & "|" & WeekdayName(7, True, vbSunday)


                Case 1 'Alarm #2

                    If chkAlarm2Sun.Checked Then strAlarmDay = strAlarmDay & "|" & WeekdayName(1, True, vbSunday)
                    If chkAlarm2Mon.Checked Then strAlarmDay = strAlarmDay & "|" & WeekdayName(2, True, vbSunday)
                    If chkAlarm2Tue.Checked Then strAlarmDay = strAlarmDay & "|" & WeekdayName(3, True, vbSunday)
                    If chkAlarm2Wed.Checked Then strAlarmDay = strAlarmDay & "|" & WeekdayName(4, True, vbSunday)
                    If chkAlarm2Thu.Checked Then strAlarmDay = strAlarmDay & "|" & WeekdayName(5, True, vbSunday)
                    If chkAlarm2Fri.Checked Then strAlarmDay = strAlarmDay & "|" & WeekdayName(6, True, vbSunday)
                    If chkAlarm2Sat.Checked Then strAlarmDay = strAlarmDay & "|" & WeekdayName(7, True, vbSunday)

                Case 2 'Alarm #3

                    If chkAlarm3Sun.Checked Then strAlarmDay = strAlarmDay & "|" & WeekdayName(1, True, vbSunday)
                    If chkAlarm3Mon.Checked Then strAlarmDay = strAlarmDay & "|" & WeekdayName(2, True, vbSunday)
                    If chkAlarm3Tue.Checked Then strAlarmDay = strAlarmDay & "|" & WeekdayName(3, True, vbSunday)
                    If chkAlarm3Wed.Checked Then strAlarmDay = strAlarmDay & "|" & WeekdayName(4, True, vbSunday)
                    If chkAlarm3Thu.Checked Then strAlarmDay = strAlarmDay & "|" & WeekdayName(5, True, vbSunday)
                    If chkAlarm3Fri.Checked Then strAlarmDay = strAlarmDay & "|" & WeekdayName(6, True, vbSunday)
                    If chkAlarm3Sat.Checked Then strAlarmDay = strAlarmDay & "|" & WeekdayName(7, True, vbSunday)

                Case 3 'Alarm #4
                    If chkAlarm4Sun.Checked Then strAlarmDay = strAlarmDay & "|" & WeekdayName(1, True, vbSunday)
                    If chkAlarm4Mon.Checked Then strAlarmDay = strAlarmDay & "|" & WeekdayName(2, True, vbSunday)
                    If chkAlarm4Tue.Checked Then strAlarmDay = strAlarmDay & "|" & WeekdayName(3, True, vbSunday)
                    If chkAlarm4Wed.Checked Then strAlarmDay = strAlarmDay & "|" & WeekdayName(4, True, vbSunday)
                    If chkAlarm4Thu.Checked Then strAlarmDay = strAlarmDay & "|" & WeekdayName(5, True, vbSunday)
                    If chkAlarm4Fri.Checked Then strAlarmDay = strAlarmDay & "|" & WeekdayName(6, True, vbSunday)
                    If chkAlarm4Sat.Checked Then strAlarmDay = strAlarmDay & "|" & WeekdayName(7, True, vbSunday)


                Case 4 'Alarm #5
                    If chkAlarm5Sun.Checked Then strAlarmDay = strAlarmDay & "|" & WeekdayName(1, True, vbSunday)
                    If chkAlarm5Mon.Checked Then strAlarmDay = strAlarmDay & "|" & WeekdayName(2, True, vbSunday)
                    If chkAlarm5Tue.Checked Then strAlarmDay = strAlarmDay & "|" & WeekdayName(3, True, vbSunday)
                    If chkAlarm5Wed.Checked Then strAlarmDay = strAlarmDay & "|" & WeekdayName(4, True, vbSunday)
                    If chkAlarm5Thu.Checked Then strAlarmDay = strAlarmDay & "|" & WeekdayName(5, True, vbSunday)
                    If chkAlarm5Fri.Checked Then strAlarmDay = strAlarmDay & "|" & WeekdayName(6, True, vbSunday)
                    If chkAlarm5Sat.Checked Then strAlarmDay = strAlarmDay & "|" & WeekdayName(7, True, vbSunday)

            End Select
            ' Drops the one leading separator, so "|Mon|Wed" becomes "Mon|Wed". When no box is
            ' checked the text stays empty and nothing is trimmed.
            If Strings.Left(strAlarmDay, 1) = "|" Then strAlarmDay = Mid$(strAlarmDay, 2)

            ' Copy the entry, set AlarmDays, then store it back. The final assignment is what
            ' carries the change into AlarmInfo, whether strucAlarmDef is a structure or a class.
            Dim stAlarm As strucAlarmDef = AlarmInfo(bytAlarmNr)
            With stAlarm
                .AlarmDays = strAlarmDay
            End With
            AlarmInfo(bytAlarmNr) = stAlarm

            ' Set after every stored change so the rest of the program can tell that the setup was
            ' edited.
            SetupChanged = True

        End If

    End Sub

    ''' <summary>
    ''' Hides the tab control and shows pnlPosition while the user picks a screen position in
    ''' frmPosition. IsClock is set before ShowDialog so its value is already in place when the
    ''' dialog opens. ShowDialog blocks until the dialog closes, so the restoring lines run only
    ''' afterwards.
    ''' </summary>
    Private Sub btnClockPosition_Click(sender As System.Object, e As System.EventArgs) Handles btnClockPosition.Click
        'Show position screen to select clock position
        tabSetup.Visible = False
        pnlPosition.Visible = True
        frmPosition.IsClock = True
        frmPosition.ShowDialog()
        tabSetup.Visible = True
        pnlPosition.Visible = False
        ' Set even if the dialog closed without a new position being chosen, because the dialog
        ' result is never checked.
        SetupChanged = True
    End Sub


    ''' <summary>
    ''' Shared by the three world-time combo boxes. The sender's name picks which world clock's
    ''' Description receives the combo's visible Text. Each branch copies the ClockSetupInfo entry,
    ''' changes it and writes it back.
    ''' </summary>
    Private Sub cboWorldTime_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboWorldTime3.SelectedIndexChanged, cboWorldTime2.SelectedIndexChanged, cboWorldTime1.SelectedIndexChanged
        'Save the world time zone to display for each world clock
        If Not InitializingDisplay Then
            Dim strSender As String
            strSender = sender.name
            Select Case strSender
                Case Is = "cboWorldTime1"
                    Dim stClock As strucClockSetupInfo = ClockSetupInfo(enumClock.CLOCK_WORLD1)
                    With stClock
                        .Description = cboWorldTime1.Text
                    End With
                    ClockSetupInfo(enumClock.CLOCK_WORLD1) = stClock
                Case Is = "cboWorldTime2"
                    Dim stClock As strucClockSetupInfo = ClockSetupInfo(enumClock.CLOCK_WORLD2)
                    With stClock
                        .Description = cboWorldTime2.Text
                    End With
                    ClockSetupInfo(enumClock.CLOCK_WORLD2) = stClock
                Case Is = "cboWorldTime3"
                    Dim stClock As strucClockSetupInfo = ClockSetupInfo(enumClock.CLOCK_WORLD3)
                    With stClock
                        .Description = cboWorldTime3.Text
                    End With
                    ClockSetupInfo(enumClock.CLOCK_WORLD3) = stClock
            End Select
            SetupChanged = True
        End If
    End Sub

    Private Sub chkClockAlwaysOnTop_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkClockAlwaysOnTop.CheckedChanged
        'Save clock always on top
        If Not InitializingDisplay Then
            ' Only the setting is stored here; this handler does not change the clock form's own
            ' top-most state.
            ClockAlwaysOnTop = chkClockAlwaysOnTop.Checked
            SetupChanged = True
        End If
    End Sub

    ''' <summary>
    ''' CheckedChanged fires for the button being cleared as well as for the one being set. The
    ''' Checked tests let only the newly selected button write DisplayArrangement, while
    ''' SetupChanged is set on both events.
    ''' </summary>
    Private Sub rbArrangementCheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbVertical.CheckedChanged, rbSingle.CheckedChanged, rbHorizontal.CheckedChanged
        'Save clock display arrangement
        If Not InitializingDisplay Then
            Dim strSender As String
            strSender = sender.name
            Select Case strSender
                Case Is = "rbHorizontal"
                    If rbHorizontal.Checked Then DisplayArrangement = enumDisplayArrangement.ARRANGE_HORIZONTAL
                Case Is = "rbVertical"
                    If rbVertical.Checked Then DisplayArrangement = enumDisplayArrangement.ARRANGE_VERTICAL
                Case Is = "rbSingle"
                    If rbSingle.Checked Then DisplayArrangement = enumDisplayArrangement.ARRANGE_SINGLE
            End Select
            SetupChanged = True
        End If
    End Sub

    ''' <summary>
    ''' Uses Click rather than CheckedChanged, so it runs for the button the user clicked and not
    ''' for the one being cleared. The sender's name selects both the clock (local, UTC or one of
    ''' three world clocks) and the display type to store (hidden, 12-hour or 24-hour).
    ''' </summary>
    Private Sub rbDisplayType_Click(sender As System.Object, e As System.EventArgs) Handles rbLocal12Hour.Click, rbLocal24Hour.Click, rbLocalHidden.Click, rbUTC12Hour.Click, rbUTC24Hour.Click, rbUTCHidden.Click, rbWorld1_12Hour.Click, rbWorld1_24Hour.Click, rbWorld1Hidden.Click, rbWorld2_12Hour.Click, rbWorld2_24Hour.Click, rbWorld2Hidden.Click, rbWorld3_12Hour.Click, rbWorld3_24Hour.Click, rbWorld3Hidden.Click
        'Set display type as it stores on change for all local and universal clocks
        Dim strSender As String
        ' Read before the InitializingDisplay test, unlike in the other handlers, but it is only
        ' used inside that test.
        strSender = sender.name

        If Not InitializingDisplay Then
            ' Each case repeats one pattern: check the clicked button is checked, copy that
            ' clock's ClockSetupInfo entry, set DisplayType, and write the entry back under the
            ' same enumClock key.
            Select Case strSender
                Case Is = "rbLocalHidden"
                    If rbLocalHidden.Checked Then
                        Dim stClock As strucClockSetupInfo = ClockSetupInfo(enumClock.CLOCK_LOCAL)
                        With stClock
                            .DisplayType = enumDisplayType.DISPLAY_HIDDEN
                        End With
                        ClockSetupInfo(enumClock.CLOCK_LOCAL) = stClock
                    End If
                Case Is = "rbLocal12Hour"
                    If rbLocal12Hour.Checked Then
                        Dim stClock As strucClockSetupInfo = ClockSetupInfo(enumClock.CLOCK_LOCAL)
                        With stClock
                            .DisplayType = enumDisplayType.DISPLAY_12HOUR
                        End With
                        ClockSetupInfo(enumClock.CLOCK_LOCAL) = stClock
                    End If
                Case Is = "rbLocal24Hour"
                    If rbLocal24Hour.Checked Then
                        Dim stClock As strucClockSetupInfo = ClockSetupInfo(enumClock.CLOCK_LOCAL)
                        With stClock
                            .DisplayType = enumDisplayType.DISPLAY_24HOUR
                        End With
                        ClockSetupInfo(enumClock.CLOCK_LOCAL) = stClock
                    End If
                Case Is = "rbUTCHidden"
                    If rbUTCHidden.Checked Then
                        Dim stClock As strucClockSetupInfo = ClockSetupInfo(enumClock.CLOCK_UTC)
                        With stClock
                            .DisplayType = enumDisplayType.DISPLAY_HIDDEN
                        End With
                        ClockSetupInfo(enumClock.CLOCK_UTC) = stClock
                    End If
                Case Is = "rbUTC12Hour"
                    If rbUTC12Hour.Checked Then
                        Dim stClock As strucClockSetupInfo = ClockSetupInfo(enumClock.CLOCK_UTC)
                        With stClock
                            .DisplayType = enumDisplayType.DISPLAY_12HOUR
                        End With
                        ClockSetupInfo(enumClock.CLOCK_UTC) = stClock
                    End If
                Case Is = "rbUTC24Hour"
                    If rbUTC24Hour.Checked Then
                        Dim stClock As strucClockSetupInfo = ClockSetupInfo(enumClock.CLOCK_UTC)
                        With stClock
                            .DisplayType = enumDisplayType.DISPLAY_24HOUR
                        End With
                        ClockSetupInfo(enumClock.CLOCK_UTC) = stClock
                    End If
                Case Is = "rbWorld1Hidden"
                    If rbWorld1Hidden.Checked Then
                        Dim stClock As strucClockSetupInfo = ClockSetupInfo(enumClock.CLOCK_WORLD1)
                        With stClock
                            .DisplayType = enumDisplayType.DISPLAY_HIDDEN
                        End With
                        ClockSetupInfo(enumClock.CLOCK_WORLD1) = stClock
                    End If
                Case Is = "rbWorld1_12Hour"
                    If rbWorld1_12Hour.Checked Then
                        Dim stClock As strucClockSetupInfo = ClockSetupInfo(enumClock.CLOCK_WORLD1)
                        With stClock
                            .DisplayType = enumDisplayType.DISPLAY_12HOUR
                        End With
                        ClockSetupInfo(enumClock.CLOCK_WORLD1) = stClock
                    End If
                Case Is = "rbWorld1_24Hour"
                    If rbWorld1_24Hour.Checked Then
                        Dim stClock As strucClockSetupInfo = ClockSetupInfo(enumClock.CLOCK_WORLD1)
                        With stClock
                            .DisplayType = enumDisplayType.DISPLAY_24HOUR
                        End With
                        ClockSetupInfo(enumClock.CLOCK_WORLD1) = stClock
                    End If
                Case Is = "rbWorld2Hidden"
                    If rbWorld2Hidden.Checked Then
                        Dim stClock As strucClockSetupInfo = ClockSetupInfo(enumClock.CLOCK_WORLD2)
                        With stClock
                            .DisplayType = enumDisplayType.DISPLAY_HIDDEN
                        End With
                        ClockSetupInfo(enumClock.CLOCK_WORLD2) = stClock
                    End If
                Case Is = "rbWorld2_12Hour"
                    If rbWorld2_12Hour.Checked Then
                        Dim stClock As strucClockSetupInfo = ClockSetupInfo(enumClock.CLOCK_WORLD2)
                        With stClock
                            .DisplayType = enumDisplayType.DISPLAY_12HOUR
                        End With
                        ClockSetupInfo(enumClock.CLOCK_WORLD2) = stClock
                    End If
                Case Is = "rbWorld2_24Hour"
                    If rbWorld2_24Hour.Checked Then
                        Dim stClock As strucClockSetupInfo = ClockSetupInfo(enumClock.CLOCK_WORLD2)
                        With stClock
                            .DisplayType = enumDisplayType.DISPLAY_24HOUR
                        End With
                        ClockSetupInfo(enumClock.CLOCK_WORLD2) = stClock
                    End If
                Case Is = "rbWorld3Hidden"
                    If rbWorld3Hidden.Checked Then
                        Dim stClock As strucClockSetupInfo = ClockSetupInfo(enumClock.CLOCK_WORLD3)
                        With stClock
                            .DisplayType = enumDisplayType.DISPLAY_HIDDEN
                        End With
                        ClockSetupInfo(enumClock.CLOCK_WORLD3) = stClock
                    End If
                Case Is = "rbWorld3_12Hour"
                    If rbWorld3_12Hour.Checked Then
                        Dim stClock As strucClockSetupInfo = ClockSetupInfo(enumClock.CLOCK_WORLD3)
                        With stClock
                            .DisplayType = enumDisplayType.DISPLAY_12HOUR
                        End With
                        ClockSetupInfo(enumClock.CLOCK_WORLD3) = stClock
                    End If
                Case Is = "rbWorld3_24Hour"
                    If rbWorld3_24Hour.Checked Then
                        Dim stClock As strucClockSetupInfo = ClockSetupInfo(enumClock.CLOCK_WORLD3)
                        With stClock
                            .DisplayType = enumDisplayType.DISPLAY_24HOUR
                        End With
                        ClockSetupInfo(enumClock.CLOCK_WORLD3) = stClock
                    End If
            End Select

            ' After any display-type change, InitializeDisplay runs and then the clock and timer
            ' forms reformat their displays. This way a hidden clock or a switch between 12- and
            ' 24-hour shows on the main interface without a save.
            InitializeDisplay()
            frmClock.FormatClockDisplay() 'Show clock format on main interface
            frmTimer.FormatTimerDisplay() 'Show timer format on main interface
            SetupChanged = True
        End If
    End Sub

    ''' <summary>
    ''' The slider value is stored directly as ClockSize, so the slider's range has to line up with
    ''' enumClockSize. A value that matches no case leaves the label text as it was. Scroll is
    ''' raised by mouse or keyboard movement of the slider, not by setting Value in code.
    ''' </summary>
    Private Sub tbClockSize_Scroll(sender As System.Object, e As System.EventArgs) Handles tbClockSize.Scroll
        'Save clock size component to clock size and adjust scroll bar position
        'Update clock display position label with current settings
        If Not InitializingDisplay Then
            ClockSize = tbClockSize.Value
            Select Case ClockSize
                Case enumClockSize.SMALLEST_CLOCK
                    lblClockSize.Text = "Clock Size (Smallest)"
                Case enumClockSize.SMALLER_CLOCK
                    lblClockSize.Text = "Clock Size (Smaller)"
                Case enumClockSize.MEDIUM_CLOCK
                    lblClockSize.Text = "Clock Size (Medium)"
                Case enumClockSize.LARGER_CLOCK
                    lblClockSize.Text = "Clock Size (Larger)"
                Case enumClockSize.LARGEST_CLOCK
                    lblClockSize.Text = "Clock Size (Largest)"
            End Select
            ' If the stored arrangement is single but rbSingle is not checked, checking it raises
            ' its CheckedChanged. That runs rbArrangementCheckedChanged, which stores
            ' ARRANGE_SINGLE again and sets SetupChanged.
            If DisplayArrangement = enumDisplayArrangement.ARRANGE_SINGLE And rbSingle.Checked = False Then
                'Size effects singe arrangement - verify single is selected
                rbSingle.Checked = True
            End If
            SetupChanged = True
        End If
    End Sub

    Private Sub tbScrollDelay_Scroll(sender As System.Object, e As System.EventArgs) Handles tbScrollDelay.Scroll
        'Save clock scroll delay and update clock scroll delay label
        If Not InitializingDisplay Then
            ScrollDelay = tbScrollDelay.Value
            ' The label shows the stored number of seconds; for example, a slider value of 5 gives
            ' "Clock Display Time (5 sec)".
            lblScrollDelay.Text = "Clock Display Time (" & ScrollDelay & " sec)"
            SetupChanged = True
        End If
    End Sub

    ''' <summary>
    ''' Same sequence as btnClockPosition_Click, but with IsClock set to False before the dialog
    ''' opens.
    ''' </summary>
    Private Sub btnTimerPosition_Click(sender As System.Object, e As System.EventArgs) Handles btnTimerPosition.Click
        'Show position screen to select timer position
        tabSetup.Visible = False
        pnlPosition.Visible = True
        frmPosition.IsClock = False
        frmPosition.ShowDialog()
        tabSetup.Visible = True
        pnlPosition.Visible = False
        SetupChanged = True
    End Sub

    Private Sub chkActivateTimer_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkActivateTimer.CheckedChanged
        'Save and show timer enabled
        If Not InitializingDisplay Then
            TimerEnabled = chkActivateTimer.Checked
            ' Shows or hides the timer form at once, instead of waiting for the setup to be saved.
            frmTimer.Visible = TimerEnabled
            SetupChanged = True
        End If
    End Sub

    Private Sub chkAudibleAlarm_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkAudibleAlarm.CheckedChanged
        'Save timer audible alarm
        If Not InitializingDisplay Then
            ' Only the flag is stored; nothing is played or tested here.
            AudibleAlarm = chkAudibleAlarm.Checked
            SetupChanged = True
        End If
    End Sub

    Private Sub chkTimerAlwaysOnTop_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkTimerAlwaysOnTop.CheckedChanged
        'Save timer always on top
        If Not InitializingDisplay Then
            TimerAlwaysOnTop = chkTimerAlwaysOnTop.Checked
            SetupChanged = True
        End If
    End Sub


    Private Sub tbTimerSize_Scroll(sender As System.Object, e As System.EventArgs) Handles tbTimerSize.Scroll
        'SAve timer display size
        If Not InitializingDisplay Then
            ' Unlike the clock size slider, no label is updated and no arrangement is checked.
            TimerSize = tbTimerSize.Value
            SetupChanged = True
        End If
    End Sub

    Private Sub txtTimerMessage_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtTimerMessage.TextChanged
        'Save Timer default message
        If Not InitializingDisplay Then
            ' Runs on every keystroke, storing the whole current text each time and setting
            ' SetupChanged.
            TimerMessage = txtTimerMessage.Text
            SetupChanged = True
        End If
    End Sub

    Private Sub udTimer_ValueChanged(sender As System.Object, e As System.EventArgs) Handles udTimerSeconds.ValueChanged, udTimerMinutes.ValueChanged, udTimerHours.ValueChanged
        'Save timer default length
        If Not InitializingDisplay Then
            ' Whichever spinner changed, the full length is rebuilt from all three values.
            ' Convert.ToInt32 rounds each Decimal to the nearest whole number, with ties going to
            ' even. TimeSpan then adds hours, minutes and seconds together, so 0 h, 90 min, 30 s
            ' becomes 01:30:30 instead of failing.
            TimerLength = New TimeSpan(Convert.ToInt32(udTimerHours.Value), Convert.ToInt32(udTimerMinutes.Value), Convert.ToInt32(udTimerSeconds.Value))
            SetupChanged = True
        End If
    End Sub

    Private Sub udWarning_ValueChanged(sender As System.Object, e As System.EventArgs) Handles udWarningHours.ValueChanged, udWarningMinutes.ValueChanged, udWarningSeconds.ValueChanged
        'Save warning time
        If Not InitializingDisplay Then
            ' Built the same way as TimerLength from all three warning spinners. For example, 0 h,
            ' 2 min, 0 s gives 00:02:00.
            WarningTime = New TimeSpan(Convert.ToInt32(udWarningHours.Value), Convert.ToInt32(udWarningMinutes.Value), Convert.ToInt32(udWarningSeconds.Value))
            SetupChanged = True
        End If
    End Sub
End Class
