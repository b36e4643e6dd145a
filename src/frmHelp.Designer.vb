<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHelp
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtHelp = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'txtHelp
        '
        Me.txtHelp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtHelp.Multiline = True
        Me.txtHelp.Name = "txtHelp"
        Me.txtHelp.ReadOnly = True
        Me.txtHelp.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtHelp.Text = "CLOCKS" & vbCrLf & _
            "Right-click a clock to open the setup. There you choose which clocks are shown (local, UTC and three world clocks), " & _
            "each world clock's time zone, 12 or 24 hour display, colours, size, arrangement and position." & vbCrLf & vbCrLf & _
            "ALARMS" & vbCrLf & _
            "Each of the five alarms has a type (off, single or repeating), a time, the clock it follows and the days it is armed on. " & _
            "When an alarm goes off its clock flashes and the alarm sounds. Left-click that clock to stop it." & vbCrLf & vbCrLf & _
            "TIMER" & vbCrLf & _
            "Right-click the timer to open the setup. Start begins the countdown and Stop ends it. " & _
            "The timer turns yellow inside the warning time and shows its message on red at zero. " & _
            "Silence quiets the alarm, and Reset starts the countdown again from the full length."
        '
        'frmHelp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(400, 300)
        Me.Controls.Add(Me.txtHelp)
        Me.Name = "frmHelp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Help"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtHelp As System.Windows.Forms.TextBox
End Class
