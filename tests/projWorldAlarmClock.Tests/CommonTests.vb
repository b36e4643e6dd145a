''' <summary>
''' Covers three helpers that need no clock window: parsing relative time strings, writing a text
''' file, and a reachability check against a local HTTP listener.
''' </summary>
Public Class CommonTests

    <Fact>
    Public Sub RelativeTime_InTheDocumentedForms_IsAnOffsetFromTheZeroDate()
        Dim Zero As Date = Date.FromOADate(0)
        ' "3D12H4N" is 3 days, 12 hours and 4 minutes after the OLE zero date, with N standing for
        ' minutes.
        Assert.Equal(Zero.AddDays(3).AddHours(12).AddMinutes(4), GetTimeFromString("3D12H4N"))
        ' Parts may also be separated by commas, and Y adds years.
        Assert.Equal(Zero.AddYears(1).AddDays(13).AddMinutes(15), GetTimeFromString("1Y,13D,15N"))
    End Sub

    <Fact>
    Public Sub TextFile_WithAPlainName_IsWrittenInTheCurrentFolder()
        Dim Name As String = Guid.NewGuid().ToString("N") & ".txt"
        Try
            ' A name without a folder resolves against the current directory; Finally deletes the
            ' file either way.
            Assert.True(WriteTextFile(Name, "Tea", True))
            Assert.Equal("Tea", IO.File.ReadAllText(Name))
        Finally
            IO.File.Delete(Name)
        End Try
    End Sub

    <Fact>
    Public Sub WebSite_ThatAnswers_IsAvailable_AgainAndAgain()
        Dim Url As String = "http://localhost:" & New Random().Next(20000, 40000) & "/"
        Dim Listener As New Net.HttpListener()
        Listener.Prefixes.Add(Url)
        Listener.Start()
        Dim Server As New Threading.Thread(Sub()
                                               Try
                                                   Do
                                                       ' Every request gets the same three-byte body and a
                                                       ' closed response.
                                                       Dim Answer As Net.HttpListenerResponse = Listener.GetContext().Response
                                                       Answer.OutputStream.Write({60, 112, 62}, 0, 3)
                                                       Answer.Close()
                                                   Loop
                                               Catch ex As Net.HttpListenerException
                                               End Try
                                           End Sub) With {.IsBackground = True}
        Server.Start()
        Try
            For i As Integer = 1 To 3
                Dim ErrMsg As String = ""
                ' Three calls in a row must each succeed; ErrMsg becomes the assertion message
                ' when one fails.
                Assert.True(WebSiteIsAvailable(Url, ErrMsg), ErrMsg)
            Next
        Finally
            Listener.Stop()
        End Try
    End Sub

End Class
