Imports System.Net.Sockets

''' <summary>
''' Each test drives the forms through their buttons and then checks the module variables and
''' controls they left behind, so the tests share state and run one at a time.
''' </summary>
Public Class DialogTests

    <Fact>
    Sub StartShowsTheInstrumentsAndLogsOnDisk()
        Dim dir = NewConfig()
        WriteSettings(1, 0, {{"QD-1", "37-681-01"}, {"QD-2", "37-999-01"}})
        Directory.CreateDirectory(Path.Combine(dir, "QD-1"))
        ' The file follows SaveSystemLog's layout: a count, then type, date, time, user, text and
        ' OLE date for each entry. The fraction 0.3541666667 of a day is 8.5 hours, matching
        ' 08:30:00, and 0.375 is 09:00.
        File.WriteAllLines(Path.Combine(dir, "QD-1", "system.log"), {"2",
            "5", "01/12/26", "08:30:00", "ADMIN", "Saved, twice", " 46357.3541666667",
            "8", "02/12/26", "09:00:00", "USER1", "Password changed", " 46358.375"})
        Dim main = StartMain()

        Assert.Equal({" QD-1", " QD-2"}, main.comboSerialNo.Items.Cast(Of String))
        Assert.Equal(2, main.listview.Items.Count)
        Assert.Equal({"01/12/26", "08:30:00", "Data Saved", "ADMIN", "Saved, twice"}, main.listview.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))
        ' Software 37-681 makes instrumentAge return 0, the old table, where 8 is
        ' LOGENTRY_OLD_SECURITY and 5 is LOGENTRY_OLD_APPSAVE.
        Assert.Equal("Security", main.listview.Items(1).SubItems(2).Text)
        ' The event count is the 2 on the file's first line.
        Assert.Equal("2 events.", main.labSysLogNoOf.Text)
        main.Hide()
    End Sub

    <Fact>
    Sub SerialSettingsOkStoresThemAndCancelLeavesThem()
        NewConfig()
        Dim main = StartMain()
        Dim shown As String = Nothing
        ' Each Later handler is set up before the click that opens its dialog, because that click
        ' returns only once the dialog has closed.
        Later(Of frmSettings)(Sub(settings)
                                  Later(Of frmSerial)(Sub(serial)
                                                          serial.updownPort.Value = 3
                                                          serial.comboBaud.SelectedItem = "19200"
                                                          ' frmSerial stores 7 Bit EP as Parity.Even and 8 Bit
                                                          ' NP as Parity.None.
                                                          serial.opt7BitEP.Checked = True
                                                          serial.butOk.PerformClick()
                                                      End Sub)
                                  settings.butSerial.PerformClick()
                                  shown = settings.labPort.Text & settings.labConfig.Text
                                  Later(Of frmSerial)(Sub(serial)
                                                          serial.updownPort.Value = 5
                                                          serial.opt8BitNP.Checked = True
                                                          serial.butCancel.PerformClick()
                                                      End Sub)
                                  settings.butSerial.PerformClick()
                                  settings.butOk.PerformClick()
                              End Sub)
        main.butSettings.PerformClick()

        Assert.Equal(" COM3: 19200, 7 Bit EP", shown)
        ' commsbaud is an Integer, so the combo text "19200" is converted when OK stores it.
        Assert.Equal({3, 19200}, {commsport, commsbaud})
        Assert.Equal(IO.Ports.Parity.Even, commsparity)

        ' what the serial dialog stored goes back when Settings is cancelled
        Later(Of frmSettings)(Sub(settings)
                                  Later(Of frmSerial)(Sub(serial)
                                                          serial.updownPort.Value = 7
                                                          serial.comboBaud.SelectedItem = "4800"
                                                          serial.opt8BitNP.Checked = True
                                                          serial.butOk.PerformClick()
                                                      End Sub)
                                  settings.butSerial.PerformClick()
                                  settings.butCancel.PerformClick()
                              End Sub)
        main.butSettings.PerformClick()
        Assert.Equal({3, 19200}, {commsport, commsbaud})
        Assert.Equal(IO.Ports.Parity.Even, commsparity)
        main.Hide()
    End Sub

    <Fact>
    Sub InformationShowsTitleAndVersion()
        NewConfig()
        Dim main = StartMain()
        Dim text As String = Nothing
        Later(Of frmAbout)(Sub(about)
                               text = about.labTitle.Text & " " & about.labVersion.Text
                               about.butOk.PerformClick()
                           End Sub)
        main.butInfo.PerformClick()

        ' The title and all four version parts, joined as frmAbout builds them.
        Assert.Equal("quadefen Version 1.0.0.0", text)
        main.Hide()
    End Sub

    <Fact>
    Sub DownloadWithNoLogTickedIsRefusedAndSendsNothing()
        NewConfig()
        ' New String(-1, 1) {} is an empty two-column table, so the settings list no instruments.
        WriteSettings(1, 1, New String(-1, 1) {}, "127.0.0.1")
        ' Listening on port 23 of the loopback lets the test see any connection attempt. Pending
        ' stays false because butDownload returns before CommsOpenPort when no log is ticked.
        Dim listener As New TcpListener(System.Net.IPAddress.Loopback, 23)
        listener.Start()
        Dim main = StartMain()
        Later(Of frmDownload)(Sub(download)
                                  download.chkSystemLog.Checked = False
                                  download.chkResultLog.Checked = False
                                  ' The OK press is arranged before the click, since the refusal's
                                  ' MsgBox blocks until it is answered.
                                  Press("OK")
                                  download.butDownload.PerformClick()
                                  download.butClose.PerformClick()
                              End Sub)
        main.butUpload.PerformClick()

        Assert.False(listener.Pending())
        listener.Stop()
        ' With nothing downloaded, changed stays False and no instrument is added.
        Assert.False(changed)
        Assert.Equal(0, noofinstr)
        main.Hide()
    End Sub

End Class
