Imports Microsoft.Win32

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program once for the tests that need its windows, as a user would find it after
''' ticking "Don't show this again" on the donation screen.
''' </summary>
Public Module ProgramStart
    Private Started As Boolean

    Public Sub EnsureStarted()
        If Started Then Return
        Started = True
        Dim Zones As RegistryKey = Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Windows NT\CurrentVersion\Time Zones\Test Zone")
        Zones.SetValue("Display", "(UTC) Test Zone")
        Zones.SetValue("Std", "Test Standard Time")
        Zones.SetValue("Dlt", "Test Daylight Time")
        Zones.SetValue("TZI", New Byte(43) {})
        InitializeProgramInfo(3)
        SetRegistryKeyValue(DonationKeyName, DonationKeyValue, "False")
        Global.projWorldAlarmClock.My.MyProject.Forms.frmClock.Show()
    End Sub
End Module
