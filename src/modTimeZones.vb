Imports Microsoft.Win32


Module modTimeZones

    Public Structure strucSystemTime
        Dim wYear As Short
        Dim wMonth As Short
        Dim wDayOfWeek As Short
        Dim wDay As Short
        Dim wHour As Short
        Dim wMinute As Short
        Dim wSecond As Short
        Dim wMilliseconds As Short
    End Structure

    Public Structure strucTimeZoneDef
        Dim Description As String  '4
        Dim StandardName As String  '4
        Dim StandardDate As strucSystemTime  '16
        Dim StandardBias As Int32  '4
        Dim DaylightName As String  '4
        Dim DaylightDate As strucSystemTime  '16
        Dim DaylightBias As Int32  '4
    End Structure

    Public TimeZoneData() As strucTimeZoneDef

    ''' <summary>
    ''' This fills TimeZoneData from the registry. It returns True on success. On failure it
    ''' returns False and puts the message in ErrMsg.
    ''' </summary>
    Public Function GetTimeZoneDataFromRegistry(Optional ByRef ErrMsg As String = "") As Boolean

        Dim byteTZIData(43) As Byte
        Dim lngTimeZoneCount As Integer
        Dim Indx As Integer
        Dim lngTimeZoneBias As Integer
        Dim RKey As RegistryKey
        Dim BaseKey As String
        Dim arrstrTimeZoneKeyNames() As String

        Try
            BaseKey = "SOFTWARE\Microsoft\Windows NT\CurrentVersion\Time Zones"
            RKey = Registry.LocalMachine.OpenSubKey(BaseKey)

            If RKey Is Nothing Then
                'NT/XP registry key not found, try the Win95 key:
                BaseKey = "SOFTWARE\Microsoft\Windows\CurrentVersion\Time Zones"
                RKey = Registry.LocalMachine.OpenSubKey(BaseKey)
            End If

            If RKey Is Nothing Then
                Throw New ApplicationException("Time zone data not found in registry.")
            End If

            ' Subkey names are appended to this path, so it needs the trailing separator.
            BaseKey &= "\"
            'Find out how many Time Zones defined
            lngTimeZoneCount = RKey.SubKeyCount
            'and get the name of each of these keys:
            arrstrTimeZoneKeyNames = RKey.GetSubKeyNames

            ' There is one slot per subkey. Slots for subkeys that fail to open keep default
            ' values, including a Nothing Description.
            ReDim TimeZoneData(lngTimeZoneCount - 1)

            'Loop to get Time zone data from registry:
            For Indx = 0 To lngTimeZoneCount - 1

                ' The key read last, the base key at first, is closed before the next opens.
                If RKey IsNot Nothing Then RKey.Close()
                RKey = Registry.LocalMachine.OpenSubKey(BaseKey & arrstrTimeZoneKeyNames(Indx))

                ' The slot is left empty instead of shifting later zones down, so each index
                ' still matches arrstrTimeZoneKeyNames.
                If RKey Is Nothing Then Continue For

                ' Description is the key that GetTimeZoneDefinition matches against.
                TimeZoneData(Indx).Description = RKey.GetValue("Display")
                TimeZoneData(Indx).StandardName = RKey.GetValue("Std")
                TimeZoneData(Indx).DaylightName = RKey.GetValue("Dlt")
                ' If TZI is missing or shorter than 44 bytes, an exception is raised and the
                ' load returns False, leaving TimeZoneData partly filled. The earlier 44-byte
                ' array is replaced by this value.
                byteTZIData = RKey.GetValue("TZI")

                'Get the time zone Current Bias (Minutes offset from UTC) [lngTimeZoneBias]:
                lngTimeZoneBias = Val("&H" & Right("00" & Hex(byteTZIData(3)), 2) & Right("00" & Hex(byteTZIData(2)), 2) & Right("00" & Hex(byteTZIData(1)), 2) & Right("00" & Hex(byteTZIData(0)), 2))

                'Get the Standard Bias (ideally this should be zero!!)
                TimeZoneData(Indx).StandardBias = lngTimeZoneBias + Val("&H" & Right("00" & Hex(byteTZIData(7)), 2) & Right("00" & Hex(byteTZIData(6)), 2) & Right("00" & Hex(byteTZIData(5)), 2) & Right("00" & Hex(byteTZIData(4)), 2))

                'Get the Daylight Saving Time (Summer time) Bias:
                TimeZoneData(Indx).DaylightBias = lngTimeZoneBias + Val("&H" & Right("00" & Hex(byteTZIData(11)), 2) & Right("00" & Hex(byteTZIData(10)), 2) & Right("00" & Hex(byteTZIData(9)), 2) & Right("00" & Hex(byteTZIData(8)), 2))

                '######################################################################################################################

                'Get the Standard SystemTime date:
                TimeZoneData(Indx).StandardDate.wYear = Val("&H" & Right("00" & Hex(byteTZIData(13)), 2) & Right("00" & Hex(byteTZIData(12)), 2))
                TimeZoneData(Indx).StandardDate.wMonth = Val("&H" & Right("00" & Hex(byteTZIData(15)), 2) & Right("00" & Hex(byteTZIData(14)), 2))
                TimeZoneData(Indx).StandardDate.wDayOfWeek = Val("&H" & Right("00" & Hex(byteTZIData(17)), 2) & Right("00" & Hex(byteTZIData(16)), 2))
                TimeZoneData(Indx).StandardDate.wDay = Val("&H" & Right("00" & Hex(byteTZIData(19)), 2) & Right("00" & Hex(byteTZIData(18)), 2))
                TimeZoneData(Indx).StandardDate.wHour = Val("&H" & Right("00" & Hex(byteTZIData(21)), 2) & Right("00" & Hex(byteTZIData(20)), 2))
                TimeZoneData(Indx).StandardDate.wMinute = Val("&H" & Right("00" & Hex(byteTZIData(23)), 2) & Right("00" & Hex(byteTZIData(22)), 2))
                TimeZoneData(Indx).StandardDate.wSecond = Val("&H" & Right("00" & Hex(byteTZIData(25)), 2) & Right("00" & Hex(byteTZIData(24)), 2))
                TimeZoneData(Indx).StandardDate.wMilliseconds = Val("&H" & Right("00" & Hex(byteTZIData(27)), 2) & Right("00" & Hex(byteTZIData(26)), 2))

                'Get the Daylight SystemTime date:
                TimeZoneData(Indx).DaylightDate.wYear = Val("&H" & Right("00" & Hex(byteTZIData(29)), 2) & Right("00" & Hex(byteTZIData(28)), 2))
                TimeZoneData(Indx).DaylightDate.wMonth = Val("&H" & Right("00" & Hex(byteTZIData(31)), 2) & Right("00" & Hex(byteTZIData(30)), 2))
                TimeZoneData(Indx).DaylightDate.wDayOfWeek = Val("&H" & Right("00" & Hex(byteTZIData(33)), 2) & Right("00" & Hex(byteTZIData(32)), 2))
                TimeZoneData(Indx).DaylightDate.wDay = Val("&H" & Right("00" & Hex(byteTZIData(35)), 2) & Right("00" & Hex(byteTZIData(34)), 2))
                TimeZoneData(Indx).DaylightDate.wHour = Val("&H" & Right("00" & Hex(byteTZIData(37)), 2) & Right("00" & Hex(byteTZIData(36)), 2))
                TimeZoneData(Indx).DaylightDate.wMinute = Val("&H" & Right("00" & Hex(byteTZIData(39)), 2) & Right("00" & Hex(byteTZIData(38)), 2))
                TimeZoneData(Indx).DaylightDate.wSecond = Val("&H" & Right("00" & Hex(byteTZIData(41)), 2) & Right("00" & Hex(byteTZIData(40)), 2))
                TimeZoneData(Indx).DaylightDate.wMilliseconds = Val("&H" & Right("00" & Hex(byteTZIData(43)), 2) & Right("00" & Hex(byteTZIData(42)), 2))

            Next Indx
            If RKey IsNot Nothing Then RKey.Close()

            Return True

        Catch ex As Exception
            ErrMsg = "GetTimeZoneDataFromRegistry -- " & ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' GetTimeZoneDataFromRegistry must have run first, or TimeZoneData is Nothing. The match
    ''' is exact and case-sensitive, and the first match wins. With no match, a default
    ''' structure is returned.
    ''' </summary>
    Public Function GetTimeZoneDefinition(ByVal Descr As String) As strucTimeZoneDef

        Dim i As Integer
        For i = 0 To TimeZoneData.Length - 1
            If Descr = TimeZoneData(i).Description Then
                Return TimeZoneData(i)
            End If
        Next i
    End Function

    ''' <summary>
    ''' This decides whether the given zone is in daylight saving time now. It uses the zone's
    ''' stored rules, not the local machine's.
    ''' </summary>
    Public Function IsNonLocalDaylightTime(ByVal TZ As strucTimeZoneDef) As Boolean

        'This function analyses the bias values and the dates
        'to determine if the respective timezone implements
        'daylight saving time (DST):

        'Note on bias values: unless the DST period straddles the
        'US International Date (North Pole), difference between
        'Standard and Daylight bias is exactly 60 minutes. So
        'if that difference is zero, there is no switch to daylight time.

        'Note on dates. The actual day when the switch from ST to DST or back
        'occurs varies from year to year (for whatever arcane reason).
        'To find out when the switch to DST occurs, take the first day of the month given in
        'the TimeZoneData Date structure, then find the first occurrence
        'of the day of week given. Subsequent occurrences of that day-of-week
        'to the end of the month mark the end of the DST period. Date stored [wDay]
        'contains the generic occurrence expressed as number={first, second, third...}{occurrence of day-of-week during the month] up to the end of each month
        'so wDay isthe number of occurrences of wDayOfWeek in the month.
        '_____________________________________________________________________________________________________________________________

        Dim intStartDay As Integer, intEndDay As Integer, intOcurrenceCounter As Integer
        Dim dtmStandardDateTime As DateTime, dtmDaylightDateTime As DateTime, dtmCurrentDateTime As DateTime
        Dim intYear As Integer, intDaysInMonth As Integer

        ' Equal biases mean the zone never switches, so the date calculation is skipped.
        If TZ.StandardBias - TZ.DaylightBias = 0 Then
            Return False
        End If

        'Determine year of transition into daylight savings time:
        dtmCurrentDateTime = DateTime.UtcNow.AddMinutes(-TZ.StandardBias)
        intYear = Year(dtmCurrentDateTime)
        dtmDaylightDateTime = DateSerial(intYear, TZ.DaylightDate.wMonth, 1)

        ' Months outside 1 to 12 leave intDaysInMonth at its previous value.
        Select Case TZ.DaylightDate.wMonth
            Case 1, 3, 5, 7, 8, 10, 12 : intDaysInMonth = 31
            Case 2
                'leap years:
                If DateTime.IsLeapYear(intYear) Then
                    intDaysInMonth = 29
                Else
                    intDaysInMonth = 28
                End If
            Case 4, 6, 9, 11 : intDaysInMonth = 30
        End Select

        'Find date of start and end of daylight saving time:
        Select Case TZ.DaylightDate.wDay
            Case 1 'first occurrence of day-of-week in month
                intStartDay = 1
                intEndDay = 7
            Case 2 'second occurrence of day-of-week in month
                intStartDay = 8
                intEndDay = 14
            Case 3 'third occurrence of day-of-week in month
                intStartDay = 15
                intEndDay = 21
            Case 4 'fourth occurrence of day-of-week in month
                intStartDay = 22
                intEndDay = 28
            ' 5 means the last occurrence, so the search covers the final seven days of the
            ' month; in a 31-day month that is days 25 to 31.
            Case 5 'last occurrence of day-of-week in month
                intStartDay = intDaysInMonth - 6
                intEndDay = intDaysInMonth
        End Select

        ' Seven consecutive days hold every weekday once, so for wDayOfWeek 0 to 6 the loop
        ' always stops on the matching date.
        For intOcurrenceCounter = intStartDay To intEndDay
            dtmDaylightDateTime = DateSerial(intYear, TZ.DaylightDate.wMonth, intOcurrenceCounter)
            ' This compares against DayOfWeek, which counts from Sunday = 0, the same as
            ' wDayOfWeek.
            If dtmDaylightDateTime.DayOfWeek = TZ.DaylightDate.wDayOfWeek Then
                Exit For
            End If
        Next intOcurrenceCounter

        dtmDaylightDateTime = dtmDaylightDateTime.AddHours(TZ.DaylightDate.wHour)
        dtmDaylightDateTime = dtmDaylightDateTime.AddMinutes(TZ.DaylightDate.wMinute)
        dtmDaylightDateTime = dtmDaylightDateTime.AddSeconds(TZ.DaylightDate.wSecond)

        ' This repeats the daylight-date steps above for the return to standard time.
        dtmStandardDateTime = DateSerial(intYear, TZ.StandardDate.wMonth, 1)

        Select Case TZ.StandardDate.wMonth
            Case 1, 3, 5, 7, 8, 10, 12 : intDaysInMonth = 31
            Case 2
                If DateTime.IsLeapYear(intYear) Then
                    intDaysInMonth = 29
                Else
                    intDaysInMonth = 28
                End If
            Case 4, 6, 9, 11 : intDaysInMonth = 30
        End Select

        'Find date of start and end of standard time:
        Select Case TZ.StandardDate.wDay
            Case 1
                intStartDay = 1
                intEndDay = 7
            Case 2
                intStartDay = 8
                intEndDay = 14
            Case 3
                intStartDay = 15
                intEndDay = 21
            Case 4
                intStartDay = 22
                intEndDay = 28
            Case 5
                intStartDay = intDaysInMonth - 6
                intEndDay = intDaysInMonth
        End Select

        For intOcurrenceCounter = intStartDay To intEndDay
            dtmStandardDateTime = DateSerial(intYear, TZ.StandardDate.wMonth, intOcurrenceCounter)
            If dtmStandardDateTime.DayOfWeek = TZ.StandardDate.wDayOfWeek Then
                Exit For
            End If
        Next intOcurrenceCounter

        dtmStandardDateTime = dtmStandardDateTime.AddHours(TZ.StandardDate.wHour)
        dtmStandardDateTime = dtmStandardDateTime.AddMinutes(TZ.StandardDate.wMinute)
        dtmStandardDateTime = dtmStandardDateTime.AddSeconds(TZ.StandardDate.wSecond)

        ' True when the shifted time falls from the daylight transition up to the standard
        ' transition; where daylight time spans the new year (southern hemisphere), it runs from
        ' the daylight transition to the year's end and from its start to the standard
        ' transition. Milliseconds are not added to either transition.
        If dtmDaylightDateTime < dtmStandardDateTime Then
            Return (dtmCurrentDateTime >= dtmDaylightDateTime And dtmCurrentDateTime < dtmStandardDateTime)
        End If
        Return (dtmCurrentDateTime >= dtmDaylightDateTime Or dtmCurrentDateTime < dtmStandardDateTime)

    End Function

End Module
