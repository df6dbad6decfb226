''' <summary>The main window's jobs, each through frmMain and its dialogs as the program joins them.</summary>
Public Class MainTests

    ''' <summary>
    ''' Texts at one subitem index across all rows, in the order the list shows them.
    ''' </summary>
    Private Shared Function Column(ByVal main As frmMain, ByVal index As Integer) As IEnumerable(Of String)
        Return Rows(main).Select(Function(r) r(index))
    End Function

    ''' <summary>
    ''' Header texts of the columns the list has now, so hidden columns are absent.
    ''' </summary>
    Private Shared Function Headers(ByVal main As frmMain) As IEnumerable(Of String)
        Return main.listview.Columns.Cast(Of ColumnHeader).Select(Function(c) c.Text)
    End Function

    <Fact>
    Sub ChoosingAnInstrumentShowsItsLogWithItsOwnTypeNames()
        Dim main = StartWithLogs()
        ' Column 2 is Type: QD-1's entry types 1, 5 and 7 are named for the old instrument.
        Assert.Equal({"Calibration", "Data Saved", "Information"}, Column(main, 2))

        ' Selecting QD-2 redraws the list, and the same codes 5 and 7 now read Information and
        ' File Saved.
        main.comboSerialNo.SelectedIndex = 1
        Assert.Equal({"Calibration", "Information", "File Saved"}, Column(main, 2))
        Assert.Equal({"USER0", "USER1", "USER2"}, Column(main, 3))
        ' WriteSettings stamps each last download at this time yesterday.
        Assert.StartsWith("Last downloaded yesterday at ", main.labLastSysLogUp.Text)
        main.Hide()
    End Sub

    <Fact>
    Sub SwitchingViewShowsTheReadingLogWithLimitsAndReadings()
        Dim main = StartWithLogs()
        main.optResultLog.Checked = True

        Assert.Equal({"Date", "Time", "Batch", "Op.", "Limits", "Reading", "Stability", "Temp.", "OD", "Config", "pix", "linpix", "ns", "linri"}, Headers(main))
        ' The first result has limhi and limlo of zero and shows OK; the second, with limhi 1 and
        ' limlo 4, shows the failure text.
        Assert.Equal({"OK", "Fail - R+/To/O-"}, Column(main, 4))
        ' Readings 12.345 and 13.345 with numformat 35 round to two decimals and are padded to
        ' seven characters.
        Assert.Equal({"  12.35", "  13.35"}, Column(main, 5))
        ' Built from the profile name, scale and tc plus temp(4), the last of the five
        ' temperatures that StartWithLogs set.
        Assert.Equal({"Sugar  (ISS 2s 20.4)", "Sugar  (ISS 2s 20.4)"}, Column(main, 9))
        Assert.Equal("2 results.", main.labResultNoOf.Text)

        main.optSystemLog.Checked = True
        ' Back on the system log, the Text column returns as the last header.
        Assert.Equal("Text", Headers(main).Last())
        main.Hide()
    End Sub

    <Fact>
    Sub SortOrderNewestFirstIsKeptForItsViewOnly()
        Dim main = StartWithLogs()
        ' Index 1 puts the newest entry first.
        main.comboSortOrder.SelectedIndex = 1
        Assert.Equal({"Event 2", "Event 1", "Event 0"}, Column(main, 4))

        main.optResultLog.Checked = True
        ' The reading log keeps its own order, still at index 0, oldest first.
        Assert.Equal(0, main.comboSortOrder.SelectedIndex)
        Assert.Equal({"B0", "B1"}, Column(main, 2))

        main.optSystemLog.Checked = True
        ' Switching back restores the system view's own choice.
        Assert.Equal(1, main.comboSortOrder.SelectedIndex)
        main.Hide()
    End Sub

    <Fact>
    Sub FilterShowsTodayOnlyThenTheDaysBetweenTwoDates()
        Dim main = StartWithLogs()
        Later(Of frmFilter)(Sub(f)
                                f.optToday.Checked = True
                                f.butOk.PerformClick()
                            End Sub)
        main.butFilter.PerformClick()
        ' Only the entry stamped today, Event 2, passes the filter.
        Assert.Equal({"Event 2"}, Column(main, 4))
        Assert.Equal(" Today's only", main.labFilter.Text)

        ' a start picked at 14:00 still takes in that whole day
        Later(Of frmFilter)(Sub(f)
                                f.optBetween.Checked = True
                                ' QD-1's entry from two days ago is at 08:00, before this 14:00
                                ' start, yet it is kept.
                                f.DTPickerStart.Value = Today.AddDays(-2).AddHours(14)
                                ' The end is yesterday at midnight, yet yesterday's 08:00 entry is
                                ' kept, so the whole end day counts too.
                                f.DTPickerEnd.Value = Today.AddDays(-1)
                                f.butOk.PerformClick()
                            End Sub)
        main.butFilter.PerformClick()
        ' Today's entry falls after the end day and drops out.
        Assert.Equal({"Event 0", "Event 1"}, Column(main, 4))
        Assert.Equal(" Between...", main.labFilter.Text)
        main.Hide()
    End Sub

    <Fact>
    Sub FilterHidesTheEventTypesUntickedInTheOldInstrumentsTable()
        Dim main = StartWithLogs()
        Dim oldTableShown As Boolean
        Later(Of frmFilter)(Sub(f)
                                ' QD-1 is the old instrument, so the filter dialog shows its table
                                ' of old event types.
                                oldTableShown = f.picSysLogOld.Visible
                                f.chkOldDataSaved.Checked = False
                                f.butOk.PerformClick()
                            End Sub)
        main.butFilter.PerformClick()

        Assert.True(oldTableShown)
        ' Unticking Data Saved hides the type-5 entry.
        Assert.Equal({"Calibration", "Information"}, Column(main, 2))
        Assert.Equal(" Filtered", main.labFilter.Text)
        main.Hide()
    End Sub

    <Fact>
    Sub FilterOpensOnAFirstStartWithNoInstrument()
        ' The program starts with no instruments at all.
        NewConfig()
        Dim main = StartMain()
        Later(Of frmFilter)(Sub(f)
                                f.optToday.Checked = True
                                f.butOk.PerformClick()
                            End Sub)
        main.butFilter.PerformClick()

        ' The filter choice is stored even with no instrument loaded.
        Assert.Equal(1, filtertype(1))
        Assert.Equal(" Today's only", main.labFilter.Text)
        main.Hide()
    End Sub

    <Fact>
    Sub FilterRefusesAnEndDateBeforeTheStart()
        Dim main = StartWithLogs()
        Dim stillOpen As Boolean
        Later(Of frmFilter)(Sub(f)
                                f.optBetween.Checked = True
                                f.DTPickerStart.Value = Today
                                f.DTPickerEnd.Value = Today.AddDays(-1)
                                ' Answers the message box that refuses the dates.
                                Press("OK")
                                f.butOk.PerformClick()
                                ' Still visible means OK did not close the dialog.
                                stillOpen = f.Visible
                                f.butCancel.PerformClick()
                            End Sub)
        main.butFilter.PerformClick()

        Assert.True(stillOpen)
        ' The filter is left as it was, so all three entries still show.
        Assert.Equal(0, filtertype(1))
        Assert.Equal(3, main.listview.Items.Count)
        main.Hide()
    End Sub

    <Fact>
    Sub ColumnsHideOneThenDefaultShowsItAgain()
        Dim main = StartWithLogs()
        Later(Of frmColumns)(Sub(f)
                                 ' Hides the Type column.
                                 f.chkType.Checked = False
                                 f.butOk.PerformClick()
                             End Sub)
        main.butColumns.PerformClick()
        Assert.Equal({"Date", "Time", "User", "Text"}, Headers(main))
        ' With Type hidden, User moves to subitem 2, because rows carry only the shown columns.
        Assert.Equal("USER0", Rows(main)(0)(2))
        Assert.Equal(" Some hidden", main.labColumns.Text)

        ' Default then Cancel leaves them as they were when the list is drawn again
        Later(Of frmColumns)(Sub(f)
                                 f.butDefault.PerformClick()
                                 f.butCancel.PerformClick()
                             End Sub)
        main.butColumns.PerformClick()
        ' Switching the view away and back redraws the list from the stored column settings.
        main.optResultLog.Checked = True
        main.optSystemLog.Checked = True
        Assert.Equal({"Date", "Time", "User", "Text"}, Headers(main))

        Later(Of frmColumns)(Sub(f)
                                 f.butDefault.PerformClick()
                                 f.butOk.PerformClick()
                             End Sub)
        main.butColumns.PerformClick()
        ' Default followed by OK brings Type back.
        Assert.Equal({"Date", "Time", "Type", "User", "Text"}, Headers(main))
        Assert.Equal(" All shown", main.labColumns.Text)
        main.Hide()
    End Sub

    <Fact>
    Sub CopyPutsTheSelectedRowsOnTheClipboardAndCtrlAWithHeadings()
        Dim main = StartWithLogs()
        Dim first = Rows(main)(0), last = Rows(main)(2)
        main.listview.Items(0).Selected = True
        main.listview.Items(2).Selected = True
        main.listview.FocusedItem = main.listview.Items(0)
        main.butCopy.PerformClick()
        ' Each field is quoted and tab-separated, each row ends with CRLF, and copied rows are
        ' numbered in copy order, so the third list row gets 2.
        Assert.Equal("""1""" & vbTab & """" & String.Join("""" & vbTab & """", first) & """" & vbCrLf &
                     """2""" & vbTab & """" & String.Join("""" & vbTab & """", last) & """" & vbCrLf, Clipboard.GetText())

        ' Makes the copy start with a heading line.
        copyheadings = 1
        ' Chr(1) and Chr(3) are the key characters of Ctrl+A and Ctrl+C: select everything, then
        ' copy.
        Key(main, "frmMain_KeyPress", New KeyPressEventArgs(Chr(1)))
        Key(main, "frmMain_KeyPress", New KeyPressEventArgs(Chr(3)))
        Dim lines = Clipboard.GetText().Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
        Assert.Equal("""Index""" & vbTab & """Date""" & vbTab & """Time""" & vbTab & """Type""" & vbTab & """User""" & vbTab & """Text""", lines(0))
        ' One heading line and three rows.
        Assert.Equal(4, lines.Length)
        main.Hide()
    End Sub

    ' Saves through the program's save dialog as the given file and type (0 CSV, 1 text).
    Private Shared Sub Export(ByVal main As frmMain, ByVal file As String, ByVal type As Integer)
        Later(Of Form)(Sub(f)
                           ' The save dialog's file-type list is the combo box that holds the text
                           ' filter entry; type 0 or 1 selects CSV or tab text.
                           Find(Of ComboBox)(f, Function(c) c.Items.Contains("Text (Tab delimited) (*.txt)")).SelectedIndex = type
                           ' The file name box is the other combo box of exactly type ComboBox.
                           Find(Of ComboBox)(f, Function(c) c.GetType Is GetType(ComboBox) AndAlso Not c.Items.Contains("Text (Tab delimited) (*.txt)")).Text = file
                           FindButton(f, "Save").PerformClick()
                       End Sub, Function(f) f.Text = "Save As")
        ' Later is queued first because the export click blocks while the save dialog is open.
        main.butExport.PerformClick()
    End Sub

    <Fact>
    Sub ExportWritesTheSelectedRowsAsCsvOrTabText()
        Dim main = StartWithLogs()
        ' A unique folder, so runs cannot see each other's files.
        Dim dir = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(dir)
        main.listview.Items(1).Selected = True
        main.listview.FocusedItem = main.listview.Items(1)
        Dim row = Rows(main)(1)

        Export(main, Path.Combine(dir, "log.csv"), 0)
        ' The CSV file has a heading line, then the one selected row, numbered 1 and
        ' comma-separated.
        Assert.Equal({"""Index"",""Date"",""Time"",""Type"",""User"",""Text""", """1"",""" & String.Join(""",""", row) & """"}, File.ReadAllLines(Path.Combine(dir, "log.csv")))

        Export(main, Path.Combine(dir, "log.txt"), 1)
        Assert.Equal("""1""" & vbTab & """" & String.Join("""" & vbTab & """", row) & """", File.ReadAllLines(Path.Combine(dir, "log.txt"))(1))
        ' exportfiletype(1) now holds the text type that was chosen.
        Assert.Equal(EXPORTTYPE_TXT, exportfiletype(1))
        main.Hide()
    End Sub

    <Fact>
    Sub DeleteUpToADateThenAllRewritesTheLogs()
        Dim main = StartWithLogs()
        Dim dir = Application.UserAppDataPath
        Later(Of frmDelete)(Sub(f)
                                f.optUpto.Checked = True
                                ' Up to today: the entries from two days ago and yesterday go, and
                                ' today's stays.
                                f.DateTimePicker1.Value = Today
                                ' Confirms the deletion prompt.
                                Press("Yes")
                                f.butOk.PerformClick()
                            End Sub)
        main.butDelete.PerformClick()
        Assert.Equal({"Event 2"}, Column(main, 4))
        ' The rewritten system.log now counts one entry.
        Assert.Equal("1", File.ReadLines(Path.Combine(dir, "QD-1", "system.log")).First().Trim())

        main.optResultLog.Checked = True
        Later(Of frmDelete)(Sub(f)
                                f.optAllResults.Checked = True
                                Press("Yes")
                                f.butOk.PerformClick()
                            End Sub)
        main.butDelete.PerformClick()
        Assert.Equal(0, main.listview.Items.Count)
        ' result.log is rewritten with a count of 0, while the system log keeps its one entry.
        Assert.Equal("0", File.ReadLines(Path.Combine(dir, "QD-1", "result.log")).First().Trim())
        Assert.Equal(1, syslognoof(0))
        main.Hide()
    End Sub

    <Fact>
    Sub RemoveArchivesTheInstrumentAndMovesTheNextOneDown()
        Dim main = StartWithLogs()
        ' Yes and OK answer the boxes the removal shows; both wait on timers because the click
        ' blocks.
        Press("Yes")
        Press("OK")
        main.butRemove.PerformClick()

        Assert.Equal(1, noofinstr)
        ' QD-2 moves down into slot 0.
        Assert.Equal({"QD-2", "37-999-01"}, {instrserial(0), instrsoftware(0)})
        ' Each combo entry carries a leading space.
        Assert.Equal({" QD-2"}, main.comboSerialNo.Items.Cast(Of String))
        Assert.Equal({"Calibration", "Information", "File Saved"}, Column(main, 2))
        Assert.False(Directory.Exists(Path.Combine(Application.UserAppDataPath, "QD-1")))
        ' QD-1's folder is kept under a single name ending in _QD-1.
        Assert.Single(Directory.GetDirectories(Application.UserAppDataPath, "*_QD-1"))
        main.Hide()
    End Sub

    <Fact>
    Sub SettingsNetworkModeAndAddressesAddedAndRemovedStayPacked()
        NewConfig()
        Dim main = StartMain()
        Dim listed As String() = Nothing
        Later(Of frmSettings)(Sub(f)
                                  f.optCommsNetwork.Checked = True
                                  For Each address In {"127.0.0.1", "127.0.0.2", "127.0.0.3"}
                                      ' Types the address into the input box that each add opens,
                                      ' then presses OK.
                                      Press("OK", address)
                                      f.butAddIPAddress.PerformClick()
                                  Next
                                  f.listboxIPAddresses.SelectedIndex = 0
                                  ' Removes the first address.
                                  f.butRemoveIPAddress.PerformClick()
                                  listed = f.listboxIPAddresses.Items.Cast(Of String).ToArray
                                  f.butOk.PerformClick()
                              End Sub)
        main.butSettings.PerformClick()

        Assert.Equal({"127.0.0.2", "127.0.0.3"}, listed)
        ' Two addresses are in use, with no gap left by the removed first one.
        Assert.Equal(2, noOfIPAddressesUsed())
        Assert.Equal(portcon.NETWORK, CType(commsmode, portcon))
        main.Hide()
    End Sub

    <Fact>
    Sub QuitWritesTheSettingsThatTheNextStartReadsBack()
        Dim dir = NewConfig()
        ' on a display of its own the user picks the Reading Log (Alt-R) and quits (Alt-Q)
        Dim program = Process.Start("xvfb-run", "-a sh -c 'mono """ & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "quadefen.exe") & """ & xdotool search --sync --onlyvisible --name ""Log Acquisition"" windowfocus --sync sleep 1 key alt+r sleep 0.5 key alt+q; wait'")
        ' Fails if the program has not quit within 30 seconds.
        Assert.True(program.WaitForExit(30000))

        ' the program's own settings folder is named after it, not after the test host
        File.Copy(Directory.GetFiles(Environment.GetEnvironmentVariable("XDG_CONFIG_HOME"), "settings.cfg", SearchOption.AllDirectories).Single(), Path.Combine(dir, "settings.cfg"))
        Dim main = StartMain()
        ' The Reading Log chosen in that run is read back at this start.
        Assert.True(main.optResultLog.Checked)
        main.Hide()
    End Sub

    <Fact>
    Sub HelpSaysWhenTheUserGuideIsNotInTheWorkingFolder()
        NewConfig()
        Dim here = CurDir()
        ' The window loads with the temp folder as its working folder, which has no user guide.
        ChDir(Path.GetTempPath())
        Dim main = StartMain()
        ' The working folder is put back before F1 is pressed, and the message is still expected.
        ChDir(here)
        Dim said As Boolean
        Later(Of Form)(Sub(f)
                           said = True
                           FindButton(f, "OK").PerformClick()
                       End Sub, Function(f) f.GetType.Assembly IsNot GetType(frmMain).Assembly)
        ' Sends F1 through the private key-up handler.
        Key(main, "frmMain_KeyUp", New KeyEventArgs(Keys.F1))

        Assert.True(said)
        main.Hide()
    End Sub

    <Fact>
    Sub ReadingsShowTheirDecimalsRoundedAndOverRangeAsDashes()
        Dim shown As String = Nothing
        variabledisplay(5.678, &H23, shown)
        ' With &H23, 5.678 rounds to two decimals padded to seven characters.
        Assert.Equal("   5.68", shown)
        variabledisplay(5.678, &H3, shown)
        ' With &H3 there are no decimals, so 5.678 rounds to 6.
        Assert.Equal("   6", shown)
        variabledisplay(5.678, &H2B, shown)
        ' &H2B keeps two decimals but pads to six characters.
        Assert.Equal("  5.68", shown)
        variabledisplay(-5.678, &H23, shown)
        ' A negative value puts its minus at the front, ahead of the padding.
        Assert.Equal("-  5.68", shown)
        variabledisplay(-0.004, &H23, shown)
        ' -0.004 rounds to zero and shows no minus.
        Assert.Equal("   0.00", shown)
        variabledisplay(999.996, &H23, shown)
        ' 999.996 rounds to 1000.00, which is too wide for the format, so it shows as dashes.
        Assert.Equal(" ---.--", shown)
    End Sub

    <Fact>
    Sub LogFilesReadBackEveryField()
        ' The window loads the logs from the files that StartWithLogs wrote.
        StartWithLogs().Hide()

        ' QD-2's entry from today, at 09:00 because QD-2's entries are at 8 + 1 hours.
        Dim s = syslog(1, 2)
        Assert.Equal({"7", Today.ToString("dd/MM/yy"), "09:00:00", "USER2", "Event 2"}, {s.type.ToString, s.date, s.time, s.user, s.text})
        ' nowtime is rebuilt from the stored date and time.
        Assert.Equal(Today.AddHours(9), s.nowtime)
        Dim r = result(1, 1)
        ' QD-2's second result: reading 12.345 + 1, limlo 4, limhi 1.
        Assert.Equal({13.345, 35, 0.5, 100, 1, 1, 4, 1}, {r.reading, r.numformat, r.od, r.tubelength, r.peltierstatus, r.limcount, r.limlo, r.limhi})
        Assert.Equal({"Stable", "B1", "USER1", "10:00:01", "Sugar", "ISS", "2s"}, {r.stabstatus, r.batch, r.user, r.time, r.selectedprofilename, r.selectedscale, r.selectedtc})
        ' consts(5) was set outside the loop of five.
        Assert.Equal(New Single() {0, 0.5, 1, 1.5, 2, 2.5}, r.consts.Take(6))
        Assert.Equal({"20.0", "20.1", "20.2", "20.3", "20.4"}, r.temp.Take(5))
        Assert.Equal(New Single() {0.25, 1.25, 2.25, 3.25, 4.25}, r.misc.Take(5))
        Assert.Equal(Today.AddHours(10).AddSeconds(1), r.nowtime)
    End Sub

End Class
