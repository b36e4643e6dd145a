''' <summary>
''' Checks that a newly created setup file loads its defaults and that each group of controls on the
''' setup window reaches the program's global settings. Window tests get frmSetup from OpenSetup,
''' set controls directly or call private handlers by reflection, close the window, then read the
''' globals. The position and colour windows are modal, so InTheNextModal queues the user's action
''' on a timer before the call that blocks.
''' </summary>
Public Class SetupTests

    <Fact>
    Public Sub DefaultSetupFile_LoadsTwoClocksSideBySide()
        MyDataPath = IO.Path.GetTempPath() & "defaults" & Guid.NewGuid().ToString("N") & "/"
        IO.Directory.CreateDirectory(MyDataPath)
        Dim ErrMsg As String = ""
        ' Creating a file under another name must not produce the default setup file.
        Assert.True(CreateSetupDataFile(MyDataPath & "other.xml", ErrMsg), ErrMsg)
        Assert.False(IO.File.Exists(SetupDataFileName()))
        Assert.True(CreateSetupDataFile(SetupDataFileName(), ErrMsg), ErrMsg)
        Assert.True(LoadXMLdata(SetupDataFileName(), dsSetup, Nothing, ErrMsg), ErrMsg)

        ' CInt because NrClocks is compared with an Integer here.
        Assert.Equal(2, CInt(NrClocks()))
        Assert.Equal(enumDisplayArrangement.ARRANGE_HORIZONTAL, DisplayArrangement)
        ' Side by side: 184 * 2 + 2 = 370 wide by 44 high; stacked, the same numbers swap, giving
        ' 184 by 90.
        Assert.Equal(New Size(184 * 2 + 2, 44), GetClockDisplaySize(ClockSize, DisplayArrangement, NrClocks()))
        Assert.Equal(New Size(184, 44 * 2 + 2), GetClockDisplaySize(ClockSize, enumDisplayArrangement.ARRANGE_VERTICAL, NrClocks()))
        ' Compared by ToArgb because a named colour and the same colour built from its value are
        ' not Equal.
        Assert.Equal(Color.Black.ToArgb(), ClockSetupInfo(enumClock.CLOCK_LOCAL).NameColor.ToArgb())
        Assert.Equal(Color.Black.ToArgb(), ClockSetupInfo(enumClock.CLOCK_UTC).TimeColor.ToArgb())
        Assert.Equal(TimeSpan.Zero, AlarmInfo(0).AlarmTime)
    End Sub

    <Fact>
    Public Sub MissingSetupFile_IsReportedNotLoaded()
        Dim ErrMsg As String = ""
        Dim ds As DataSet = Nothing
        ' A data set that is Nothing and a file that does not exist give False, with "not found"
        ' in the message.
        Assert.False(LoadXMLdata(IO.Path.GetTempPath() & Guid.NewGuid().ToString("N") & ".xml", ds, Nothing, ErrMsg))
        Assert.Contains("not found", ErrMsg)
    End Sub

    <Fact>
    Public Sub Setup_WorldClockZoneAndDisplayType_AreStored()
        Dim Setup As frmSetup = OpenSetup()
        ' Index 0 is whatever zone sorts first; the stored description must equal that item's
        ' text.
        Setup.cboWorldTime1.SelectedIndex = 0
        Setup.rbWorld1_24Hour.PerformClick()
        Setup.rbLocalHidden.PerformClick()
        Setup.Close()

        Assert.Equal(Setup.cboWorldTime1.Items(0), ClockSetupInfo(enumClock.CLOCK_WORLD1).Description)
        Assert.Equal(enumDisplayType.DISPLAY_24HOUR, ClockSetupInfo(enumClock.CLOCK_WORLD1).DisplayType)
        Assert.Equal(enumDisplayType.DISPLAY_HIDDEN, ClockSetupInfo(enumClock.CLOCK_LOCAL).DisplayType)
    End Sub

    <Fact>
    Public Sub Setup_AlarmsTypeTimeClockAndDays_LandInThatAlarmOnly()
        Dim Setup As frmSetup = OpenSetup()
        Dim Others() As strucAlarmDef = {AlarmInfo(0), AlarmInfo(1), AlarmInfo(3), AlarmInfo(4)}
        Setup.cboAlarm3Type.SelectedIndex = enumAlarmType.ALARM_REPEAT
        ' The date part is 1900; only the time of day must be stored.
        Setup.dtAlarm3Time.Value = New DateTime(1900, 1, 1, 14, 30, 0)
        Setup.cboAlarm3Clock.SelectedIndex = enumClock.CLOCK_WORLD3
        Setup.chkAlarm3Mon.Checked = True
        Setup.chkAlarm3Fri.Checked = True
        Setup.Close()

        Assert.Equal(enumAlarmType.ALARM_REPEAT, AlarmInfo(2).AlarmType)
        Assert.Equal(New TimeSpan(14, 30, 0), AlarmInfo(2).AlarmTime)
        Assert.Equal(enumClock.CLOCK_WORLD3, AlarmInfo(2).ClockNr)
        ' The ticked days are joined with "|", Monday before Friday.
        Assert.Equal("Mon|Fri", AlarmInfo(2).AlarmDays)
        ' Copies taken before the changes prove the other four alarms were left alone.
        Assert.Equal(Others, {AlarmInfo(0), AlarmInfo(1), AlarmInfo(3), AlarmInfo(4)})
    End Sub

    <Fact>
    Public Sub Setup_MainDisplaySettings_LandInTheirProperties()
        Dim Setup As frmSetup = OpenSetup()
        Setup.tbClockSize.Value = enumClockSize.MEDIUM_CLOCK
        ' Setting Value raises no Scroll event, so the handler is called directly, as a user's
        ' drag would.
        CallPrivate(Setup, "tbClockSize_Scroll", Setup.tbClockSize, EventArgs.Empty)
        Setup.tbScrollDelay.Value = 7
        CallPrivate(Setup, "tbScrollDelay_Scroll", Setup.tbScrollDelay, EventArgs.Empty)
        Setup.rbVertical.Checked = True
        ' Each box is flipped from its current state, so the check proves a change whichever way
        ' it started.
        Setup.chkClockAlwaysOnTop.Checked = Not ClockAlwaysOnTop
        Dim OnTop As Boolean = Setup.chkClockAlwaysOnTop.Checked
        Setup.Close()

        Assert.Equal(enumClockSize.MEDIUM_CLOCK, ClockSize)
        Assert.Equal(7, ScrollDelay)
        Assert.Equal(enumDisplayArrangement.ARRANGE_VERTICAL, DisplayArrangement)
        Assert.Equal(OnTop, ClockAlwaysOnTop)
    End Sub

    <Fact>
    Public Sub Setup_CountdownTimerSettings_LandInTheirProperties()
        Dim Setup As frmSetup = OpenSetup()
        Setup.udTimerHours.Value = 1
        Setup.udTimerMinutes.Value = 20
        Setup.udTimerSeconds.Value = 5
        Setup.udWarningMinutes.Value = 3
        Setup.udWarningSeconds.Value = 30
        Setup.tbTimerSize.Value = enumTimerSize.LARGE_TIMER
        CallPrivate(Setup, "tbTimerSize_Scroll", Setup.tbTimerSize, EventArgs.Empty)
        Setup.txtTimerMessage.Text = "Stand up"
        Setup.chkActivateTimer.Checked = Not TimerEnabled
        Setup.chkAudibleAlarm.Checked = Not AudibleAlarm
        Setup.chkTimerAlwaysOnTop.Checked = Not TimerAlwaysOnTop
        ' Recorded after flipping, as the values the globals must take.
        Dim Ticked() As Boolean = {Setup.chkActivateTimer.Checked, Setup.chkAudibleAlarm.Checked, Setup.chkTimerAlwaysOnTop.Checked}
        Setup.Close()

        Assert.Equal(New TimeSpan(1, 20, 5), TimerLength)
        Assert.Equal(New TimeSpan(0, 3, 30), WarningTime)
        Assert.Equal(enumTimerSize.LARGE_TIMER, TimerSize)
        Assert.Equal("Stand up", TimerMessage)
        Assert.Equal(Ticked, {TimerEnabled, AudibleAlarm, TimerAlwaysOnTop})
    End Sub

    <Fact>
    Public Sub PositionWindow_StoresWhereItWasWhenClosed_ForClockAndTimer()
        Dim Setup As frmSetup = OpenSetup()
        Dim OpenedAs As New List(Of Size)
        For Each Button As Button In {Setup.btnClockPosition, Setup.btnTimerPosition}
            ' Queued before the click, because the position window opens modally and blocks until
            ' closed.
            InTheNextModal(Sub()
                               Dim Position As frmPosition = Global.projWorldAlarmClock.My.MyProject.Forms.frmPosition
                               OpenedAs.Add(Position.Size)
                               ' IsClock tells the two windows apart, giving each its own X.
                               Position.Location = New Point(If(Position.IsClock, 120, 240), 45)
                               'The user goes to another window and comes back before closing this one
                               CallPrivate(Position, "OnActivated", EventArgs.Empty)
                               Position.Close()
                           End Sub)
            ' OnClick is reached by reflection to raise the button's Click, which opens the modal
            ' window.
            CallPrivate(Button, "OnClick", EventArgs.Empty)
        Next
        Setup.Close()

        Assert.Equal(New Point(120, 45), ClockPosition)
        Assert.Equal(New Point(240, 45), TimerPosition)
        Dim Timer As strucTimerSizeInfo = GetTimerSizeInfo(TimerSize)
        ' The second window opened is the timer's, sized to the panel that GetTimerSizeInfo gives
        ' for the current TimerSize.
        Assert.Equal(New Size(Timer.PanelW, Timer.PanelH), OpenedAs(1))
    End Sub

    <Fact>
    Public Sub ColorPicker_NamesStayInTheirColumn_AndOkayShowsWhole()
        Dim Setup As frmSetup = OpenSetup()
        Dim Picker As dlgColorPicker = Global.projWorldAlarmClock.My.MyProject.Forms.dlgColorPicker
        ' Cancel closes the picker, but its controls are still read below.
        InTheNextModal(Sub() Picker.btnCancel.PerformClick())
        CallPrivate(Setup.lblWorld2NameColor, "OnClick", EventArgs.Empty)
        Setup.Close()

        For Each Name As Control In Picker.Controls.Cast(Of Control)().Where(Function(c) c.Name Like "lblName*")
            ' For "lblName07", Mid from character 8 gives "07", and 7 + 25 = 32 finds "lblBox32",
            ' the box in the next column.
            Dim NextColumn() As Control = Picker.Controls.Find("lblBox" & Format(CInt(Mid(Name.Name, 8)) + 25, "00"), False)
            ' The last column has no next box and is skipped.
            If NextColumn.Length > 0 Then Assert.True(Name.Right < NextColumn(0).Left, Name.Text)
        Next
        Assert.True(Picker.pnlControls.Right <= Picker.ClientSize.Width)
    End Sub

    <Fact>
    Public Sub ColorPicker_ChoiceLandsInTheClocksColours()
        Dim Setup As frmSetup = OpenSetup()
        Dim Chosen As Color
        InTheNextModal(Sub()
                           Dim Picker As dlgColorPicker = Global.projWorldAlarmClock.My.MyProject.Forms.dlgColorPicker
                           Dim Swatch As Control = Picker.Controls("lblBox05")
                           ' The colour is read before the click, as the value the name colour
                           ' must take.
                           Chosen = Swatch.BackColor
                           CallPrivate(Swatch, "OnClick", EventArgs.Empty)
                           Picker.btnOK.PerformClick()
                       End Sub)
        CallPrivate(Setup.lblWorld2NameColor, "OnClick", EventArgs.Empty)
        Setup.Close()

        Assert.Equal(Chosen.ToArgb(), ClockSetupInfo(enumClock.CLOCK_WORLD2).NameColor.ToArgb())
    End Sub

End Class
