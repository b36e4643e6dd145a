Public Class SetupTests

    <Fact>
    Public Sub DefaultSetupFile_LoadsTwoClocksSideBySide()
        MyDataPath = IO.Path.GetTempPath() & "defaults" & Guid.NewGuid().ToString("N") & "/"
        IO.Directory.CreateDirectory(MyDataPath)
        Dim ErrMsg As String = ""
        Assert.True(CreateSetupDataFile(SetupDataFileName(), ErrMsg), ErrMsg)
        Assert.True(LoadXMLdata(SetupDataFileName(), dsSetup, Nothing, ErrMsg), ErrMsg)

        Assert.Equal(2, CInt(NrClocks()))
        Assert.Equal(enumDisplayArrangement.ARRANGE_HORIZONTAL, DisplayArrangement)
        Assert.Equal(New Size(184 * 2 + 2, 44), GetClockDisplaySize(ClockSize, DisplayArrangement, NrClocks()))
        Assert.Equal(Color.Black.ToArgb(), ClockSetupInfo(enumClock.CLOCK_LOCAL).NameColor.ToArgb())
        Assert.Equal(Color.Black.ToArgb(), ClockSetupInfo(enumClock.CLOCK_UTC).TimeColor.ToArgb())
        Assert.Equal(TimeSpan.Zero, AlarmInfo(0).AlarmTime)
    End Sub

    <Fact>
    Public Sub Setup_WorldClockZoneAndDisplayType_AreStored()
        EnsureStarted()
        Dim Setup As frmSetup = Global.projWorldAlarmClock.My.MyProject.Forms.frmSetup
        Setup.Show()
        Setup.cboWorldTime1.SelectedIndex = 0
        Setup.rbWorld1_24Hour.PerformClick()
        Setup.rbLocalHidden.PerformClick()
        Setup.Close()

        Assert.Equal(Setup.cboWorldTime1.Items(0), ClockSetupInfo(enumClock.CLOCK_WORLD1).Description)
        Assert.Equal(enumDisplayType.DISPLAY_24HOUR, ClockSetupInfo(enumClock.CLOCK_WORLD1).DisplayType)
        Assert.Equal(enumDisplayType.DISPLAY_HIDDEN, ClockSetupInfo(enumClock.CLOCK_LOCAL).DisplayType)
    End Sub

    <Fact>
    Public Sub Setup_AlarmDayBoxes_StoreTheAlarmsDays()
        EnsureStarted()
        Dim Setup As frmSetup = Global.projWorldAlarmClock.My.MyProject.Forms.frmSetup
        Setup.Show()
        Setup.chkAlarm2Mon.Checked = True
        Setup.chkAlarm2Fri.Checked = True
        Setup.Close()

        Assert.Equal("Mon|Fri", AlarmInfo(1).AlarmDays)
        Assert.Equal("", AlarmInfo(0).AlarmDays)
    End Sub

End Class
