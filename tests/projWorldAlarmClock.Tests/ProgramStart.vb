Imports System.Reflection
Imports System.Runtime.InteropServices

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program once for the tests that need its windows, as a user would find it after
''' ticking "Don't show this again" on the donation screen; the time zones come from the stand-in
''' that tests/run runs first. Also drives the program's timers and listens to the sound stand-in.
''' </summary>
Public Module ProgramStart
    Private Started As Boolean
    ''' <summary>Where the user had placed the clock before this start, and where it opened.</summary>
    Public ReadOnly PlacedClockPosition As New Point(150, 90)
    Public ClockLocationAtStart As Point

    Public ReadOnly Property Clock As frmClock
        Get
            Return Global.projWorldAlarmClock.My.MyProject.Forms.frmClock
        End Get
    End Property

    Public Sub EnsureStarted()
        If Started Then Return
        Started = True
        InitializeProgramInfo(3)
        SetRegistryKeyValue(DonationKeyName, DonationKeyValue, "False")
        IO.Directory.CreateDirectory(MyDataPath)
        CreateSetupDataFile(SetupDataFileName())
        LoadXMLdata(SetupDataFileName(), dsSetup)
        ClockPosition = PlacedClockPosition
        SaveXMLdata(SetupDataFileName(), dsSetup)
        Clock.Show()
        ClockLocationAtStart = Clock.Location
    End Sub

    Public Sub CallPrivate(ByVal Target As Object, ByVal Name As String, ByVal ParamArray Args() As Object)
        Target.GetType().GetMethod(Name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Target, Args)
    End Sub

    Public Function OpenSetup() As frmSetup
        EnsureStarted()
        OpenSetup = Global.projWorldAlarmClock.My.MyProject.Forms.frmSetup
        OpenSetup.Show()
    End Function

    ''' <summary>
    ''' Runs Action once the modal window that the next call opens is up, as a user would.
    ''' </summary>
    Public Sub InTheNextModal(ByVal Action As Action)
        Dim Later As New Timer With {.Interval = 300}
        AddHandler Later.Tick, Sub()
                                   Later.Stop()
                                   Action()
                               End Sub
        Later.Start()
    End Sub

    Public Sub TickClock()
        CallPrivate(Clock, "tmrClock_Tick", Clock, EventArgs.Empty)
    End Sub

    <DllImport("libc")> Private Function dup(ByVal fd As Integer) As Integer
    End Function
    <DllImport("libc")> Private Function dup2(ByVal fd As Integer, ByVal fd2 As Integer) As Integer
    End Function
    <DllImport("libc")> Private Function close(ByVal fd As Integer) As Integer
    End Function
    <DllImport("libc", EntryPoint:="open")> Private Function openFile(ByVal path As String, ByVal flags As Integer, ByVal mode As Integer) As Integer
    End Function

    ''' <summary>
    ''' The lines that the sound stand-in writes to standard error while Action runs.
    ''' </summary>
    Public Function SoundsPlayedBy(ByVal Action As Action) As String()
        Dim FileName As String = IO.Path.GetTempFileName()
        Dim Saved As Integer = dup(2)
        Dim Fd As Integer = openFile(FileName, &H241, &O644)
        dup2(Fd, 2)
        Try
            Action()
        Finally
            dup2(Saved, 2)
            close(Fd)
            close(Saved)
        End Try
        Return IO.File.ReadAllLines(FileName).Where(Function(l) l.StartsWith("PlaySound:")).ToArray()
    End Function
End Module
