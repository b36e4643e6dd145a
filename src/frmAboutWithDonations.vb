Public Class frmAboutWithDonations

    ''' <summary>
    ''' Shows the program facts that InitializeProgramInfo gathered.
    ''' </summary>
    Private Sub frmAboutWithDonations_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim Info As String
        Dim AddressLine As String

        ' The product name is used when it is set, and the title otherwise. The choice also sets
        ' the window caption.
        If MyProductName <> "" Then
            Info = MyProductName
        Else
            Info = MyTitle
        End If
        Me.Text = "About " & Info
        Info = Info & vbCrLf & "Version " & MyVersion & " (" & MyReleaseDate & ")" & vbCrLf & MyCopyright & vbCrLf & vbCrLf & _
               MyDescription & vbCrLf & vbCrLf & MyCompany & vbCrLf & MyAuthor
        For Each AddressLine In MyAddress
            ' Empty address entries are skipped, so they leave no blank lines in the text.
            If AddressLine <> "" Then Info = Info & vbCrLf & AddressLine
        Next
        Info = Info & vbCrLf & MyPhone & vbCrLf & MyWeb
        lblInfo.Text = Info
    End Sub

    Private Sub btnDonate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDonate.Click
        DisplayDonationScreen(False, False)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

End Class
