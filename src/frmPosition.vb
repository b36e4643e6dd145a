Option Explicit On
Option Strict On
Option Infer Off

Public Class frmPosition

    Public Property IsClock As Boolean

    ''' <summary>
    ''' Runs each time the window opens, so it starts at the saved spot; a drag stays until it closes.
    ''' </summary>
    Private Sub frmPosition_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        If IsClock Then
            Me.Size = GetClockDisplaySize(ClockSize, DisplayArrangement, NrClocks())
            Me.Location = ClockPosition
        Else
            Dim ti As strucTimerSizeInfo = GetTimerSizeInfo(TimerSize)
            Me.Size = New Size(ti.PanelW, ti.PanelH)
            Me.Location = TimerPosition
        End If
    End Sub

    ''' <summary>
    ''' Only closing stores the new spot.
    ''' </summary>
    Private Sub frmPosition_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If IsClock Then
            ClockPosition = Me.Location
        Else
            TimerPosition = Me.Location
        End If
    End Sub
End Class
