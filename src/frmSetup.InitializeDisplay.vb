' Copies the settings held in the shared module state into the setup form's controls: the general
' options, the local, UTC and three world clocks, five alarms and the countdown timer. Each value
' is read from module fields or from the ClockSetupInfo and AlarmInfo arrays and written to a
' control property. Assigning Checked, Value, Text or SelectedIndex raises those controls' change
' events, so the whole fill runs between setting InitializingDisplay to True and back to False.
Imports projWorldAlarmClock.modWorldClock

Partial Public Class frmSetup
    Inherits System.Windows.Forms.Form

    Sub InitializeDisplay()

        ' Raised before the first control is touched, so every change event fired by the
        ' assignments below runs while the flag is True.
        InitializingDisplay = True

        'DISPLAY GENERAL TAB

        chkClockAlwaysOnTop.Checked = ClockAlwaysOnTop

        ' TrackBar.Value throws ArgumentOutOfRangeException when the stored size or delay lies
        ' outside the bar's Minimum to Maximum, so the stored values must stay inside the ranges
        ' set on the form.
        tbClockSize.Value = ClockSize
        tbScrollDelay.Value = ScrollDelay
        ' The caption is built from the stored number, so a ScrollDelay of 5 shows "Scroll Delay
        ' (5 sec)".
        lblScrollDelay.Text = "Scroll Delay (" & ScrollDelay & " sec)"

        ' There is no Case Else; a value matching none of the three arrangements leaves the radio
        ' buttons as they were. Checking one auto-check radio button clears the others in the same
        ' container.
        Select Case DisplayArrangement
            Case enumDisplayArrangement.ARRANGE_HORIZONTAL
                rbHorizontal.Checked = True
            Case enumDisplayArrangement.ARRANGE_VERTICAL
                rbVertical.Checked = True
            Case enumDisplayArrangement.ARRANGE_SINGLE
                rbSingle.Checked = True
        End Select

        'DISPLAY LOCAL TAB

        Select Case ClockSetupInfo(enumClock.CLOCK_LOCAL).DisplayType
            ' Each clock's DisplayType picks one of three radio buttons; an unmatched value leaves
            ' that group unchanged.
            Case enumDisplayType.DISPLAY_HIDDEN
                rbLocalHidden.Checked = True
            Case enumDisplayType.DISPLAY_12HOUR
                rbLocal12Hour.Checked = True
            Case enumDisplayType.DISPLAY_24HOUR
                rbLocal24Hour.Checked = True
        End Select

        ' The name and time labels act as a color preview: each shows its own foreground color on
        ' the clock's single shared back color.
        lblLocalNameColor.ForeColor = ClockSetupInfo(enumClock.CLOCK_LOCAL).NameColor
        lblLocalTimeColor.ForeColor = ClockSetupInfo(enumClock.CLOCK_LOCAL).TimeColor
        lblLocalNameColor.BackColor = ClockSetupInfo(enumClock.CLOCK_LOCAL).BackColor
        lblLocalTimeColor.BackColor = ClockSetupInfo(enumClock.CLOCK_LOCAL).BackColor

        'DISPLAY UTC TAB

        Select Case ClockSetupInfo(enumClock.CLOCK_UTC).DisplayType
            ' The UTC tab follows the same pattern as the local tab, reading the CLOCK_UTC entry.
            Case enumDisplayType.DISPLAY_HIDDEN
                rbUTCHidden.Checked = True
            Case enumDisplayType.DISPLAY_12HOUR
                rbUTC12Hour.Checked = True
            Case enumDisplayType.DISPLAY_24HOUR
                rbUTC24Hour.Checked = True
        End Select

        lblUTCnameColor.ForeColor = ClockSetupInfo(enumClock.CLOCK_UTC).NameColor
        lblUTCtimeColor.ForeColor = ClockSetupInfo(enumClock.CLOCK_UTC).TimeColor
        lblUTCnameColor.BackColor = ClockSetupInfo(enumClock.CLOCK_UTC).BackColor
        lblUTCtimeColor.BackColor = ClockSetupInfo(enumClock.CLOCK_UTC).BackColor

        'DISPLAY WORLD1 TAB

        cboWorldTime1.SelectedIndex = cboWorldTime1.FindStringExact(ClockSetupInfo(enumClock.CLOCK_WORLD1).Description)

        ' The world combo above is positioned by exact text match on the stored Description.
        ' FindStringExact returns -1 when no item matches, and a SelectedIndex of -1 leaves the
        ' combo with nothing selected.
        Select Case ClockSetupInfo(enumClock.CLOCK_WORLD1).DisplayType
            Case enumDisplayType.DISPLAY_HIDDEN
                rbWorld1Hidden.Checked = True
            Case enumDisplayType.DISPLAY_12HOUR
                rbWorld1_12Hour.Checked = True
            Case enumDisplayType.DISPLAY_24HOUR
                rbWorld1_24Hour.Checked = True
        End Select

        ' Same preview scheme as the local clock: foreground colors per label, one back color
        ' shared by both.
        lblWorld1NameColor.ForeColor = ClockSetupInfo(enumClock.CLOCK_WORLD1).NameColor
        lblWorld1TimeColor.ForeColor = ClockSetupInfo(enumClock.CLOCK_WORLD1).TimeColor
        lblWorld1NameColor.BackColor = ClockSetupInfo(enumClock.CLOCK_WORLD1).BackColor
        lblWorld1TimeColor.BackColor = ClockSetupInfo(enumClock.CLOCK_WORLD1).BackColor

        'DISPLAY WORLD2 TAB

        cboWorldTime2.SelectedIndex = cboWorldTime2.FindStringExact(ClockSetupInfo(enumClock.CLOCK_WORLD2).Description)

        ' World clock 2 repeats the world clock 1 steps against the CLOCK_WORLD2 entry.
        Select Case ClockSetupInfo(enumClock.CLOCK_WORLD2).DisplayType
            Case enumDisplayType.DISPLAY_HIDDEN
                rbWorld2Hidden.Checked = True
            Case enumDisplayType.DISPLAY_12HOUR
                rbWorld2_12Hour.Checked = True
            Case enumDisplayType.DISPLAY_24HOUR
                rbWorld2_24Hour.Checked = True
        End Select

        lblWorld2NameColor.ForeColor = ClockSetupInfo(enumClock.CLOCK_WORLD2).NameColor
        lblWorld2TimeColor.ForeColor = ClockSetupInfo(enumClock.CLOCK_WORLD2).TimeColor
        lblWorld2NameColor.BackColor = ClockSetupInfo(enumClock.CLOCK_WORLD2).BackColor
        lblWorld2TimeColor.BackColor = ClockSetupInfo(enumClock.CLOCK_WORLD2).BackColor

        'DISPLAY WORLD3 TAB

        cboWorldTime3.SelectedIndex = cboWorldTime3.FindStringExact(ClockSetupInfo(enumClock.CLOCK_WORLD3).Description)

        ' World clock 3 repeats the same steps against the CLOCK_WORLD3 entry.
        Select Case ClockSetupInfo(enumClock.CLOCK_WORLD3).DisplayType
            Case enumDisplayType.DISPLAY_HIDDEN
                rbWorld3Hidden.Checked = True
            Case enumDisplayType.DISPLAY_12HOUR
                rbWorld3_12Hour.Checked = True
            Case enumDisplayType.DISPLAY_24HOUR
                rbWorld3_24Hour.Checked = True
        End Select

        lblWorld3NameColor.ForeColor = ClockSetupInfo(enumClock.CLOCK_WORLD3).NameColor
        lblWorld3TimeColor.ForeColor = ClockSetupInfo(enumClock.CLOCK_WORLD3).TimeColor
        lblWorld3NameColor.BackColor = ClockSetupInfo(enumClock.CLOCK_WORLD3).BackColor
        lblWorld3TimeColor.BackColor = ClockSetupInfo(enumClock.CLOCK_WORLD3).BackColor

        'ALARM TAB ONE

        cboAlarm1Type.SelectedIndex = AlarmInfo(0).AlarmType
        ' AlarmType was used just above as a raw combo index, so the order of that combo's items
        ' must match the numbering of the alarm type values. The custom format shows a 12-hour
        ' time with an AM/PM designator and no date.
        dtAlarm1Time.CustomFormat = "hh:mm tt"
        dtAlarm1Time.Format = DateTimePickerFormat.Custom
        ' The picker needs a full DateTime, so the stored TimeSpan is added to 1 January 1900. A
        ' stored time of 07:30 becomes 1900-01-01 07:30 and displays as "07:30 AM"; the date part
        ' is never shown.
        dtAlarm1Time.Value = New System.DateTime(1900, 1, 1).Add(AlarmInfo(0).AlarmTime)
        ' ClockNr is used directly as an index, so the clock combo's items must be in the same
        ' order as the clock numbering.
        cboAlarm1Clock.SelectedIndex = AlarmInfo(0).ClockNr
        ' AlarmDays is a text list searched for each day's abbreviated name. WeekdayName with
        ' FirstDayOfWeek.Sunday maps 1 to Sunday through 7 to Saturday in the current culture.
        ' With English names and AlarmDays "Mon Wed Fri", InStr finds Mon, Wed and Fri and returns
        ' 0 for the rest, so only those three boxes are checked. The stored text must use the same
        ' culture's abbreviations to match.
        chkAlarm1Sun.Checked = InStr(AlarmInfo(0).AlarmDays, WeekdayName(1, True, FirstDayOfWeek.Sunday)) > 0
        chkAlarm1Mon.Checked = InStr(AlarmInfo(0).AlarmDays, WeekdayName(2, True, FirstDayOfWeek.Sunday)) > 0
        chkAlarm1Tue.Checked = InStr(AlarmInfo(0).AlarmDays, WeekdayName(3, True, FirstDayOfWeek.Sunday)) > 0
        chkAlarm1Wed.Checked = InStr(AlarmInfo(0).AlarmDays, WeekdayName(4, True, FirstDayOfWeek.Sunday)) > 0
        chkAlarm1Thu.Checked = InStr(AlarmInfo(0).AlarmDays, WeekdayName(5, True, FirstDayOfWeek.Sunday)) > 0
        chkAlarm1Fri.Checked = InStr(AlarmInfo(0).AlarmDays, WeekdayName(6, True, FirstDayOfWeek.Sunday)) > 0
        chkAlarm1Sat.Checked = InStr(AlarmInfo(0).AlarmDays, WeekdayName(7, True, FirstDayOfWeek.Sunday)) > 0

        'ALARM TAB TWO

        cboAlarm2Type.SelectedIndex = AlarmInfo(1).AlarmType
        ' Alarm 2 repeats the alarm 1 steps against AlarmInfo(1): type and clock as combo indices,
        ' time via the 1900 base date, days by substring search.
        dtAlarm2Time.CustomFormat = "hh:mm tt"
        dtAlarm2Time.Format = DateTimePickerFormat.Custom
        dtAlarm2Time.Value = New System.DateTime(1900, 1, 1).Add(AlarmInfo(1).AlarmTime)
        cboAlarm2Clock.SelectedIndex = AlarmInfo(1).ClockNr
        chkAlarm2Sun.Checked = InStr(AlarmInfo(1).AlarmDays, WeekdayName(1, True, FirstDayOfWeek.Sunday)) > 0
        chkAlarm2Mon.Checked = InStr(AlarmInfo(1).AlarmDays, WeekdayName(2, True, FirstDayOfWeek.Sunday)) > 0
        chkAlarm2Tue.Checked = InStr(AlarmInfo(1).AlarmDays, WeekdayName(3, True, FirstDayOfWeek.Sunday)) > 0
        chkAlarm2Wed.Checked = InStr(AlarmInfo(1).AlarmDays, WeekdayName(4, True, FirstDayOfWeek.Sunday)) > 0
        chkAlarm2Thu.Checked = InStr(AlarmInfo(1).AlarmDays, WeekdayName(5, True, FirstDayOfWeek.Sunday)) > 0
        chkAlarm2Fri.Checked = InStr(AlarmInfo(1).AlarmDays, WeekdayName(6, True, FirstDayOfWeek.Sunday)) > 0
        chkAlarm2Sat.Checked = InStr(AlarmInfo(1).AlarmDays, WeekdayName(7, True, FirstDayOfWeek.Sunday)) > 0

        'ALARM TAB THREE

        cboAlarm3Type.SelectedIndex = AlarmInfo(2).AlarmType
        ' Alarm 3 uses the same steps against AlarmInfo(2).
        dtAlarm3Time.CustomFormat = "hh:mm tt"
        dtAlarm3Time.Format = DateTimePickerFormat.Custom
        dtAlarm3Time.Value = New System.DateTime(1900, 1, 1).Add(AlarmInfo(2).AlarmTime)
        cboAlarm3Clock.SelectedIndex = AlarmInfo(2).ClockNr
        chkAlarm3Sun.Checked = InStr(AlarmInfo(2).AlarmDays, WeekdayName(1, True, FirstDayOfWeek.Sunday)) > 0
        chkAlarm3Mon.Checked = InStr(AlarmInfo(2).AlarmDays, WeekdayName(2, True, FirstDayOfWeek.Sunday)) > 0
        chkAlarm3Tue.Checked = InStr(AlarmInfo(2).AlarmDays, WeekdayName(3, True, FirstDayOfWeek.Sunday)) > 0
        chkAlarm3Wed.Checked = InStr(AlarmInfo(2).AlarmDays, WeekdayName(4, True, FirstDayOfWeek.Sunday)) > 0
        chkAlarm3Thu.Checked = InStr(AlarmInfo(2).AlarmDays, WeekdayName(5, True, FirstDayOfWeek.Sunday)) > 0
        chkAlarm3Fri.Checked = InStr(AlarmInfo(2).AlarmDays, WeekdayName(6, True, FirstDayOfWeek.Sunday)) > 0
        chkAlarm3Sat.Checked = InStr(AlarmInfo(2).AlarmDays, WeekdayName(7, True, FirstDayOfWeek.Sunday)) > 0

        'ALARM TAB FOUR

        cboAlarm4Type.SelectedIndex = AlarmInfo(3).AlarmType
        ' Alarm 4 uses the same steps against AlarmInfo(3).
        dtAlarm4Time.CustomFormat = "hh:mm tt"
        dtAlarm4Time.Format = DateTimePickerFormat.Custom
        dtAlarm4Time.Value = New System.DateTime(1900, 1, 1).Add(AlarmInfo(3).AlarmTime)
        cboAlarm4Clock.SelectedIndex = AlarmInfo(3).ClockNr
        chkAlarm4Sun.Checked = InStr(AlarmInfo(3).AlarmDays, WeekdayName(1, True, FirstDayOfWeek.Sunday)) > 0
        chkAlarm4Mon.Checked = InStr(AlarmInfo(3).AlarmDays, WeekdayName(2, True, FirstDayOfWeek.Sunday)) > 0
        chkAlarm4Tue.Checked = InStr(AlarmInfo(3).AlarmDays, WeekdayName(3, True, FirstDayOfWeek.Sunday)) > 0
        chkAlarm4Wed.Checked = InStr(AlarmInfo(3).AlarmDays, WeekdayName(4, True, FirstDayOfWeek.Sunday)) > 0
        chkAlarm4Thu.Checked = InStr(AlarmInfo(3).AlarmDays, WeekdayName(5, True, FirstDayOfWeek.Sunday)) > 0
        chkAlarm4Fri.Checked = InStr(AlarmInfo(3).AlarmDays, WeekdayName(6, True, FirstDayOfWeek.Sunday)) > 0
        chkAlarm4Sat.Checked = InStr(AlarmInfo(3).AlarmDays, WeekdayName(7, True, FirstDayOfWeek.Sunday)) > 0

        'ALARM TAB FIVE

        cboAlarm5Type.SelectedIndex = AlarmInfo(4).AlarmType
        ' Alarm 5 uses the same steps against AlarmInfo(4), the last of the five entries read
        ' here.
        dtAlarm5Time.CustomFormat = "hh:mm tt"
        dtAlarm5Time.Format = DateTimePickerFormat.Custom
        dtAlarm5Time.Value = New System.DateTime(1900, 1, 1).Add(AlarmInfo(4).AlarmTime)
        cboAlarm5Clock.SelectedIndex = AlarmInfo(4).ClockNr
        chkAlarm5Sun.Checked = InStr(AlarmInfo(4).AlarmDays, WeekdayName(1, True, FirstDayOfWeek.Sunday)) > 0
        chkAlarm5Mon.Checked = InStr(AlarmInfo(4).AlarmDays, WeekdayName(2, True, FirstDayOfWeek.Sunday)) > 0
        chkAlarm5Tue.Checked = InStr(AlarmInfo(4).AlarmDays, WeekdayName(3, True, FirstDayOfWeek.Sunday)) > 0
        chkAlarm5Wed.Checked = InStr(AlarmInfo(4).AlarmDays, WeekdayName(4, True, FirstDayOfWeek.Sunday)) > 0
        chkAlarm5Thu.Checked = InStr(AlarmInfo(4).AlarmDays, WeekdayName(5, True, FirstDayOfWeek.Sunday)) > 0
        chkAlarm5Fri.Checked = InStr(AlarmInfo(4).AlarmDays, WeekdayName(6, True, FirstDayOfWeek.Sunday)) > 0
        chkAlarm5Sat.Checked = InStr(AlarmInfo(4).AlarmDays, WeekdayName(7, True, FirstDayOfWeek.Sunday)) > 0

        'TIMER TAB

        udTimerHours.Value = TimerLength.Hours
        ' The timer's hours, minutes and seconds fields above and here take the TimeSpan's
        ' components, so 1:30:15 fills 1, 30 and 15. TimeSpan.Hours excludes whole days, and
        ' NumericUpDown.Value throws when a component lies outside the control's Minimum to
        ' Maximum.
        udTimerMinutes.Value = TimerLength.Minutes
        udTimerSeconds.Value = TimerLength.Seconds
        ' The warning time is split into the same three components as the timer length.
        udWarningHours.Value = WarningTime.Hours
        udWarningMinutes.Value = WarningTime.Minutes
        udWarningSeconds.Value = WarningTime.Seconds

        chkTimerAlwaysOnTop.Checked = TimerAlwaysOnTop
        chkActivateTimer.Checked = TimerEnabled
        chkAudibleAlarm.Checked = AudibleAlarm
        txtTimerMessage.Text = TimerMessage
        ' As with the clock size bar, TimerSize must lie within the bar's range or the assignment
        ' throws.
        tbTimerSize.Value = TimerSize
        txtTimerMessage.Text = TimerMessage

        Select Case DisplayArrangement
            Case enumDisplayArrangement.ARRANGE_HORIZONTAL
                rbHorizontal.Checked = True
            Case enumDisplayArrangement.ARRANGE_VERTICAL
                rbVertical.Checked = True
            Case enumDisplayArrangement.ARRANGE_SINGLE
                rbSingle.Checked = True
        End Select

        ' Cleared only after the last control has been filled, so every change event raised during
        ' the load saw the flag set.
        InitializingDisplay = False

    End Sub

End Class
