<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTimer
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.tmrCountdownTimer = New System.Windows.Forms.Timer(Me.components)
        Me.pnlTimer = New System.Windows.Forms.Panel()
        Me.btnTimerSilence = New System.Windows.Forms.Button()
        Me.btnTimerReset = New System.Windows.Forms.Button()
        Me.btnTimerStart = New System.Windows.Forms.Button()
        Me.pnlTimerValue = New System.Windows.Forms.Panel()
        Me.lblTimerValue = New System.Windows.Forms.Label()
        Me.pnlTimer.SuspendLayout()
        Me.pnlTimerValue.SuspendLayout()
        Me.SuspendLayout()
        '
        'tmrCountdownTimer
        '
        Me.tmrCountdownTimer.Enabled = True
        '
        'pnlTimer
        '
        Me.pnlTimer.BackColor = System.Drawing.Color.Tan
        Me.pnlTimer.Controls.Add(Me.btnTimerSilence)
        Me.pnlTimer.Controls.Add(Me.btnTimerReset)
        Me.pnlTimer.Controls.Add(Me.btnTimerStart)
        Me.pnlTimer.Controls.Add(Me.pnlTimerValue)
        Me.pnlTimer.Location = New System.Drawing.Point(0, 0)
        Me.pnlTimer.Name = "pnlTimer"
        Me.pnlTimer.Size = New System.Drawing.Size(470, 168)
        Me.pnlTimer.TabIndex = 6
        '
        'btnTimerSilence
        '
        Me.btnTimerSilence.BackColor = System.Drawing.SystemColors.Control
        Me.btnTimerSilence.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTimerSilence.Location = New System.Drawing.Point(162, 136)
        Me.btnTimerSilence.Name = "btnTimerSilence"
        Me.btnTimerSilence.Size = New System.Drawing.Size(146, 24)
        Me.btnTimerSilence.TabIndex = 10
        Me.btnTimerSilence.Text = "Silence"
        Me.btnTimerSilence.UseVisualStyleBackColor = False
        '
        'btnTimerReset
        '
        Me.btnTimerReset.BackColor = System.Drawing.SystemColors.Control
        Me.btnTimerReset.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTimerReset.Location = New System.Drawing.Point(316, 136)
        Me.btnTimerReset.Name = "btnTimerReset"
        Me.btnTimerReset.Size = New System.Drawing.Size(146, 24)
        Me.btnTimerReset.TabIndex = 8
        Me.btnTimerReset.Text = "Reset"
        Me.btnTimerReset.UseVisualStyleBackColor = False
        '
        'btnTimerStart
        '
        Me.btnTimerStart.BackColor = System.Drawing.SystemColors.Control
        Me.btnTimerStart.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTimerStart.Location = New System.Drawing.Point(8, 136)
        Me.btnTimerStart.Name = "btnTimerStart"
        Me.btnTimerStart.Size = New System.Drawing.Size(146, 24)
        Me.btnTimerStart.TabIndex = 7
        Me.btnTimerStart.Text = "Start"
        Me.btnTimerStart.UseVisualStyleBackColor = False
        '
        'pnlTimerValue
        '
        Me.pnlTimerValue.BackColor = System.Drawing.Color.White
        Me.pnlTimerValue.Controls.Add(Me.lblTimerValue)
        Me.pnlTimerValue.ForeColor = System.Drawing.Color.Yellow
        Me.pnlTimerValue.Location = New System.Drawing.Point(8, 8)
        Me.pnlTimerValue.Name = "pnlTimerValue"
        Me.pnlTimerValue.Size = New System.Drawing.Size(454, 122)
        Me.pnlTimerValue.TabIndex = 6
        '
        'lblTimerValue
        '
        Me.lblTimerValue.BackColor = System.Drawing.Color.Transparent
        Me.lblTimerValue.Font = New System.Drawing.Font("Arial", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimerValue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTimerValue.Location = New System.Drawing.Point(12, 4)
        Me.lblTimerValue.Name = "lblTimerValue"
        Me.lblTimerValue.Size = New System.Drawing.Size(430, 114)
        Me.lblTimerValue.TabIndex = 1
        Me.lblTimerValue.Text = "00:00:00"
        Me.lblTimerValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmTimer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(470, 168)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlTimer)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTimer"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.TransparencyKey = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pnlTimer.ResumeLayout(False)
        Me.pnlTimerValue.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tmrCountdownTimer As System.Windows.Forms.Timer
    Friend WithEvents pnlTimer As System.Windows.Forms.Panel
    Friend WithEvents btnTimerSilence As System.Windows.Forms.Button
    Friend WithEvents pnlTimerValue As System.Windows.Forms.Panel
    Friend WithEvents lblTimerValue As System.Windows.Forms.Label
    Friend WithEvents btnTimerReset As System.Windows.Forms.Button
    Friend WithEvents btnTimerStart As System.Windows.Forms.Button
End Class
