Partial Class frmSetup
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblWorld1TimeColor As System.Windows.Forms.Label
    Friend WithEvents pageWorld2 As System.Windows.Forms.TabPage
    Friend WithEvents pnlWorldTime2DisplayMode As System.Windows.Forms.Panel
    Friend WithEvents rbWorld2Hidden As System.Windows.Forms.RadioButton
    Friend WithEvents rbWorld2_24Hour As System.Windows.Forms.RadioButton
    Friend WithEvents rbWorld2_12Hour As System.Windows.Forms.RadioButton
    Friend WithEvents cboWorldTime2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblWorld2BackColor As System.Windows.Forms.Label
    Friend WithEvents lblWorld2NameColor As System.Windows.Forms.Label
    Friend WithEvents lblWorld2TimeColor As System.Windows.Forms.Label
    Friend WithEvents pageWorld3 As System.Windows.Forms.TabPage
    Friend WithEvents pnlWorldTime3DisplayMode As System.Windows.Forms.Panel
    Friend WithEvents rbWorld3Hidden As System.Windows.Forms.RadioButton
    Friend WithEvents rbWorld3_24Hour As System.Windows.Forms.RadioButton
    Friend WithEvents rbWorld3_12Hour As System.Windows.Forms.RadioButton
    Friend WithEvents cboWorldTime3 As System.Windows.Forms.ComboBox
    Friend WithEvents lblWorld3BackColor As System.Windows.Forms.Label
    Friend WithEvents lblWorld3NameColor As System.Windows.Forms.Label
    Friend WithEvents lblWorld3TimeColor As System.Windows.Forms.Label
    Friend WithEvents groupDisplaySettings As System.Windows.Forms.GroupBox
    Friend WithEvents lblClockLarge As System.Windows.Forms.Label
    Friend WithEvents lblClockSmall As System.Windows.Forms.Label
    Friend WithEvents lbl30sec As System.Windows.Forms.Label
    Friend WithEvents lbl1sec As System.Windows.Forms.Label
    Friend WithEvents lblClockSize As System.Windows.Forms.Label
    Friend WithEvents tbClockSize As System.Windows.Forms.TrackBar
    Friend WithEvents lblScrollDelay As System.Windows.Forms.Label
    Friend WithEvents tbScrollDelay As System.Windows.Forms.TrackBar
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents groupClockArrangement As System.Windows.Forms.GroupBox
    Friend WithEvents rbSingle As System.Windows.Forms.RadioButton
    Friend WithEvents rbHorizontal As System.Windows.Forms.RadioButton
    Friend WithEvents rbVertical As System.Windows.Forms.RadioButton
    Friend WithEvents chkClockAlwaysOnTop As System.Windows.Forms.CheckBox

    Friend WithEvents groupTimerLength As System.Windows.Forms.GroupBox
    Friend WithEvents lblTimerSeconds As System.Windows.Forms.Label
    Friend WithEvents lblTimerMinutes As System.Windows.Forms.Label
    Friend WithEvents lblTimerHours As System.Windows.Forms.Label
    Friend WithEvents udTimerSeconds As System.Windows.Forms.NumericUpDown
    Friend WithEvents udTimerMinutes As System.Windows.Forms.NumericUpDown
    Friend WithEvents udTimerHours As System.Windows.Forms.NumericUpDown
    Friend WithEvents groupTimerOptions As System.Windows.Forms.GroupBox
    Friend WithEvents chkAudibleAlarm As System.Windows.Forms.CheckBox
    Friend WithEvents groupTimerSize As System.Windows.Forms.GroupBox
    Friend WithEvents lblTimerLarge As System.Windows.Forms.Label
    Friend WithEvents lblTimerSmall As System.Windows.Forms.Label
    Friend WithEvents tbTimerSize As System.Windows.Forms.TrackBar
    Friend WithEvents chkTimerAlwaysOnTop As System.Windows.Forms.CheckBox

    Friend WithEvents groupWarning As System.Windows.Forms.GroupBox
    Friend WithEvents lblWarningSeconds As System.Windows.Forms.Label
    Friend WithEvents lblWarningMinutes As System.Windows.Forms.Label
    Friend WithEvents lblWarningHours As System.Windows.Forms.Label
    Friend WithEvents udWarningSeconds As System.Windows.Forms.NumericUpDown
    Friend WithEvents udWarningMinutes As System.Windows.Forms.NumericUpDown
    Friend WithEvents udWarningHours As System.Windows.Forms.NumericUpDown

End Class
