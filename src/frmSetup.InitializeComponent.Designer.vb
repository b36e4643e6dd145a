Partial Class frmSetup
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSetup))
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnResume = New System.Windows.Forms.Button
        Me.btnAbout = New System.Windows.Forms.Button
        Me.tabSetup = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.groupAlarmSettings = New System.Windows.Forms.GroupBox
        Me.tabAlarms = New System.Windows.Forms.TabControl
        Me.tabAlarm1 = New System.Windows.Forms.TabPage
        Me.pnlAlarm1 = New System.Windows.Forms.Panel
        Me.cboAlarm1Clock = New System.Windows.Forms.ComboBox
        Me.cboAlarm1Type = New System.Windows.Forms.ComboBox
        Me.chkAlarm1Sat = New System.Windows.Forms.CheckBox
        Me.chkAlarm1Fri = New System.Windows.Forms.CheckBox
        Me.chkAlarm1Thu = New System.Windows.Forms.CheckBox
        Me.chkAlarm1Wed = New System.Windows.Forms.CheckBox
        Me.chkAlarm1Tue = New System.Windows.Forms.CheckBox
        Me.chkAlarm1Mon = New System.Windows.Forms.CheckBox
        Me.chkAlarm1Sun = New System.Windows.Forms.CheckBox
        Me.dtAlarm1Time = New System.Windows.Forms.DateTimePicker
        Me.tabAlarm2 = New System.Windows.Forms.TabPage
        Me.pnlAlarm2 = New System.Windows.Forms.Panel
        Me.cboAlarm2Clock = New System.Windows.Forms.ComboBox
        Me.cboAlarm2Type = New System.Windows.Forms.ComboBox
        Me.chkAlarm2Sat = New System.Windows.Forms.CheckBox
        Me.chkAlarm2Fri = New System.Windows.Forms.CheckBox
        Me.chkAlarm2Thu = New System.Windows.Forms.CheckBox
        Me.chkAlarm2Wed = New System.Windows.Forms.CheckBox
        Me.chkAlarm2Tue = New System.Windows.Forms.CheckBox
        Me.chkAlarm2Mon = New System.Windows.Forms.CheckBox
        Me.chkAlarm2Sun = New System.Windows.Forms.CheckBox
        Me.dtAlarm2Time = New System.Windows.Forms.DateTimePicker
        Me.tabAlarm3 = New System.Windows.Forms.TabPage
        Me.pnlAlarm3 = New System.Windows.Forms.Panel
        Me.cboAlarm3Clock = New System.Windows.Forms.ComboBox
        Me.cboAlarm3Type = New System.Windows.Forms.ComboBox
        Me.chkAlarm3Sat = New System.Windows.Forms.CheckBox
        Me.chkAlarm3Fri = New System.Windows.Forms.CheckBox
        Me.chkAlarm3Thu = New System.Windows.Forms.CheckBox
        Me.chkAlarm3Wed = New System.Windows.Forms.CheckBox
        Me.chkAlarm3Tue = New System.Windows.Forms.CheckBox
        Me.chkAlarm3Mon = New System.Windows.Forms.CheckBox
        Me.chkAlarm3Sun = New System.Windows.Forms.CheckBox
        Me.dtAlarm3Time = New System.Windows.Forms.DateTimePicker
        Me.tabAlarm4 = New System.Windows.Forms.TabPage
        Me.pnlAlarm4 = New System.Windows.Forms.Panel
        Me.cboAlarm4Clock = New System.Windows.Forms.ComboBox
        Me.cboAlarm4Type = New System.Windows.Forms.ComboBox
        Me.chkAlarm4Sat = New System.Windows.Forms.CheckBox
        Me.chkAlarm4Fri = New System.Windows.Forms.CheckBox
        Me.chkAlarm4Thu = New System.Windows.Forms.CheckBox
        Me.chkAlarm4Wed = New System.Windows.Forms.CheckBox
        Me.chkAlarm4Tue = New System.Windows.Forms.CheckBox
        Me.chkAlarm4Mon = New System.Windows.Forms.CheckBox
        Me.chkAlarm4Sun = New System.Windows.Forms.CheckBox
        Me.dtAlarm4Time = New System.Windows.Forms.DateTimePicker
        Me.tabAlarm5 = New System.Windows.Forms.TabPage
        Me.pnlAlarm5 = New System.Windows.Forms.Panel
        Me.cboAlarm5Clock = New System.Windows.Forms.ComboBox
        Me.cboAlarm5Type = New System.Windows.Forms.ComboBox
        Me.chkAlarm5Sat = New System.Windows.Forms.CheckBox
        Me.chkAlarm5Fri = New System.Windows.Forms.CheckBox
        Me.chkAlarm5Thu = New System.Windows.Forms.CheckBox
        Me.chkAlarm5Wed = New System.Windows.Forms.CheckBox
        Me.chkAlarm5Tue = New System.Windows.Forms.CheckBox
        Me.chkAlarm5Mon = New System.Windows.Forms.CheckBox
        Me.chkAlarm5Sun = New System.Windows.Forms.CheckBox
        Me.dtAlarm5Time = New System.Windows.Forms.DateTimePicker
        Me.groupClockSettings = New System.Windows.Forms.GroupBox
        Me.tabClocks = New System.Windows.Forms.TabControl
        Me.pageLocal = New System.Windows.Forms.TabPage
        Me.pnlLocalDisplayMode = New System.Windows.Forms.Panel
        Me.rbLocalHidden = New System.Windows.Forms.RadioButton
        Me.rbLocal24Hour = New System.Windows.Forms.RadioButton
        Me.rbLocal12Hour = New System.Windows.Forms.RadioButton
        Me.lblLocalTimeName = New System.Windows.Forms.Label
        Me.lblLocalBackColor = New System.Windows.Forms.Label
        Me.lblLocalNameColor = New System.Windows.Forms.Label
        Me.lblLocalTimeColor = New System.Windows.Forms.Label
        Me.pageUTC = New System.Windows.Forms.TabPage
        Me.pnlUTCdisplayMode = New System.Windows.Forms.Panel
        Me.rbUTCHidden = New System.Windows.Forms.RadioButton
        Me.rbUTC24Hour = New System.Windows.Forms.RadioButton
        Me.rbUTC12Hour = New System.Windows.Forms.RadioButton
        Me.lblUTCname = New System.Windows.Forms.Label
        Me.lblUTCbackColor = New System.Windows.Forms.Label
        Me.lblUTCnameColor = New System.Windows.Forms.Label
        Me.lblUTCtimeColor = New System.Windows.Forms.Label
        Me.pageWorld1 = New System.Windows.Forms.TabPage
        Me.pnlWorldTime1DisplayMode = New System.Windows.Forms.Panel
        Me.rbWorld1Hidden = New System.Windows.Forms.RadioButton
        Me.rbWorld1_24Hour = New System.Windows.Forms.RadioButton
        Me.rbWorld1_12Hour = New System.Windows.Forms.RadioButton
        Me.cboWorldTime1 = New System.Windows.Forms.ComboBox
        Me.lblWorld1BackColor = New System.Windows.Forms.Label
        Me.lblWorld1NameColor = New System.Windows.Forms.Label
        Me.lblWorld1TimeColor = New System.Windows.Forms.Label
        Me.pageWorld2 = New System.Windows.Forms.TabPage
        Me.pnlWorldTime2DisplayMode = New System.Windows.Forms.Panel
        Me.rbWorld2Hidden = New System.Windows.Forms.RadioButton
        Me.rbWorld2_24Hour = New System.Windows.Forms.RadioButton
        Me.rbWorld2_12Hour = New System.Windows.Forms.RadioButton
        Me.cboWorldTime2 = New System.Windows.Forms.ComboBox
        Me.lblWorld2BackColor = New System.Windows.Forms.Label
        Me.lblWorld2NameColor = New System.Windows.Forms.Label
        Me.lblWorld2TimeColor = New System.Windows.Forms.Label
        Me.pageWorld3 = New System.Windows.Forms.TabPage
        Me.pnlWorldTime3DisplayMode = New System.Windows.Forms.Panel
        Me.rbWorld3Hidden = New System.Windows.Forms.RadioButton
        Me.rbWorld3_24Hour = New System.Windows.Forms.RadioButton
        Me.rbWorld3_12Hour = New System.Windows.Forms.RadioButton
        Me.cboWorldTime3 = New System.Windows.Forms.ComboBox
        Me.lblWorld3BackColor = New System.Windows.Forms.Label
        Me.lblWorld3NameColor = New System.Windows.Forms.Label
        Me.lblWorld3TimeColor = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnClockPosition = New System.Windows.Forms.Button
        Me.groupClockArrangement = New System.Windows.Forms.GroupBox
        Me.rbSingle = New System.Windows.Forms.RadioButton
        Me.rbHorizontal = New System.Windows.Forms.RadioButton
        Me.rbVertical = New System.Windows.Forms.RadioButton
        Me.chkClockAlwaysOnTop = New System.Windows.Forms.CheckBox
        Me.groupDisplaySettings = New System.Windows.Forms.GroupBox
        Me.lblClockLarge = New System.Windows.Forms.Label
        Me.lblClockSmall = New System.Windows.Forms.Label
        Me.lbl30sec = New System.Windows.Forms.Label
        Me.lbl1sec = New System.Windows.Forms.Label
        Me.lblClockSize = New System.Windows.Forms.Label
        Me.tbClockSize = New System.Windows.Forms.TrackBar
        Me.lblScrollDelay = New System.Windows.Forms.Label
        Me.tbScrollDelay = New System.Windows.Forms.TrackBar
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.btnTimerPosition = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtTimerMessage = New System.Windows.Forms.TextBox
        Me.groupWarning = New System.Windows.Forms.GroupBox
        Me.lblWarningSeconds = New System.Windows.Forms.Label
        Me.lblWarningMinutes = New System.Windows.Forms.Label
        Me.lblWarningHours = New System.Windows.Forms.Label
        Me.udWarningSeconds = New System.Windows.Forms.NumericUpDown
        Me.udWarningMinutes = New System.Windows.Forms.NumericUpDown
        Me.udWarningHours = New System.Windows.Forms.NumericUpDown
        Me.groupTimerSize = New System.Windows.Forms.GroupBox
        Me.lblMedium = New System.Windows.Forms.Label
        Me.lblTimerLarge = New System.Windows.Forms.Label
        Me.lblTimerSmall = New System.Windows.Forms.Label
        Me.tbTimerSize = New System.Windows.Forms.TrackBar
        Me.groupTimerOptions = New System.Windows.Forms.GroupBox
        Me.chkActivateTimer = New System.Windows.Forms.CheckBox
        Me.chkTimerAlwaysOnTop = New System.Windows.Forms.CheckBox
        Me.chkAudibleAlarm = New System.Windows.Forms.CheckBox
        Me.groupTimerLength = New System.Windows.Forms.GroupBox
        Me.lblTimerSeconds = New System.Windows.Forms.Label
        Me.lblTimerMinutes = New System.Windows.Forms.Label
        Me.lblTimerHours = New System.Windows.Forms.Label
        Me.udTimerSeconds = New System.Windows.Forms.NumericUpDown
        Me.udTimerMinutes = New System.Windows.Forms.NumericUpDown
        Me.udTimerHours = New System.Windows.Forms.NumericUpDown
        Me.btnHelp = New System.Windows.Forms.Button
        Me.pnlPosition = New System.Windows.Forms.Panel
        Me.lblPosition = New System.Windows.Forms.Label
        Me.tabSetup.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.groupAlarmSettings.SuspendLayout()
        Me.tabAlarms.SuspendLayout()
        Me.tabAlarm1.SuspendLayout()
        Me.pnlAlarm1.SuspendLayout()
        Me.tabAlarm2.SuspendLayout()
        Me.pnlAlarm2.SuspendLayout()
        Me.tabAlarm3.SuspendLayout()
        Me.pnlAlarm3.SuspendLayout()
        Me.tabAlarm4.SuspendLayout()
        Me.pnlAlarm4.SuspendLayout()
        Me.tabAlarm5.SuspendLayout()
        Me.pnlAlarm5.SuspendLayout()
        Me.groupClockSettings.SuspendLayout()
        Me.tabClocks.SuspendLayout()
        Me.pageLocal.SuspendLayout()
        Me.pnlLocalDisplayMode.SuspendLayout()
        Me.pageUTC.SuspendLayout()
        Me.pnlUTCdisplayMode.SuspendLayout()
        Me.pageWorld1.SuspendLayout()
        Me.pnlWorldTime1DisplayMode.SuspendLayout()
        Me.pageWorld2.SuspendLayout()
        Me.pnlWorldTime2DisplayMode.SuspendLayout()
        Me.pageWorld3.SuspendLayout()
        Me.pnlWorldTime3DisplayMode.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.groupClockArrangement.SuspendLayout()
        Me.groupDisplaySettings.SuspendLayout()
        CType(Me.tbClockSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbScrollDelay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.groupWarning.SuspendLayout()
        CType(Me.udWarningSeconds, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udWarningMinutes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udWarningHours, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupTimerSize.SuspendLayout()
        CType(Me.tbTimerSize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupTimerOptions.SuspendLayout()
        Me.groupTimerLength.SuspendLayout()
        CType(Me.udTimerSeconds, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udTimerMinutes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udTimerHours, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPosition.SuspendLayout()
        Me.SuspendLayout()
        'btnExit
        Me.btnExit.Location = New System.Drawing.Point(356, 351)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(107, 36)
        Me.btnExit.TabIndex = 0
        Me.btnExit.Text = "Exit Program"
        'btnResume
        Me.btnResume.Location = New System.Drawing.Point(9, 351)
        Me.btnResume.Name = "btnResume"
        Me.btnResume.Size = New System.Drawing.Size(107, 36)
        Me.btnResume.TabIndex = 3
        Me.btnResume.Text = "Resume Normal Operation"
        'btnAbout
        Me.btnAbout.Location = New System.Drawing.Point(241, 351)
        Me.btnAbout.Name = "btnAbout"
        Me.btnAbout.Size = New System.Drawing.Size(107, 36)
        Me.btnAbout.TabIndex = 15
        Me.btnAbout.Text = "About World Clock"
        'tabSetup
        Me.tabSetup.Controls.Add(Me.TabPage1)
        Me.tabSetup.Controls.Add(Me.TabPage2)
        Me.tabSetup.Controls.Add(Me.TabPage3)
        Me.tabSetup.Location = New System.Drawing.Point(12, 12)
        Me.tabSetup.Name = "tabSetup"
        Me.tabSetup.SelectedIndex = 0
        Me.tabSetup.Size = New System.Drawing.Size(454, 333)
        Me.tabSetup.TabIndex = 47
        'TabPage1
        Me.TabPage1.Controls.Add(Me.groupAlarmSettings)
        Me.TabPage1.Controls.Add(Me.groupClockSettings)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(446, 307)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Clock & Alarm Settings"
        Me.TabPage1.UseVisualStyleBackColor = True
        'groupAlarmSettings
        Me.groupAlarmSettings.Controls.Add(Me.tabAlarms)
        Me.groupAlarmSettings.Location = New System.Drawing.Point(11, 158)
        Me.groupAlarmSettings.Name = "groupAlarmSettings"
        Me.groupAlarmSettings.Size = New System.Drawing.Size(420, 136)
        Me.groupAlarmSettings.TabIndex = 47
        Me.groupAlarmSettings.TabStop = False
        Me.groupAlarmSettings.Text = "Alarm Settings"
        'tabAlarms
        Me.tabAlarms.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.tabAlarms.Controls.Add(Me.tabAlarm1)
        Me.tabAlarms.Controls.Add(Me.tabAlarm2)
        Me.tabAlarms.Controls.Add(Me.tabAlarm3)
        Me.tabAlarms.Controls.Add(Me.tabAlarm4)
        Me.tabAlarms.Controls.Add(Me.tabAlarm5)
        Me.tabAlarms.Location = New System.Drawing.Point(8, 20)
        Me.tabAlarms.Name = "tabAlarms"
        Me.tabAlarms.SelectedIndex = 0
        Me.tabAlarms.Size = New System.Drawing.Size(404, 112)
        Me.tabAlarms.TabIndex = 44
        'tabAlarm1
        Me.tabAlarm1.Controls.Add(Me.pnlAlarm1)
        Me.tabAlarm1.Location = New System.Drawing.Point(4, 25)
        Me.tabAlarm1.Name = "tabAlarm1"
        Me.tabAlarm1.Size = New System.Drawing.Size(396, 83)
        Me.tabAlarm1.TabIndex = 0
        Me.tabAlarm1.Text = "Alarm #1"
        'pnlAlarm1
        Me.pnlAlarm1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.pnlAlarm1.Controls.Add(Me.cboAlarm1Clock)
        Me.pnlAlarm1.Controls.Add(Me.cboAlarm1Type)
        Me.pnlAlarm1.Controls.Add(Me.chkAlarm1Sat)
        Me.pnlAlarm1.Controls.Add(Me.chkAlarm1Fri)
        Me.pnlAlarm1.Controls.Add(Me.chkAlarm1Thu)
        Me.pnlAlarm1.Controls.Add(Me.chkAlarm1Wed)
        Me.pnlAlarm1.Controls.Add(Me.chkAlarm1Tue)
        Me.pnlAlarm1.Controls.Add(Me.chkAlarm1Mon)
        Me.pnlAlarm1.Controls.Add(Me.chkAlarm1Sun)
        Me.pnlAlarm1.Controls.Add(Me.dtAlarm1Time)
        Me.pnlAlarm1.Location = New System.Drawing.Point(8, 9)
        Me.pnlAlarm1.Name = "pnlAlarm1"
        Me.pnlAlarm1.Size = New System.Drawing.Size(380, 68)
        Me.pnlAlarm1.TabIndex = 43
        'cboAlarm1Clock
        Me.cboAlarm1Clock.Items.AddRange(New Object() {"Local Time", "UTC Time", "World Time #1", "World Time #2", "World Time #3"})
        Me.cboAlarm1Clock.Location = New System.Drawing.Point(196, 12)
        Me.cboAlarm1Clock.Name = "cboAlarm1Clock"
        Me.cboAlarm1Clock.Size = New System.Drawing.Size(176, 21)
        Me.cboAlarm1Clock.TabIndex = 36
        'cboAlarm1Type
        Me.cboAlarm1Type.Items.AddRange(New Object() {"Alarm Off", "Single Alarm", "Repeating Alarm"})
        Me.cboAlarm1Type.Location = New System.Drawing.Point(12, 12)
        Me.cboAlarm1Type.Name = "cboAlarm1Type"
        Me.cboAlarm1Type.Size = New System.Drawing.Size(104, 21)
        Me.cboAlarm1Type.TabIndex = 34
        'chkAlarm1Sat
        Me.chkAlarm1Sat.Location = New System.Drawing.Point(324, 40)
        Me.chkAlarm1Sat.Name = "chkAlarm1Sat"
        Me.chkAlarm1Sat.Size = New System.Drawing.Size(48, 20)
        Me.chkAlarm1Sat.TabIndex = 33
        Me.chkAlarm1Sat.Text = "Sat"
        'chkAlarm1Fri
        Me.chkAlarm1Fri.Location = New System.Drawing.Point(272, 40)
        Me.chkAlarm1Fri.Name = "chkAlarm1Fri"
        Me.chkAlarm1Fri.Size = New System.Drawing.Size(48, 20)
        Me.chkAlarm1Fri.TabIndex = 32
        Me.chkAlarm1Fri.Text = "Fri"
        'chkAlarm1Thu
        Me.chkAlarm1Thu.Location = New System.Drawing.Point(220, 40)
        Me.chkAlarm1Thu.Name = "chkAlarm1Thu"
        Me.chkAlarm1Thu.Size = New System.Drawing.Size(48, 20)
        Me.chkAlarm1Thu.TabIndex = 31
        Me.chkAlarm1Thu.Text = "Thu"
        'chkAlarm1Wed
        Me.chkAlarm1Wed.Location = New System.Drawing.Point(168, 40)
        Me.chkAlarm1Wed.Name = "chkAlarm1Wed"
        Me.chkAlarm1Wed.Size = New System.Drawing.Size(48, 20)
        Me.chkAlarm1Wed.TabIndex = 30
        Me.chkAlarm1Wed.Text = "Wed"
        'chkAlarm1Tue
        Me.chkAlarm1Tue.Location = New System.Drawing.Point(116, 40)
        Me.chkAlarm1Tue.Name = "chkAlarm1Tue"
        Me.chkAlarm1Tue.Size = New System.Drawing.Size(48, 20)
        Me.chkAlarm1Tue.TabIndex = 29
        Me.chkAlarm1Tue.Text = "Tue"
        'chkAlarm1Mon
        Me.chkAlarm1Mon.Location = New System.Drawing.Point(64, 40)
        Me.chkAlarm1Mon.Name = "chkAlarm1Mon"
        Me.chkAlarm1Mon.Size = New System.Drawing.Size(48, 20)
        Me.chkAlarm1Mon.TabIndex = 28
        Me.chkAlarm1Mon.Text = "Mon"
        'chkAlarm1Sun
        Me.chkAlarm1Sun.Location = New System.Drawing.Point(12, 40)
        Me.chkAlarm1Sun.Name = "chkAlarm1Sun"
        Me.chkAlarm1Sun.Size = New System.Drawing.Size(48, 20)
        Me.chkAlarm1Sun.TabIndex = 27
        Me.chkAlarm1Sun.Text = "Sun"
        'dtAlarm1Time
        Me.dtAlarm1Time.CustomFormat = "hh:mm tt"
        Me.dtAlarm1Time.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtAlarm1Time.Location = New System.Drawing.Point(120, 12)
        Me.dtAlarm1Time.Name = "dtAlarm1Time"
        Me.dtAlarm1Time.ShowUpDown = True
        Me.dtAlarm1Time.Size = New System.Drawing.Size(72, 20)
        Me.dtAlarm1Time.TabIndex = 26
        Me.dtAlarm1Time.Value = New Date(2005, 1, 27, 12, 1, 28, 832)
        'tabAlarm2
        Me.tabAlarm2.Controls.Add(Me.pnlAlarm2)
        Me.tabAlarm2.Location = New System.Drawing.Point(4, 25)
        Me.tabAlarm2.Name = "tabAlarm2"
        Me.tabAlarm2.Size = New System.Drawing.Size(396, 83)
        Me.tabAlarm2.TabIndex = 1
        Me.tabAlarm2.Text = "Alarm #2"
        Me.tabAlarm2.Visible = False
        'pnlAlarm2
        Me.pnlAlarm2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.pnlAlarm2.Controls.Add(Me.cboAlarm2Clock)
        Me.pnlAlarm2.Controls.Add(Me.cboAlarm2Type)
        Me.pnlAlarm2.Controls.Add(Me.chkAlarm2Sat)
        Me.pnlAlarm2.Controls.Add(Me.chkAlarm2Fri)
        Me.pnlAlarm2.Controls.Add(Me.chkAlarm2Thu)
        Me.pnlAlarm2.Controls.Add(Me.chkAlarm2Wed)
        Me.pnlAlarm2.Controls.Add(Me.chkAlarm2Tue)
        Me.pnlAlarm2.Controls.Add(Me.chkAlarm2Mon)
        Me.pnlAlarm2.Controls.Add(Me.chkAlarm2Sun)
        Me.pnlAlarm2.Controls.Add(Me.dtAlarm2Time)
        Me.pnlAlarm2.Location = New System.Drawing.Point(8, 9)
        Me.pnlAlarm2.Name = "pnlAlarm2"
        Me.pnlAlarm2.Size = New System.Drawing.Size(380, 68)
        Me.pnlAlarm2.TabIndex = 44
        'cboAlarm2Clock
        Me.cboAlarm2Clock.Items.AddRange(New Object() {"Local Time", "UTC Time", "World Time #1", "World Time #2", "World Time #3"})
        Me.cboAlarm2Clock.Location = New System.Drawing.Point(196, 12)
        Me.cboAlarm2Clock.Name = "cboAlarm2Clock"
        Me.cboAlarm2Clock.Size = New System.Drawing.Size(176, 21)
        Me.cboAlarm2Clock.TabIndex = 36
        'cboAlarm2Type
        Me.cboAlarm2Type.Items.AddRange(New Object() {"Alarm Off", "Single Alarm", "Repeating Alarm"})
        Me.cboAlarm2Type.Location = New System.Drawing.Point(12, 12)
        Me.cboAlarm2Type.Name = "cboAlarm2Type"
        Me.cboAlarm2Type.Size = New System.Drawing.Size(104, 21)
        Me.cboAlarm2Type.TabIndex = 34
        'chkAlarm2Sat
        Me.chkAlarm2Sat.Location = New System.Drawing.Point(324, 40)
        Me.chkAlarm2Sat.Name = "chkAlarm2Sat"
        Me.chkAlarm2Sat.Size = New System.Drawing.Size(48, 20)
        Me.chkAlarm2Sat.TabIndex = 33
        Me.chkAlarm2Sat.Text = "Sat"
        'chkAlarm2Fri
        Me.chkAlarm2Fri.Location = New System.Drawing.Point(272, 40)
        Me.chkAlarm2Fri.Name = "chkAlarm2Fri"
        Me.chkAlarm2Fri.Size = New System.Drawing.Size(48, 20)
        Me.chkAlarm2Fri.TabIndex = 32
        Me.chkAlarm2Fri.Text = "Fri"
        'chkAlarm2Thu
        Me.chkAlarm2Thu.Location = New System.Drawing.Point(220, 40)
        Me.chkAlarm2Thu.Name = "chkAlarm2Thu"
        Me.chkAlarm2Thu.Size = New System.Drawing.Size(48, 20)
        Me.chkAlarm2Thu.TabIndex = 31
        Me.chkAlarm2Thu.Text = "Thu"
        'chkAlarm2Wed
        Me.chkAlarm2Wed.Location = New System.Drawing.Point(168, 40)
        Me.chkAlarm2Wed.Name = "chkAlarm2Wed"
        Me.chkAlarm2Wed.Size = New System.Drawing.Size(48, 20)
        Me.chkAlarm2Wed.TabIndex = 30
        Me.chkAlarm2Wed.Text = "Wed"
        'chkAlarm2Tue
        Me.chkAlarm2Tue.Location = New System.Drawing.Point(116, 40)
        Me.chkAlarm2Tue.Name = "chkAlarm2Tue"
        Me.chkAlarm2Tue.Size = New System.Drawing.Size(48, 20)
        Me.chkAlarm2Tue.TabIndex = 29
        Me.chkAlarm2Tue.Text = "Tue"
        'chkAlarm2Mon
        Me.chkAlarm2Mon.Location = New System.Drawing.Point(64, 40)
        Me.chkAlarm2Mon.Name = "chkAlarm2Mon"
        Me.chkAlarm2Mon.Size = New System.Drawing.Size(48, 20)
        Me.chkAlarm2Mon.TabIndex = 28
        Me.chkAlarm2Mon.Text = "Mon"
        'chkAlarm2Sun
        Me.chkAlarm2Sun.Location = New System.Drawing.Point(12, 40)
        Me.chkAlarm2Sun.Name = "chkAlarm2Sun"
        Me.chkAlarm2Sun.Size = New System.Drawing.Size(48, 20)
        Me.chkAlarm2Sun.TabIndex = 27
        Me.chkAlarm2Sun.Text = "Sun"
        'dtAlarm2Time
        Me.dtAlarm2Time.CustomFormat = "hh:mm tt"
        Me.dtAlarm2Time.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtAlarm2Time.Location = New System.Drawing.Point(120, 12)
        Me.dtAlarm2Time.Name = "dtAlarm2Time"
        Me.dtAlarm2Time.ShowUpDown = True
        Me.dtAlarm2Time.Size = New System.Drawing.Size(72, 20)
        Me.dtAlarm2Time.TabIndex = 26
        Me.dtAlarm2Time.Value = New Date(2005, 1, 27, 12, 1, 28, 832)
        'tabAlarm3
        Me.tabAlarm3.Controls.Add(Me.pnlAlarm3)
        Me.tabAlarm3.Location = New System.Drawing.Point(4, 25)
        Me.tabAlarm3.Name = "tabAlarm3"
        Me.tabAlarm3.Size = New System.Drawing.Size(396, 83)
        Me.tabAlarm3.TabIndex = 2
        Me.tabAlarm3.Text = "Alarm #3"
        Me.tabAlarm3.Visible = False
        'pnlAlarm3
        Me.pnlAlarm3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.pnlAlarm3.Controls.Add(Me.cboAlarm3Clock)
        Me.pnlAlarm3.Controls.Add(Me.cboAlarm3Type)
        Me.pnlAlarm3.Controls.Add(Me.chkAlarm3Sat)
        Me.pnlAlarm3.Controls.Add(Me.chkAlarm3Fri)
        Me.pnlAlarm3.Controls.Add(Me.chkAlarm3Thu)
        Me.pnlAlarm3.Controls.Add(Me.chkAlarm3Wed)
        Me.pnlAlarm3.Controls.Add(Me.chkAlarm3Tue)
        Me.pnlAlarm3.Controls.Add(Me.chkAlarm3Mon)
        Me.pnlAlarm3.Controls.Add(Me.chkAlarm3Sun)
        Me.pnlAlarm3.Controls.Add(Me.dtAlarm3Time)
        Me.pnlAlarm3.Location = New System.Drawing.Point(8, 9)
        Me.pnlAlarm3.Name = "pnlAlarm3"
        Me.pnlAlarm3.Size = New System.Drawing.Size(380, 68)
        Me.pnlAlarm3.TabIndex = 44
        'cboAlarm3Clock
        Me.cboAlarm3Clock.Items.AddRange(New Object() {"Local Time", "UTC Time", "World Time #1", "World Time #2", "World Time #3"})
        Me.cboAlarm3Clock.Location = New System.Drawing.Point(196, 12)
        Me.cboAlarm3Clock.Name = "cboAlarm3Clock"
        Me.cboAlarm3Clock.Size = New System.Drawing.Size(176, 21)
        Me.cboAlarm3Clock.TabIndex = 36
        'cboAlarm3Type
        Me.cboAlarm3Type.Items.AddRange(New Object() {"Alarm Off", "Single Alarm", "Repeating Alarm"})
        Me.cboAlarm3Type.Location = New System.Drawing.Point(12, 12)
        Me.cboAlarm3Type.Name = "cboAlarm3Type"
        Me.cboAlarm3Type.Size = New System.Drawing.Size(104, 21)
        Me.cboAlarm3Type.TabIndex = 34
        'chkAlarm3Sat
        Me.chkAlarm3Sat.Location = New System.Drawing.Point(324, 40)
        Me.chkAlarm3Sat.Name = "chkAlarm3Sat"
        Me.chkAlarm3Sat.Size = New System.Drawing.Size(48, 20)
        Me.chkAlarm3Sat.TabIndex = 33
        Me.chkAlarm3Sat.Text = "Sat"
        'chkAlarm3Fri
        Me.chkAlarm3Fri.Location = New System.Drawing.Point(272, 40)
        Me.chkAlarm3Fri.Name = "chkAlarm3Fri"
        Me.chkAlarm3Fri.Size = New System.Drawing.Size(48, 20)
        Me.chkAlarm3Fri.TabIndex = 32
        Me.chkAlarm3Fri.Text = "Fri"
        'chkAlarm3Thu
        Me.chkAlarm3Thu.Location = New System.Drawing.Point(220, 40)
        Me.chkAlarm3Thu.Name = "chkAlarm3Thu"
        Me.chkAlarm3Thu.Size = New System.Drawing.Size(48, 20)
        Me.chkAlarm3Thu.TabIndex = 31
        Me.chkAlarm3Thu.Text = "Thu"
        'chkAlarm3Wed
        Me.chkAlarm3Wed.Location = New System.Drawing.Point(168, 40)
        Me.chkAlarm3Wed.Name = "chkAlarm3Wed"
        Me.chkAlarm3Wed.Size = New System.Drawing.Size(48, 20)
        Me.chkAlarm3Wed.TabIndex = 30
        Me.chkAlarm3Wed.Text = "Wed"
        'chkAlarm3Tue
        Me.chkAlarm3Tue.Location = New System.Drawing.Point(116, 40)
        Me.chkAlarm3Tue.Name = "chkAlarm3Tue"
        Me.chkAlarm3Tue.Size = New System.Drawing.Size(48, 20)
        Me.chkAlarm3Tue.TabIndex = 29
        Me.chkAlarm3Tue.Text = "Tue"
        'chkAlarm3Mon
        Me.chkAlarm3Mon.Location = New System.Drawing.Point(64, 40)
        Me.chkAlarm3Mon.Name = "chkAlarm3Mon"
        Me.chkAlarm3Mon.Size = New System.Drawing.Size(48, 20)
        Me.chkAlarm3Mon.TabIndex = 28
        Me.chkAlarm3Mon.Text = "Mon"
        'chkAlarm3Sun
        Me.chkAlarm3Sun.Location = New System.Drawing.Point(12, 40)
        Me.chkAlarm3Sun.Name = "chkAlarm3Sun"
        Me.chkAlarm3Sun.Size = New System.Drawing.Size(48, 20)
        Me.chkAlarm3Sun.TabIndex = 27
        Me.chkAlarm3Sun.Text = "Sun"
        'dtAlarm3Time
        Me.dtAlarm3Time.CustomFormat = "hh:mm tt"
        Me.dtAlarm3Time.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtAlarm3Time.Location = New System.Drawing.Point(120, 12)
        Me.dtAlarm3Time.Name = "dtAlarm3Time"
        Me.dtAlarm3Time.ShowUpDown = True
        Me.dtAlarm3Time.Size = New System.Drawing.Size(72, 20)
        Me.dtAlarm3Time.TabIndex = 26
        Me.dtAlarm3Time.Value = New Date(2005, 1, 27, 12, 1, 28, 832)
        'tabAlarm4
        Me.tabAlarm4.Controls.Add(Me.pnlAlarm4)
        Me.tabAlarm4.Location = New System.Drawing.Point(4, 25)
        Me.tabAlarm4.Name = "tabAlarm4"
        Me.tabAlarm4.Size = New System.Drawing.Size(396, 83)
        Me.tabAlarm4.TabIndex = 3
        Me.tabAlarm4.Text = "Alarm #4"
        Me.tabAlarm4.Visible = False
        'pnlAlarm4
        Me.pnlAlarm4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.pnlAlarm4.Controls.Add(Me.cboAlarm4Clock)
        Me.pnlAlarm4.Controls.Add(Me.cboAlarm4Type)
        Me.pnlAlarm4.Controls.Add(Me.chkAlarm4Sat)
        Me.pnlAlarm4.Controls.Add(Me.chkAlarm4Fri)
        Me.pnlAlarm4.Controls.Add(Me.chkAlarm4Thu)
        Me.pnlAlarm4.Controls.Add(Me.chkAlarm4Wed)
        Me.pnlAlarm4.Controls.Add(Me.chkAlarm4Tue)
        Me.pnlAlarm4.Controls.Add(Me.chkAlarm4Mon)
        Me.pnlAlarm4.Controls.Add(Me.chkAlarm4Sun)
        Me.pnlAlarm4.Controls.Add(Me.dtAlarm4Time)
        Me.pnlAlarm4.Location = New System.Drawing.Point(8, 9)
        Me.pnlAlarm4.Name = "pnlAlarm4"
        Me.pnlAlarm4.Size = New System.Drawing.Size(380, 68)
        Me.pnlAlarm4.TabIndex = 44
        'cboAlarm4Clock
        Me.cboAlarm4Clock.Items.AddRange(New Object() {"Local Time", "UTC Time", "World Time #1", "World Time #2", "World Time #3"})
        Me.cboAlarm4Clock.Location = New System.Drawing.Point(196, 12)
        Me.cboAlarm4Clock.Name = "cboAlarm4Clock"
        Me.cboAlarm4Clock.Size = New System.Drawing.Size(176, 21)
        Me.cboAlarm4Clock.TabIndex = 36
        'cboAlarm4Type
        Me.cboAlarm4Type.Items.AddRange(New Object() {"Alarm Off", "Single Alarm", "Repeating Alarm"})
        Me.cboAlarm4Type.Location = New System.Drawing.Point(12, 12)
        Me.cboAlarm4Type.Name = "cboAlarm4Type"
        Me.cboAlarm4Type.Size = New System.Drawing.Size(104, 21)
        Me.cboAlarm4Type.TabIndex = 34
        'chkAlarm4Sat
        Me.chkAlarm4Sat.Location = New System.Drawing.Point(324, 40)
        Me.chkAlarm4Sat.Name = "chkAlarm4Sat"
        Me.chkAlarm4Sat.Size = New System.Drawing.Size(48, 20)
        Me.chkAlarm4Sat.TabIndex = 33
        Me.chkAlarm4Sat.Text = "Sat"
        'chkAlarm4Fri
        Me.chkAlarm4Fri.Location = New System.Drawing.Point(272, 40)
        Me.chkAlarm4Fri.Name = "chkAlarm4Fri"
        Me.chkAlarm4Fri.Size = New System.Drawing.Size(48, 20)
        Me.chkAlarm4Fri.TabIndex = 32
        Me.chkAlarm4Fri.Text = "Fri"
        'chkAlarm4Thu
        Me.chkAlarm4Thu.Location = New System.Drawing.Point(220, 40)
        Me.chkAlarm4Thu.Name = "chkAlarm4Thu"
        Me.chkAlarm4Thu.Size = New System.Drawing.Size(48, 20)
        Me.chkAlarm4Thu.TabIndex = 31
        Me.chkAlarm4Thu.Text = "Thu"
        'chkAlarm4Wed
        Me.chkAlarm4Wed.Location = New System.Drawing.Point(168, 40)
        Me.chkAlarm4Wed.Name = "chkAlarm4Wed"
        Me.chkAlarm4Wed.Size = New System.Drawing.Size(48, 20)
        Me.chkAlarm4Wed.TabIndex = 30
        Me.chkAlarm4Wed.Text = "Wed"
        'chkAlarm4Tue
        Me.chkAlarm4Tue.Location = New System.Drawing.Point(116, 40)
        Me.chkAlarm4Tue.Name = "chkAlarm4Tue"
        Me.chkAlarm4Tue.Size = New System.Drawing.Size(48, 20)
        Me.chkAlarm4Tue.TabIndex = 29
        Me.chkAlarm4Tue.Text = "Tue"
        'chkAlarm4Mon
        Me.chkAlarm4Mon.Location = New System.Drawing.Point(64, 40)
        Me.chkAlarm4Mon.Name = "chkAlarm4Mon"
        Me.chkAlarm4Mon.Size = New System.Drawing.Size(48, 20)
        Me.chkAlarm4Mon.TabIndex = 28
        Me.chkAlarm4Mon.Text = "Mon"
        'chkAlarm4Sun
        Me.chkAlarm4Sun.Location = New System.Drawing.Point(12, 40)
        Me.chkAlarm4Sun.Name = "chkAlarm4Sun"
        Me.chkAlarm4Sun.Size = New System.Drawing.Size(48, 20)
        Me.chkAlarm4Sun.TabIndex = 27
        Me.chkAlarm4Sun.Text = "Sun"
        'dtAlarm4Time
        Me.dtAlarm4Time.CustomFormat = "hh:mm tt"
        Me.dtAlarm4Time.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtAlarm4Time.Location = New System.Drawing.Point(120, 12)
        Me.dtAlarm4Time.Name = "dtAlarm4Time"
        Me.dtAlarm4Time.ShowUpDown = True
        Me.dtAlarm4Time.Size = New System.Drawing.Size(72, 20)
        Me.dtAlarm4Time.TabIndex = 26
        Me.dtAlarm4Time.Value = New Date(2005, 1, 27, 12, 1, 28, 832)
        'tabAlarm5
        Me.tabAlarm5.Controls.Add(Me.pnlAlarm5)
        Me.tabAlarm5.Location = New System.Drawing.Point(4, 25)
        Me.tabAlarm5.Name = "tabAlarm5"
        Me.tabAlarm5.Size = New System.Drawing.Size(396, 83)
        Me.tabAlarm5.TabIndex = 4
        Me.tabAlarm5.Text = "Alarm #5"
        Me.tabAlarm5.Visible = False
        'pnlAlarm5
        Me.pnlAlarm5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.pnlAlarm5.Controls.Add(Me.cboAlarm5Clock)
        Me.pnlAlarm5.Controls.Add(Me.cboAlarm5Type)
        Me.pnlAlarm5.Controls.Add(Me.chkAlarm5Sat)
        Me.pnlAlarm5.Controls.Add(Me.chkAlarm5Fri)
        Me.pnlAlarm5.Controls.Add(Me.chkAlarm5Thu)
        Me.pnlAlarm5.Controls.Add(Me.chkAlarm5Wed)
        Me.pnlAlarm5.Controls.Add(Me.chkAlarm5Tue)
        Me.pnlAlarm5.Controls.Add(Me.chkAlarm5Mon)
        Me.pnlAlarm5.Controls.Add(Me.chkAlarm5Sun)
        Me.pnlAlarm5.Controls.Add(Me.dtAlarm5Time)
        Me.pnlAlarm5.Location = New System.Drawing.Point(8, 9)
        Me.pnlAlarm5.Name = "pnlAlarm5"
        Me.pnlAlarm5.Size = New System.Drawing.Size(380, 68)
        Me.pnlAlarm5.TabIndex = 44
        'cboAlarm5Clock
        Me.cboAlarm5Clock.Items.AddRange(New Object() {"Local Time", "UTC Time", "World Time #1", "World Time #2", "World Time #3"})
        Me.cboAlarm5Clock.Location = New System.Drawing.Point(196, 12)
        Me.cboAlarm5Clock.Name = "cboAlarm5Clock"
        Me.cboAlarm5Clock.Size = New System.Drawing.Size(176, 21)
        Me.cboAlarm5Clock.TabIndex = 36
        'cboAlarm5Type
        Me.cboAlarm5Type.Items.AddRange(New Object() {"Alarm Off", "Single Alarm", "Repeating Alarm"})
        Me.cboAlarm5Type.Location = New System.Drawing.Point(12, 12)
        Me.cboAlarm5Type.Name = "cboAlarm5Type"
        Me.cboAlarm5Type.Size = New System.Drawing.Size(104, 21)
        Me.cboAlarm5Type.TabIndex = 34
        'chkAlarm5Sat
        Me.chkAlarm5Sat.Location = New System.Drawing.Point(324, 40)
        Me.chkAlarm5Sat.Name = "chkAlarm5Sat"
        Me.chkAlarm5Sat.Size = New System.Drawing.Size(48, 20)
        Me.chkAlarm5Sat.TabIndex = 33
        Me.chkAlarm5Sat.Text = "Sat"
        'chkAlarm5Fri
        Me.chkAlarm5Fri.Location = New System.Drawing.Point(272, 40)
        Me.chkAlarm5Fri.Name = "chkAlarm5Fri"
        Me.chkAlarm5Fri.Size = New System.Drawing.Size(48, 20)
        Me.chkAlarm5Fri.TabIndex = 32
        Me.chkAlarm5Fri.Text = "Fri"
        'chkAlarm5Thu
        Me.chkAlarm5Thu.Location = New System.Drawing.Point(220, 40)
        Me.chkAlarm5Thu.Name = "chkAlarm5Thu"
        Me.chkAlarm5Thu.Size = New System.Drawing.Size(48, 20)
        Me.chkAlarm5Thu.TabIndex = 31
        Me.chkAlarm5Thu.Text = "Thu"
        'chkAlarm5Wed
        Me.chkAlarm5Wed.Location = New System.Drawing.Point(168, 40)
        Me.chkAlarm5Wed.Name = "chkAlarm5Wed"
        Me.chkAlarm5Wed.Size = New System.Drawing.Size(48, 20)
        Me.chkAlarm5Wed.TabIndex = 30
        Me.chkAlarm5Wed.Text = "Wed"
        'chkAlarm5Tue
        Me.chkAlarm5Tue.Location = New System.Drawing.Point(116, 40)
        Me.chkAlarm5Tue.Name = "chkAlarm5Tue"
        Me.chkAlarm5Tue.Size = New System.Drawing.Size(48, 20)
        Me.chkAlarm5Tue.TabIndex = 29
        Me.chkAlarm5Tue.Text = "Tue"
        'chkAlarm5Mon
        Me.chkAlarm5Mon.Location = New System.Drawing.Point(64, 40)
        Me.chkAlarm5Mon.Name = "chkAlarm5Mon"
        Me.chkAlarm5Mon.Size = New System.Drawing.Size(48, 20)
        Me.chkAlarm5Mon.TabIndex = 28
        Me.chkAlarm5Mon.Text = "Mon"
        'chkAlarm5Sun
        Me.chkAlarm5Sun.Location = New System.Drawing.Point(12, 40)
        Me.chkAlarm5Sun.Name = "chkAlarm5Sun"
        Me.chkAlarm5Sun.Size = New System.Drawing.Size(48, 20)
        Me.chkAlarm5Sun.TabIndex = 27
        Me.chkAlarm5Sun.Text = "Sun"
        'dtAlarm5Time
        Me.dtAlarm5Time.CustomFormat = "hh:mm tt"
        Me.dtAlarm5Time.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtAlarm5Time.Location = New System.Drawing.Point(120, 12)
        Me.dtAlarm5Time.Name = "dtAlarm5Time"
        Me.dtAlarm5Time.ShowUpDown = True
        Me.dtAlarm5Time.Size = New System.Drawing.Size(72, 20)
        Me.dtAlarm5Time.TabIndex = 26
        Me.dtAlarm5Time.Value = New Date(2005, 1, 27, 12, 1, 28, 832)
        'groupClockSettings
        Me.groupClockSettings.BackColor = System.Drawing.Color.Transparent
        Me.groupClockSettings.Controls.Add(Me.tabClocks)
        Me.groupClockSettings.Location = New System.Drawing.Point(11, 16)
        Me.groupClockSettings.Name = "groupClockSettings"
        Me.groupClockSettings.Size = New System.Drawing.Size(420, 136)
        Me.groupClockSettings.TabIndex = 46
        Me.groupClockSettings.TabStop = False
        Me.groupClockSettings.Text = "Clock Settings"
        'tabClocks
        Me.tabClocks.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.tabClocks.Controls.Add(Me.pageLocal)
        Me.tabClocks.Controls.Add(Me.pageUTC)
        Me.tabClocks.Controls.Add(Me.pageWorld1)
        Me.tabClocks.Controls.Add(Me.pageWorld2)
        Me.tabClocks.Controls.Add(Me.pageWorld3)
        Me.tabClocks.Location = New System.Drawing.Point(8, 20)
        Me.tabClocks.Name = "tabClocks"
        Me.tabClocks.SelectedIndex = 0
        Me.tabClocks.Size = New System.Drawing.Size(404, 112)
        Me.tabClocks.TabIndex = 1
        'pageLocal
        Me.pageLocal.Controls.Add(Me.pnlLocalDisplayMode)
        Me.pageLocal.Controls.Add(Me.lblLocalTimeName)
        Me.pageLocal.Controls.Add(Me.lblLocalBackColor)
        Me.pageLocal.Controls.Add(Me.lblLocalNameColor)
        Me.pageLocal.Controls.Add(Me.lblLocalTimeColor)
        Me.pageLocal.Location = New System.Drawing.Point(4, 25)
        Me.pageLocal.Name = "pageLocal"
        Me.pageLocal.Size = New System.Drawing.Size(396, 83)
        Me.pageLocal.TabIndex = 0
        Me.pageLocal.Text = "Local Time"
        'pnlLocalDisplayMode
        Me.pnlLocalDisplayMode.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pnlLocalDisplayMode.Controls.Add(Me.rbLocalHidden)
        Me.pnlLocalDisplayMode.Controls.Add(Me.rbLocal24Hour)
        Me.pnlLocalDisplayMode.Controls.Add(Me.rbLocal12Hour)
        Me.pnlLocalDisplayMode.Location = New System.Drawing.Point(272, 8)
        Me.pnlLocalDisplayMode.Name = "pnlLocalDisplayMode"
        Me.pnlLocalDisplayMode.Size = New System.Drawing.Size(116, 68)
        Me.pnlLocalDisplayMode.TabIndex = 28
        'rbLocalHidden
        Me.rbLocalHidden.BackColor = System.Drawing.Color.Transparent
        Me.rbLocalHidden.Location = New System.Drawing.Point(8, 48)
        Me.rbLocalHidden.Name = "rbLocalHidden"
        Me.rbLocalHidden.Size = New System.Drawing.Size(104, 16)
        Me.rbLocalHidden.TabIndex = 30
        Me.rbLocalHidden.Text = "Hide"
        Me.rbLocalHidden.UseVisualStyleBackColor = False
        'rbLocal24Hour
        Me.rbLocal24Hour.BackColor = System.Drawing.Color.Transparent
        Me.rbLocal24Hour.Location = New System.Drawing.Point(8, 28)
        Me.rbLocal24Hour.Name = "rbLocal24Hour"
        Me.rbLocal24Hour.Size = New System.Drawing.Size(104, 16)
        Me.rbLocal24Hour.TabIndex = 29
        Me.rbLocal24Hour.Text = "24-Hour Display"
        Me.rbLocal24Hour.UseVisualStyleBackColor = False
        'rbLocal12Hour
        Me.rbLocal12Hour.BackColor = System.Drawing.Color.Transparent
        Me.rbLocal12Hour.Location = New System.Drawing.Point(8, 8)
        Me.rbLocal12Hour.Name = "rbLocal12Hour"
        Me.rbLocal12Hour.Size = New System.Drawing.Size(104, 16)
        Me.rbLocal12Hour.TabIndex = 28
        Me.rbLocal12Hour.Text = "12-Hour Display"
        Me.rbLocal12Hour.UseVisualStyleBackColor = False
        'lblLocalTimeName
        Me.lblLocalTimeName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLocalTimeName.Location = New System.Drawing.Point(8, 8)
        Me.lblLocalTimeName.Name = "lblLocalTimeName"
        Me.lblLocalTimeName.Size = New System.Drawing.Size(260, 21)
        Me.lblLocalTimeName.TabIndex = 21
        Me.lblLocalTimeName.Text = "Local Time Zone"
        Me.lblLocalTimeName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lblLocalBackColor
        Me.lblLocalBackColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLocalBackColor.Location = New System.Drawing.Point(8, 57)
        Me.lblLocalBackColor.Name = "lblLocalBackColor"
        Me.lblLocalBackColor.Size = New System.Drawing.Size(260, 20)
        Me.lblLocalBackColor.TabIndex = 20
        Me.lblLocalBackColor.Text = "Background Color"
        Me.lblLocalBackColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lblLocalNameColor
        Me.lblLocalNameColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLocalNameColor.Location = New System.Drawing.Point(8, 33)
        Me.lblLocalNameColor.Name = "lblLocalNameColor"
        Me.lblLocalNameColor.Size = New System.Drawing.Size(128, 20)
        Me.lblLocalNameColor.TabIndex = 19
        Me.lblLocalNameColor.Text = "Name Text Color"
        Me.lblLocalNameColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lblLocalTimeColor
        Me.lblLocalTimeColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLocalTimeColor.Location = New System.Drawing.Point(140, 33)
        Me.lblLocalTimeColor.Name = "lblLocalTimeColor"
        Me.lblLocalTimeColor.Size = New System.Drawing.Size(128, 20)
        Me.lblLocalTimeColor.TabIndex = 18
        Me.lblLocalTimeColor.Text = "Time Text Color"
        Me.lblLocalTimeColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'pageUTC
        Me.pageUTC.Controls.Add(Me.pnlUTCdisplayMode)
        Me.pageUTC.Controls.Add(Me.lblUTCname)
        Me.pageUTC.Controls.Add(Me.lblUTCbackColor)
        Me.pageUTC.Controls.Add(Me.lblUTCnameColor)
        Me.pageUTC.Controls.Add(Me.lblUTCtimeColor)
        Me.pageUTC.Location = New System.Drawing.Point(4, 25)
        Me.pageUTC.Name = "pageUTC"
        Me.pageUTC.Size = New System.Drawing.Size(396, 83)
        Me.pageUTC.TabIndex = 1
        Me.pageUTC.Text = "UTC Time"
        Me.pageUTC.Visible = False
        'pnlUTCdisplayMode
        Me.pnlUTCdisplayMode.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pnlUTCdisplayMode.Controls.Add(Me.rbUTCHidden)
        Me.pnlUTCdisplayMode.Controls.Add(Me.rbUTC24Hour)
        Me.pnlUTCdisplayMode.Controls.Add(Me.rbUTC12Hour)
        Me.pnlUTCdisplayMode.Location = New System.Drawing.Point(272, 8)
        Me.pnlUTCdisplayMode.Name = "pnlUTCdisplayMode"
        Me.pnlUTCdisplayMode.Size = New System.Drawing.Size(116, 68)
        Me.pnlUTCdisplayMode.TabIndex = 30
        'rbUTCHidden
        Me.rbUTCHidden.BackColor = System.Drawing.Color.Transparent
        Me.rbUTCHidden.Location = New System.Drawing.Point(8, 48)
        Me.rbUTCHidden.Name = "rbUTCHidden"
        Me.rbUTCHidden.Size = New System.Drawing.Size(104, 16)
        Me.rbUTCHidden.TabIndex = 30
        Me.rbUTCHidden.Text = "Hide"
        Me.rbUTCHidden.UseVisualStyleBackColor = False
        'rbUTC24Hour
        Me.rbUTC24Hour.BackColor = System.Drawing.Color.Transparent
        Me.rbUTC24Hour.Location = New System.Drawing.Point(8, 28)
        Me.rbUTC24Hour.Name = "rbUTC24Hour"
        Me.rbUTC24Hour.Size = New System.Drawing.Size(104, 16)
        Me.rbUTC24Hour.TabIndex = 29
        Me.rbUTC24Hour.Text = "24-Hour Display"
        Me.rbUTC24Hour.UseVisualStyleBackColor = False
        'rbUTC12Hour
        Me.rbUTC12Hour.BackColor = System.Drawing.Color.Transparent
        Me.rbUTC12Hour.Location = New System.Drawing.Point(8, 8)
        Me.rbUTC12Hour.Name = "rbUTC12Hour"
        Me.rbUTC12Hour.Size = New System.Drawing.Size(104, 16)
        Me.rbUTC12Hour.TabIndex = 28
        Me.rbUTC12Hour.Text = "12-Hour Display"
        Me.rbUTC12Hour.UseVisualStyleBackColor = False
        'lblUTCname
        Me.lblUTCname.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblUTCname.Location = New System.Drawing.Point(8, 8)
        Me.lblUTCname.Name = "lblUTCname"
        Me.lblUTCname.Size = New System.Drawing.Size(260, 21)
        Me.lblUTCname.TabIndex = 24
        Me.lblUTCname.Text = "Coordinated Universal Time (UTC)"
        Me.lblUTCname.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lblUTCbackColor
        Me.lblUTCbackColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUTCbackColor.Location = New System.Drawing.Point(8, 57)
        Me.lblUTCbackColor.Name = "lblUTCbackColor"
        Me.lblUTCbackColor.Size = New System.Drawing.Size(260, 20)
        Me.lblUTCbackColor.TabIndex = 23
        Me.lblUTCbackColor.Text = "BackGround Color"
        Me.lblUTCbackColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lblUTCnameColor
        Me.lblUTCnameColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUTCnameColor.Location = New System.Drawing.Point(8, 33)
        Me.lblUTCnameColor.Name = "lblUTCnameColor"
        Me.lblUTCnameColor.Size = New System.Drawing.Size(128, 20)
        Me.lblUTCnameColor.TabIndex = 22
        Me.lblUTCnameColor.Text = "Name Text Color"
        Me.lblUTCnameColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lblUTCtimeColor
        Me.lblUTCtimeColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUTCtimeColor.Location = New System.Drawing.Point(140, 33)
        Me.lblUTCtimeColor.Name = "lblUTCtimeColor"
        Me.lblUTCtimeColor.Size = New System.Drawing.Size(128, 20)
        Me.lblUTCtimeColor.TabIndex = 21
        Me.lblUTCtimeColor.Text = "Time Text Color"
        Me.lblUTCtimeColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'pageWorld1
        Me.pageWorld1.Controls.Add(Me.pnlWorldTime1DisplayMode)
        Me.pageWorld1.Controls.Add(Me.cboWorldTime1)
        Me.pageWorld1.Controls.Add(Me.lblWorld1BackColor)
        Me.pageWorld1.Controls.Add(Me.lblWorld1NameColor)
        Me.pageWorld1.Controls.Add(Me.lblWorld1TimeColor)
        Me.pageWorld1.Location = New System.Drawing.Point(4, 25)
        Me.pageWorld1.Name = "pageWorld1"
        Me.pageWorld1.Size = New System.Drawing.Size(396, 83)
        Me.pageWorld1.TabIndex = 2
        Me.pageWorld1.Text = "World Time #1"
        Me.pageWorld1.Visible = False
        'pnlWorldTime1DisplayMode
        Me.pnlWorldTime1DisplayMode.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pnlWorldTime1DisplayMode.Controls.Add(Me.rbWorld1Hidden)
        Me.pnlWorldTime1DisplayMode.Controls.Add(Me.rbWorld1_24Hour)
        Me.pnlWorldTime1DisplayMode.Controls.Add(Me.rbWorld1_12Hour)
        Me.pnlWorldTime1DisplayMode.Location = New System.Drawing.Point(272, 8)
        Me.pnlWorldTime1DisplayMode.Name = "pnlWorldTime1DisplayMode"
        Me.pnlWorldTime1DisplayMode.Size = New System.Drawing.Size(116, 68)
        Me.pnlWorldTime1DisplayMode.TabIndex = 30
        'rbWorld1Hidden
        Me.rbWorld1Hidden.BackColor = System.Drawing.Color.Transparent
        Me.rbWorld1Hidden.Location = New System.Drawing.Point(8, 48)
        Me.rbWorld1Hidden.Name = "rbWorld1Hidden"
        Me.rbWorld1Hidden.Size = New System.Drawing.Size(104, 16)
        Me.rbWorld1Hidden.TabIndex = 30
        Me.rbWorld1Hidden.Text = "Hide"
        Me.rbWorld1Hidden.UseVisualStyleBackColor = False
        'rbWorld1_24Hour
        Me.rbWorld1_24Hour.BackColor = System.Drawing.Color.Transparent
        Me.rbWorld1_24Hour.Location = New System.Drawing.Point(8, 28)
        Me.rbWorld1_24Hour.Name = "rbWorld1_24Hour"
        Me.rbWorld1_24Hour.Size = New System.Drawing.Size(104, 16)
        Me.rbWorld1_24Hour.TabIndex = 29
        Me.rbWorld1_24Hour.Text = "24-Hour Display"
        Me.rbWorld1_24Hour.UseVisualStyleBackColor = False
        'rbWorld1_12Hour
        Me.rbWorld1_12Hour.BackColor = System.Drawing.Color.Transparent
        Me.rbWorld1_12Hour.Location = New System.Drawing.Point(8, 8)
        Me.rbWorld1_12Hour.Name = "rbWorld1_12Hour"
        Me.rbWorld1_12Hour.Size = New System.Drawing.Size(104, 16)
        Me.rbWorld1_12Hour.TabIndex = 28
        Me.rbWorld1_12Hour.Text = "12-Hour Display"
        Me.rbWorld1_12Hour.UseVisualStyleBackColor = False
        'cboWorldTime1
        Me.cboWorldTime1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboWorldTime1.Location = New System.Drawing.Point(8, 8)
        Me.cboWorldTime1.Name = "cboWorldTime1"
        Me.cboWorldTime1.Size = New System.Drawing.Size(260, 21)
        Me.cboWorldTime1.Sorted = True
        Me.cboWorldTime1.TabIndex = 28
        'lblWorld1BackColor
        Me.lblWorld1BackColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWorld1BackColor.Location = New System.Drawing.Point(8, 57)
        Me.lblWorld1BackColor.Name = "lblWorld1BackColor"
        Me.lblWorld1BackColor.Size = New System.Drawing.Size(260, 20)
        Me.lblWorld1BackColor.TabIndex = 24
        Me.lblWorld1BackColor.Text = "Background Color"
        Me.lblWorld1BackColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lblWorld1NameColor
        Me.lblWorld1NameColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWorld1NameColor.Location = New System.Drawing.Point(8, 33)
        Me.lblWorld1NameColor.Name = "lblWorld1NameColor"
        Me.lblWorld1NameColor.Size = New System.Drawing.Size(128, 20)
        Me.lblWorld1NameColor.TabIndex = 23
        Me.lblWorld1NameColor.Text = "Name Text Color"
        Me.lblWorld1NameColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lblWorld1TimeColor
        Me.lblWorld1TimeColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWorld1TimeColor.Location = New System.Drawing.Point(140, 33)
        Me.lblWorld1TimeColor.Name = "lblWorld1TimeColor"
        Me.lblWorld1TimeColor.Size = New System.Drawing.Size(128, 20)
        Me.lblWorld1TimeColor.TabIndex = 22
        Me.lblWorld1TimeColor.Text = "Time Text Color"
        Me.lblWorld1TimeColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'pageWorld2
        Me.pageWorld2.Controls.Add(Me.pnlWorldTime2DisplayMode)
        Me.pageWorld2.Controls.Add(Me.cboWorldTime2)
        Me.pageWorld2.Controls.Add(Me.lblWorld2BackColor)
        Me.pageWorld2.Controls.Add(Me.lblWorld2NameColor)
        Me.pageWorld2.Controls.Add(Me.lblWorld2TimeColor)
        Me.pageWorld2.Location = New System.Drawing.Point(4, 25)
        Me.pageWorld2.Name = "pageWorld2"
        Me.pageWorld2.Size = New System.Drawing.Size(396, 83)
        Me.pageWorld2.TabIndex = 2
        Me.pageWorld2.Text = "World Time #2"
        Me.pageWorld2.Visible = False
        'pnlWorldTime2DisplayMode
        Me.pnlWorldTime2DisplayMode.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pnlWorldTime2DisplayMode.Controls.Add(Me.rbWorld2Hidden)
        Me.pnlWorldTime2DisplayMode.Controls.Add(Me.rbWorld2_24Hour)
        Me.pnlWorldTime2DisplayMode.Controls.Add(Me.rbWorld2_12Hour)
        Me.pnlWorldTime2DisplayMode.Location = New System.Drawing.Point(272, 8)
        Me.pnlWorldTime2DisplayMode.Name = "pnlWorldTime2DisplayMode"
        Me.pnlWorldTime2DisplayMode.Size = New System.Drawing.Size(116, 68)
        Me.pnlWorldTime2DisplayMode.TabIndex = 32
        'rbWorld2Hidden
        Me.rbWorld2Hidden.BackColor = System.Drawing.Color.Transparent
        Me.rbWorld2Hidden.Location = New System.Drawing.Point(8, 48)
        Me.rbWorld2Hidden.Name = "rbWorld2Hidden"
        Me.rbWorld2Hidden.Size = New System.Drawing.Size(104, 16)
        Me.rbWorld2Hidden.TabIndex = 30
        Me.rbWorld2Hidden.Text = "Hide"
        Me.rbWorld2Hidden.UseVisualStyleBackColor = False
        'rbWorld2_24Hour
        Me.rbWorld2_24Hour.BackColor = System.Drawing.Color.Transparent
        Me.rbWorld2_24Hour.Location = New System.Drawing.Point(8, 28)
        Me.rbWorld2_24Hour.Name = "rbWorld2_24Hour"
        Me.rbWorld2_24Hour.Size = New System.Drawing.Size(104, 16)
        Me.rbWorld2_24Hour.TabIndex = 29
        Me.rbWorld2_24Hour.Text = "24-Hour Display"
        Me.rbWorld2_24Hour.UseVisualStyleBackColor = False
        'rbWorld2_12Hour
        Me.rbWorld2_12Hour.BackColor = System.Drawing.Color.Transparent
        Me.rbWorld2_12Hour.Location = New System.Drawing.Point(8, 8)
        Me.rbWorld2_12Hour.Name = "rbWorld2_12Hour"
        Me.rbWorld2_12Hour.Size = New System.Drawing.Size(104, 16)
        Me.rbWorld2_12Hour.TabIndex = 28
        Me.rbWorld2_12Hour.Text = "12-Hour Display"
        Me.rbWorld2_12Hour.UseVisualStyleBackColor = False
        'cboWorldTime2
        Me.cboWorldTime2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboWorldTime2.Location = New System.Drawing.Point(8, 8)
        Me.cboWorldTime2.Name = "cboWorldTime2"
        Me.cboWorldTime2.Size = New System.Drawing.Size(260, 21)
        Me.cboWorldTime2.Sorted = True
        Me.cboWorldTime2.TabIndex = 31
        'lblWorld2BackColor
        Me.lblWorld2BackColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWorld2BackColor.Location = New System.Drawing.Point(8, 57)
        Me.lblWorld2BackColor.Name = "lblWorld2BackColor"
        Me.lblWorld2BackColor.Size = New System.Drawing.Size(260, 20)
        Me.lblWorld2BackColor.TabIndex = 27
        Me.lblWorld2BackColor.Text = "Background Color"
        Me.lblWorld2BackColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lblWorld2NameColor
        Me.lblWorld2NameColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWorld2NameColor.Location = New System.Drawing.Point(8, 33)
        Me.lblWorld2NameColor.Name = "lblWorld2NameColor"
        Me.lblWorld2NameColor.Size = New System.Drawing.Size(128, 20)
        Me.lblWorld2NameColor.TabIndex = 26
        Me.lblWorld2NameColor.Text = "Name Text Color"
        Me.lblWorld2NameColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lblWorld2TimeColor
        Me.lblWorld2TimeColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWorld2TimeColor.Location = New System.Drawing.Point(140, 33)
        Me.lblWorld2TimeColor.Name = "lblWorld2TimeColor"
        Me.lblWorld2TimeColor.Size = New System.Drawing.Size(128, 20)
        Me.lblWorld2TimeColor.TabIndex = 25
        Me.lblWorld2TimeColor.Text = "Time Text Color"
        Me.lblWorld2TimeColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'pageWorld3
        Me.pageWorld3.Controls.Add(Me.pnlWorldTime3DisplayMode)
        Me.pageWorld3.Controls.Add(Me.cboWorldTime3)
        Me.pageWorld3.Controls.Add(Me.lblWorld3BackColor)
        Me.pageWorld3.Controls.Add(Me.lblWorld3NameColor)
        Me.pageWorld3.Controls.Add(Me.lblWorld3TimeColor)
        Me.pageWorld3.Location = New System.Drawing.Point(4, 25)
        Me.pageWorld3.Name = "pageWorld3"
        Me.pageWorld3.Size = New System.Drawing.Size(396, 83)
        Me.pageWorld3.TabIndex = 4
        Me.pageWorld3.Text = "World Time #3"
        Me.pageWorld3.Visible = False
        'pnlWorldTime3DisplayMode
        Me.pnlWorldTime3DisplayMode.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pnlWorldTime3DisplayMode.Controls.Add(Me.rbWorld3Hidden)
        Me.pnlWorldTime3DisplayMode.Controls.Add(Me.rbWorld3_24Hour)
        Me.pnlWorldTime3DisplayMode.Controls.Add(Me.rbWorld3_12Hour)
        Me.pnlWorldTime3DisplayMode.Location = New System.Drawing.Point(272, 8)
        Me.pnlWorldTime3DisplayMode.Name = "pnlWorldTime3DisplayMode"
        Me.pnlWorldTime3DisplayMode.Size = New System.Drawing.Size(116, 68)
        Me.pnlWorldTime3DisplayMode.TabIndex = 39
        'rbWorld3Hidden
        Me.rbWorld3Hidden.BackColor = System.Drawing.Color.Transparent
        Me.rbWorld3Hidden.Location = New System.Drawing.Point(8, 48)
        Me.rbWorld3Hidden.Name = "rbWorld3Hidden"
        Me.rbWorld3Hidden.Size = New System.Drawing.Size(104, 16)
        Me.rbWorld3Hidden.TabIndex = 30
        Me.rbWorld3Hidden.Text = "Hide"
        Me.rbWorld3Hidden.UseVisualStyleBackColor = False
        'rbWorld3_24Hour
        Me.rbWorld3_24Hour.BackColor = System.Drawing.Color.Transparent
        Me.rbWorld3_24Hour.Location = New System.Drawing.Point(8, 28)
        Me.rbWorld3_24Hour.Name = "rbWorld3_24Hour"
        Me.rbWorld3_24Hour.Size = New System.Drawing.Size(104, 16)
        Me.rbWorld3_24Hour.TabIndex = 29
        Me.rbWorld3_24Hour.Text = "24-Hour Display"
        Me.rbWorld3_24Hour.UseVisualStyleBackColor = False
        'rbWorld3_12Hour
        Me.rbWorld3_12Hour.BackColor = System.Drawing.Color.Transparent
        Me.rbWorld3_12Hour.Location = New System.Drawing.Point(8, 8)
        Me.rbWorld3_12Hour.Name = "rbWorld3_12Hour"
        Me.rbWorld3_12Hour.Size = New System.Drawing.Size(104, 16)
        Me.rbWorld3_12Hour.TabIndex = 28
        Me.rbWorld3_12Hour.Text = "12-Hour Display"
        Me.rbWorld3_12Hour.UseVisualStyleBackColor = False
        'cboWorldTime3
        Me.cboWorldTime3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboWorldTime3.Location = New System.Drawing.Point(8, 8)
        Me.cboWorldTime3.Name = "cboWorldTime3"
        Me.cboWorldTime3.Size = New System.Drawing.Size(260, 21)
        Me.cboWorldTime3.Sorted = True
        Me.cboWorldTime3.TabIndex = 38
        'lblWorld3BackColor
        Me.lblWorld3BackColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWorld3BackColor.Location = New System.Drawing.Point(8, 57)
        Me.lblWorld3BackColor.Name = "lblWorld3BackColor"
        Me.lblWorld3BackColor.Size = New System.Drawing.Size(260, 20)
        Me.lblWorld3BackColor.TabIndex = 34
        Me.lblWorld3BackColor.Text = "Background Color"
        Me.lblWorld3BackColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lblWorld3NameColor
        Me.lblWorld3NameColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWorld3NameColor.Location = New System.Drawing.Point(8, 33)
        Me.lblWorld3NameColor.Name = "lblWorld3NameColor"
        Me.lblWorld3NameColor.Size = New System.Drawing.Size(128, 20)
        Me.lblWorld3NameColor.TabIndex = 33
        Me.lblWorld3NameColor.Text = "Name Text Color"
        Me.lblWorld3NameColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lblWorld3TimeColor
        Me.lblWorld3TimeColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWorld3TimeColor.Location = New System.Drawing.Point(140, 33)
        Me.lblWorld3TimeColor.Name = "lblWorld3TimeColor"
        Me.lblWorld3TimeColor.Size = New System.Drawing.Size(128, 20)
        Me.lblWorld3TimeColor.TabIndex = 32
        Me.lblWorld3TimeColor.Text = "Time Text Color"
        Me.lblWorld3TimeColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'TabPage2
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Controls.Add(Me.groupClockArrangement)
        Me.TabPage2.Controls.Add(Me.groupDisplaySettings)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(446, 307)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Main Display Settings"
        Me.TabPage2.UseVisualStyleBackColor = True
        'GroupBox2
        Me.GroupBox2.Controls.Add(Me.btnClockPosition)
        Me.GroupBox2.Location = New System.Drawing.Point(262, 146)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(166, 144)
        Me.GroupBox2.TabIndex = 18
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Clock Display Position"
        'btnClockPosition
        Me.btnClockPosition.Location = New System.Drawing.Point(31, 54)
        Me.btnClockPosition.Name = "btnClockPosition"
        Me.btnClockPosition.Size = New System.Drawing.Size(105, 37)
        Me.btnClockPosition.TabIndex = 0
        Me.btnClockPosition.Text = "Set Clock Position"
        Me.btnClockPosition.UseVisualStyleBackColor = True
        'groupClockArrangement
        Me.groupClockArrangement.Controls.Add(Me.rbSingle)
        Me.groupClockArrangement.Controls.Add(Me.rbHorizontal)
        Me.groupClockArrangement.Controls.Add(Me.rbVertical)
        Me.groupClockArrangement.Controls.Add(Me.chkClockAlwaysOnTop)
        Me.groupClockArrangement.Location = New System.Drawing.Point(15, 146)
        Me.groupClockArrangement.Name = "groupClockArrangement"
        Me.groupClockArrangement.Size = New System.Drawing.Size(243, 144)
        Me.groupClockArrangement.TabIndex = 17
        Me.groupClockArrangement.TabStop = False
        Me.groupClockArrangement.Text = "Clock Display Arrangement"
        'rbSingle
        Me.rbSingle.Location = New System.Drawing.Point(12, 83)
        Me.rbSingle.Name = "rbSingle"
        Me.rbSingle.Size = New System.Drawing.Size(236, 24)
        Me.rbSingle.TabIndex = 21
        Me.rbSingle.Text = "Single Window - Scrolling Through Clocks"
        'rbHorizontal
        Me.rbHorizontal.Location = New System.Drawing.Point(12, 19)
        Me.rbHorizontal.Name = "rbHorizontal"
        Me.rbHorizontal.Size = New System.Drawing.Size(236, 24)
        Me.rbHorizontal.TabIndex = 20
        Me.rbHorizontal.Text = "Separate Windows - Arranged Horizontally"
        'rbVertical
        Me.rbVertical.Location = New System.Drawing.Point(12, 51)
        Me.rbVertical.Name = "rbVertical"
        Me.rbVertical.Size = New System.Drawing.Size(236, 24)
        Me.rbVertical.TabIndex = 19
        Me.rbVertical.Text = "Separate Windows - Arranged Vertically"
        'chkClockAlwaysOnTop
        Me.chkClockAlwaysOnTop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkClockAlwaysOnTop.Location = New System.Drawing.Point(12, 115)
        Me.chkClockAlwaysOnTop.Name = "chkClockAlwaysOnTop"
        Me.chkClockAlwaysOnTop.Size = New System.Drawing.Size(236, 24)
        Me.chkClockAlwaysOnTop.TabIndex = 18
        Me.chkClockAlwaysOnTop.Text = "Always On Top of Other Windows"
        'groupDisplaySettings
        Me.groupDisplaySettings.Controls.Add(Me.lblClockLarge)
        Me.groupDisplaySettings.Controls.Add(Me.lblClockSmall)
        Me.groupDisplaySettings.Controls.Add(Me.lbl30sec)
        Me.groupDisplaySettings.Controls.Add(Me.lbl1sec)
        Me.groupDisplaySettings.Controls.Add(Me.lblClockSize)
        Me.groupDisplaySettings.Controls.Add(Me.tbClockSize)
        Me.groupDisplaySettings.Controls.Add(Me.lblScrollDelay)
        Me.groupDisplaySettings.Controls.Add(Me.tbScrollDelay)
        Me.groupDisplaySettings.Location = New System.Drawing.Point(15, 16)
        Me.groupDisplaySettings.Name = "groupDisplaySettings"
        Me.groupDisplaySettings.Size = New System.Drawing.Size(414, 124)
        Me.groupDisplaySettings.TabIndex = 15
        Me.groupDisplaySettings.TabStop = False
        Me.groupDisplaySettings.Text = "Display Settings"
        'lblClockLarge
        Me.lblClockLarge.Location = New System.Drawing.Point(148, 44)
        Me.lblClockLarge.Name = "lblClockLarge"
        Me.lblClockLarge.Size = New System.Drawing.Size(40, 16)
        Me.lblClockLarge.TabIndex = 21
        Me.lblClockLarge.Text = "Large"
        Me.lblClockLarge.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblClockSmall
        Me.lblClockSmall.Location = New System.Drawing.Point(12, 44)
        Me.lblClockSmall.Name = "lblClockSmall"
        Me.lblClockSmall.Size = New System.Drawing.Size(40, 16)
        Me.lblClockSmall.TabIndex = 20
        Me.lblClockSmall.Text = "Small"
        Me.lblClockSmall.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lbl30sec
        Me.lbl30sec.Location = New System.Drawing.Point(356, 44)
        Me.lbl30sec.Name = "lbl30sec"
        Me.lbl30sec.Size = New System.Drawing.Size(49, 16)
        Me.lbl30sec.TabIndex = 19
        Me.lbl30sec.Text = "30 Sec"
        Me.lbl30sec.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lbl1sec
        Me.lbl1sec.Location = New System.Drawing.Point(229, 44)
        Me.lbl1sec.Name = "lbl1sec"
        Me.lbl1sec.Size = New System.Drawing.Size(40, 16)
        Me.lbl1sec.TabIndex = 18
        Me.lbl1sec.Text = "1 Sec"
        Me.lbl1sec.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblClockSize
        Me.lblClockSize.Location = New System.Drawing.Point(12, 24)
        Me.lblClockSize.Name = "lblClockSize"
        Me.lblClockSize.Size = New System.Drawing.Size(176, 16)
        Me.lblClockSize.TabIndex = 14
        Me.lblClockSize.Text = "Clock Size"
        Me.lblClockSize.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'tbClockSize
        Me.tbClockSize.LargeChange = 1
        Me.tbClockSize.Location = New System.Drawing.Point(12, 68)
        Me.tbClockSize.Maximum = 4
        Me.tbClockSize.Name = "tbClockSize"
        Me.tbClockSize.Size = New System.Drawing.Size(176, 45)
        Me.tbClockSize.TabIndex = 13
        Me.tbClockSize.Value = 2
        'lblScrollDelay
        Me.lblScrollDelay.Location = New System.Drawing.Point(229, 24)
        Me.lblScrollDelay.Name = "lblScrollDelay"
        Me.lblScrollDelay.Size = New System.Drawing.Size(176, 16)
        Me.lblScrollDelay.TabIndex = 12
        Me.lblScrollDelay.Text = "Clock Display Time"
        Me.lblScrollDelay.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'tbScrollDelay
        Me.tbScrollDelay.Location = New System.Drawing.Point(229, 68)
        Me.tbScrollDelay.Maximum = 30
        Me.tbScrollDelay.Name = "tbScrollDelay"
        Me.tbScrollDelay.Size = New System.Drawing.Size(176, 45)
        Me.tbScrollDelay.TabIndex = 11
        Me.tbScrollDelay.TickFrequency = 5
        Me.tbScrollDelay.Value = 10
        'TabPage3
        Me.TabPage3.Controls.Add(Me.GroupBox3)
        Me.TabPage3.Controls.Add(Me.GroupBox1)
        Me.TabPage3.Controls.Add(Me.groupWarning)
        Me.TabPage3.Controls.Add(Me.groupTimerSize)
        Me.TabPage3.Controls.Add(Me.groupTimerOptions)
        Me.TabPage3.Controls.Add(Me.groupTimerLength)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(446, 307)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Countdown Timer Settings"
        Me.TabPage3.UseVisualStyleBackColor = True
        'GroupBox3
        Me.GroupBox3.Controls.Add(Me.btnTimerPosition)
        Me.GroupBox3.Location = New System.Drawing.Point(30, 229)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(383, 63)
        Me.GroupBox3.TabIndex = 32
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Timer Display Position"
        'btnTimerPosition
        Me.btnTimerPosition.Location = New System.Drawing.Point(99, 23)
        Me.btnTimerPosition.Name = "btnTimerPosition"
        Me.btnTimerPosition.Size = New System.Drawing.Size(184, 22)
        Me.btnTimerPosition.TabIndex = 32
        Me.btnTimerPosition.Text = "Set Timer Position"
        Me.btnTimerPosition.UseVisualStyleBackColor = True
        'GroupBox1
        Me.GroupBox1.Controls.Add(Me.txtTimerMessage)
        Me.GroupBox1.Location = New System.Drawing.Point(229, 173)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(183, 50)
        Me.GroupBox1.TabIndex = 31
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Timer Message"
        'txtTimerMessage
        Me.txtTimerMessage.Location = New System.Drawing.Point(49, 19)
        Me.txtTimerMessage.Name = "txtTimerMessage"
        Me.txtTimerMessage.Size = New System.Drawing.Size(91, 20)
        Me.txtTimerMessage.TabIndex = 0
        Me.txtTimerMessage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'groupWarning
        Me.groupWarning.Controls.Add(Me.lblWarningSeconds)
        Me.groupWarning.Controls.Add(Me.lblWarningMinutes)
        Me.groupWarning.Controls.Add(Me.lblWarningHours)
        Me.groupWarning.Controls.Add(Me.udWarningSeconds)
        Me.groupWarning.Controls.Add(Me.udWarningMinutes)
        Me.groupWarning.Controls.Add(Me.udWarningHours)
        Me.groupWarning.Location = New System.Drawing.Point(225, 15)
        Me.groupWarning.Name = "groupWarning"
        Me.groupWarning.Size = New System.Drawing.Size(188, 74)
        Me.groupWarning.TabIndex = 30
        Me.groupWarning.TabStop = False
        Me.groupWarning.Text = "Warn At"
        'lblWarningSeconds
        Me.lblWarningSeconds.AutoSize = True
        Me.lblWarningSeconds.Location = New System.Drawing.Point(127, 52)
        Me.lblWarningSeconds.Name = "lblWarningSeconds"
        Me.lblWarningSeconds.Size = New System.Drawing.Size(49, 13)
        Me.lblWarningSeconds.TabIndex = 33
        Me.lblWarningSeconds.Text = "Seconds"
        'lblWarningMinutes
        Me.lblWarningMinutes.AutoSize = True
        Me.lblWarningMinutes.Location = New System.Drawing.Point(67, 52)
        Me.lblWarningMinutes.Name = "lblWarningMinutes"
        Me.lblWarningMinutes.Size = New System.Drawing.Size(44, 13)
        Me.lblWarningMinutes.TabIndex = 32
        Me.lblWarningMinutes.Text = "Minutes"
        'lblWarningHours
        Me.lblWarningHours.AutoSize = True
        Me.lblWarningHours.Location = New System.Drawing.Point(8, 52)
        Me.lblWarningHours.Name = "lblWarningHours"
        Me.lblWarningHours.Size = New System.Drawing.Size(35, 13)
        Me.lblWarningHours.TabIndex = 31
        Me.lblWarningHours.Text = "Hours"
        'udWarningSeconds
        Me.udWarningSeconds.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.udWarningSeconds.Location = New System.Drawing.Point(130, 20)
        Me.udWarningSeconds.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.udWarningSeconds.Name = "udWarningSeconds"
        Me.udWarningSeconds.Size = New System.Drawing.Size(51, 29)
        Me.udWarningSeconds.TabIndex = 28
        'udWarningMinutes
        Me.udWarningMinutes.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.udWarningMinutes.Location = New System.Drawing.Point(70, 20)
        Me.udWarningMinutes.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.udWarningMinutes.Name = "udWarningMinutes"
        Me.udWarningMinutes.Size = New System.Drawing.Size(51, 29)
        Me.udWarningMinutes.TabIndex = 27
        'udWarningHours
        Me.udWarningHours.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.udWarningHours.Location = New System.Drawing.Point(11, 20)
        Me.udWarningHours.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.udWarningHours.Name = "udWarningHours"
        Me.udWarningHours.Size = New System.Drawing.Size(51, 29)
        Me.udWarningHours.TabIndex = 26
        'groupTimerSize
        Me.groupTimerSize.Controls.Add(Me.lblMedium)
        Me.groupTimerSize.Controls.Add(Me.lblTimerLarge)
        Me.groupTimerSize.Controls.Add(Me.lblTimerSmall)
        Me.groupTimerSize.Controls.Add(Me.tbTimerSize)
        Me.groupTimerSize.Location = New System.Drawing.Point(225, 93)
        Me.groupTimerSize.Name = "groupTimerSize"
        Me.groupTimerSize.Size = New System.Drawing.Size(188, 74)
        Me.groupTimerSize.TabIndex = 29
        Me.groupTimerSize.TabStop = False
        Me.groupTimerSize.Text = "Timer Size"
        'lblMedium
        Me.lblMedium.Location = New System.Drawing.Point(74, 48)
        Me.lblMedium.Name = "lblMedium"
        Me.lblMedium.Size = New System.Drawing.Size(47, 16)
        Me.lblMedium.TabIndex = 22
        Me.lblMedium.Text = "Medium"
        Me.lblMedium.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblTimerLarge
        Me.lblTimerLarge.Location = New System.Drawing.Point(142, 48)
        Me.lblTimerLarge.Name = "lblTimerLarge"
        Me.lblTimerLarge.Size = New System.Drawing.Size(40, 16)
        Me.lblTimerLarge.TabIndex = 21
        Me.lblTimerLarge.Text = "Large"
        Me.lblTimerLarge.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblTimerSmall
        Me.lblTimerSmall.Location = New System.Drawing.Point(6, 48)
        Me.lblTimerSmall.Name = "lblTimerSmall"
        Me.lblTimerSmall.Size = New System.Drawing.Size(40, 16)
        Me.lblTimerSmall.TabIndex = 20
        Me.lblTimerSmall.Text = "Small"
        Me.lblTimerSmall.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'tbTimerSize
        Me.tbTimerSize.LargeChange = 1
        Me.tbTimerSize.Location = New System.Drawing.Point(9, 19)
        Me.tbTimerSize.Maximum = 2
        Me.tbTimerSize.Name = "tbTimerSize"
        Me.tbTimerSize.Size = New System.Drawing.Size(176, 45)
        Me.tbTimerSize.TabIndex = 13
        Me.tbTimerSize.Value = 1
        'groupTimerOptions
        Me.groupTimerOptions.Controls.Add(Me.chkActivateTimer)
        Me.groupTimerOptions.Controls.Add(Me.chkTimerAlwaysOnTop)
        Me.groupTimerOptions.Controls.Add(Me.chkAudibleAlarm)
        Me.groupTimerOptions.Location = New System.Drawing.Point(30, 93)
        Me.groupTimerOptions.Name = "groupTimerOptions"
        Me.groupTimerOptions.Size = New System.Drawing.Size(188, 130)
        Me.groupTimerOptions.TabIndex = 27
        Me.groupTimerOptions.TabStop = False
        Me.groupTimerOptions.Text = "Timer Options"
        'chkActivateTimer
        Me.chkActivateTimer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkActivateTimer.Location = New System.Drawing.Point(41, 23)
        Me.chkActivateTimer.Name = "chkActivateTimer"
        Me.chkActivateTimer.Size = New System.Drawing.Size(99, 24)
        Me.chkActivateTimer.TabIndex = 25
        Me.chkActivateTimer.Text = "Enable Timer"
        'chkTimerAlwaysOnTop
        Me.chkTimerAlwaysOnTop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTimerAlwaysOnTop.Location = New System.Drawing.Point(41, 87)
        Me.chkTimerAlwaysOnTop.Name = "chkTimerAlwaysOnTop"
        Me.chkTimerAlwaysOnTop.Size = New System.Drawing.Size(99, 24)
        Me.chkTimerAlwaysOnTop.TabIndex = 24
        Me.chkTimerAlwaysOnTop.Text = "Always On Top"
        'chkAudibleAlarm
        Me.chkAudibleAlarm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAudibleAlarm.Location = New System.Drawing.Point(41, 55)
        Me.chkAudibleAlarm.Name = "chkAudibleAlarm"
        Me.chkAudibleAlarm.Size = New System.Drawing.Size(99, 24)
        Me.chkAudibleAlarm.TabIndex = 20
        Me.chkAudibleAlarm.Text = "Audible Alarm"
        'groupTimerLength
        Me.groupTimerLength.Controls.Add(Me.lblTimerSeconds)
        Me.groupTimerLength.Controls.Add(Me.lblTimerMinutes)
        Me.groupTimerLength.Controls.Add(Me.lblTimerHours)
        Me.groupTimerLength.Controls.Add(Me.udTimerSeconds)
        Me.groupTimerLength.Controls.Add(Me.udTimerMinutes)
        Me.groupTimerLength.Controls.Add(Me.udTimerHours)
        Me.groupTimerLength.Location = New System.Drawing.Point(30, 15)
        Me.groupTimerLength.Name = "groupTimerLength"
        Me.groupTimerLength.Size = New System.Drawing.Size(188, 74)
        Me.groupTimerLength.TabIndex = 26
        Me.groupTimerLength.TabStop = False
        Me.groupTimerLength.Text = "Timer Length"
        'lblTimerSeconds
        Me.lblTimerSeconds.AutoSize = True
        Me.lblTimerSeconds.Location = New System.Drawing.Point(127, 52)
        Me.lblTimerSeconds.Name = "lblTimerSeconds"
        Me.lblTimerSeconds.Size = New System.Drawing.Size(49, 13)
        Me.lblTimerSeconds.TabIndex = 33
        Me.lblTimerSeconds.Text = "Seconds"
        'lblTimerMinutes
        Me.lblTimerMinutes.AutoSize = True
        Me.lblTimerMinutes.Location = New System.Drawing.Point(69, 52)
        Me.lblTimerMinutes.Name = "lblTimerMinutes"
        Me.lblTimerMinutes.Size = New System.Drawing.Size(44, 13)
        Me.lblTimerMinutes.TabIndex = 32
        Me.lblTimerMinutes.Text = "Minutes"
        'lblTimerHours
        Me.lblTimerHours.AutoSize = True
        Me.lblTimerHours.Location = New System.Drawing.Point(8, 52)
        Me.lblTimerHours.Name = "lblTimerHours"
        Me.lblTimerHours.Size = New System.Drawing.Size(35, 13)
        Me.lblTimerHours.TabIndex = 31
        Me.lblTimerHours.Text = "Hours"
        'udTimerSeconds
        Me.udTimerSeconds.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.udTimerSeconds.Location = New System.Drawing.Point(130, 20)
        Me.udTimerSeconds.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.udTimerSeconds.Name = "udTimerSeconds"
        Me.udTimerSeconds.Size = New System.Drawing.Size(51, 29)
        Me.udTimerSeconds.TabIndex = 28
        'udTimerMinutes
        Me.udTimerMinutes.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.udTimerMinutes.Location = New System.Drawing.Point(72, 19)
        Me.udTimerMinutes.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.udTimerMinutes.Name = "udTimerMinutes"
        Me.udTimerMinutes.Size = New System.Drawing.Size(51, 29)
        Me.udTimerMinutes.TabIndex = 27
        'udTimerHours
        Me.udTimerHours.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.udTimerHours.Location = New System.Drawing.Point(11, 20)
        Me.udTimerHours.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.udTimerHours.Name = "udTimerHours"
        Me.udTimerHours.Size = New System.Drawing.Size(51, 29)
        Me.udTimerHours.TabIndex = 26
        'btnHelp
        Me.btnHelp.Location = New System.Drawing.Point(124, 351)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(107, 36)
        Me.btnHelp.TabIndex = 48
        Me.btnHelp.Text = "Display Help"
        'pnlPosition
        Me.pnlPosition.BackColor = System.Drawing.Color.Yellow
        Me.pnlPosition.Controls.Add(Me.lblPosition)
        Me.pnlPosition.Location = New System.Drawing.Point(480, 12)
        Me.pnlPosition.Name = "pnlPosition"
        Me.pnlPosition.Size = New System.Drawing.Size(454, 333)
        Me.pnlPosition.TabIndex = 49
        'lblPosition
        Me.lblPosition.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPosition.Location = New System.Drawing.Point(33, 22)
        Me.lblPosition.Name = "lblPosition"
        Me.lblPosition.Size = New System.Drawing.Size(391, 292)
        Me.lblPosition.TabIndex = 0
        Me.lblPosition.Text = "Drag window to desired clock position && close window."
        Me.lblPosition.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'frmSetup
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(948, 397)
        Me.Controls.Add(Me.pnlPosition)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.tabSetup)
        Me.Controls.Add(Me.btnAbout)
        Me.Controls.Add(Me.btnResume)
        Me.Controls.Add(Me.btnExit)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSetup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "WorldClock Setup"
        Me.tabSetup.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.groupAlarmSettings.ResumeLayout(False)
        Me.tabAlarms.ResumeLayout(False)
        Me.tabAlarm1.ResumeLayout(False)
        Me.pnlAlarm1.ResumeLayout(False)
        Me.tabAlarm2.ResumeLayout(False)
        Me.pnlAlarm2.ResumeLayout(False)
        Me.tabAlarm3.ResumeLayout(False)
        Me.pnlAlarm3.ResumeLayout(False)
        Me.tabAlarm4.ResumeLayout(False)
        Me.pnlAlarm4.ResumeLayout(False)
        Me.tabAlarm5.ResumeLayout(False)
        Me.pnlAlarm5.ResumeLayout(False)
        Me.groupClockSettings.ResumeLayout(False)
        Me.tabClocks.ResumeLayout(False)
        Me.pageLocal.ResumeLayout(False)
        Me.pnlLocalDisplayMode.ResumeLayout(False)
        Me.pageUTC.ResumeLayout(False)
        Me.pnlUTCdisplayMode.ResumeLayout(False)
        Me.pageWorld1.ResumeLayout(False)
        Me.pnlWorldTime1DisplayMode.ResumeLayout(False)
        Me.pageWorld2.ResumeLayout(False)
        Me.pnlWorldTime2DisplayMode.ResumeLayout(False)
        Me.pageWorld3.ResumeLayout(False)
        Me.pnlWorldTime3DisplayMode.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.groupClockArrangement.ResumeLayout(False)
        Me.groupDisplaySettings.ResumeLayout(False)
        Me.groupDisplaySettings.PerformLayout()
        CType(Me.tbClockSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbScrollDelay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.groupWarning.ResumeLayout(False)
        Me.groupWarning.PerformLayout()
        CType(Me.udWarningSeconds, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udWarningMinutes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udWarningHours, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupTimerSize.ResumeLayout(False)
        Me.groupTimerSize.PerformLayout()
        CType(Me.tbTimerSize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupTimerOptions.ResumeLayout(False)
        Me.groupTimerLength.ResumeLayout(False)
        Me.groupTimerLength.PerformLayout()
        CType(Me.udTimerSeconds, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udTimerMinutes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udTimerHours, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPosition.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
