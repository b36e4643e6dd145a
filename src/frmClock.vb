''' <summary>
''' Shows five clocks (local time, UTC and three world time zones), lays them out to fit the primary
''' screen and runs up to five alarms tied to them. Load resets the alarm states, reads time-zone
''' data and the setup file, then calls FormatClockDisplay and only then starts tmrClock. Each tick
''' re-arms alarms for the day, fills the shared ClockTimes array, repaints the times through
''' DisplayTimes and runs ProcessAlarms, which flashes a ringing clock through the indexed colour
''' properties. A left click on a clock silences its alarms. A right click opens frmSetup and then
''' reapplies the layout, and while that dialog is visible the ticks skip the clock update.
''' </summary>
Public Class frmClock
    Private propDescription As String
    Private propDisplayType As Byte
    Private propAlarmSound As Boolean = False
    ''' <summary>
    ''' Time of the most recent alarm sound. ProcessAlarms compares Now against it to space Repeat
    ''' sounds at least one second apart.
    ''' </summary>
    Private propAlarmTime As DateTime
    Private propAlarmType As enumAlarmType

    ''' <summary>
    ''' A single set of kept colours shared by all five alarms. Each alarm that goes off overwrites
    ''' it, and the kept colours are painted back between flashes and after a reset.
    ''' </summary>
    Private saveNameColor As System.Drawing.Color
    Private saveTimeColor As System.Drawing.Color
    Private saveBackColor As System.Drawing.Color

    ''' <summary>
    ''' Start-up order matters here. Alarm states and data files are prepared before
    ''' FormatClockDisplay reads the setup, and the timer is enabled last, so no tick runs against
    ''' unloaded data. Any exception ends the program through ExitProgram.
    ''' </summary>
    Private Sub frmClock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim s As String = ""
            Dim AlarmNr As Byte
            InitASCII()
            InitializeProgramInfo(3) 'Clock time zones form
            DisplayDonationScreen(True, True)
            frmSplash.Display(MyName, MyVersion, "Quality Software by " & vbCrLf & "Example Softworks", MyCopyright, 5, False, True)
            ' Every alarm starts disarmed. A reset date of 1900 can never equal Today, so the
            ' first tick re-arms each alarm according to its type and days.
            For AlarmNr = 0 To 4
                AlarmStatus(AlarmNr).AlarmEnabled = False
                AlarmStatus(AlarmNr).AlarmIsActive = False
                AlarmStatus(AlarmNr).AlarmIsReset = False
                AlarmStatus(AlarmNr).StatusResetDate = #1/1/1900#
            Next
            'Get time zone info from registry:
            If Not GetTimeZoneDataFromRegistry(s) Then Throw New ApplicationException(s)
            'If the program was run with a root directory, the data subdirectory must be defined at run-time
            If Not My.Computer.FileSystem.DirectoryExists(MyDataPath) Then
                ' The data directory is created before the setup file is checked, because
                ' CreateSetupDataFile writes into it.
                My.Computer.FileSystem.CreateDirectory(MyDataPath)
            End If
            If Not My.Computer.FileSystem.FileExists(SetupDataFileName()) Then
                ' A missing setup file is created with defaults, so a first run still loads.
                ' Creation failures come back through s and are raised as a start-up error.
                If Not CreateSetupDataFile(SetupDataFileName(), s) Then Throw New ApplicationException("Error creating setup file:  " & s)
            End If
            ' The loaded setup is what FormatClockDisplay and the tick handlers read the clock
            ' settings from, so loading has to finish before the display is formatted.
            If Not LoadXMLdata(SetupDataFileName(), dsSetup, Nothing, s) Then Throw New ApplicationException(s)

            ' Sizes, places and colours the clocks before the form is first shown.
            FormatClockDisplay()

            Me.Show()
            ' frmTimer is shown only when the TimerEnabled setting is on.
            If TimerEnabled Then
                frmTimer.Show()
            End If
            frmSplash.Close()
            ' Enabled only after everything above has succeeded, so ticks never see a
            ' half-initialised form.
            tmrClock.Enabled = True
        Catch ex As Exception
            ' Load failures of any kind end here. AbortProgram is set before ExitProgram is
            ' called.
            MsgBox("Error loading program!" & vbCrLf & vbCrLf & "ERROR:  " & ex.Message & vbCrLf & vbCrLf & "Program will terminate.", MsgBoxStyle.Critical, "START-UP ERROR!")
            AbortProgram = True
            ExitProgram(False)
        End Try
    End Sub

    ''' <summary>
    ''' One handler for every name label, time label and panel. The sender's control name tells
    ''' which clock was clicked.
    ''' </summary>
    Private Sub frmClock_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles lblLocalName.MouseUp, pnlLocalClock.MouseUp, lblUTCname.MouseUp, lblLocalTime.MouseUp, lblUTCtime.MouseUp, pnlUTCclock.MouseUp, lblWorld2Name.MouseUp, lblWorld2Time.MouseUp, pnlWorldClock2.MouseUp, lblWorld1Name.MouseUp, lblWorld1Time.MouseUp, lblWorld3Name.MouseUp, lblWorld3Time.MouseUp, pnlWorldClock1.MouseUp, pnlWorldClock3.MouseUp
        Dim ClockNr As enumClock
        Dim AlarmNr As Byte

        Select Case e.Button
            Case MouseButtons.Left
                ' Matching on name fragments ties each control to its clock, so renaming a control
                ' breaks this mapping. If no pattern matches, ClockNr keeps its default value 0.
                If sender.name Like "*Local*" Then
                    ClockNr = enumClock.CLOCK_LOCAL
                ElseIf sender.name Like "*UTC*" Then
                    ClockNr = enumClock.CLOCK_UTC
                ElseIf sender.name Like "*World1*" Then
                    ClockNr = enumClock.CLOCK_WORLD1
                ElseIf sender.name Like "*World2*" Then
                    ClockNr = enumClock.CLOCK_WORLD2
                ElseIf sender.name Like "*World3*" Then
                    ClockNr = enumClock.CLOCK_WORLD3
                End If

                'If user clicked on a clock with an alarm, reset it:
                For AlarmNr = 0 To 4
                    ' Every alarm assigned to the clicked clock is reset, whether or not it is
                    ' sounding. Clicking a clock before its alarm time therefore keeps that alarm
                    ' quiet until the tick re-arms it on a later day.
                    If AlarmInfo(AlarmNr).ClockNr = ClockNr Then
                        AlarmStatus(AlarmNr).AlarmIsReset = True
                    End If
                Next
            Case MouseButtons.Right
                ' The setup is modal, and the tick skips clock updates while it is visible. The
                ' layout is rebuilt afterwards to pick up changed settings.
                frmSetup.ShowDialog()
                FormatClockDisplay()
        End Select
    End Sub

    ''' <summary>
    ''' Runs the once-a-day re-arm check for all five alarms. It then updates the clocks and alarms
    ''' unless the setup dialog is open.
    ''' </summary>
    Private Sub tmrClock_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrClock.Tick
        Dim curDay As String
        Dim AlarmDay As Boolean
        Dim AlarmAssign As Boolean
        Dim AlarmNr As Byte

        ' DayOfWeek.ToString gives the English enum name, so curDay is a three-letter abbreviation
        ' such as "Wed" regardless of the UI culture.
        curDay = Strings.Left(Today.DayOfWeek.ToString(), 3)

        For AlarmNr = 0 To 4
            ' An alarm counts as assigned whenever its type is anything other than ALARM_OFF.
            AlarmAssign = (AlarmInfo(AlarmNr).AlarmType <> enumAlarmType.ALARM_OFF)
            curDay = Strings.Left(Today.DayOfWeek.ToString(), 3)
            ' A substring test on the alarm's day list: "MonWedFri" contains "Wed", so that alarm
            ' can be armed on Wednesdays.
            AlarmDay = InStr(AlarmInfo(AlarmNr).AlarmDays, curDay) > 0
            ' A clock is re-armed once per calendar day, and again after the setup saves changes,
            ' never while its alarm is sounding; a sounding alarm keeps its state past midnight
            ' until it stops being active.
            If AlarmStatus(AlarmNr).StatusResetDate <> DateAndTime.Today And AlarmStatus(AlarmNr).AlarmIsActive = False Then 'reset conditions due to a new day:
                ' Arms the alarm only when it is assigned and today is one of its days. Otherwise
                ' it stays disabled for the rest of the day.
                AlarmStatus(AlarmNr).AlarmEnabled = (AlarmAssign And AlarmDay)
                AlarmStatus(AlarmNr).AlarmIsActive = False
                AlarmStatus(AlarmNr).AlarmIsReset = False
                ' Stamping today's date stops this block from running again on later ticks of the
                ' same day.
                AlarmStatus(AlarmNr).StatusResetDate = Now.Date()
            End If
        Next

        ' The timer is stopped while the clocks are updated and the alarms processed, then
        ' re-enabled, so no further tick is handled mid-update.
        tmrClock.Enabled = False
        If frmSetup.Visible = False Then
            ' ProcessAlarms compares alarm times against these stored values. DisplayTimes reads
            ' the clocks again for the labels it paints.
            ClockTimes(enumClock.CLOCK_LOCAL) = System.DateTime.Now
            ClockTimes(enumClock.CLOCK_UTC) = System.DateTime.UtcNow
            ClockTimes(enumClock.CLOCK_WORLD1) = AuxNow(enumClock.CLOCK_WORLD1)
            ClockTimes(enumClock.CLOCK_WORLD2) = AuxNow(enumClock.CLOCK_WORLD2)
            ClockTimes(enumClock.CLOCK_WORLD3) = AuxNow(enumClock.CLOCK_WORLD3)
            DisplayTimes()
            ' Runs after the repaint, so a flash colour applied here stays on screen until the
            ' next tick.
            ProcessAlarms()
        End If
        tmrClock.Enabled = True
    End Sub

    ''' <summary>
    ''' Converts UTC to a world clock's zone, using the bias (in minutes) of the time-zone
    ''' definition named in that clock's setup. The daylight or standard bias is chosen by whether
    ''' the zone is in daylight time now.
    ''' </summary>
    Private Function AuxNow(ByVal ClockNr As enumClock) As DateTime
        Dim TimeZoneDef As strucTimeZoneDef = GetTimeZoneDefinition(ClockSetupInfo(ClockNr).Description)
        Dim tNow As DateTime = DateTime.UtcNow()

        If IsNonLocalDaylightTime(TimeZoneDef) Then
            ' The bias is subtracted, so a bias of -120 gives UtcNow plus 120 minutes, two hours
            ' ahead of UTC.
            Return tNow.AddMinutes(-TimeZoneDef.DaylightBias)
        Else
            Return tNow.AddMinutes(-TimeZoneDef.StandardBias)
        End If

    End Function

    ''' <summary>
    ''' This is the form's default indexed property, so frmClock(n) reads or sets the name colour of
    ''' clock n. A number that matches no clock returns Color.Empty, and setting it changes nothing.
    ''' </summary>
    Default Public Property TimeZoneNameColor(ByVal ClockNr As Byte) As System.Drawing.Color
        Get
            Select Case ClockNr
                Case enumClock.CLOCK_LOCAL
                    TimeZoneNameColor = lblLocalName.ForeColor
                Case enumClock.CLOCK_UTC
                    TimeZoneNameColor = lblUTCname.ForeColor
                Case enumClock.CLOCK_WORLD1
                    TimeZoneNameColor = lblWorld1Name.ForeColor
                Case enumClock.CLOCK_WORLD2
                    TimeZoneNameColor = lblWorld2Name.ForeColor
                Case enumClock.CLOCK_WORLD3
                    TimeZoneNameColor = lblWorld3Name.ForeColor
            End Select
        End Get
        Set(ByVal Value As System.Drawing.Color)
            Select Case ClockNr
                Case enumClock.CLOCK_LOCAL
                    lblLocalName.ForeColor = Value
                Case enumClock.CLOCK_UTC
                    lblUTCname.ForeColor = Value
                Case enumClock.CLOCK_WORLD1
                    lblWorld1Name.ForeColor = Value
                Case enumClock.CLOCK_WORLD2
                    lblWorld2Name.ForeColor = Value
                Case enumClock.CLOCK_WORLD3
                    lblWorld3Name.ForeColor = Value
            End Select
        End Set
    End Property

    ''' <summary>
    ''' Works like TimeZoneNameColor, but on the time labels.
    ''' </summary>
    Public Property TimeZoneTimeColor(ByVal ClockNr As Byte) As System.Drawing.Color
        Get
            Select Case ClockNr
                Case enumClock.CLOCK_LOCAL
                    TimeZoneTimeColor = lblLocalTime.ForeColor
                Case enumClock.CLOCK_UTC
                    TimeZoneTimeColor = lblUTCtime.ForeColor
                Case enumClock.CLOCK_WORLD1
                    TimeZoneTimeColor = lblWorld1Time.ForeColor
                Case enumClock.CLOCK_WORLD2
                    TimeZoneTimeColor = lblWorld2Time.ForeColor
                Case enumClock.CLOCK_WORLD3
                    TimeZoneTimeColor = lblWorld3Time.ForeColor
            End Select
        End Get
        Set(ByVal Value As System.Drawing.Color)
            Select Case ClockNr
                Case enumClock.CLOCK_LOCAL
                    lblLocalTime.ForeColor = Value
                Case enumClock.CLOCK_UTC
                    lblUTCtime.ForeColor = Value
                Case enumClock.CLOCK_WORLD1
                    lblWorld1Time.ForeColor = Value
                Case enumClock.CLOCK_WORLD2
                    lblWorld2Time.ForeColor = Value
                Case enumClock.CLOCK_WORLD3
                    lblWorld3Time.ForeColor = Value
            End Select
        End Set
    End Property

    ''' <summary>
    ''' The getter reads only the name label's background. ProcessAlarms relies on that value when
    ''' it keeps and restores colours.
    ''' </summary>
    Public Property TimeZoneBackColor(ByVal ClockNr As Byte) As System.Drawing.Color
        Get
            Select Case ClockNr
                Case enumClock.CLOCK_LOCAL
                    TimeZoneBackColor = lblLocalName.BackColor
                Case enumClock.CLOCK_UTC
                    TimeZoneBackColor = lblUTCname.BackColor
                Case enumClock.CLOCK_WORLD1
                    TimeZoneBackColor = lblWorld1Name.BackColor
                Case enumClock.CLOCK_WORLD2
                    TimeZoneBackColor = lblWorld2Name.BackColor
                Case enumClock.CLOCK_WORLD3
                    TimeZoneBackColor = lblWorld3Name.BackColor
            End Select
        End Get
        Set(ByVal Value As System.Drawing.Color)
            ' Both labels of a clock are painted, not its panel, so the alarm flash covers the
            ' labels while the panel keeps the colour that FormatClockDisplay gave it.
            Select Case ClockNr
                Case enumClock.CLOCK_LOCAL
                    lblLocalName.BackColor = Value
                    lblLocalTime.BackColor = Value
                Case enumClock.CLOCK_UTC
                    lblUTCname.BackColor = Value
                    lblUTCtime.BackColor = Value
                Case enumClock.CLOCK_WORLD1
                    lblWorld1Name.BackColor = Value
                    lblWorld1Time.BackColor = Value
                Case enumClock.CLOCK_WORLD2
                    lblWorld2Name.BackColor = Value
                    lblWorld2Time.BackColor = Value
                Case enumClock.CLOCK_WORLD3
                    lblWorld3Name.BackColor = Value
                    lblWorld3Time.BackColor = Value
            End Select
        End Set
    End Property

    ''' <summary>
    ''' Formats TimeNow according to the clock's display type and writes it to that clock's time
    ''' label. A hidden clock, or an unmatched display type, gets an empty label.
    ''' </summary>
    Private Sub DisplayTime(ByVal ClockNr As enumClock, ByVal TimeNow As DateTime)
        Dim ClockInfo As strucClockSetupInfo
        Dim sNow As String = ""

        ClockInfo = ClockSetupInfo(ClockNr)
        Select Case ClockInfo.DisplayType
            Case enumDisplayType.DISPLAY_12HOUR
                ' hh with tt gives a 12-hour time with an AM/PM marker. The 24-hour case below
                ' uses HH and drops the marker.
                sNow = Format(TimeNow, "dd-MMM-yyyy hh:mm:ss tt")
            Case enumDisplayType.DISPLAY_24HOUR
                sNow = Format(TimeNow, "dd-MMM-yyyy HH:mm:ss")
            Case enumDisplayType.DISPLAY_HIDDEN
                sNow = ""
        End Select

        Select Case ClockNr
            Case enumClock.CLOCK_LOCAL
                Me.lblLocalTime.Text = sNow
            Case enumClock.CLOCK_UTC
                Me.lblUTCtime.Text = sNow
            Case enumClock.CLOCK_WORLD1
                Me.lblWorld1Time.Text = sNow
            Case enumClock.CLOCK_WORLD2
                Me.lblWorld2Time.Text = sNow
            Case enumClock.CLOCK_WORLD3
                Me.lblWorld3Time.Text = sNow
        End Select
    End Sub

    ''' <summary>
    ''' The local and UTC clocks use the system clock directly, and the world clocks go through
    ''' AuxNow.
    ''' </summary>
    Private Sub DisplayTimes()
        DisplayTime(enumClock.CLOCK_LOCAL, System.DateTime.Now)
        DisplayTime(enumClock.CLOCK_UTC, System.DateTime.UtcNow)
        DisplayTime(enumClock.CLOCK_WORLD1, AuxNow(enumClock.CLOCK_WORLD1))
        DisplayTime(enumClock.CLOCK_WORLD2, AuxNow(enumClock.CLOCK_WORLD2))
        DisplayTime(enumClock.CLOCK_WORLD3, AuxNow(enumClock.CLOCK_WORLD3))

        ' In single arrangement, ScrollClocks picks the one visible panel on each tick.
        If DisplayArrangement = enumDisplayArrangement.ARRANGE_SINGLE Then ScrollClocks()
    End Sub

    ''' <summary>
    ''' An armed alarm goes off when its clock reaches the alarm's hour and minute. Until a left-click
    ''' on that clock resets it, the clock flashes each second between yellow on red and its kept
    ''' colours, and the alarm sounds once (Single) or each second (Repeat).
    ''' </summary>
    Private Sub ProcessAlarms()
        Dim AlarmNr As Byte
        Dim Alarm As strucAlarmDef
        Dim ClockNr As Byte

        For AlarmNr = 0 To 4
            Alarm = AlarmInfo(AlarmNr)
            ClockNr = Alarm.ClockNr
            ' The hour and minute match for a whole minute of ticks. The IsActive test keeps the
            ' alarm from firing again while it sounds, and the IsReset test keeps it from refiring
            ' after a click within that minute.
            If AlarmStatus(AlarmNr).AlarmEnabled And Not AlarmStatus(AlarmNr).AlarmIsActive And Not AlarmStatus(AlarmNr).AlarmIsReset _
                    And ClockTimes(ClockNr).Hour = Alarm.AlarmTime.Hours And ClockTimes(ClockNr).Minute = Alarm.AlarmTime.Minutes Then
                'Alarm goes off: keep the clock's colours and sound it
                AlarmStatus(AlarmNr).AlarmIsActive = True
                ' The colours are kept before any flashing starts, so the Else branch below can
                ' restore them.
                saveNameColor = TimeZoneNameColor(ClockNr)
                saveTimeColor = TimeZoneTimeColor(ClockNr)
                saveBackColor = TimeZoneBackColor(ClockNr)
                ' Starts the one-second spacing used for the Repeat type.
                propAlarmTime = Now
                PlaySoundFile(Application.StartupPath & "\alarm.wav")
            End If

            If AlarmStatus(AlarmNr).AlarmIsActive Then
                ' Even seconds show yellow on red and odd seconds show the kept colours, giving a
                ' two-second flash cycle.
                If Not AlarmStatus(AlarmNr).AlarmIsReset And ClockTimes(ClockNr).Second Mod 2 = 0 Then
                    TimeZoneNameColor(ClockNr) = Color.Yellow
                    TimeZoneTimeColor(ClockNr) = Color.Yellow
                    TimeZoneBackColor(ClockNr) = Color.Red
                Else
                    'The kept colours: every other second, and for good once the user has stopped the alarm
                    TimeZoneNameColor(ClockNr) = saveNameColor
                    TimeZoneTimeColor(ClockNr) = saveTimeColor
                    TimeZoneBackColor(ClockNr) = saveBackColor
                End If
                If AlarmStatus(AlarmNr).AlarmIsReset Then
                    'Quiet until the tick re-arms it on a later day
                    AlarmStatus(AlarmNr).AlarmIsActive = False
                ElseIf Alarm.AlarmType = enumAlarmType.ALARM_REPEAT And (Now - propAlarmTime).TotalSeconds >= 1 Then
                    ' Resets the spacing, so a Repeat alarm sounds about once a second until the
                    ' clock is clicked.
                    propAlarmTime = Now
                    PlaySoundFile(Application.StartupPath & "\alarm.wav")
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Sets zone names, then repeatedly sizes and places the visible panels until the form fits the
    ''' primary screen's working area. Afterwards it applies the colours from the setup, the saved
    ''' position and the TopMost flag.
    ''' </summary>
    Public Sub FormatClockDisplay()
        Dim tzInfo As strucTimeZoneDef
        Dim Fits As Boolean
        Dim ClockSizeInfo As strucClockSizeInfo
        Dim SizeAdj As Integer
        Dim ClockInfo As strucClockSetupInfo
        Dim PosV As Integer, PosH As Integer

        ' When daylight time is in effect, any "Standard" in the daylight name is replaced with
        ' "Daylight" for the local label.
        If TimeZone.CurrentTimeZone.IsDaylightSavingTime(Now()) = True Then
            Me.lblLocalName.Text = Replace(TimeZone.CurrentTimeZone.DaylightName, "Standard", "Daylight")
        Else
            Me.lblLocalName.Text = TimeZone.CurrentTimeZone.StandardName
        End If
        Me.lblUTCname.Text = "Coordinated Universal Time"

        'Display Alternate Time Zone1 Name:
        ClockInfo = ClockSetupInfo(enumClock.CLOCK_WORLD1)
        ' A world clock's label shows its zone's daylight or standard name, chosen by the same
        ' test AuxNow uses.
        tzInfo = GetTimeZoneDefinition(ClockInfo.Description)
        If IsNonLocalDaylightTime(tzInfo) = True Then
            Me.lblWorld1Name.Text = tzInfo.DaylightName
        Else
            Me.lblWorld1Name.Text = tzInfo.StandardName
        End If

        'Display Alternate Time Zone2 Name:
        ClockInfo = ClockSetupInfo(enumClock.CLOCK_WORLD2)
        tzInfo = GetTimeZoneDefinition(ClockInfo.Description)
        If IsNonLocalDaylightTime(tzInfo) = True Then
            Me.lblWorld2Name.Text = tzInfo.DaylightName
        Else
            Me.lblWorld2Name.Text = tzInfo.StandardName
        End If

        'Display Alternate Time Zone3 Name:
        ClockInfo = ClockSetupInfo(enumClock.CLOCK_WORLD3)
        tzInfo = GetTimeZoneDefinition(ClockInfo.Description)
        If IsNonLocalDaylightTime(tzInfo) = True Then
            Me.lblWorld3Name.Text = tzInfo.DaylightName
        Else
            Me.lblWorld3Name.Text = tzInfo.StandardName
        End If


        'Place clock displays on form:
        Do Until Fits = True
            ' Every pass starts from the current ClockSize. A failed fit below changes ClockSize
            ' or the arrangement before the next pass.
            ClockSizeInfo = GetClockSizeInfo(ClockSize)
            SetDisplaySize(ClockSizeInfo)
            Me.pnlLocalClock.Location = New Point(0, 0)
            Me.pnlUTCclock.Location = New Point(0, 0)
            Me.pnlWorldClock1.Location = New Point(0, 0)
            Me.pnlWorldClock2.Location = New Point(0, 0)
            Me.pnlWorldClock3.Location = New Point(0, 0)

            ' PosH and PosV end each pass as the total width and height the arrangement needs.
            PosH = 0 : PosV = 0
            Select Case DisplayArrangement
                Case enumDisplayArrangement.ARRANGE_HORIZONTAL
                    ClockInfo = ClockSetupInfo(enumClock.CLOCK_LOCAL)
                    If ClockInfo.DisplayType = enumDisplayType.DISPLAY_HIDDEN Then
                        Me.pnlLocalClock.Visible = False
                    Else
                        Me.pnlLocalClock.Visible = True
                        Me.pnlLocalClock.Location = New Point(PosH, PosV)
                        ' Each visible panel moves the next one right by its width plus a 2-pixel
                        ' gap. With three 200-wide panels, they sit at 0, 202 and 404.
                        PosH = PosH + Me.pnlLocalClock.Width + 2
                    End If

                    ClockInfo = ClockSetupInfo(enumClock.CLOCK_UTC)
                    If ClockInfo.DisplayType = enumDisplayType.DISPLAY_HIDDEN Then
                        Me.pnlUTCclock.Visible = False
                    Else
                        Me.pnlUTCclock.Visible = True
                        Me.pnlUTCclock.Location = New Point(PosH, PosV)
                        PosH = PosH + Me.pnlUTCclock.Width + 2
                    End If

                    ClockInfo = ClockSetupInfo(enumClock.CLOCK_WORLD1)
                    If ClockInfo.DisplayType = enumDisplayType.DISPLAY_HIDDEN Then
                        Me.pnlWorldClock1.Visible = False
                    Else
                        Me.pnlWorldClock1.Visible = True
                        Me.pnlWorldClock1.Location = New Point(PosH, PosV)
                        PosH = PosH + Me.pnlWorldClock1.Width + 2
                    End If

                    ClockInfo = ClockSetupInfo(enumClock.CLOCK_WORLD2)
                    If ClockInfo.DisplayType = enumDisplayType.DISPLAY_HIDDEN Then
                        Me.pnlWorldClock2.Visible = False
                    Else
                        Me.pnlWorldClock2.Visible = True
                        Me.pnlWorldClock2.Location = New Point(PosH, PosV)
                        PosH = PosH + Me.pnlWorldClock2.Width + 2
                    End If

                    ClockInfo = ClockSetupInfo(enumClock.CLOCK_WORLD3)
                    If ClockInfo.DisplayType = enumDisplayType.DISPLAY_HIDDEN Then
                        Me.pnlWorldClock3.Visible = False
                    Else
                        Me.pnlWorldClock3.Visible = True
                        Me.pnlWorldClock3.Location = New Point(PosH, PosV)
                        PosH = PosH + Me.pnlWorldClock3.Width + 2
                    End If
                    ' Drops the gap after the last panel. In the three-panel example, PosH goes
                    ' from 606 to 604.
                    PosH = PosH - 2
                    ' SetDisplaySize gives all panels the same size, so the local panel's height
                    ' serves as the row height even when that panel is hidden.
                    PosV = pnlLocalClock.Height
                Case enumDisplayArrangement.ARRANGE_VERTICAL
                    ClockInfo = ClockSetupInfo(enumClock.CLOCK_LOCAL)
                    If ClockInfo.DisplayType = enumDisplayType.DISPLAY_HIDDEN Then
                        Me.pnlLocalClock.Visible = False
                    Else
                        Me.pnlLocalClock.Visible = True
                        Me.pnlLocalClock.Location = New Point(PosH, PosV)
                        PosV = PosV + Me.pnlLocalClock.Height + 2
                    End If

                    ClockInfo = ClockSetupInfo(enumClock.CLOCK_UTC)
                    If ClockInfo.DisplayType = enumDisplayType.DISPLAY_HIDDEN Then
                        Me.pnlUTCclock.Visible = False
                    Else
                        Me.pnlUTCclock.Visible = True
                        Me.pnlUTCclock.Location = New Point(PosH, PosV)
                        PosV = PosV + Me.pnlUTCclock.Height + 2
                    End If

                    ClockInfo = ClockSetupInfo(enumClock.CLOCK_WORLD1)
                    If ClockInfo.DisplayType = enumDisplayType.DISPLAY_HIDDEN Then
                        Me.pnlWorldClock1.Visible = False
                    Else
                        Me.pnlWorldClock1.Visible = True
                        Me.pnlWorldClock1.Location = New Point(PosH, PosV)
                        PosV = PosV + Me.pnlWorldClock1.Height + 2
                    End If

                    ClockInfo = ClockSetupInfo(enumClock.CLOCK_WORLD2)
                    If ClockInfo.DisplayType = enumDisplayType.DISPLAY_HIDDEN Then
                        Me.pnlWorldClock2.Visible = False
                    Else
                        Me.pnlWorldClock2.Visible = True
                        Me.pnlWorldClock2.Location = New Point(PosH, PosV)
                        PosV = PosV + Me.pnlWorldClock2.Height + 2
                    End If

                    ClockInfo = ClockSetupInfo(enumClock.CLOCK_WORLD3)
                    If ClockInfo.DisplayType = enumDisplayType.DISPLAY_HIDDEN Then
                        Me.pnlWorldClock3.Visible = False
                    Else
                        Me.pnlWorldClock3.Visible = True
                        Me.pnlWorldClock3.Location = New Point(PosH, PosV)
                        PosV = PosV + Me.pnlWorldClock3.Height + 2
                    End If
                    ' All panels share one width, so a vertical stack is as wide as the local
                    ' panel.
                    PosH = pnlLocalClock.Width
                    PosV = PosV - 2
                Case enumDisplayArrangement.ARRANGE_SINGLE
                    'only local clock is displayed'
                    PosH = pnlLocalClock.Width
                    PosV = pnlLocalClock.Height
            End Select

            ' Fits only when both the width and the height are within the primary screen's working
            ' area.
            Fits = PosH <= Screen.PrimaryScreen.WorkingArea.Width And PosV <= Screen.PrimaryScreen.WorkingArea.Height

            ' Steps ClockSize down one level per failed pass. Once SMALLEST_CLOCK fails, it
            ' switches to single arrangement, which needs room for only one panel.
            If Fits = False Then
                Select Case ClockSize
                    Case enumClockSize.SMALLEST_CLOCK
                        'Ran out of options--clocks don't fit any more. Call it quits!
                        DisplayArrangement = enumDisplayArrangement.ARRANGE_SINGLE
                    Case enumClockSize.SMALLER_CLOCK
                        ClockSize = enumClockSize.SMALLEST_CLOCK
                    Case enumClockSize.MEDIUM_CLOCK
                        ClockSize = enumClockSize.SMALLER_CLOCK
                    Case enumClockSize.LARGER_CLOCK
                        ClockSize = enumClockSize.MEDIUM_CLOCK
                    Case enumClockSize.LARGEST_CLOCK
                        ClockSize = enumClockSize.LARGER_CLOCK
                End Select
                SizeAdj = SizeAdj + 1
                ' A stop after six failed passes. Starting from LARGEST_CLOCK, four shrinks and
                ' the switch to single use five passes, so single is tried on the sixth. If it
                ' still fails, the form keeps the last computed size.
                If SizeAdj > 5 Then Exit Do
            End If
        Loop
        ' The form takes exactly the size computed on the last pass.
        Me.Size = New Size(PosH, PosV)

        ' The setup colours are reapplied here, which also undoes any alarm flash colour left on
        ' the labels.
        Me.pnlLocalClock.BackColor = ClockSetupInfo(enumClock.CLOCK_LOCAL).BackColor
        Me.lblLocalName.ForeColor = ClockSetupInfo(enumClock.CLOCK_LOCAL).NameColor
        Me.lblLocalTime.ForeColor = ClockSetupInfo(enumClock.CLOCK_LOCAL).TimeColor
        Me.pnlUTCclock.BackColor = ClockSetupInfo(enumClock.CLOCK_UTC).BackColor
        Me.lblUTCname.ForeColor = ClockSetupInfo(enumClock.CLOCK_UTC).NameColor
        Me.lblUTCtime.ForeColor = ClockSetupInfo(enumClock.CLOCK_UTC).TimeColor
        Me.pnlWorldClock1.BackColor = ClockSetupInfo(enumClock.CLOCK_WORLD1).BackColor
        Me.lblWorld1Name.ForeColor = ClockSetupInfo(enumClock.CLOCK_WORLD1).NameColor
        Me.lblWorld1Time.ForeColor = ClockSetupInfo(enumClock.CLOCK_WORLD1).TimeColor
        Me.pnlWorldClock2.BackColor = ClockSetupInfo(enumClock.CLOCK_WORLD2).BackColor
        Me.lblWorld2Name.ForeColor = ClockSetupInfo(enumClock.CLOCK_WORLD2).NameColor
        Me.lblWorld2Time.ForeColor = ClockSetupInfo(enumClock.CLOCK_WORLD2).TimeColor
        Me.pnlWorldClock3.BackColor = ClockSetupInfo(enumClock.CLOCK_WORLD3).BackColor
        Me.lblWorld3Name.ForeColor = ClockSetupInfo(enumClock.CLOCK_WORLD3).NameColor
        Me.lblWorld3Time.ForeColor = ClockSetupInfo(enumClock.CLOCK_WORLD3).TimeColor

        ' ClockPosition and ClockAlwaysOnTop come from the loaded settings.
        Me.Location = ClockPosition
        Me.TopMost = ClockAlwaysOnTop

        Me.Show()
    End Sub

    Public Sub PlaySoundFile(ByVal filename As String)
        ' SND_ASYNC returns at once, so the tick is not held up while the file plays. A new call
        ' stops a sound that is still playing.
        PlaySound(filename, 0, SND_FILENAME Or SND_ASYNC)
    End Sub

    ''' <summary>
    ''' Shows one clock at a time, moving to the next non-hidden clock every ScrollDelay seconds. It
    ''' is called from every tick while single arrangement is active.
    ''' </summary>
    Private Sub ScrollClocks()
        ' Static locals persist between calls. The target starts at DateTime's minimum value, so
        ' the first call advances at once from value 0 to the next clock.
        Static ScrollClocksTarget As DateTime
        Static CurrentScrolledClock As enumClock

        Dim ShowClock As Boolean
        Dim ClockInfo As strucClockSetupInfo

        If Now() >= ScrollClocksTarget Then
            ScrollClocksTarget = DateAndTime.Now().AddSeconds(ScrollDelay)
            ShowClock = False
            Do Until ShowClock = True
                ' Assumes the five clocks are numbered 0 to 4. The Do loop needs at least one
                ' clock that is not hidden, or it never finds one to show.
                CurrentScrolledClock = (CurrentScrolledClock + 1) Mod 5
                ClockInfo = ClockSetupInfo(CurrentScrolledClock)
                ShowClock = (ClockInfo.DisplayType <> enumDisplayType.DISPLAY_HIDDEN)
            Loop
        End If

        ' Visibility is set on every call, not only when the clock changes, so exactly one panel
        ' shows even after FormatClockDisplay has made others visible.
        pnlLocalClock.Visible = (CurrentScrolledClock = enumClock.CLOCK_LOCAL)
        pnlUTCclock.Visible = (CurrentScrolledClock = enumClock.CLOCK_UTC)
        pnlWorldClock1.Visible = (CurrentScrolledClock = enumClock.CLOCK_WORLD1)
        pnlWorldClock2.Visible = (CurrentScrolledClock = enumClock.CLOCK_WORLD2)
        pnlWorldClock3.Visible = (CurrentScrolledClock = enumClock.CLOCK_WORLD3)

    End Sub

    ''' <summary>
    ''' Gives all five clocks the same panel size, label sizes and fonts. Each name label sits at
    ''' the top of its panel, and each time label starts TimeT pixels down.
    ''' </summary>
    Private Sub SetDisplaySize(ByVal NewClockSize As strucClockSizeInfo)

        pnlLocalClock.Size = New Size(NewClockSize.PanelW, NewClockSize.PanelH)
        lblLocalName.Location = New Point(0, 0)
        lblLocalName.Size = New Size(NewClockSize.LabelW, NewClockSize.NameH)
        ' New Font objects are created for every label on every call, and FormatClockDisplay calls
        ' this once per fitting pass.
        lblLocalName.Font = New Font("Times New Roman", NewClockSize.NameFont)
        lblLocalTime.Location = New Point(0, NewClockSize.TimeT)
        lblLocalTime.Size = New Size(NewClockSize.LabelW, NewClockSize.TimeH)
        lblLocalTime.Font = New Font("Arial", NewClockSize.TimeFont)

        pnlUTCclock.Size = New Size(NewClockSize.PanelW, NewClockSize.PanelH)
        lblUTCname.Location = New Point(0, 0)
        lblUTCname.Size = New Size(NewClockSize.LabelW, NewClockSize.NameH)
        lblUTCname.Font = New Font("Times New Roman", NewClockSize.NameFont)
        lblUTCtime.Location = New Point(0, NewClockSize.TimeT)
        lblUTCtime.Size = New Size(NewClockSize.LabelW, NewClockSize.TimeH)
        lblUTCtime.Font = New Font("Arial", NewClockSize.TimeFont)

        pnlWorldClock1.Size = New Size(NewClockSize.PanelW, NewClockSize.PanelH)
        lblWorld1Name.Location = New Point(0, 0)
        lblWorld1Name.Size = New Size(NewClockSize.LabelW, NewClockSize.NameH)
        lblWorld1Name.Font = New Font("Times New Roman", NewClockSize.NameFont)
        lblWorld1Time.Location = New Point(0, NewClockSize.TimeT)
        lblWorld1Time.Size = New Size(NewClockSize.LabelW, NewClockSize.TimeH)
        lblWorld1Time.Font = New Font("Arial", NewClockSize.TimeFont)

        pnlWorldClock2.Size = New Size(NewClockSize.PanelW, NewClockSize.PanelH)
        lblWorld2Name.Location = New Point(0, 0)
        lblWorld2Name.Size = New Size(NewClockSize.LabelW, NewClockSize.NameH)
        lblWorld2Name.Font = New Font("Times New Roman", NewClockSize.NameFont)
        lblWorld2Time.Location = New Point(0, NewClockSize.TimeT)
        lblWorld2Time.Size = New Size(NewClockSize.LabelW, NewClockSize.TimeH)
        lblWorld2Time.Font = New Font("Arial", NewClockSize.TimeFont)

        pnlWorldClock3.Size = New Size(NewClockSize.PanelW, NewClockSize.PanelH)
        lblWorld3Name.Location = New Point(0, 0)
        lblWorld3Name.Size = New Size(NewClockSize.LabelW, NewClockSize.NameH)
        lblWorld3Name.Font = New Font("Times New Roman", NewClockSize.NameFont)
        lblWorld3Time.Location = New Point(0, NewClockSize.TimeT)
        lblWorld3Time.Size = New Size(NewClockSize.LabelW, NewClockSize.TimeH)
        lblWorld3Time.Font = New Font("Arial", NewClockSize.TimeFont)

    End Sub


End Class
