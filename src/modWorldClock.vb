' Keeps the world clock and countdown timer settings in a shared in-memory DataSet and exposes
' them as typed module-level properties, alongside fixed size tables for laying out clock and
' timer panels. The shared dsSetup holds three tables: Setup (parameter name and text value
' pairs), Clocks (one row per clock ID) and Alarms (one row per alarm ID). Each property getter
' selects its row and converts the stored value, falling back to a built-in default when the row
' is missing. Each setter adds or updates the row and then calls AcceptChanges.
' CreateSetupDataFile builds a default copy of those three tables and writes it out through
' SaveXMLdata, while GetClockDisplaySize combines GetClockSizeInfo with an arrangement and a clock
' count, such as the one NrClocks returns, to size the whole clock area.
Imports System.IO
Imports System.Globalization

Imports VB = Microsoft.VisualBasic


''' <summary>
''' ClockTimes and AlarmStatus are indexed by the enumClock values 0 to 4, and every settings
''' property and NrClocks dereferences dsSetup, so dsSetup must be assigned before any of them is
''' used.
''' </summary>
Module modWorldClock


#Region " Variables "
    ''' <summary>
    ''' Must contain tables named Setup, Clocks and Alarms with the columns CreateSetupDataFile
    ''' defines; Tables("name") returns Nothing for a missing table, so the following Select call
    ''' would throw a NullReferenceException.
    ''' </summary>
    Public dsSetup As DataSet                                 'Contains settings from XML Setup Data and information on each clock (setup and alarm status)

    ''' <summary>
    ''' Bit flags for PlaySound below, combined with Or, for example SND_FILENAME Or SND_ASYNC to
    ''' play a sound file without blocking the caller.
    ''' </summary>
    Public Const SND_SYNC As Integer = &H0	                'Play synchronously (default)
    Public Const SND_ASYNC As Integer = &H1		            'Play asynchronously
    Public Const SND_FILENAME As Integer = &H20000 	        'name is file name
    Public Const SND_RESOURCE As Integer = &H40004 	        'name is resource name or atom

    ''' <summary>
    ''' Windows multimedia PlaySound; Auto lets the runtime pick the ANSI or Unicode entry point,
    ''' hmod only matters with SND_RESOURCE and can be 0 otherwise, and a nonzero result means
    ''' success.
    ''' </summary>
    Public Declare Auto Function PlaySound Lib "winmm.dll" (
      ByVal name As String,
      ByVal hmod As Integer,
      ByVal flags As Integer) As Integer
#End Region

#Region " Constants "
    'Program Constants
    Public Const PROGRAM_COPYRIGHT_DATE As String = "2009"
    Public Const PROGRAM_RELEASE_DATE As String = "July 17, 2009"
    Public Const PROGRAM_VERSION As String = "2.0.0"

#End Region

#Region " Data Structures/Variables "

    ''' <summary>
    ''' Display settings of one clock as ClockSetupInfo reads them from or writes them to a Clocks
    ''' row; the three colours travel through the table as Int32 ARGB values.
    ''' </summary>
    Public Structure strucClockSetupInfo
        Dim DisplayType As enumDisplayType
        Dim Description As String
        Dim NameColor As Color
        Dim TimeColor As Color
        Dim BackColor As Color
    End Structure

    ''' <summary>
    ''' Pixel and font sizes for one clock panel, filled only by GetClockSizeInfo; PanelW and PanelH
    ''' are also the per-clock step that GetClockDisplaySize multiplies by the clock count.
    ''' </summary>
    Public Structure strucClockSizeInfo
        Dim PanelW As Integer
        Dim PanelH As Integer
        Dim LabelW As Integer
        Dim NameH As Integer
        Dim TimeT As Integer
        Dim TimeH As Integer
        Dim NameFont As Integer
        Dim TimeFont As Integer
    End Structure

    ''' <summary>
    ''' Panel and font sizes for the timer, filled only by GetTimerSizeInfo.
    ''' </summary>
    Public Structure strucTimerSizeInfo
        Dim PanelW As Integer
        Dim PanelH As Integer
        Dim TimerFont As Integer
        Dim ButtonFont As Integer
    End Structure

    ''' <summary>
    ''' One alarm as kept in an Alarms row; AlarmTime is stored in the table as constant-format
    ''' text, and AlarmDays is passed through as an unparsed string.
    ''' </summary>
    Public Structure strucAlarmDef
        Dim AlarmType As enumAlarmType
        Dim AlarmTime As TimeSpan
        Dim AlarmDays As String
        ''' <summary>
        ''' Which clock the alarm belongs to, stored in the row's ClockID column.
        ''' </summary>
        Dim ClockNr As enumClock

    End Structure

    ''' <summary>
    ''' Display names indexed by the enumAlarmType value, so
    ''' AlarmTypeStr(enumAlarmType.ALARM_REPEAT) is "Repeat"; the two must stay in the same order.
    ''' </summary>
    Public AlarmTypeStr() As String = {"Off", "Single", "Repeat"}

    ''' <summary>
    ''' Runtime alarm state that is not stored in dsSetup, so each AlarmStatus entry starts with all
    ''' flags False and a default date.
    ''' </summary>
    Public Structure strucAlarmStatus
        Dim StatusResetDate As DateTime     'When the Status was reset (DateTime.Now)
        Dim AlarmEnabled As Boolean         'Check if Alarm is enabled
        Dim AlarmIsActive As Boolean        'Status when alarm is activated
        Dim AlarmIsReset As Boolean         'Status when alarm is reset
    End Structure

    ''' <summary>
    ''' The bound 4 declares five elements, 0 to 4, one per enumClock value.
    ''' </summary>
    Public ClockTimes(4) As Date            'Array containing dates/times for each clock:  Local, UTC and Worlds 1-3
    Public AlarmStatus(4) As strucAlarmStatus 'Structure containing Alarm information

    ''' <summary>
    ''' Passed to every TimeSpan.Parse here so stored times read the same under any regional
    ''' setting; the "c" format used when writing is culture-independent as well.
    ''' </summary>
    Public culture As CultureInfo = CultureInfo.InvariantCulture

#End Region

#Region " Enumerations "

    Public Enum enumClockSize As Byte
        'If you change something in the enum you have to change it in
        'the GetClockSizeInfo function too, and provide the size and fonts that you want
        SMALLEST_CLOCK = 0
        SMALLER_CLOCK = 1
        MEDIUM_CLOCK = 2
        LARGER_CLOCK = 3
        LARGEST_CLOCK = 4
    End Enum

    ''' <summary>
    ''' Stored in Setup as its number text by TimerSize and mapped to pixel sizes by
    ''' GetTimerSizeInfo.
    ''' </summary>
    Public Enum enumTimerSize As Byte
        SMALL_TIMER = 0
        MEDIUM_TIMER = 1
        LARGE_TIMER = 2
    End Enum

    ''' <summary>
    ''' Chosen in GetClockDisplaySize: horizontal lays clock panels side by side, vertical stacks
    ''' them top to bottom, and single sizes the area for one panel.
    ''' </summary>
    Public Enum enumDisplayArrangement As Byte
        ARRANGE_HORIZONTAL = 0
        ARRANGE_VERTICAL = 1
        ARRANGE_SINGLE = 2
    End Enum

    ''' <summary>
    ''' The values double as ClockID in the Clocks table and as indexes into ClockTimes and
    ''' AlarmStatus, so their numbers must stay 0 to 4.
    ''' </summary>
    Public Enum enumClock As Byte
        CLOCK_LOCAL = 0
        CLOCK_UTC = 1
        CLOCK_WORLD1 = 2
        CLOCK_WORLD2 = 3
        CLOCK_WORLD3 = 4
    End Enum

    ''' <summary>
    ''' Any value other than DISPLAY_HIDDEN makes NrClocks count the clock as shown.
    ''' </summary>
    Public Enum enumDisplayType As Byte
        DISPLAY_HIDDEN = 0
        DISPLAY_12HOUR = 1
        DISPLAY_24HOUR = 2
    End Enum

    Public Enum enumAlarmType As Byte
        ALARM_OFF = 0
        ALARM_SINGLE = 1
        ALARM_REPEAT = 2
    End Enum
#End Region

#Region " Data Properties "

    ''' <summary>
    ''' Reads or writes the Alarms row whose AlarmID equals AlarmNr. The getter takes the first
    ''' matching row even when several match; with no row it returns an off alarm at zero time on
    ''' the local clock with empty days. The setter adds a row when none matches and otherwise
    ''' overwrites only the first match.
    ''' </summary>
    Public Property AlarmInfo(ByVal AlarmNr As Byte) As strucAlarmDef
        Get
            'Returns the details of the specified alarm
            Dim DetailDataRows() As DataRow
            Dim TempAlarm As New strucAlarmDef

            ' The filter is built by number concatenation, for example AlarmNr 3 gives "AlarmID =
            ' 3".
            DetailDataRows = dsSetup.Tables("Alarms").Select("AlarmID = " & AlarmNr)
            If DetailDataRows.Length <> 0 Then
                ' The Byte column values convert implicitly to the enum fields.
                TempAlarm.AlarmType = DetailDataRows(0)("AlarmType")
                ' The text was written with ToString("c"), for example 7 hours 5 minutes as
                ' "07:05:00", which Parse reads back; malformed text throws here instead of
                ' returning a default.
                TempAlarm.AlarmTime = TimeSpan.Parse(CStr(DetailDataRows(0)("AlarmTime")), culture)
                TempAlarm.AlarmDays = DetailDataRows(0)("AlarmDays")
                TempAlarm.ClockNr = DetailDataRows(0)("ClockID")

            Else
                ' These defaults match the rows CreateSetupDataFile seeds, so a missing alarm and
                ' a fresh one look the same.
                TempAlarm.AlarmType = enumAlarmType.ALARM_OFF
                TempAlarm.AlarmTime = New TimeSpan(0, 0, 0)
                TempAlarm.AlarmDays = ""
                TempAlarm.ClockNr = enumClock.CLOCK_LOCAL

            End If

            Return TempAlarm

        End Get
        Set(ByVal Value As strucAlarmDef)
            'Set the values of the alarm
            Dim DetailDataRows() As DataRow
            Dim DetailDataRow As DataRow

            DetailDataRows = dsSetup.Tables("Alarms").Select("AlarmID = " & AlarmNr)
            If DetailDataRows.Length = 0 Then
                'Add setting
                DetailDataRow = dsSetup.Tables("Alarms").NewRow
                DetailDataRow("AlarmID") = AlarmNr
                DetailDataRow("ClockID") = Value.ClockNr
                DetailDataRow("AlarmType") = Value.AlarmType
                ' Stored as constant-format text, for example New TimeSpan(1, 30, 0) becomes
                ' "01:30:00", the form the getter parses.
                DetailDataRow("AlarmTime") = Value.AlarmTime.ToString("c")
                DetailDataRow("AlarmDays") = Value.AlarmDays
                dsSetup.Tables("Alarms").Rows.Add(DetailDataRow)

            Else
                DetailDataRows(0)("ClockID") = Value.ClockNr
                DetailDataRows(0)("AlarmType") = Value.AlarmType
                DetailDataRows(0)("AlarmTime") = Value.AlarmTime.ToString("c")
                DetailDataRows(0)("AlarmDays") = Value.AlarmDays

            End If
            ' AcceptChanges marks the added or edited row Unchanged, so HasChanges and GetChanges
            ' on dsSetup will not report this edit; nothing here writes it to disk.
            dsSetup.Tables("Alarms").AcceptChanges()

        End Set
    End Property

    ''' <summary>
    ''' Boolean Setup parameters are stored as the text "True" or "False" from Boolean.ToString and
    ''' read back with CBool.
    ''' </summary>
    Public Property AudibleAlarm() As Boolean
        Get
            'Returns whether the Audible alarm is enabled or not
            Dim DetailDataRows() As DataRow

            DetailDataRows = dsSetup.Tables("Setup").Select("SetupParameter = 'AudibleAlarm'")
            ' The getter needs exactly one matching row: with none, or with duplicates, it returns
            ' False, while the setter below still updates the first duplicate.
            If DetailDataRows.Length = 1 Then
                Return CBool(DetailDataRows(0)("ParameterValue"))
            Else
                Return False
            End If

        End Get
        Set(ByVal Value As Boolean)
            'Set whether the Audible alarm is enabled or not
            Dim DetailDataRows() As DataRow
            Dim DetailDataRow As DataRow

            DetailDataRows = dsSetup.Tables("Setup").Select("SetupParameter = 'AudibleAlarm'")
            ' A missing parameter row is created here, so the setters also work on a Setup table
            ' that lacks the parameter.
            If DetailDataRows.Length = 0 Then
                'Add setting
                DetailDataRow = dsSetup.Tables("Setup").NewRow
                DetailDataRow("SetupParameter") = "AudibleAlarm"
                DetailDataRow("ParameterValue") = Value.ToString
                dsSetup.Tables("Setup").Rows.Add(DetailDataRow)
            Else
                DetailDataRows(0)("ParameterValue") = Value.ToString
            End If
            dsSetup.Tables("Setup").AcceptChanges()

        End Set
    End Property

    ''' <summary>
    ''' Same stored text form and exactly-one-row rule as AudibleAlarm.
    ''' </summary>
    Public Property ClockAlwaysOnTop() As Boolean
        Get
            'Returns whether the Clock should always appear on top of other open windows
            Dim DetailDataRows() As DataRow

            DetailDataRows = dsSetup.Tables("Setup").Select("SetupParameter = 'ClockAlwaysOnTop'")
            If DetailDataRows.Length = 1 Then
                Return CBool(DetailDataRows(0)("ParameterValue"))
            Else
                Return False
            End If

        End Get
        Set(ByVal Value As Boolean)
            'Set whether the Clock should always appear on top of other open windows
            Dim DetailDataRows() As DataRow
            Dim DetailDataRow As DataRow

            DetailDataRows = dsSetup.Tables("Setup").Select("SetupParameter = 'ClockAlwaysOnTop'")
            If DetailDataRows.Length = 0 Then
                'Add setting
                DetailDataRow = dsSetup.Tables("Setup").NewRow
                DetailDataRow("SetupParameter") = "ClockAlwaysOnTop"
                DetailDataRow("ParameterValue") = Value.ToString
                dsSetup.Tables("Setup").Rows.Add(DetailDataRow)
            Else
                DetailDataRows(0)("ParameterValue") = Value.ToString
            End If
            dsSetup.Tables("Setup").AcceptChanges()

        End Set
    End Property

    ''' <summary>
    ''' Stored as "X, Y" text in the Setup table.
    ''' </summary>
    Public Property ClockPosition() As Point
        Get
            'Returns the position of the upper left corner of the Clock Panel
            Dim DetailDataRows() As DataRow
            Dim sPosition As String
            Dim arPosition() As String

            DetailDataRows = dsSetup.Tables("Setup").Select("SetupParameter = 'ClockPosition'")
            If DetailDataRows.Length = 1 Then
                sPosition = CStr(DetailDataRows(0)("ParameterValue"))
                ' Split on the comma and Val each part; Val skips the blank the setter writes
                ' after the comma, so "120, 45" gives Point(120, 45). Non-numeric parts give 0,
                ' and text without a comma leaves one element, so arPosition(1) throws.
                arPosition = Split(sPosition, ",")
                ' Val returns Double, which is narrowed implicitly to the Integer arguments of
                ' Point.
                Return New Point(Val(arPosition(0)), Val(arPosition(1)))
            Else
                Return New Point(0, 0)
            End If

        End Get
        Set(ByVal Value As Point)
            'Set the position of the upper left corner of the Clock Panel
            Dim DetailDataRows() As DataRow
            Dim DetailDataRow As DataRow
            Dim sPosition As String

            ' The setter writes a comma and a blank while CreateSetupDataFile writes "0,0"; the
            ' getter accepts both.
            sPosition = Value.X & ", " & Value.Y
            DetailDataRows = dsSetup.Tables("Setup").Select("SetupParameter = 'ClockPosition'")
            If DetailDataRows.Length = 0 Then
                'Add setting
                DetailDataRow = dsSetup.Tables("Setup").NewRow
                DetailDataRow("SetupParameter") = "ClockPosition"
                DetailDataRow("ParameterValue") = sPosition
                dsSetup.Tables("Setup").Rows.Add(DetailDataRow)
            Else
                DetailDataRows(0)("ParameterValue") = sPosition
            End If
            dsSetup.Tables("Setup").AcceptChanges()

        End Set
    End Property

    ''' <summary>
    ''' Maps one clock's Clocks row to strucClockSetupInfo and back. The getter needs exactly one
    ''' row; otherwise it returns a hidden clock with an empty description, black name and time, and
    ''' a white background. Colours read back through Color.FromArgb keep their ARGB value but are
    ''' not named colours, so compare them with ToArgb rather than against Color.Black and similar.
    ''' </summary>
    Public Property ClockSetupInfo(ByVal ClockNr As enumClock) As strucClockSetupInfo
        Get
            'Returns the name and display type of the "ClockNr" clock
            Dim DetailDataRows() As DataRow
            Dim TempClock As New strucClockSetupInfo

            ' ClockNr is concatenated as its number, for example CLOCK_WORLD2 gives "ClockID = 3".
            DetailDataRows = dsSetup.Tables("Clocks").Select("ClockID = " & ClockNr)
            If DetailDataRows.Length = 1 Then
                ' Val yields a Double that is narrowed implicitly to enumDisplayType.
                TempClock.DisplayType = Val(DetailDataRows(0)("DisplayType"))
                TempClock.Description = CStr(DetailDataRows(0)("Description"))
                TempClock.NameColor = Color.FromArgb(CInt(DetailDataRows(0)("NameColor")))
                TempClock.TimeColor = Color.FromArgb(CInt(DetailDataRows(0)("TimeColor")))
                TempClock.BackColor = Color.FromArgb(CInt(DetailDataRows(0)("BackColor")))
            Else
                TempClock.DisplayType = enumDisplayType.DISPLAY_HIDDEN
                TempClock.Description = ""
                TempClock.NameColor = Color.Black
                TempClock.TimeColor = Color.Black
                TempClock.BackColor = Color.White
            End If

            Return TempClock

        End Get
        Set(ByVal Value As strucClockSetupInfo)
            'Set the name and display type of the "ClockNr" clock
            Dim DetailDataRows() As DataRow
            Dim DetailDataRow As DataRow

            DetailDataRows = dsSetup.Tables("Clocks").Select("ClockID = " & ClockNr)
            If DetailDataRows.Length = 0 Then
                'Add setting
                DetailDataRow = dsSetup.Tables("Clocks").NewRow
                ' ClockID is written only for new rows; an existing row keeps its ID and has only
                ' the other columns replaced.
                DetailDataRow("ClockID") = ClockNr
                DetailDataRow("DisplayType") = Value.DisplayType
                DetailDataRow("Description") = Value.Description
                DetailDataRow("NameColor") = Value.NameColor.ToArgb
                DetailDataRow("TimeColor") = Value.TimeColor.ToArgb
                DetailDataRow("BackColor") = Value.BackColor.ToArgb
                dsSetup.Tables("Clocks").Rows.Add(DetailDataRow)
            Else
                DetailDataRows(0)("DisplayType") = Value.DisplayType
                DetailDataRows(0)("Description") = Value.Description
                DetailDataRows(0)("NameColor") = Value.NameColor.ToArgb
                DetailDataRows(0)("TimeColor") = Value.TimeColor.ToArgb
                DetailDataRows(0)("BackColor") = Value.BackColor.ToArgb
            End If
            ' Same AcceptChanges effect as in AlarmInfo: the row is updated in memory only.
            dsSetup.Tables("Clocks").AcceptChanges()

        End Set
    End Property

    ''' <summary>
    ''' Enum Setup values are stored as number text, for example LARGER_CLOCK as "3"; SMALLEST_CLOCK
    ''' is returned when the row is missing or duplicated.
    ''' </summary>
    Public Property ClockSize() As enumClockSize
        Get
            'Returns the size of the clocks (enumerated, SMALLEST_CLOCK to LARGEST_CLOCK)
            Dim DetailDataRows() As DataRow

            DetailDataRows = dsSetup.Tables("Setup").Select("SetupParameter = 'ClockSize'")
            If DetailDataRows.Length = 1 Then
                ' Val reads only leading digits, so non-numeric text yields 0, that is
                ' SMALLEST_CLOCK, instead of an error.
                Return Val(DetailDataRows(0)("ParameterValue"))
            Else
                Return enumClockSize.SMALLEST_CLOCK
            End If

        End Get
        Set(ByVal Value As enumClockSize)
            'Set the size of the clocks (enumerated, SMALLEST_CLOCK to LARGEST_CLOCK)
            Dim DetailDataRows() As DataRow
            Dim DetailDataRow As DataRow

            DetailDataRows = dsSetup.Tables("Setup").Select("SetupParameter = 'ClockSize'")
            If DetailDataRows.Length = 0 Then
                'Add setting
                DetailDataRow = dsSetup.Tables("Setup").NewRow
                DetailDataRow("SetupParameter") = "ClockSize"
                ' CStr of an enum gives its number, not its name, which is the form the getter's
                ' Val expects.
                DetailDataRow("ParameterValue") = CStr(Value)
                dsSetup.Tables("Setup").Rows.Add(DetailDataRow)
            Else
                DetailDataRows(0)("ParameterValue") = CStr(Value)
            End If
            dsSetup.Tables("Setup").AcceptChanges()

        End Set
    End Property

    Public Property DisplayArrangement() As enumDisplayArrangement
        Get
            'Returns the way the clocks should be displayed (enumerated, ARRANGE_HORIZONTAL, ARRANGE_VERTICAL, ARRANGE_SINGLE)
            Dim DetailDataRows() As DataRow

            DetailDataRows = dsSetup.Tables("Setup").Select("SetupParameter = 'DisplayArrangement'")
            If DetailDataRows.Length = 1 Then
                ' CByte, unlike Val in ClockSize, throws on non-numeric text.
                Return CByte(DetailDataRows(0)("ParameterValue"))
            Else
                Return enumDisplayArrangement.ARRANGE_HORIZONTAL
            End If

        End Get
        Set(ByVal Value As enumDisplayArrangement)
            'Set the way the clocks should be displayed (enumerated, ARRANGE_HORIZONTAL, ARRANGE_VERTICAL, ARRANGE_SINGLE)
            Dim DetailDataRows() As DataRow
            Dim DetailDataRow As DataRow

            DetailDataRows = dsSetup.Tables("Setup").Select("SetupParameter = 'DisplayArrangement'")
            If DetailDataRows.Length = 0 Then
                'Add setting
                DetailDataRow = dsSetup.Tables("Setup").NewRow
                DetailDataRow("SetupParameter") = "DisplayArrangement"
                DetailDataRow("ParameterValue") = CStr(Value)
                dsSetup.Tables("Setup").Rows.Add(DetailDataRow)
            Else
                DetailDataRows(0)("ParameterValue") = CStr(Value)
            End If
            dsSetup.Tables("Setup").AcceptChanges()

        End Set
    End Property

    ''' <summary>
    ''' Returns 1 when the ScrollDelay row is missing or duplicated.
    ''' </summary>
    Public Property ScrollDelay() As Integer
        Get
            Dim DetailDataRows() As DataRow

            DetailDataRows = dsSetup.Tables("Setup").Select("SetupParameter = 'ScrollDelay'")
            If DetailDataRows.Length = 1 Then
                ' CInt converts the stored text and rounds any fraction; the default file seeds
                ' "1.0" while the setter writes whole numbers.
                Return CInt(DetailDataRows(0)("ParameterValue"))
            Else
                Return 1
            End If


        End Get
        Set(ByVal Value As Integer)
            'Set the scroll delay setting (in seconds)
            Dim DetailDataRows() As DataRow
            Dim DetailDataRow As DataRow

            DetailDataRows = dsSetup.Tables("Setup").Select("SetupParameter = 'ScrollDelay'")
            If DetailDataRows.Length = 0 Then
                'Add setting
                DetailDataRow = dsSetup.Tables("Setup").NewRow
                DetailDataRow("SetupParameter") = "ScrollDelay"
                DetailDataRow("ParameterValue") = CStr(Value)
                dsSetup.Tables("Setup").Rows.Add(DetailDataRow)
            Else
                DetailDataRows(0)("ParameterValue") = CStr(Value)
            End If
            dsSetup.Tables("Setup").AcceptChanges()

        End Set
    End Property

    ''' <summary>
    ''' Same stored text form and exactly-one-row rule as AudibleAlarm.
    ''' </summary>
    Public Property TimerAlwaysOnTop() As Boolean
        Get
            'Returns whether the Timer should always appear on top of other open windows
            Dim DetailDataRows() As DataRow

            DetailDataRows = dsSetup.Tables("Setup").Select("SetupParameter = 'TimerAlwaysOnTop'")
            If DetailDataRows.Length = 1 Then
                Return CBool(DetailDataRows(0)("ParameterValue"))
            Else
                Return False
            End If

        End Get
        Set(ByVal Value As Boolean)
            'Set whether the Timer should always appear on top of other open windows
            Dim DetailDataRows() As DataRow
            Dim DetailDataRow As DataRow

            DetailDataRows = dsSetup.Tables("Setup").Select("SetupParameter = 'TimerAlwaysOnTop'")
            If DetailDataRows.Length = 0 Then
                'Add setting
                DetailDataRow = dsSetup.Tables("Setup").NewRow
                DetailDataRow("SetupParameter") = "TimerAlwaysOnTop"
                DetailDataRow("ParameterValue") = Value.ToString
                dsSetup.Tables("Setup").Rows.Add(DetailDataRow)
            Else
                DetailDataRows(0)("ParameterValue") = Value.ToString
            End If
            dsSetup.Tables("Setup").AcceptChanges()

        End Set
    End Property

    ''' <summary>
    ''' Same stored text form and exactly-one-row rule as AudibleAlarm.
    ''' </summary>
    Public Property TimerEnabled() As Boolean
        Get
            'Returns whether the Timer is enabled or not
            Dim DetailDataRows() As DataRow

            DetailDataRows = dsSetup.Tables("Setup").Select("SetupParameter = 'TimerEnabled'")
            If DetailDataRows.Length = 1 Then
                Return CBool(DetailDataRows(0)("ParameterValue"))
            Else
                Return False
            End If

        End Get
        Set(ByVal Value As Boolean)
            'Set whether the Timer is enabled or not
            Dim DetailDataRows() As DataRow
            Dim DetailDataRow As DataRow

            DetailDataRows = dsSetup.Tables("Setup").Select("SetupParameter = 'TimerEnabled'")
            If DetailDataRows.Length = 0 Then
                'Add setting
                DetailDataRow = dsSetup.Tables("Setup").NewRow
                DetailDataRow("SetupParameter") = "TimerEnabled"
                DetailDataRow("ParameterValue") = Value.ToString
                dsSetup.Tables("Setup").Rows.Add(DetailDataRow)
            Else
                DetailDataRows(0)("ParameterValue") = Value.ToString
            End If
            dsSetup.Tables("Setup").AcceptChanges()

        End Set
    End Property

    ''' <summary>
    ''' Timer duration stored in constant format, for example 90 seconds as "00:01:30"; 00:10:00 is
    ''' returned when the row is missing or duplicated.
    ''' </summary>
    Public Property TimerLength() As TimeSpan
        Get
            'Returns length of the timer
            Dim DetailDataRows() As DataRow

            DetailDataRows = dsSetup.Tables("Setup").Select("SetupParameter = 'TimerLength'")
            If DetailDataRows.Length = 1 Then
                Return TimeSpan.Parse(CStr(DetailDataRows(0)("ParameterValue")), culture)
            Else
                Return TimeSpan.Parse("00:10:00", culture)
            End If

        End Get
        Set(ByVal Value As TimeSpan)
            'Set the length of the timer
            Dim DetailDataRows() As DataRow
            Dim DetailDataRow As DataRow

            DetailDataRows = dsSetup.Tables("Setup").Select("SetupParameter = 'TimerLength'")
            If DetailDataRows.Length = 0 Then
                'Add setting
                DetailDataRow = dsSetup.Tables("Setup").NewRow
                DetailDataRow("SetupParameter") = "TimerLength"
                ' Constant format also keeps days and fractions, for example 1 day 2 hours becomes
                ' "1.02:00:00", which the getter's Parse accepts.
                DetailDataRow("ParameterValue") = Value.ToString("c")
                dsSetup.Tables("Setup").Rows.Add(DetailDataRow)
            Else
                DetailDataRows(0)("ParameterValue") = Value.ToString("c")
            End If
            dsSetup.Tables("Setup").AcceptChanges()

        End Set
    End Property

    ''' <summary>
    ''' The message text is stored as is; "Timer" is returned only when the row is missing or
    ''' duplicated, since CreateSetupDataFile seeds a different text.
    ''' </summary>
    Public Property TimerMessage() As String
        Get
            Dim DetailDataRows() As DataRow

            DetailDataRows = dsSetup.Tables("Setup").Select("SetupParameter = 'TimerMessage'")
            If DetailDataRows.Length = 1 Then
                Return CStr(DetailDataRows(0)("ParameterValue"))
            Else
                Return "Timer"
            End If


        End Get
        Set(ByVal Value As String)
            'Set the message shown when the timer goes off
            Dim DetailDataRows() As DataRow
            Dim DetailDataRow As DataRow

            DetailDataRows = dsSetup.Tables("Setup").Select("SetupParameter = 'TimerMessage'")
            If DetailDataRows.Length = 0 Then
                'Add setting
                DetailDataRow = dsSetup.Tables("Setup").NewRow
                DetailDataRow("SetupParameter") = "TimerMessage"
                DetailDataRow("ParameterValue") = Value
                dsSetup.Tables("Setup").Rows.Add(DetailDataRow)
            Else
                DetailDataRows(0)("ParameterValue") = Value
            End If
            dsSetup.Tables("Setup").AcceptChanges()

        End Set
    End Property


    ''' <summary>
    ''' Same "X, Y" storage and parsing rules as ClockPosition, with the same exception on text
    ''' without a comma.
    ''' </summary>
    Public Property TimerPosition() As Point
        Get
            'Returns the position of the upper left corner of the Timer Panel
            Dim DetailDataRows() As DataRow
            Dim sPosition As String
            Dim arPosition() As String

            DetailDataRows = dsSetup.Tables("Setup").Select("SetupParameter = 'TimerPosition'")
            If DetailDataRows.Length = 1 Then
                sPosition = CStr(DetailDataRows(0)("ParameterValue"))
                arPosition = Split(sPosition, ",")
                Return New Point(Val(arPosition(0)), Val(arPosition(1)))
            Else
                Return New Point(0, 0)
            End If

        End Get
        Set(ByVal Value As Point)
            'Set the position of the upper left corner of the Timer Panel
            Dim DetailDataRows() As DataRow
            Dim DetailDataRow As DataRow
            Dim sPosition As String

            sPosition = Value.X & ", " & Value.Y
            DetailDataRows = dsSetup.Tables("Setup").Select("SetupParameter = 'TimerPosition'")
            If DetailDataRows.Length = 0 Then
                'Add setting
                DetailDataRow = dsSetup.Tables("Setup").NewRow
                DetailDataRow("SetupParameter") = "TimerPosition"
                DetailDataRow("ParameterValue") = sPosition
                dsSetup.Tables("Setup").Rows.Add(DetailDataRow)
            Else
                DetailDataRows(0)("ParameterValue") = sPosition
            End If
            dsSetup.Tables("Setup").AcceptChanges()

        End Set
    End Property

    ''' <summary>
    ''' Stored as the enum's number text and read with CByte; SMALL_TIMER is returned when the row
    ''' is missing or duplicated.
    ''' </summary>
    Public Property TimerSize() As enumTimerSize
        Get
            'Returns the size of the timer (enumerated, SMALL_TIMER, MEDIUM_TIMER, LARGE_TIMER)
            Dim DetailDataRows() As DataRow

            DetailDataRows = dsSetup.Tables("Setup").Select("SetupParameter = 'TimerSize'")
            If DetailDataRows.Length = 1 Then
                Return CByte(DetailDataRows(0)("ParameterValue"))
            Else
                Return enumTimerSize.SMALL_TIMER
            End If

        End Get
        Set(ByVal Value As enumTimerSize)
            'Set the size of the timer (enumerated, SMALL_TIMER, MEDIUM_TIMER, LARGE_TIMER)
            Dim DetailDataRows() As DataRow
            Dim DetailDataRow As DataRow

            DetailDataRows = dsSetup.Tables("Setup").Select("SetupParameter = 'TimerSize'")
            If DetailDataRows.Length = 0 Then
                'Add setting
                DetailDataRow = dsSetup.Tables("Setup").NewRow
                DetailDataRow("SetupParameter") = "TimerSize"
                DetailDataRow("ParameterValue") = CStr(Value)
                dsSetup.Tables("Setup").Rows.Add(DetailDataRow)
            Else
                DetailDataRows(0)("ParameterValue") = CStr(Value)
            End If
            dsSetup.Tables("Setup").AcceptChanges()

        End Set
    End Property


    ''' <summary>
    ''' Uses the same constant-format storage as TimerLength. The 00:10:00 fallback differs from the
    ''' 00:01:00 that CreateSetupDataFile seeds and applies only when the row is missing or
    ''' duplicated.
    ''' </summary>
    Public Property WarningTime() As TimeSpan
        Get
            'Returns length of the warning time before the Timer goes off
            Dim DetailDataRows() As DataRow

            DetailDataRows = dsSetup.Tables("Setup").Select("SetupParameter = 'WarningTime'")
            If DetailDataRows.Length = 1 Then
                Return TimeSpan.Parse(CStr(DetailDataRows(0)("ParameterValue")), culture)
            Else
                Return TimeSpan.Parse("00:10:00", culture)
            End If

        End Get
        Set(ByVal Value As TimeSpan)
            'Set the warning time before the Timer goes off
            Dim DetailDataRows() As DataRow
            Dim DetailDataRow As DataRow

            DetailDataRows = dsSetup.Tables("Setup").Select("SetupParameter = 'WarningTime'")
            If DetailDataRows.Length = 0 Then
                'Add setting
                DetailDataRow = dsSetup.Tables("Setup").NewRow
                DetailDataRow("SetupParameter") = "WarningTime"
                DetailDataRow("ParameterValue") = Value.ToString("c")
                dsSetup.Tables("Setup").Rows.Add(DetailDataRow)
            Else
                DetailDataRows(0)("ParameterValue") = Value.ToString("c")
            End If
            dsSetup.Tables("Setup").AcceptChanges()

        End Set
    End Property

#End Region

#Region " Data Management "
    ''' <summary>
    ''' Builds the default three-table DataSet and writes it to FileName. Each failed AddDataColumn
    ''' call is turned into an exception so the single catch block reports it through ErrMsg and
    ''' returns False; True means the tables were built and SaveXMLdata succeeded. The new DataSet
    ''' is only written to the file and is not assigned to dsSetup.
    ''' </summary>
    Public Function CreateSetupDataFile(ByVal FileName As String, Optional ByRef ErrMsg As String = "") As Boolean
        'Creates the default Settings XML Data file.
        Dim ds As DataSet
        Dim dtSetup As DataTable, dtClocks As DataTable, dtAlarms As DataTable
        Dim drSetup As DataRow

        Dim I As Integer, Nr As Integer

        Try
            'Set up definition of the Setup Table
            dtSetup = New DataTable("Setup")
            ' Column types are passed as type-name strings, such as "System.String" from
            ' GetType(String).ToString.
            If AddDataColumn(dtSetup, "SetupParameter", GetType(String).ToString, False, "", ErrMsg) = False Then Throw New ApplicationException(ErrMsg)
            If AddDataColumn(dtSetup, "ParameterValue", GetType(String).ToString, False, "", ErrMsg) = False Then Throw New ApplicationException(ErrMsg)

            'Set up definition of the Clocks Table
            dtClocks = New DataTable("Clocks")
            If AddDataColumn(dtClocks, "ClockID", GetType(Byte).ToString, False, 0, ErrMsg) = False Then Throw New ApplicationException(ErrMsg)
            If AddDataColumn(dtClocks, "DisplayType", GetType(Byte).ToString, False, 0, ErrMsg) = False Then Throw New ApplicationException(ErrMsg)
            If AddDataColumn(dtClocks, "Description", GetType(String).ToString, False, 0, ErrMsg) = False Then Throw New ApplicationException(ErrMsg)
            If AddDataColumn(dtClocks, "NameColor", GetType(Int32).ToString, False, 0, ErrMsg) = False Then Throw New ApplicationException(ErrMsg)
            If AddDataColumn(dtClocks, "TimeColor", GetType(Int32).ToString, False, 0, ErrMsg) = False Then Throw New ApplicationException(ErrMsg)
            If AddDataColumn(dtClocks, "BackColor", GetType(Int32).ToString, False, 16777215, ErrMsg) = False Then Throw New ApplicationException(ErrMsg)

            'Set up definition of the Alarms Table
            dtAlarms = New DataTable("Alarms")
            If AddDataColumn(dtAlarms, "AlarmID", GetType(Byte).ToString, False, 0, ErrMsg) = False Then Throw New ApplicationException(ErrMsg)
            If AddDataColumn(dtAlarms, "AlarmType", GetType(Byte).ToString, False, 0, ErrMsg) = False Then Throw New ApplicationException(ErrMsg)
            ' The AlarmTime column default is the constant-format text of a zero TimeSpan, the
            ' same form AlarmInfo writes.
            If AddDataColumn(dtAlarms, "AlarmTime", GetType(String).ToString, False, New TimeSpan(0, 0, 0).ToString("c"), ErrMsg) = False Then Throw New ApplicationException(ErrMsg)
            If AddDataColumn(dtAlarms, "AlarmDays", GetType(String).ToString, False, "", ErrMsg) = False Then Throw New ApplicationException(ErrMsg)
            If AddDataColumn(dtAlarms, "ClockID", GetType(Byte).ToString, False, 0, ErrMsg) = False Then Throw New ApplicationException(ErrMsg)

            'Default setup
            drSetup = dtSetup.NewRow
            ' Thirteen Setup rows follow, one per parameter the properties read, each holding text
            ' in the form that parameter's getter parses.
            drSetup("SetupParameter") = "DisplayArrangement"
            drSetup("ParameterValue") = "0"
            dtSetup.Rows.Add(drSetup)

            drSetup = dtSetup.NewRow
            drSetup("SetupParameter") = "ClockPosition"
            drSetup("ParameterValue") = "0,0"
            dtSetup.Rows.Add(drSetup)

            drSetup = dtSetup.NewRow
            drSetup("SetupParameter") = "ClockAlwaysOnTop"
            drSetup("ParameterValue") = "False"
            dtSetup.Rows.Add(drSetup)

            drSetup = dtSetup.NewRow
            drSetup("SetupParameter") = "ClockSize"
            drSetup("ParameterValue") = "0"
            dtSetup.Rows.Add(drSetup)

            drSetup = dtSetup.NewRow
            drSetup("SetupParameter") = "ScrollDelay"
            drSetup("ParameterValue") = "1.0"
            dtSetup.Rows.Add(drSetup)

            drSetup = dtSetup.NewRow
            drSetup("SetupParameter") = "TimerEnabled"
            drSetup("ParameterValue") = "False"
            dtSetup.Rows.Add(drSetup)

            drSetup = dtSetup.NewRow
            drSetup("SetupParameter") = "TimerLength"
            drSetup("ParameterValue") = "00:10:00"
            dtSetup.Rows.Add(drSetup)

            drSetup = dtSetup.NewRow
            drSetup("SetupParameter") = "WarningTime"
            drSetup("ParameterValue") = "00:01:00"
            dtSetup.Rows.Add(drSetup)

            drSetup = dtSetup.NewRow
            drSetup("SetupParameter") = "TimerPosition"
            drSetup("ParameterValue") = "0,0"
            dtSetup.Rows.Add(drSetup)

            drSetup = dtSetup.NewRow
            drSetup("SetupParameter") = "TimerSize"
            drSetup("ParameterValue") = "0"
            dtSetup.Rows.Add(drSetup)

            drSetup = dtSetup.NewRow
            drSetup("SetupParameter") = "TimerAlwaysOnTop"
            drSetup("ParameterValue") = "False"
            dtSetup.Rows.Add(drSetup)

            drSetup = dtSetup.NewRow
            drSetup("SetupParameter") = "TimerMessage"
            drSetup("ParameterValue") = "Identify"
            dtSetup.Rows.Add(drSetup)

            drSetup = dtSetup.NewRow
            drSetup("SetupParameter") = "AudibleAlarm"
            drSetup("ParameterValue") = "False"
            dtSetup.Rows.Add(drSetup)


            'Add the five clocks
            For I = 0 To 4
                Dim drClocks As DataRow = dtClocks.NewRow
                drClocks("ClockID") = I
                Select Case I
                    Case enumClock.CLOCK_LOCAL
                        drClocks("DisplayType") = enumDisplayType.DISPLAY_12HOUR
                    Case enumClock.CLOCK_UTC
                        drClocks("DisplayType") = enumDisplayType.DISPLAY_24HOUR
                    Case Else
                        drClocks("DisplayType") = enumDisplayType.DISPLAY_HIDDEN

                End Select
                drClocks("Description") = "" 'Description
                drClocks("NameColor") = Color.Black.ToArgb
                drClocks("TimeColor") = Color.Black.ToArgb
                drClocks("BackColor") = -1
                dtClocks.Rows.Add(drClocks)
            Next

            'Add the five Alarms
            For Nr = 0 To 4
                Dim drAlarms As DataRow = dtAlarms.NewRow
                drAlarms("AlarmID") = Nr
                drAlarms("AlarmType") = enumAlarmType.ALARM_OFF
                drAlarms("AlarmTime") = New TimeSpan(0, 0, 0).ToString("c")
                drAlarms("AlarmDays") = ""
                drAlarms("ClockID") = enumClock.CLOCK_LOCAL
                dtAlarms.Rows.Add(drAlarms)
            Next

            ds = New DataSet()
            ds.Tables.Add(dtSetup)
            ds.Tables.Add(dtClocks)
            ds.Tables.Add(dtAlarms)
            ' The message from SaveXMLdata becomes the exception text, which the catch block then
            ' stores in ErrMsg.
            If SaveXMLdata(FileName, ds, ErrMsg) = False Then Throw New ApplicationException("CreateSetupDataFile:  " & ErrMsg)

            Return True

        Catch ex As Exception
            ' Every failure path ends here, including the ApplicationExceptions thrown above, so
            ' callers see only False plus the message and never an exception.
            ErrMsg = "CreateSetupDataFile:  " & ex.Message
            Return False

        End Try

    End Function

    ''' <summary>
    ''' The parts are joined by plain concatenation, so any directory separator must already be at
    ''' the end of MyDataPath.
    ''' </summary>
    Public Function SetupDataFileName() As String
        Return MyDataPath & MyName & ".xml"

    End Function

#End Region

#Region " Functions "

    ''' <summary>
    ''' Returns the pixel size of the whole clock area. Horizontal gives W = n*(PanelW+2)-2 and H =
    ''' PanelH, so MEDIUM_CLOCK with 3 clocks gives 3*472-2 = 1414 by 80. Vertical swaps the roles,
    ''' so SMALLEST_CLOCK with 2 clocks gives 184 by 2*46-2 = 90. The -2 drops the gap after the
    ''' last panel. Single ignores lclNrClocks, and with 0 clocks the stacked dimension comes out as
    ''' -2.
    ''' </summary>
    Public Function GetClockDisplaySize(ByVal lclSize As enumClockSize, ByVal lclArrangement As enumDisplayArrangement, ByVal lclNrClocks As Byte) As Size
        Dim PanelH As Integer, PanelW As Integer
        Dim szClockSize As strucClockSizeInfo

        szClockSize = GetClockSizeInfo(lclSize)
        ' An arrangement value outside the three cases matches nothing and leaves both dimensions
        ' 0.
        Select Case lclArrangement
            Case modWorldClock.enumDisplayArrangement.ARRANGE_HORIZONTAL
                PanelW = (lclNrClocks * (szClockSize.PanelW + 2)) - 2    'Add space between the clocks
                PanelH = szClockSize.PanelH
            Case modWorldClock.enumDisplayArrangement.ARRANGE_VERTICAL
                PanelW = szClockSize.PanelW
                PanelH = (lclNrClocks * (szClockSize.PanelH + 2)) - 2    'Add space between the clocks
            Case modWorldClock.enumDisplayArrangement.ARRANGE_SINGLE
                PanelW = szClockSize.PanelW
                PanelH = szClockSize.PanelH
        End Select
        Return New Size(PanelW, PanelH)

    End Function

    ''' <summary>
    ''' Looks up fixed pixel and font sizes for an enumClockSize value passed as a Byte; a value
    ''' outside 0 to 4 matches no case and returns every field as 0. Each LabelW is 2 to 6 pixels
    ''' narrower than its PanelW.
    ''' </summary>
    Public Function GetClockSizeInfo(ByVal NewSize As Byte) As strucClockSizeInfo
        'Returns information (such as, Size, Labels, Bounds) used to size a clock
        'NOTE:  If you edit the enumClockSize, make sure to update this function too

        Dim TempClock As New modWorldClock.strucClockSizeInfo

        Select Case NewSize
            Case enumClockSize.SMALLEST_CLOCK     'Smallest clock
                TempClock.PanelW = 184
                TempClock.PanelH = 44
                TempClock.LabelW = 180
                TempClock.NameH = 18
                TempClock.NameFont = 10
                TempClock.TimeT = 18
                TempClock.TimeH = 20
                TempClock.TimeFont = 10
            Case enumClockSize.SMALLER_CLOCK      'Smaller clock
                TempClock.PanelW = 328
                TempClock.PanelH = 62
                TempClock.LabelW = 324
                TempClock.NameH = 24
                TempClock.NameFont = 14
                TempClock.TimeT = 28
                TempClock.TimeH = 30
                TempClock.TimeFont = 16
            Case enumClockSize.MEDIUM_CLOCK       'Medium clock
                TempClock.PanelW = 470
                TempClock.PanelH = 80
                TempClock.LabelW = 464
                TempClock.NameH = 36
                TempClock.NameFont = 24
                TempClock.TimeT = 36
                TempClock.TimeH = 44
                TempClock.TimeFont = 24
            Case enumClockSize.LARGER_CLOCK      'Larger clock
                TempClock.PanelW = 694
                TempClock.PanelH = 116
                TempClock.LabelW = 692
                TempClock.NameH = 44
                TempClock.NameFont = 28
                TempClock.TimeT = 52
                TempClock.TimeH = 60
                TempClock.TimeFont = 36
            Case enumClockSize.LARGEST_CLOCK      'Largest clock
                TempClock.PanelW = 918
                TempClock.PanelH = 154
                TempClock.LabelW = 912
                TempClock.NameH = 60
                TempClock.NameFont = 36
                TempClock.TimeT = 60
                TempClock.TimeH = 88
                TempClock.TimeFont = 48

        End Select
        Return TempClock

    End Function

    ''' <summary>
    ''' Fixed timer panel and font sizes; a value outside the three enum members matches no case and
    ''' returns every field as 0.
    ''' </summary>
    Public Function GetTimerSizeInfo(ByVal NewSize As enumTimerSize) As strucTimerSizeInfo
        'Returns information (such as, Size, Labels, Bounds) used to size a timer

        Dim TempTimer As New modWorldClock.strucTimerSizeInfo

        Select Case NewSize
            Case enumTimerSize.SMALL_TIMER      'Small timer
                TempTimer.PanelW = 184
                TempTimer.PanelH = 90
                TempTimer.TimerFont = 24
                TempTimer.ButtonFont = 8
            Case enumTimerSize.MEDIUM_TIMER     'Medium timer
                TempTimer.PanelW = 328
                TempTimer.PanelH = 116
                TempTimer.TimerFont = 36
                TempTimer.ButtonFont = 10
            Case enumTimerSize.LARGE_TIMER      'Large timer
                TempTimer.PanelW = 550
                TempTimer.PanelH = 168
                TempTimer.TimerFont = 72
                TempTimer.ButtonFont = 10
        End Select

        Return TempTimer

    End Function

#End Region

    ''' <summary>
    ''' Counts the clocks whose DisplayType is not hidden by calling ClockSetupInfo for each of the
    ''' five IDs, so the result is 0 to 5. A clock with no row, or with duplicate rows, gets the
    ''' hidden default and is not counted. Each call runs a separate Select on the Clocks table.
    ''' </summary>
    Public Function NrClocks() As Byte
        'Returns the number of clocks displayed
        Dim ClockNr As enumClock
        Dim ClockInfo As strucClockSetupInfo
        Dim RetVal As Byte

        RetVal = 0

        ' The loop variable is the enum itself, so the range follows enumClock's numbers 0 to 4.
        For ClockNr = enumClock.CLOCK_LOCAL To enumClock.CLOCK_WORLD3
            'When Clock Nr 0, show local clock
            'When Clock Nr 1, show utc clock
            'When Clock Nr 2, 3, 4 show world clocks
            ClockInfo = modWorldClock.ClockSetupInfo(ClockNr)
            If ClockInfo.DisplayType <> enumDisplayType.DISPLAY_HIDDEN Then
                RetVal = RetVal + 1 'Add number of active clocks
            End If
        Next ClockNr

        Return RetVal

    End Function

End Module
