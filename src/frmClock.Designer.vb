<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmClock
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmClock))
        Me.pnlLocalClock = New System.Windows.Forms.Panel()
        Me.lblLocalName = New System.Windows.Forms.Label()
        Me.lblLocalTime = New System.Windows.Forms.Label()
        Me.pnlUTCclock = New System.Windows.Forms.Panel()
        Me.lblUTCname = New System.Windows.Forms.Label()
        Me.lblUTCtime = New System.Windows.Forms.Label()
        Me.pnlWorldClock2 = New System.Windows.Forms.Panel()
        Me.lblWorld2Name = New System.Windows.Forms.Label()
        Me.lblWorld2Time = New System.Windows.Forms.Label()
        Me.pnlWorldClock1 = New System.Windows.Forms.Panel()
        Me.lblWorld1Name = New System.Windows.Forms.Label()
        Me.lblWorld1Time = New System.Windows.Forms.Label()
        Me.pnlWorldClock3 = New System.Windows.Forms.Panel()
        Me.lblWorld3Name = New System.Windows.Forms.Label()
        Me.lblWorld3Time = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tmrClock = New System.Windows.Forms.Timer(Me.components)
        Me.pnlLocalClock.SuspendLayout()
        Me.pnlUTCclock.SuspendLayout()
        Me.pnlWorldClock2.SuspendLayout()
        Me.pnlWorldClock1.SuspendLayout()
        Me.pnlWorldClock3.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlLocalClock
        '
        Me.pnlLocalClock.BackColor = System.Drawing.SystemColors.Control
        Me.pnlLocalClock.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlLocalClock.Controls.Add(Me.lblLocalName)
        Me.pnlLocalClock.Controls.Add(Me.lblLocalTime)
        Me.pnlLocalClock.Location = New System.Drawing.Point(8, 8)
        Me.pnlLocalClock.Name = "pnlLocalClock"
        Me.pnlLocalClock.Size = New System.Drawing.Size(184, 44)
        Me.pnlLocalClock.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.pnlLocalClock, "Right-Click to Change Settings")
        '
        'lblLocalName
        '
        Me.lblLocalName.BackColor = System.Drawing.Color.Transparent
        Me.lblLocalName.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLocalName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLocalName.Location = New System.Drawing.Point(0, 0)
        Me.lblLocalName.Name = "lblLocalName"
        Me.lblLocalName.Size = New System.Drawing.Size(180, 18)
        Me.lblLocalName.TabIndex = 1
        Me.lblLocalName.Text = "Local Time Zone Name"
        Me.lblLocalName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblLocalName, "Right-Click to Change Settings")
        '
        'lblLocalTime
        '
        Me.lblLocalTime.BackColor = System.Drawing.Color.Transparent
        Me.lblLocalTime.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLocalTime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLocalTime.Location = New System.Drawing.Point(0, 18)
        Me.lblLocalTime.Name = "lblLocalTime"
        Me.lblLocalTime.Size = New System.Drawing.Size(180, 20)
        Me.lblLocalTime.TabIndex = 0
        Me.lblLocalTime.Text = "dd-MMM-yyyy hh:mm:ss AM"
        Me.lblLocalTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblLocalTime, "Right-Click to Change Settings")
        '
        'pnlUTCclock
        '
        Me.pnlUTCclock.BackColor = System.Drawing.SystemColors.Control
        Me.pnlUTCclock.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlUTCclock.Controls.Add(Me.lblUTCname)
        Me.pnlUTCclock.Controls.Add(Me.lblUTCtime)
        Me.pnlUTCclock.Location = New System.Drawing.Point(8, 60)
        Me.pnlUTCclock.Name = "pnlUTCclock"
        Me.pnlUTCclock.Size = New System.Drawing.Size(184, 44)
        Me.pnlUTCclock.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.pnlUTCclock, "Right-Click to Change Settings")
        '
        'lblUTCname
        '
        Me.lblUTCname.BackColor = System.Drawing.Color.Transparent
        Me.lblUTCname.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUTCname.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUTCname.Location = New System.Drawing.Point(0, 0)
        Me.lblUTCname.Name = "lblUTCname"
        Me.lblUTCname.Size = New System.Drawing.Size(180, 18)
        Me.lblUTCname.TabIndex = 1
        Me.lblUTCname.Text = "UTC Time Zone Name"
        Me.lblUTCname.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblUTCname, "Right-Click to Change Settings")
        '
        'lblUTCtime
        '
        Me.lblUTCtime.BackColor = System.Drawing.Color.Transparent
        Me.lblUTCtime.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUTCtime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUTCtime.Location = New System.Drawing.Point(0, 18)
        Me.lblUTCtime.Name = "lblUTCtime"
        Me.lblUTCtime.Size = New System.Drawing.Size(180, 20)
        Me.lblUTCtime.TabIndex = 0
        Me.lblUTCtime.Text = "dd-MMM-yyyy hh:mm:ss AM"
        Me.lblUTCtime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblUTCtime, "Right-Click to Change Settings")
        '
        'pnlWorldClock2
        '
        Me.pnlWorldClock2.BackColor = System.Drawing.SystemColors.Control
        Me.pnlWorldClock2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlWorldClock2.Controls.Add(Me.lblWorld2Name)
        Me.pnlWorldClock2.Controls.Add(Me.lblWorld2Time)
        Me.pnlWorldClock2.Location = New System.Drawing.Point(8, 164)
        Me.pnlWorldClock2.Name = "pnlWorldClock2"
        Me.pnlWorldClock2.Size = New System.Drawing.Size(184, 44)
        Me.pnlWorldClock2.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.pnlWorldClock2, "Right-Click to Change Settings")
        '
        'lblWorld2Name
        '
        Me.lblWorld2Name.BackColor = System.Drawing.Color.Transparent
        Me.lblWorld2Name.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWorld2Name.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWorld2Name.Location = New System.Drawing.Point(0, 0)
        Me.lblWorld2Name.Name = "lblWorld2Name"
        Me.lblWorld2Name.Size = New System.Drawing.Size(180, 18)
        Me.lblWorld2Name.TabIndex = 1
        Me.lblWorld2Name.Text = "World Time Zone #2 Name"
        Me.lblWorld2Name.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblWorld2Name, "Right-Click to Change Settings")
        '
        'lblWorld2Time
        '
        Me.lblWorld2Time.BackColor = System.Drawing.Color.Transparent
        Me.lblWorld2Time.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWorld2Time.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWorld2Time.Location = New System.Drawing.Point(0, 18)
        Me.lblWorld2Time.Name = "lblWorld2Time"
        Me.lblWorld2Time.Size = New System.Drawing.Size(180, 20)
        Me.lblWorld2Time.TabIndex = 0
        Me.lblWorld2Time.Text = "dd-MMM-yyyy hh:mm:ss AM"
        Me.lblWorld2Time.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblWorld2Time, "Right-Click to Change Settings")
        '
        'pnlWorldClock1
        '
        Me.pnlWorldClock1.BackColor = System.Drawing.SystemColors.Control
        Me.pnlWorldClock1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlWorldClock1.Controls.Add(Me.lblWorld1Name)
        Me.pnlWorldClock1.Controls.Add(Me.lblWorld1Time)
        Me.pnlWorldClock1.Location = New System.Drawing.Point(8, 112)
        Me.pnlWorldClock1.Name = "pnlWorldClock1"
        Me.pnlWorldClock1.Size = New System.Drawing.Size(184, 44)
        Me.pnlWorldClock1.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.pnlWorldClock1, "Right-Click to Change Settings")
        '
        'lblWorld1Name
        '
        Me.lblWorld1Name.BackColor = System.Drawing.Color.Transparent
        Me.lblWorld1Name.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWorld1Name.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWorld1Name.Location = New System.Drawing.Point(0, 0)
        Me.lblWorld1Name.Name = "lblWorld1Name"
        Me.lblWorld1Name.Size = New System.Drawing.Size(180, 18)
        Me.lblWorld1Name.TabIndex = 1
        Me.lblWorld1Name.Text = "World Time Zone #1 Name"
        Me.lblWorld1Name.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblWorld1Name, "Right-Click to Change Settings")
        '
        'lblWorld1Time
        '
        Me.lblWorld1Time.BackColor = System.Drawing.Color.Transparent
        Me.lblWorld1Time.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWorld1Time.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWorld1Time.Location = New System.Drawing.Point(0, 18)
        Me.lblWorld1Time.Name = "lblWorld1Time"
        Me.lblWorld1Time.Size = New System.Drawing.Size(180, 20)
        Me.lblWorld1Time.TabIndex = 0
        Me.lblWorld1Time.Text = "dd-MMM-yyyy hh:mm:ss AM"
        Me.lblWorld1Time.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblWorld1Time, "Right-Click to Change Settings")
        '
        'pnlWorldClock3
        '
        Me.pnlWorldClock3.BackColor = System.Drawing.SystemColors.Control
        Me.pnlWorldClock3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlWorldClock3.Controls.Add(Me.lblWorld3Name)
        Me.pnlWorldClock3.Controls.Add(Me.lblWorld3Time)
        Me.pnlWorldClock3.Location = New System.Drawing.Point(8, 216)
        Me.pnlWorldClock3.Name = "pnlWorldClock3"
        Me.pnlWorldClock3.Size = New System.Drawing.Size(184, 44)
        Me.pnlWorldClock3.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.pnlWorldClock3, "Right-Click to Change Settings")
        '
        'lblWorld3Name
        '
        Me.lblWorld3Name.BackColor = System.Drawing.Color.Transparent
        Me.lblWorld3Name.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWorld3Name.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWorld3Name.Location = New System.Drawing.Point(0, 0)
        Me.lblWorld3Name.Name = "lblWorld3Name"
        Me.lblWorld3Name.Size = New System.Drawing.Size(180, 18)
        Me.lblWorld3Name.TabIndex = 1
        Me.lblWorld3Name.Text = "World Time Zone #3 Name"
        Me.lblWorld3Name.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblWorld3Name, "Right-Click to Change Settings")
        '
        'lblWorld3Time
        '
        Me.lblWorld3Time.BackColor = System.Drawing.Color.Transparent
        Me.lblWorld3Time.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWorld3Time.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWorld3Time.Location = New System.Drawing.Point(0, 18)
        Me.lblWorld3Time.Name = "lblWorld3Time"
        Me.lblWorld3Time.Size = New System.Drawing.Size(180, 20)
        Me.lblWorld3Time.TabIndex = 0
        Me.lblWorld3Time.Text = "dd-MMM-yyyy hh:mm:ss AM"
        Me.lblWorld3Time.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblWorld3Time, "Right-Click to Change Settings")
        '
        'tmrClock
        '
        '
        'frmClock
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(200, 268)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlWorldClock3)
        Me.Controls.Add(Me.pnlWorldClock2)
        Me.Controls.Add(Me.pnlWorldClock1)
        Me.Controls.Add(Me.pnlUTCclock)
        Me.Controls.Add(Me.pnlLocalClock)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmClock"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.ToolTip1.SetToolTip(Me, "Right-Click to Change Settings")
        Me.TransparencyKey = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pnlLocalClock.ResumeLayout(False)
        Me.pnlUTCclock.ResumeLayout(False)
        Me.pnlWorldClock2.ResumeLayout(False)
        Me.pnlWorldClock1.ResumeLayout(False)
        Me.pnlWorldClock3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlLocalClock As System.Windows.Forms.Panel
    Friend WithEvents lblLocalName As System.Windows.Forms.Label
    Friend WithEvents lblLocalTime As System.Windows.Forms.Label
    Friend WithEvents pnlUTCclock As System.Windows.Forms.Panel
    Friend WithEvents lblUTCtime As System.Windows.Forms.Label
    Friend WithEvents lblUTCname As System.Windows.Forms.Label
    Friend WithEvents pnlWorldClock2 As System.Windows.Forms.Panel
    Friend WithEvents lblWorld2Name As System.Windows.Forms.Label
    Friend WithEvents lblWorld2Time As System.Windows.Forms.Label
    Friend WithEvents pnlWorldClock1 As System.Windows.Forms.Panel
    Friend WithEvents lblWorld1Name As System.Windows.Forms.Label
    Friend WithEvents lblWorld1Time As System.Windows.Forms.Label
    Friend WithEvents pnlWorldClock3 As System.Windows.Forms.Panel
    Friend WithEvents lblWorld3Name As System.Windows.Forms.Label
    Friend WithEvents lblWorld3Time As System.Windows.Forms.Label
    Friend WithEvents tmrClock As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

End Class
