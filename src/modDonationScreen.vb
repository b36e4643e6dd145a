' Decides whether to show a donation dialog and opens a donation web page. DisplayDonationScreen
' consults a per-user registry value unless told to skip it. GoToDonationPage launches the page,
' then blocks until no process window title matches the title pattern, which Option Compare Text
' makes case-insensitive.
Option Compare Text
Module modDonationScreen
    Public DisplayDonationCheckBox As Boolean = True
    Public DonationsEnabled As Boolean = True

    Public ReadOnly Property DonationPageURL As String
        Get
            Return "http://northwind-consulting.example/fabrikam/donate.htm"
        End Get
    End Property

    ''' <summary>
    ''' Each * in this Like pattern matches any run of characters, so text before or after these
    ''' words in a window title still matches.
    ''' </summary>
    Public ReadOnly Property DonationPageTitle As String
        Get
            Return "*Fabrikam*Apps*Donation*Page*"
        End Get
    End Property


    Public ReadOnly Property DonationKeyName As String
        Get
            Return "HKEY_CURRENT_USER\Software\Northwind Labs\" & MyName
        End Get
    End Property

    Public ReadOnly Property DonationKeyValue As String
        Get
            Return "DisplayDonationScreen"
        End Get
    End Property

    Public Sub DisplayDonationScreen(Optional ByVal CheckRegistry As Boolean = True, Optional ByVal DisplayCheckBox As Boolean = True)
        Dim Display As Boolean
        Try
            If DonationsEnabled Then
                Dim KeyValueData As String = ""
                DisplayDonationCheckBox = DisplayCheckBox
                If CheckRegistry Then
                    ' A missing value defaults to the text of True, so the dialog shows until the
                    ' value is set otherwise.
                    GetRegistryKeyValue(DonationKeyName, DonationKeyValue, KeyValueData, CStr(True), "")
                    Display = IsTrue(KeyValueData)
                Else
                    Display = True
                End If
                If Display Then
                    frmDonate.ShowDialog()
                End If
            End If
        Catch ex As Exception
            ' Any failure here is treated as fatal: it is logged and the program is aborted.
            LogException(ex, True)
            AbortProgram = True
            ExitProgram(False)
        End Try
    End Sub

    Public Sub GoToDonationPage()
        Try
            Dim Page As Process = Process.Start(DonationPageURL)
            ' Waits five seconds for the browser window to appear; without it, the first scan
            ' could find no match and return at once.
            System.Threading.Thread.Sleep(5000)
            Dim Processes() As Process
            Dim DonationPageWasOpened As Boolean = False
            ' Polls with no pause until no matching window remains.
            Do
                Processes = Process.GetProcesses
                DonationPageWasOpened = False
                For Each Page In Processes
                    If Page.MainWindowTitle Like DonationPageTitle Then
                        DonationPageWasOpened = True
                        Exit For
                    End If
                Next
            Loop While DonationPageWasOpened
        Catch ex As Exception
            MsgBox("An error occurred while trying to open the Fabrikam Apps Donation Page." & ControlChars.NewLine & ControlChars.NewLine & ex.Message, MsgBoxStyle.Critical, "BROWSER ERROR!")
        End Try
    End Sub

End Module
