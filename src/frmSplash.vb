Public Class frmSplash

    Private DisplaySeconds As Single

    ''' <summary>
    ''' Shows the program's name, version, credit and copyright for the given seconds, on top when
    ''' asked and modal only when asked, and returns once that time is up.
    ''' </summary>
    Public Sub Display(ByVal AppName As String, ByVal AppVersion As String, ByVal Credit As String, ByVal Copyright As String, _
            ByVal Seconds As Single, ByVal Modal As Boolean, ByVal OnTop As Boolean)
        lblName.Text = AppName
        lblVersion.Text = "Version " & AppVersion
        lblCredit.Text = Credit
        lblCopyright.Text = Copyright
        Me.TopMost = OnTop
        DisplaySeconds = Seconds
        If Modal Then
            Me.ShowDialog()
        Else
            Me.Show()
            TimeDelay(DisplaySeconds)
        End If
    End Sub

    Private Sub frmSplash_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        'A modal splash closes itself when its time is up
        If Me.Modal Then
            TimeDelay(DisplaySeconds)
            Me.Close()
        End If
    End Sub

End Class
