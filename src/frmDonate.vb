''' <summary>
''' Donation screen: the button opens the donation page, and the checkbox saves to the registry
''' whether this screen shows again.
''' </summary>
Public Class frmDonate

    Private Sub frmDonate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The checkbox is shown only when DisplayDonationCheckBox is True.
        chkDontShow.Visible = DisplayDonationCheckBox
    End Sub

    Private Sub btnDonate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDonate.Click
        GoToDonationPage()
    End Sub

    ''' <summary>
    ''' The stored value is the inverted Boolean as text, so a ticked box writes "False".
    ''' </summary>
    Private Sub chkDontShow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDontShow.CheckedChanged
        'A ticked box turns the screen off at the next start
        SetRegistryKeyValue(DonationKeyName, DonationKeyValue, CStr(Not chkDontShow.Checked))
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
