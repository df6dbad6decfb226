''' <summary>The stand-in instrument, started on 127.0.0.1:23 with a copy of its sample data.</summary>
Public Class StandIn
    Implements IDisposable

    ''' <summary>
    ''' Temp file the instrument runs on; tests append lines to it to give the instrument new
    ''' entries to report.
    ''' </summary>
    Public ReadOnly DataFile As String = Path.GetTempFileName()
    Private ReadOnly instrument As Process

    ''' <summary>
    ''' xUnit builds this once for the DownloadTests class and disposes it after the class's last
    ''' test, so every test there talks to the same process.
    ''' </summary>
    Public Sub New()
        ' Overwrite must be True because GetTempFileName has already created the file.
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "sample.txt"), DataFile, True)
        ' Output must be redirected, which needs UseShellExecute False, so the next line can wait
        ' on it; each path is quoted so that spaces in it survive.
        instrument = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "instrument.exe") & """ """ & DataFile & """ 23") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' Blocks until the process prints its first line and throws that line away, so no test
        ' runs before that point.
        instrument.StandardOutput.ReadLine()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        instrument.Kill()
    End Sub
End Class

Public Class DownloadTests
    Implements IClassFixture(Of StandIn)

    Private ReadOnly standin As StandIn

    Public Sub New(ByVal standin As StandIn)
        Me.standin = standin
    End Sub

    ' Presses Download once on the dialog the main window opens, then Close.
    Private Sub Download(ByVal main As frmMain)
        ' Queued before the click because PerformClick opens the dialog modally and returns only
        ' once Close ends it; the timer acts from inside that modal loop.
        Later(Of frmDownload)(Sub(dialog)
                                  dialog.butDownload.PerformClick()
                                  dialog.butClose.PerformClick()
                              End Sub)
        ' Here butUpload is the button that opens frmDownload.
        main.butUpload.PerformClick()
    End Sub

    <Fact>
    Sub DownloadStoresBothLogsAndAppendsOnlyNewEntries()
        Dim dir = NewConfig()
        ' No instruments (an array of zero rows), so the download has to add the first one.
        WriteSettings(1, 1, New String(-1, 1) {}, "127.0.0.1")
        Dim main = StartMain()
        Download(main)

        Assert.True(changed)
        Assert.Equal({"QD-1001", "37-681-01"}, {instrserial(0), instrsoftware(0)})
        Assert.Equal({6, 3}, {syslognoof(0), resultnoof(0)})
        Assert.Equal(New Date(2026, 12, 3, 10, 16, 0), syslog(0, 5).nowtime)
        Assert.Equal(New Date(2026, 12, 2, 10, 5, 0), result(0, 1).nowtime)
        Assert.Equal(New Byte() {4, 1}, {result(0, 1).limlo, result(0, 1).limhi})
        Assert.Equal("Firmware 1.04", main.listview.Items(4).SubItems(4).Text)
        Assert.Equal("Last downloaded today at " & Now.ToString("HH:mm") & ".", main.labResultLogUp.Text)
        ' The first line of each stored log file is its entry count.
        Assert.Equal("6", File.ReadLines(Path.Combine(dir, "QD-1001", "system.log")).First().Trim())
        Assert.Equal("3", File.ReadLines(Path.Combine(dir, "QD-1001", "result.log")).First().Trim())

        ' The instrument's data is unchanged, so a second download must not add duplicates.
        Download(main)
        Assert.Equal({6, 3}, {syslognoof(0), resultnoof(0)})

        ' One more tab-separated system entry in the instrument's data.
        File.AppendAllLines(standin.DataFile, {"S" & vbTab & "3" & vbTab & "04/12/26" & vbTab & "07:00:00" & vbTab & "USER2" & vbTab & "Lamp failure"})
        Download(main)
        Assert.Equal({7, 3}, {syslognoof(0), resultnoof(0)})
        ' Index 6 is one past the six earlier entries, so the new entry is appended after them.
        Assert.Equal("Lamp failure", syslog(0, 6).text)
        main.Hide()
    End Sub

    <Fact>
    Sub DownloadFromAnAddressWithNothingListeningStoresNothing()
        NewConfig()
        WriteSettings(1, 1, New String(-1, 1) {}, "127.0.0.2")
        Dim main = StartMain()
        ' Answers a message box shown during the download by pressing OK.
        Press("OK")
        Download(main)

        Assert.False(changed)
        Assert.Equal(0, noofinstr)
        main.Hide()
    End Sub

    ' An instrument on 127.0.0.3 that answers the first command with a line cut short, then
    ' stays silent for the given time and closes the connection.
    Private Shared Sub CutShort(ByVal silence As Integer)
        Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Parse("127.0.0.3"), 23)
        listener.Start()
        Dim peer As New Threading.Thread(Sub()
                                             Using client = listener.AcceptTcpClient()
                                                 ' Stops listening once a client has connected, which
                                                 ' frees the endpoint so the next round of the loop
                                                 ' can bind it again.
                                                 listener.Stop()
                                                 ' Waits for the first command's bytes, up to two,
                                                 ' before answering.
                                                 client.GetStream().Read(New Byte(1) {}, 0, 2)
                                                 ' Sends four characters with no line end.
                                                 client.GetStream().Write(Text.Encoding.ASCII.GetBytes("QD-9"), 0, 4)
                                                 ' A silence of 0 closes the connection at once;
                                                 ' otherwise the connection stays open and quiet
                                                 ' until the sleep ends and Using disposes the
                                                 ' client.
                                                 Threading.Thread.Sleep(silence)
                                             End Using
                                         End Sub) With {.IsBackground = True}
        peer.Start()
    End Sub

    <Fact>
    Sub DownloadOfALineCutShortTimesOutAndStoresNothing()
        NewConfig()
        WriteSettings(1, 1, New String(-1, 1) {}, "127.0.0.3")
        Dim main = StartMain()
        ' the connection closed in the middle of the line, then one left open and silent
        For Each silence In {0, 20000}
            CutShort(silence)
            Dim said As Boolean
            ' Accepts only forms from outside the program's assembly, such as a message box, and
            ' records that one appeared.
            Later(Of Form)(Sub(f)
                               said = True
                               FindButton(f, "OK").PerformClick()
                           End Sub, Function(f) f.GetType.Assembly IsNot GetType(frmMain).Assembly)
            Download(main)

            Assert.True(said)
            Assert.False(changed)
            Assert.Equal(0, noofinstr)
        Next
        main.Hide()
    End Sub

End Class
