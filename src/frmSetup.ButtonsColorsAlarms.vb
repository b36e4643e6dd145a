' Runs the setup form: loading fills the controls and clears the change flag, each color label and
' alarm control writes its edit straight into the shared ClockSetupInfo or AlarmInfo arrays and
' sets SetupChanged, and the Resume and Exit buttons decide what happens to those edits. Every
' edit handler does nothing while InitializingDisplay is True, so values pushed into controls
' while the display is being filled are not taken as user changes. Each edit follows one pattern:
' copy the array entry into a local, change one member, store it back, then repaint from the
' stored entry. On leaving, a changed setup may be saved, dsSetup is reloaded from the setup file
' and the five alarm statuses are re-armed, then the program exits or the clock and timer screens
' are reformatted.
Partial Public Class frmSetup
    Inherits System.Windows.Forms.Form

#Region "EVENT PROCEDURES - FORM"

    Private Sub frmSetup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Position where all tab display areas will be placed
        Me.Size = New Size(492, 435)
        pnlPosition.Location = tabSetup.Location
        pnlPosition.Visible = False

        'initialize the screen display
        InitializeDisplay()
        ' Cleared after InitializeDisplay rather than before it, so anything flagged while the
        ' controls were being filled is forgotten and only later user edits bring up the save
        ' prompt on leaving.
        SetupChanged = False

    End Sub

#End Region

#Region "EVENT PROCEDURES - BOTTOM MENU"

    ''' <summary>
    ''' ShowDialog keeps this form blocked until the About screen is closed.
    ''' </summary>
    Private Sub btnAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbout.Click
        'display the About screen
        frmAboutWithDonations.ShowDialog()
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        ' Opened modeless with Show, unlike About's ShowDialog, so the setup screen stays usable
        ' while help is open.
        frmHelp.Show()
    End Sub

    ''' <summary>
    ''' Shared by Resume and Exit; the two take the same save and reload steps and differ only
    ''' afterwards, where the sender's Name picks the path. Sender is typed Object, so Name is
    ''' resolved by late binding at run time. Any exception in the save step, including the one
    ''' raised when SaveXMLdata fails, lands in the Catch block and ends the program with
    ''' AbortProgram set.
    ''' </summary>
    Private Sub btnResumeExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click, btnResume.Click
        Try
            Dim sErrMessage As String = ""

            'if setup data was modified, ask user if it should be saved
            If SetupChanged = True Then
                ' Answering No skips the save but still falls through to the reload below, so the
                ' file keeps its previous contents.
                If MsgBox("Setup data has changed.  Do you want to save the changes?", _
                                 MsgBoxStyle.YesNo + MsgBoxStyle.Question, "SAVE CHANGES?") = MsgBoxResult.Yes Then
                    ' SaveXMLdata reports failure through its return value and fills sErrMessage;
                    ' throwing passes that message to the Catch block, which shows it and ends the
                    ' program.
                    If SaveXMLdata(SetupDataFileName(), dsSetup, sErrMessage) = False Then
                        Throw New ApplicationException(sErrMessage)
                    End If
                End If

                'reload the setup data
                dsSetup = Nothing
                ' dsSetup is cleared and rebuilt from SetupDataFileName() whatever the answer was,
                ' so after Yes it holds what was just written and after No it holds the file as it
                ' stood. A load failure is handled like the save failure: AbortProgram is set
                ' before ExitProgram is called.
                If LoadXMLdata(SetupDataFileName(), dsSetup, Nothing, sErrMessage) = False Then
                    MsgBox("Error saving setup data!" & vbCrLf & vbCrLf & "ERROR:  " & sErrMessage & vbCrLf & _
                            vbCrLf & "Program will terminate.", MsgBoxStyle.Critical, "SAVE DATA ERROR!")
                    modCommon.AbortProgram = True
                    modCommon.ExitProgram(False)
                End If
                'let the next tick's daily reset arm the alarms from the changed setup data
                For AlarmNr As Integer = 0 To 4
                    ' Indexes 0 to 4 are the same five AlarmInfo entries edited by the alarm
                    ' handlers below, so every alarm's status is reset, not only those whose
                    ' settings changed.
                    AlarmStatus(AlarmNr).StatusResetDate = #1/1/1900#
                Next
            End If

            'process system level information and return to Clock or Timer screen
            If sender.Name = "btnExit" Then
                'end program
                modCommon.ExitProgram(False)
                Exit Sub
            Else
                'close current screen, current instance of Timer or Clock screen automatically becomes visible
                frmClock.FormatClockDisplay()
                ' Both the clock and timer displays are reformatted before Close, so whichever
                ' screen reappears already reflects the current setup.
                frmTimer.FormatTimerDisplay()
                Me.Close()
            End If

        Catch Excep As Exception
            'error handler
            MsgBox("Error saving setup data!" & vbCrLf & vbCrLf & "ERROR:  " & Excep.Message & vbCrLf & _
                    vbCrLf & "Program will terminate.", MsgBoxStyle.Critical, "FATAL ERROR!")
            'end program
            modCommon.AbortProgram = True
            ' AbortProgram is set before ExitProgram here too, the same order used for the load
            ' failure above.
            modCommon.ExitProgram(False)
        End Try

    End Sub

#End Region

#Region "EVENT PROCEDURES - TIME ZONE COLORS"

    ''' <summary>
    ''' Each of the fifteen color handlers in this region, three per clock for Local, UTC and World1
    ''' to World3, follows these steps: seed the picker with the stored color, show it modally, copy
    ''' its SelectedColor into the entry, store the entry back and repaint the sample labels.
    ''' </summary>
    Private Sub lblLocalBackColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblLocalBackColor.Click
        If Not InitializingDisplay Then
            Dim stClock As strucClockSetupInfo = ClockSetupInfo(enumClock.CLOCK_LOCAL)
            dlgColorPicker.SelectedColor = stClock.BackColor
            ' The dialog's return value is not checked; SelectedColor is read back as soon as
            ' ShowDialog returns.
            dlgColorPicker.ShowDialog()
            stClock.BackColor = dlgColorPicker.SelectedColor
            ' The local copy must be stored back before the labels below read ClockSetupInfo,
            ' otherwise they would repaint with the color still held in the array.
            ClockSetupInfo(enumClock.CLOCK_LOCAL) = stClock
            ' The back color is one setting for the whole clock, so it is applied to both the name
            ' and the time sample labels; the name and time handlers change only their own label's
            ' ForeColor.
            lblLocalNameColor.BackColor = ClockSetupInfo(enumClock.CLOCK_LOCAL).BackColor
            lblLocalTimeColor.BackColor = ClockSetupInfo(enumClock.CLOCK_LOCAL).BackColor
            SetupChanged = True
        End If
    End Sub

    Private Sub lblLocalNameColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblLocalNameColor.Click
        If Not InitializingDisplay Then
            Dim stClock As strucClockSetupInfo = ClockSetupInfo(enumClock.CLOCK_LOCAL)
            dlgColorPicker.SelectedColor = stClock.NameColor
            dlgColorPicker.ShowDialog()
            stClock.NameColor = dlgColorPicker.SelectedColor
            ClockSetupInfo(enumClock.CLOCK_LOCAL) = stClock
            ' Only this label's ForeColor changes, so the back color it shares with the time label
            ' stays as set by the back color handler.
            lblLocalNameColor.ForeColor = ClockSetupInfo(enumClock.CLOCK_LOCAL).NameColor
            SetupChanged = True
        End If
    End Sub

    Private Sub lblLocalTimeColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblLocalTimeColor.Click
        If Not InitializingDisplay Then
            Dim stClock As strucClockSetupInfo = ClockSetupInfo(enumClock.CLOCK_LOCAL)
            dlgColorPicker.SelectedColor = stClock.TimeColor
            dlgColorPicker.ShowDialog()
            stClock.TimeColor = dlgColorPicker.SelectedColor
            ClockSetupInfo(enumClock.CLOCK_LOCAL) = stClock
            lblLocalTimeColor.ForeColor = ClockSetupInfo(enumClock.CLOCK_LOCAL).TimeColor
            SetupChanged = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as the local back color handler, keyed by enumClock.CLOCK_UTC and repainting both
    ''' UTC sample labels.
    ''' </summary>
    Private Sub lblUTCbackColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblUTCbackColor.Click
        If Not InitializingDisplay Then
            Dim stClock As strucClockSetupInfo = ClockSetupInfo(enumClock.CLOCK_UTC)
            dlgColorPicker.SelectedColor = stClock.BackColor
            dlgColorPicker.ShowDialog()
            stClock.BackColor = dlgColorPicker.SelectedColor
            ClockSetupInfo(enumClock.CLOCK_UTC) = stClock
            lblUTCnameColor.BackColor = ClockSetupInfo(enumClock.CLOCK_UTC).BackColor
            lblUTCtimeColor.BackColor = ClockSetupInfo(enumClock.CLOCK_UTC).BackColor
            SetupChanged = True
        End If
    End Sub

    Private Sub lblUTCnameColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblUTCnameColor.Click
        If Not InitializingDisplay Then
            Dim stClock As strucClockSetupInfo = ClockSetupInfo(enumClock.CLOCK_UTC)
            dlgColorPicker.SelectedColor = stClock.NameColor
            dlgColorPicker.ShowDialog()
            stClock.NameColor = dlgColorPicker.SelectedColor
            ClockSetupInfo(enumClock.CLOCK_UTC) = stClock
            lblUTCnameColor.ForeColor = ClockSetupInfo(enumClock.CLOCK_UTC).NameColor
            SetupChanged = True
        End If
    End Sub

    Private Sub lblUTCtimeColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblUTCtimeColor.Click
        If Not InitializingDisplay Then
            Dim stClock As strucClockSetupInfo = ClockSetupInfo(enumClock.CLOCK_UTC)
            dlgColorPicker.SelectedColor = stClock.TimeColor
            dlgColorPicker.ShowDialog()
            stClock.TimeColor = dlgColorPicker.SelectedColor
            ClockSetupInfo(enumClock.CLOCK_UTC) = stClock
            lblUTCtimeColor.ForeColor = ClockSetupInfo(enumClock.CLOCK_UTC).TimeColor
            SetupChanged = True
        End If
    End Sub

    ''' <summary>
    ''' World clock handlers differ from the local ones only in the enumClock key and the labels
    ''' they repaint.
    ''' </summary>
    Private Sub lblWorld1BackColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblWorld1BackColor.Click
        If Not InitializingDisplay Then
            Dim stClock As strucClockSetupInfo = ClockSetupInfo(enumClock.CLOCK_WORLD1)
            dlgColorPicker.SelectedColor = stClock.BackColor
            dlgColorPicker.ShowDialog()
            stClock.BackColor = dlgColorPicker.SelectedColor
            ClockSetupInfo(enumClock.CLOCK_WORLD1) = stClock
            lblWorld1NameColor.BackColor = ClockSetupInfo(enumClock.CLOCK_WORLD1).BackColor
            lblWorld1TimeColor.BackColor = ClockSetupInfo(enumClock.CLOCK_WORLD1).BackColor
            SetupChanged = True
        End If
    End Sub

    Private Sub lblWorld1NameColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblWorld1NameColor.Click
        If Not InitializingDisplay Then
            Dim stClock As strucClockSetupInfo = ClockSetupInfo(enumClock.CLOCK_WORLD1)
            dlgColorPicker.SelectedColor = stClock.NameColor
            dlgColorPicker.ShowDialog()
            stClock.NameColor = dlgColorPicker.SelectedColor
            ClockSetupInfo(enumClock.CLOCK_WORLD1) = stClock
            lblWorld1NameColor.ForeColor = ClockSetupInfo(enumClock.CLOCK_WORLD1).NameColor
            SetupChanged = True
        End If
    End Sub

    Private Sub lblWorld1TimeColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblWorld1TimeColor.Click
        If Not InitializingDisplay Then
            Dim stClock As strucClockSetupInfo = ClockSetupInfo(enumClock.CLOCK_WORLD1)
            dlgColorPicker.SelectedColor = stClock.TimeColor
            dlgColorPicker.ShowDialog()
            stClock.TimeColor = dlgColorPicker.SelectedColor
            ClockSetupInfo(enumClock.CLOCK_WORLD1) = stClock
            lblWorld1TimeColor.ForeColor = ClockSetupInfo(enumClock.CLOCK_WORLD1).TimeColor
            SetupChanged = True
        End If
    End Sub

    Private Sub lblWorld2BackColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblWorld2BackColor.Click
        If Not InitializingDisplay Then
            Dim stClock As strucClockSetupInfo = ClockSetupInfo(enumClock.CLOCK_WORLD2)
            dlgColorPicker.SelectedColor = stClock.BackColor
            dlgColorPicker.ShowDialog()
            stClock.BackColor = dlgColorPicker.SelectedColor
            ClockSetupInfo(enumClock.CLOCK_WORLD2) = stClock
            lblWorld2NameColor.BackColor = ClockSetupInfo(enumClock.CLOCK_WORLD2).BackColor
            lblWorld2TimeColor.BackColor = ClockSetupInfo(enumClock.CLOCK_WORLD2).BackColor
            SetupChanged = True
        End If
    End Sub

    Private Sub lblWorld2NameColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblWorld2NameColor.Click
        If Not InitializingDisplay Then
            Dim stClock As strucClockSetupInfo = ClockSetupInfo(enumClock.CLOCK_WORLD2)
            dlgColorPicker.SelectedColor = stClock.NameColor
            dlgColorPicker.ShowDialog()
            stClock.NameColor = dlgColorPicker.SelectedColor
            ClockSetupInfo(enumClock.CLOCK_WORLD2) = stClock
            lblWorld2NameColor.ForeColor = ClockSetupInfo(enumClock.CLOCK_WORLD2).NameColor
            SetupChanged = True
        End If
    End Sub

    Private Sub lblWorld2TimeColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblWorld2TimeColor.Click
        If Not InitializingDisplay Then
            Dim stClock As strucClockSetupInfo = ClockSetupInfo(enumClock.CLOCK_WORLD2)
            dlgColorPicker.SelectedColor = stClock.TimeColor
            dlgColorPicker.ShowDialog()
            stClock.TimeColor = dlgColorPicker.SelectedColor
            ClockSetupInfo(enumClock.CLOCK_WORLD2) = stClock
            lblWorld2TimeColor.ForeColor = ClockSetupInfo(enumClock.CLOCK_WORLD2).TimeColor
            SetupChanged = True
        End If
    End Sub

    Private Sub lblWorld3BackColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblWorld3BackColor.Click
        If Not InitializingDisplay Then
            Dim stClock As strucClockSetupInfo = ClockSetupInfo(enumClock.CLOCK_WORLD3)
            dlgColorPicker.SelectedColor = stClock.BackColor
            dlgColorPicker.ShowDialog()
            stClock.BackColor = dlgColorPicker.SelectedColor
            ClockSetupInfo(enumClock.CLOCK_WORLD3) = stClock
            lblWorld3NameColor.BackColor = ClockSetupInfo(enumClock.CLOCK_WORLD3).BackColor
            lblWorld3TimeColor.BackColor = ClockSetupInfo(enumClock.CLOCK_WORLD3).BackColor
            SetupChanged = True
        End If
    End Sub

    Private Sub lblWorld3NameColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblWorld3NameColor.Click
        If Not InitializingDisplay Then
            Dim stClock As strucClockSetupInfo = ClockSetupInfo(enumClock.CLOCK_WORLD3)
            dlgColorPicker.SelectedColor = stClock.NameColor
            dlgColorPicker.ShowDialog()
            stClock.NameColor = dlgColorPicker.SelectedColor
            ClockSetupInfo(enumClock.CLOCK_WORLD3) = stClock
            lblWorld3NameColor.ForeColor = ClockSetupInfo(enumClock.CLOCK_WORLD3).NameColor
            SetupChanged = True
        End If
    End Sub

    Private Sub lblWorld3TimeColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblWorld3TimeColor.Click
        If Not InitializingDisplay Then
            Dim stClock As strucClockSetupInfo = ClockSetupInfo(enumClock.CLOCK_WORLD3)
            dlgColorPicker.SelectedColor = stClock.TimeColor
            dlgColorPicker.ShowDialog()
            stClock.TimeColor = dlgColorPicker.SelectedColor
            ClockSetupInfo(enumClock.CLOCK_WORLD3) = stClock
            lblWorld3TimeColor.ForeColor = ClockSetupInfo(enumClock.CLOCK_WORLD3).TimeColor
            SetupChanged = True
        End If
    End Sub

#End Region

#Region "EVENT PROCEDURES - ALARMS"

    ''' <summary>
    ''' Routes the change by the digit in the sending control's name: cboAlarm3Clock fails the *1*
    ''' and *2* tests, matches *3* and updates AlarmInfo(2). The tests run from 1 to 5 and the first
    ''' match wins, so each control name must carry exactly one of these digits. Name and
    ''' SelectedIndex are late bound because sender is typed Object.
    ''' </summary>
    Private Sub cboAlarmClock_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAlarm1Clock.SelectedIndexChanged, cboAlarm2Clock.SelectedIndexChanged, _
            cboAlarm3Clock.SelectedIndexChanged, cboAlarm4Clock.SelectedIndexChanged, cboAlarm5Clock.SelectedIndexChanged
        'alarm clock time zone changed
        If Not InitializingDisplay Then
            If sender.Name Like "*1*" Then
                Dim stAlarm As strucAlarmDef = AlarmInfo(0)
                ' The combo's list position is stored as ClockNr unchanged, so the item order in
                ' each alarm clock combo decides the stored clock number.
                stAlarm.ClockNr = CByte(sender.SelectedIndex)
                AlarmInfo(0) = stAlarm
            ElseIf sender.Name Like "*2*" Then
                Dim stAlarm As strucAlarmDef = AlarmInfo(1)
                stAlarm.ClockNr = CByte(sender.SelectedIndex)
                AlarmInfo(1) = stAlarm
            ElseIf sender.Name Like "*3*" Then
                Dim stAlarm As strucAlarmDef = AlarmInfo(2)
                stAlarm.ClockNr = CByte(sender.SelectedIndex)
                AlarmInfo(2) = stAlarm
            ElseIf sender.Name Like "*4*" Then
                Dim stAlarm As strucAlarmDef = AlarmInfo(3)
                stAlarm.ClockNr = CByte(sender.SelectedIndex)
                AlarmInfo(3) = stAlarm
            ElseIf sender.Name Like "*5*" Then
                Dim stAlarm As strucAlarmDef = AlarmInfo(4)
                stAlarm.ClockNr = CByte(sender.SelectedIndex)
                AlarmInfo(4) = stAlarm
            End If

            ' Set once after whichever branch ran; a name matching none of the digits would still
            ' mark the setup changed without editing any alarm.
            SetupChanged = True
        End If

    End Sub

    Private Sub cboAlarmType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAlarm1Type.SelectedIndexChanged, cboAlarm2Type.SelectedIndexChanged, _
            cboAlarm3Type.SelectedIndexChanged, cboAlarm4Type.SelectedIndexChanged, cboAlarm5Type.SelectedIndexChanged
        'alarm type changed
        If Not InitializingDisplay Then
            If sender.Name Like "*1*" Then
                Dim stAlarm As strucAlarmDef = AlarmInfo(0)
                ' CType to an enum does not check the range, so each type combo must list its
                ' items in the same order as enumAlarmType's values for the index to land on the
                ' intended type.
                stAlarm.AlarmType = CType(sender.SelectedIndex, enumAlarmType)
                AlarmInfo(0) = stAlarm
            ElseIf sender.Name Like "*2*" Then
                Dim stAlarm As strucAlarmDef = AlarmInfo(1)
                stAlarm.AlarmType = CType(sender.SelectedIndex, enumAlarmType)
                AlarmInfo(1) = stAlarm
            ElseIf sender.Name Like "*3*" Then
                Dim stAlarm As strucAlarmDef = AlarmInfo(2)
                stAlarm.AlarmType = CType(sender.SelectedIndex, enumAlarmType)
                AlarmInfo(2) = stAlarm
            ElseIf sender.Name Like "*4*" Then
                Dim stAlarm As strucAlarmDef = AlarmInfo(3)
                stAlarm.AlarmType = CType(sender.SelectedIndex, enumAlarmType)
                AlarmInfo(3) = stAlarm
            ElseIf sender.Name Like "*5*" Then
                Dim stAlarm As strucAlarmDef = AlarmInfo(4)
                stAlarm.AlarmType = CType(sender.SelectedIndex, enumAlarmType)
                AlarmInfo(4) = stAlarm
            End If

            SetupChanged = True
        End If

    End Sub

    ''' <summary>
    ''' Uses the same name-digit routing as the two handlers above; dtAlarm5Time fails the first
    ''' four tests and writes AlarmInfo(4).
    ''' </summary>
    Private Sub dtAlarmTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtAlarm1Time.ValueChanged, dtAlarm2Time.ValueChanged, _
            dtAlarm3Time.ValueChanged, dtAlarm4Time.ValueChanged, dtAlarm5Time.ValueChanged
        'alarm time changed
        If Not InitializingDisplay Then
            ' Only the picker's time of day is stored; its date is the fixed one set in
            ' InitializeDisplay.
            If sender.Name Like "*1*" Then
                Dim stAlarm As strucAlarmDef = AlarmInfo(0)
                ' TimeOfDay is the time since midnight as a TimeSpan; a picker showing 07:30 PM
                ' stores 19 hours 30 minutes.
                stAlarm.AlarmTime = sender.Value.TimeOfDay
                AlarmInfo(0) = stAlarm
            ElseIf sender.Name Like "*2*" Then
                Dim stAlarm As strucAlarmDef = AlarmInfo(1)
                stAlarm.AlarmTime = sender.Value.TimeOfDay
                AlarmInfo(1) = stAlarm
            ElseIf sender.Name Like "*3*" Then
                Dim stAlarm As strucAlarmDef = AlarmInfo(2)
                stAlarm.AlarmTime = sender.Value.TimeOfDay
                AlarmInfo(2) = stAlarm
            ElseIf sender.Name Like "*4*" Then
                Dim stAlarm As strucAlarmDef = AlarmInfo(3)
                stAlarm.AlarmTime = sender.Value.TimeOfDay
                AlarmInfo(3) = stAlarm
            ElseIf sender.Name Like "*5*" Then
                Dim stAlarm As strucAlarmDef = AlarmInfo(4)
                stAlarm.AlarmTime = sender.Value.TimeOfDay
                AlarmInfo(4) = stAlarm
            End If

            ' Any edit to an alarm time marks the setup changed, so the save prompt appears when
            ' Resume or Exit is pressed.
            SetupChanged = True
        End If

    End Sub

#End Region

End Class
