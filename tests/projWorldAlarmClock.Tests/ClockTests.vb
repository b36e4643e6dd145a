''' <summary>
''' Exercises the running clock window after the shared start in ProgramStart, driving it by
''' invoking its private tick handler directly rather than waiting for its timer. Alarm tests
''' rewrite the shared AlarmInfo and AlarmStatus arrays through SetAlarm or the setup window. They
''' then tick for about a second while collecting the sounds written to standard error. Tests that
''' make an alarm sound click the local clock afterwards, so the next test does not start with an
''' alarm still active in the shared state.
''' </summary>
Public Class ClockTests

    <Fact>
    Public Sub StartUp_ReachesTheShownClockWindow()
        EnsureStarted()
        Assert.True(Clock.Visible)
        ' The zone table must hold one entry per system time zone, so a zone dropped or doubled
        ' while loading fails here.
        Assert.Equal(TimeZoneInfo.GetSystemTimeZones().Count, TimeZoneData.Length)
        Assert.Equal("Coordinated Universal Time", Clock.lblUTCname.Text)
        ' ClockLocationAtStart was read right after Show in EnsureStarted, so equality means the
        ' position saved in the setup file before the start was used.
        Assert.Equal(PlacedClockPosition, ClockLocationAtStart)
        ' MyVersion here comes from the call with 3 in EnsureStarted; calling again with 4 must
        ' give a string that begins with the earlier one plus a dot.
        Dim ThreeParts As String = MyVersion
        InitializeProgramInfo(4)
        Assert.StartsWith(ThreeParts & ".", MyVersion)
    End Sub

    <Fact>
    Public Sub WorldClock_ShowsItsZonesTimeAndName_WithAndWithoutDaylightTime()
        EnsureStarted()
        ' Tokyo has no daylight time, while Berlin and Sydney have it in opposite halves of the
        ' year, so the name check meets both names across the year.
        For Each Zone As TimeZoneInfo In {"Asia/Tokyo", "Europe/Berlin", "Australia/Sydney"}.Select(AddressOf TimeZoneInfo.FindSystemTimeZoneById)
            Dim Setup As frmSetup = OpenSetup()
            ' Each combo item ends in ") " plus the zone Id, so that item is found by its ending
            ' and selected by its exact text; Single fails if the Id matches no item or several.
            Setup.cboWorldTime1.SelectedIndex = Setup.cboWorldTime1.FindStringExact( _
                Setup.cboWorldTime1.Items.Cast(Of String)().Single(Function(d) d.EndsWith(") " & Zone.Id)))
            ' The 24-hour display is needed so the shown text parses with the HH pattern below.
            Setup.rbWorld1_24Hour.PerformClick()
            Setup.Close()
            Clock.FormatClockDisplay()
            TickClock()

            Dim Expected As DateTime = TimeZoneInfo.ConvertTimeFromUtc(DateTime.UtcNow, Zone)
            ' The current culture is used because the MMM month abbreviation depends on it.
            Dim Shown As DateTime = DateTime.ParseExact(Clock.lblWorld1Time.Text, "dd-MMM-yyyy HH:mm:ss", Globalization.CultureInfo.CurrentCulture)
            ' The two-second window absorbs the time between the tick and the UtcNow read above,
            ' including a second boundary crossed in between.
            Assert.InRange((Expected - Shown).TotalSeconds, -2, 2)
            Assert.Equal(If(Zone.IsDaylightSavingTime(DateTime.UtcNow), Zone.DaylightName, Zone.StandardName), Clock.lblWorld1Name.Text)
        Next

        'Twelve hours behind UTC, daylight time begins at UTC's wall-clock time of this minute: not yet
        Dim U As DateTime = DateTime.UtcNow
        Dim Behind As New strucTimeZoneDef With {.StandardBias = 720, .DaylightBias = 660}
        ' wDay is which occurrence of today's weekday in the month: on day 15, (15 - 1) \ 7 + 1 =
        ' 3, the third such weekday, so the start falls on today's date.
        Behind.DaylightDate = New strucSystemTime With {.wMonth = U.Month, .wDayOfWeek = U.DayOfWeek, .wDay = (U.Day - 1) \ 7 + 1, .wHour = U.Hour, .wMinute = U.Minute}
        ' The return to standard time is put in December or January, so today lies inside the
        ' daylight span and only the start minute decides the answer.
        Behind.StandardDate = New strucSystemTime With {.wMonth = If(U.Month <= 6, 12, 1), .wDay = 1}
        ' The zone's own clock is behind UTC, so it has not reached the start minute written in
        ' UTC terms; the check must judge by the zone's time, not UTC's.
        Assert.False(IsNonLocalDaylightTime(Behind))
    End Sub

    ''' <summary>
    ''' Sets one alarm on the local clock at the current minute, the others off, and lets the next
    ''' tick arm them for today as the program's start does.
    ''' </summary>
    Private Sub SetAlarm(ByVal Nr As Byte, ByVal AlarmType As enumAlarmType, ByVal Days As String)
        ' At second 57 or later, waiting 4 seconds moves into the next minute, so the minute set
        ' below stays current through the ticking that follows.
        If Now.Second >= 57 Then Threading.Thread.Sleep(4000)
        ' All five alarms are rewritten, so settings an earlier test left on other alarms cannot
        ' sound during this one.
        For i As Byte = 0 To 4
            Dim Alarm As strucAlarmDef = AlarmInfo(i)
            Alarm.AlarmType = If(i = Nr, AlarmType, enumAlarmType.ALARM_OFF)
            Alarm.AlarmTime = New TimeSpan(Now.Hour, Now.Minute, 0)
            Alarm.AlarmDays = Days
            Alarm.ClockNr = enumClock.CLOCK_LOCAL
            AlarmInfo(i) = Alarm
            AlarmStatus(i) = New strucAlarmStatus With {.StatusResetDate = #1/1/1900#}
        Next
    End Sub

    Private ReadOnly Property Today3 As String
        Get
            ' The English enum name cut to three letters, such as "Mon", the form used in
            ' AlarmDays and in the day checkbox names.
            Return Strings.Left(Today.DayOfWeek.ToString(), 3)
        End Get
    End Property

    Private Sub ClickLocalClock()
        ' The private mouse-up handler is called with the local time label as sender and a left
        ' click at (10, 10), the click that silences an active alarm.
        CallPrivate(Clock, "frmClock_MouseUp", Clock.lblLocalTime, New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0))
    End Sub

    ''' <summary>
    ''' Ticks the clock for about 1.2 seconds and returns the sounds played.
    ''' </summary>
    Private Function TickForASecond(Optional ByVal BackColors As List(Of Color) = Nothing) As String()
        ' 1200 ms with a 100 ms sleep per pass gives about twelve ticks, and only sounds played
        ' inside this loop are collected.
        Return SoundsPlayedBy(Sub()
                                  Dim Until As DateTime = Now.AddMilliseconds(1200)
                                  Do While Now < Until
                                      TickClock()
                                      ' The colour is sampled after every tick, so alternation
                                      ' between colours shows in the list.
                                      If BackColors IsNot Nothing Then BackColors.Add(Clock.lblLocalName.BackColor)
                                      Threading.Thread.Sleep(100)
                                  Loop
                              End Sub)
    End Function

    <Fact>
    Public Sub Alarm_AtItsClocksMinute_GoesOffFlashingAndSounding_UntilTheClockIsClicked()
        EnsureStarted()
        ' This is the name label's colour before any alarm; it must come back once the alarm is
        ' silenced.
        Dim Kept As Color = Clock.lblLocalName.BackColor
        SetAlarm(0, enumAlarmType.ALARM_SINGLE, Today3)
        Dim BackColors As New List(Of Color)
        Dim Sounds() As String = TickForASecond(BackColors)

        Assert.True(AlarmStatus(0).AlarmIsActive)
        ' Finding both red and the original colour within a second means the label flashes rather
        ' than turning red once.
        Assert.Contains(Color.Red, BackColors)
        Assert.Contains(Kept, BackColors)
        ' A single alarm must play exactly one sound in that second.
        Assert.Contains("alarm.wav", Sounds.Single())

        ClickLocalClock()
        Assert.Empty(TickForASecond())
        Assert.False(AlarmStatus(0).AlarmIsActive)
        Assert.Equal(Kept, Clock.lblLocalName.BackColor)
    End Sub

    <Fact>
    Public Sub Alarm_SetInTheSetupAndSavedWithResume_GoesOffTheSameDay()
        EnsureStarted()
        ' The same guard as SetAlarm, since the alarm below is set to the current minute.
        If Now.Second >= 57 Then Threading.Thread.Sleep(4000)
        TickClock()
        Dim Setup As frmSetup = OpenSetup()
        ' Enum values serve as combo indexes, so the item order must match enumAlarmType.
        Setup.cboAlarm4Type.SelectedIndex = enumAlarmType.ALARM_SINGLE
        Setup.dtAlarm4Time.Value = Today.AddHours(Now.Hour).AddMinutes(Now.Minute)
        Setup.cboAlarm4Clock.SelectedIndex = enumClock.CLOCK_LOCAL
        ' The recursive Find reaches the day box inside its container, such as "chkAlarm4Mon";
        ' indexing (0) fails if none exists.
        CType(Setup.Controls.Find("chkAlarm4" & Today3, True)(0), CheckBox).Checked = True
        ' Queued before the click because Resume opens a modal question that blocks; the last open
        ' form is taken to be that question and its Yes button is clicked.
        InTheNextModal(Sub() Application.OpenForms.Cast(Of Form)().Last().Controls.OfType(Of Button)().Single(Function(b) b.Text = "Yes").PerformClick())
        Setup.btnResume.PerformClick()

        Assert.Single(TickForASecond())
        ' Index 3 is alarm 4, since the arrays count from 0 while control names count from 1.
        Assert.True(AlarmStatus(3).AlarmIsActive)
        ClickLocalClock()
        TickClock()
    End Sub

    <Fact>
    Public Sub Alarm_Repeat_SoundsAgain_WhereSingleSoundsOnce()
        EnsureStarted()
        SetAlarm(1, enumAlarmType.ALARM_SINGLE, Today3)
        Assert.Single(TickForASecond())
        ClickLocalClock()

        ' SetAlarm resets the status, so the same slot arms again, this time as a repeating alarm.
        SetAlarm(1, enumAlarmType.ALARM_REPEAT, Today3)
        ' A repeating alarm must sound at least twice within the 1.2 seconds, against the single
        ' sound above.
        Assert.True(TickForASecond().Length >= 2)
        ClickLocalClock()
        TickClock()
    End Sub

    <Fact>
    Public Sub Alarm_NotSetForToday_OrOff_StaysQuiet()
        EnsureStarted()
        ' Only tomorrow's day is allowed, so a repeating alarm at this minute must stay quiet
        ' today.
        SetAlarm(2, enumAlarmType.ALARM_REPEAT, Strings.Left(Today.AddDays(1).DayOfWeek.ToString(), 3))
        Assert.Empty(TickForASecond())
        ' An alarm that is off stays quiet even with today allowed.
        SetAlarm(2, enumAlarmType.ALARM_OFF, Today3)
        Assert.Empty(TickForASecond())
        Assert.False(AlarmStatus(2).AlarmIsActive)
    End Sub

    <Fact>
    Public Sub AlarmTime_SurvivesSavingAndReloadingTheSetupFile()
        ' A fresh folder per run; it ends in "/" because file names are appended to this path.
        MyDataPath = IO.Path.GetTempPath() & "reload" & Guid.NewGuid().ToString("N") & "/"
        IO.Directory.CreateDirectory(MyDataPath)
        ' Put back in Finally, so later tests keep the data set that EnsureStarted loaded.
        Dim Saved As DataSet = dsSetup
        Try
            Assert.True(CreateSetupDataFile(SetupDataFileName()))
            Assert.True(LoadXMLdata(SetupDataFileName(), dsSetup))
            Dim Alarm As strucAlarmDef = AlarmInfo(3)
            ' 7:45 differs from the default TimeSpan.Zero, so a time that is not written and read
            ' back shows up.
            Alarm.AlarmTime = New TimeSpan(7, 45, 0)
            AlarmInfo(3) = Alarm
            Assert.True(SaveXMLdata(SetupDataFileName(), dsSetup))
            ' Reloading into the same data set means AlarmInfo(3) below must come from the saved
            ' file.
            Assert.True(LoadXMLdata(SetupDataFileName(), dsSetup))

            Assert.Equal(New TimeSpan(7, 45, 0), AlarmInfo(3).AlarmTime)
        Finally
            dsSetup = Saved
        End Try
    End Sub

End Class
