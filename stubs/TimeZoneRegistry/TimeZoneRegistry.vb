' STAND-IN for the part of Windows that keeps time-zone data in its registry
' (HKLM\SOFTWARE\Microsoft\Windows NT\CurrentVersion\Time Zones). Run under Mono, it fills that key
' in Mono's registry (MONO_REGISTRY_PATH moves it) from this machine's own time-zone database: one
' subkey per zone with Display, Std, Dlt and the 44-byte TZI that modTimeZones reads, worked out
' from the zone's real offsets and this year's change dates.
Imports System.IO
Imports Microsoft.Win32

Module TimeZoneRegistry

    Private Const BaseKey As String = "SOFTWARE\Microsoft\Windows NT\CurrentVersion\Time Zones"

    Sub Main()
        Dim Count As Integer
        For Each Zone As TimeZoneInfo In TimeZoneInfo.GetSystemTimeZones()
            WriteZone(Zone)
            Count += 1
        Next
        Console.WriteLine(Count & " time zones written to HKLM\" & BaseKey)
    End Sub

    Private Sub WriteZone(ByVal Zone As TimeZoneInfo)
        Dim YearStart As New DateTime(DateTime.UtcNow.Year, 1, 1, 0, 0, 0, DateTimeKind.Utc)
        Dim ToDaylight As DateTime = Nothing, ToStandard As DateTime = Nothing
        Dim StdOffset As TimeSpan = Zone.GetUtcOffset(DateTime.UtcNow), DltOffset As TimeSpan = StdOffset

        'Find this year's changes of offset: to the larger one is the start of daylight time
        Dim Before As DateTime = YearStart
        Do While Before < YearStart.AddYears(1)
            Dim After As DateTime = Before.AddHours(6)
            If Zone.GetUtcOffset(Before) <> Zone.GetUtcOffset(After) Then
                Dim Change As DateTime = FindChange(Zone, Before, After)
                Dim OldOffset As TimeSpan = Zone.GetUtcOffset(Before), NewOffset As TimeSpan = Zone.GetUtcOffset(Change)
                If NewOffset > OldOffset And ToDaylight = Nothing Then
                    ToDaylight = Change : StdOffset = OldOffset : DltOffset = NewOffset
                ElseIf NewOffset < OldOffset And ToStandard = Nothing Then
                    ToStandard = Change
                End If
            End If
            Before = After
        Loop
        If ToDaylight = Nothing Or ToStandard = Nothing Then
            'No daylight time this year
            ToDaylight = Nothing : ToStandard = Nothing
            StdOffset = Zone.GetUtcOffset(DateTime.UtcNow) : DltOffset = StdOffset
        End If

        Dim Tzi As New MemoryStream()
        Dim W As New BinaryWriter(Tzi)
        W.Write(CInt(-StdOffset.TotalMinutes))                  'Bias
        W.Write(0)                                              'StandardBias
        W.Write(CInt(-(DltOffset - StdOffset).TotalMinutes))    'DaylightBias
        WriteSystemTime(W, ToStandard, DltOffset)               'StandardDate, in local daylight time
        WriteSystemTime(W, ToDaylight, StdOffset)               'DaylightDate, in local standard time
        W.Flush()

        Dim Sign As String = If(StdOffset < TimeSpan.Zero, "-", "+")
        Dim Key As RegistryKey = Registry.LocalMachine.CreateSubKey(BaseKey & "\" & Zone.Id.Replace("/", "_"))
        Key.SetValue("Display", "(UTC" & Sign & StdOffset.Duration().ToString("hh\:mm") & ") " & Zone.Id)
        Key.SetValue("Std", Zone.StandardName)
        Key.SetValue("Dlt", Zone.DaylightName)
        Key.SetValue("TZI", Tzi.ToArray(), RegistryValueKind.Binary)
        Key.Close()
    End Sub

    ''' <summary>
    ''' The first minute, from Before to After, that has After's offset.
    ''' </summary>
    Private Function FindChange(ByVal Zone As TimeZoneInfo, ByVal Before As DateTime, ByVal After As DateTime) As DateTime
        Dim NewOffset As TimeSpan = Zone.GetUtcOffset(After)
        Do While (After - Before).TotalMinutes > 1
            Dim Middle As DateTime = Before.AddMinutes(Math.Floor((After - Before).TotalMinutes / 2))
            If Zone.GetUtcOffset(Middle) = NewOffset Then After = Middle Else Before = Middle
        Loop
        Return After
    End Function

    ''' <summary>
    ''' SYSTEMTIME of a yearly change: month, day of the week, its occurrence in the month (5 is the
    ''' last) and the local time of the change; all zero when there is none.
    ''' </summary>
    Private Sub WriteSystemTime(ByVal W As BinaryWriter, ByVal ChangeUtc As DateTime, ByVal OffsetBefore As TimeSpan)
        If ChangeUtc = Nothing Then
            W.Write(New Byte(15) {})
        Else
            Dim Local As DateTime = ChangeUtc + OffsetBefore
            Dim Occurrence As Integer = (Local.Day - 1) \ 7 + 1
            If Local.Day + 7 > DateTime.DaysInMonth(Local.Year, Local.Month) Then Occurrence = 5
            For Each Field As Integer In {0, Local.Month, Local.DayOfWeek, Occurrence, Local.Hour, Local.Minute, Local.Second, 0}
                W.Write(CShort(Field))
            Next
        End If
    End Sub

End Module
