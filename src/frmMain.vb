''' <summary>
''' Shows the stored system log and result log of one selected instrument in a list view, and lets
''' the user filter, sort, choose columns, copy, export, delete, download and remove instruments. On
''' load, InitVariables, LoadProgramSettings and LoadLogs fill settings and arrays declared outside
''' the form, and then DisplayInstr, DisplayViewSettings, DisplayLastDownload and DisplayCurrentLog
''' draw them. InitLogDisplay builds the columns and DisplayCurrentLog builds the rows from the same
''' showcolumn flags, so copy and export can read one subitem per column. The dontupdate flag stops
''' control events from redrawing while settings are pushed into controls, and the changed flag
''' reports whether a dialog altered anything. Settings persist to settings.cfg in a fixed order
''' that the load and save routines share.
''' </summary>
Friend Class frmMain

	''' <summary>
	''' Shows the column chooser and, if changed is set, refreshes the summary labels and rebuilds
	''' the list. DisplayViewSettings assigns comboSortOrder.SelectedIndex, whose handler redraws
	''' the log unless dontupdate is True. Here that call runs with dontupdate False, and the
	''' following DisplayCurrentLog rebuilds columns and rows from the new showcolumn flags.
	''' </summary>
	Private Sub butColumns_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butColumns.Click
		frmColumns.ShowDialog()
		If changed Then
			dontupdate = False
			DisplayViewSettings()
			dontupdate = True
			DisplayCurrentLog()
			dontupdate = False
		End If
	End Sub

	''' <summary>
	''' Copies the selected rows to the clipboard as tab-separated text through CopyEntries.
	''' </summary>
	Private Sub butCopy_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butCopy.Click
		CopyEntries()
	End Sub

	''' <summary>
	''' Deleting is possible only while serviceupload is 0. changed is cleared first so that only
	''' the delete dialog can set it. When it is set, the list is redrawn and both logs of the
	''' selected instrument are written back.
	''' </summary>
	Private Sub butDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butDelete.Click
		If serviceupload = 0 Then
			changed = False
			frmDelete.ShowDialog()
			If changed Then
				DisplayCurrentLog()
				SaveSystemLog(instrselected)
				SaveResultLog(instrselected)
			End If
		End If
	End Sub

	''' <summary>
	''' Writes the selected rows of the current view to a CSV or tab-delimited file chosen in a save
	''' dialog, and remembers the file name and type per view for the next export. A runtime error
	''' or a cancelled dialog jumps to ExportEnd, which closes the file if it was opened and returns
	''' focus to the list.
	''' </summary>
	Private Sub butExport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butExport.Click
		Dim i, j As Integer
		Dim field As String
		Dim tf As System.IO.StreamWriter = Nothing
		Dim LineOut As String
		Dim k As Integer

		' k numbers the exported rows from 1 in list order, counting only selected rows, whatever
		' their position in the list.
		k = 1
		On Error GoTo ExportEnd
		' Nothing is exported unless an item has focus and at least one row is selected.
		If listview.FocusedItem Is Nothing Then Exit Sub
		If listview.SelectedItems.Count = 0 Then Exit Sub

		commondialogSave.Filter = "CSV (Comma delimited) (*.csv)|*.csv|Text (Tab delimited) (*.txt)|*.txt"
		' The stored per-view type is used as the dialog's 1-based FilterIndex and is read back
		' after the dialog, so the type values must match the filter positions. The comparison
		' with EXPORTTYPE_CSV then picks the delimiter.
		commondialogSave.FilterIndex = exportfiletype(currentview)
		commondialogSave.InitialDirectory = IO.Path.GetDirectoryName(exportfilename(currentview))
		commondialogSave.FileName = IO.Path.GetFileName(exportfilename(currentview))

		If commondialogSave.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then GoTo ExportEnd

		exportfiletype(currentview) = commondialogSave.FilterIndex
		exportfilename(currentview) = commondialogSave.FileName
        If exportfiletype(currentview) = EXPORTTYPE_CSV Then
            field = ","
        Else
            field = vbTab
        End If
		' False makes the writer overwrite an existing file instead of appending to it.
		tf = New IO.StreamWriter(exportfilename(currentview), False)

        ' The header starts with an Index column, then every column title in quotes, each followed
        ' by the delimiter. Substring drops the final delimiter, giving for example
        ' "Index","Date","Time" in CSV.
        LineOut = "" + Chr(34) + "Index" + Chr(34) + field
		For i = 0 To listview.Columns.Count - 1
            LineOut = LineOut + Chr(34) + listview.Columns(i).Text + Chr(34) + field
		Next i
		tf.WriteLine(LineOut.Substring(0, LineOut.Length - 1))

		LineOut = ""

		For j = 0 To listview.Items.Count - 1
			If listview.Items(j).Selected = True Then
				LineOut = "" + Chr(34) + k.ToString + Chr(34) + field
                LineOut = LineOut + Chr(34) + listview.Items(j).Text + Chr(34) + field
                For i = 1 To listview.Columns.Count - 1
                    ' Subitem i matches column i because DisplayCurrentLog adds exactly one
                    ' subitem per column that InitLogDisplay built. Embedded double quotes are
                    ' doubled, so He said "hi" is written as "He said ""hi""".
                    LineOut = LineOut + Chr(34) + listview.Items(j).SubItems(i).Text.Replace(Chr(34), Chr(34) + Chr(34)) + Chr(34) + field
				Next
				tf.WriteLine(LineOut.Substring(0, LineOut.Length - 1))
				k = k + 1
			End If
		Next j
' Reached both after a normal finish and after any error.
ExportEnd:
        If Not tf Is Nothing Then tf.Close()
        On Error GoTo 0
		listview.Focus()
	End Sub

	''' <summary>
	''' Unlike the column chooser, this handler refreshes the labels with dontupdate True, so the
	''' sort combo does not redraw. The list is then rebuilt once.
	''' </summary>
	Private Sub butFilter_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butFilter.Click
		frmFilter.ShowDialog()
		If changed Then
			dontupdate = True
			DisplayViewSettings()
			dontupdate = False
			DisplayCurrentLog()
		End If
	End Sub

	Private Sub butInfo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butInfo.Click
		frmAbout.ShowDialog()
		listview.Focus()
	End Sub

	''' <summary>
	''' End stops the program at once. Settings are saved first only when serviceupload is 0.
	''' </summary>
	Private Sub butQuit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butQuit.Click
		If serviceupload = 0 Then SaveProgramSettings()
		End
	End Sub

	''' <summary>
	''' After two confirmations, removes the selected instrument from every per-instrument array and
	''' moves its data folder aside.
	''' </summary>
	Private Sub butRemove_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butRemove.Click
		Dim temps As String
		Dim i, j As Integer
		Dim instrdir, archivedir As String

		If noofinstr > 0 Then
			If MsgBox("Are you sure that you want to remove this instrument.", MsgBoxStyle.Question Or MsgBoxStyle.YesNoCancel) = MsgBoxResult.Yes Then
				If MsgBox("Please confirm that you want to remove this instrument.", MsgBoxStyle.Critical Or MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
					temps = instrserial(instrselected)
					' Shifts every later instrument down one slot, through slot 99, reading slot i
					' + 1, so these arrays must be indexable up to 100. The serial is kept in
					' temps beforehand because its slot is overwritten. Example: with A, B, C and
					' B selected, B's slot takes C and C's slot takes slot 3.
					For i = instrselected To 99
						instrserial(i) = instrserial(i + 1)
						instrsoftware(i) = instrsoftware(i + 1)
                        resultlast(i) = resultlast(i + 1)
                        resultnoof(i) = resultnoof(i + 1)
                        For j = 0 To RESULTMAXSTORED
                            result(i, j) = result(i + 1, j)
                        Next j
                        sysloglast(i) = sysloglast(i + 1)
                        syslognoof(i) = syslognoof(i + 1)
                        For j = 0 To SYSLOGMAXSTORED
                            syslog(i, j) = syslog(i + 1, j)
                        Next j
					Next i
					' The selection moves to the previous instrument, or stays at 0 when the first
					' one was removed.
					noofinstr = noofinstr - 1
					If instrselected > 0 Then instrselected = instrselected - 1

					' physically rename serial no. directory to a timestamped archive

                    instrdir = System.Windows.Forms.Application.UserAppDataPath + "\" + temps
                    ' The archive folder name puts the current UTC file time before the serial, so
                    ' removing the same serial again produces a different folder name.
                    archivedir = System.Windows.Forms.Application.UserAppDataPath + "\" + Now.ToFileTimeUtc.ToString + "_" + temps
                    Try
                        System.IO.Directory.Move(instrdir, archivedir)
                    Catch exc As Exception
                        MsgBox("Unable to archive instrument's files.", MsgBoxStyle.Critical)
                    End Try

					' Redraws the combo, the list and the download labels for the new selection.
					DisplayInstr()
					DisplayCurrentLog()
					DisplayLastDownload()
				End If
			End If
		End If
	End Sub

	Private Sub butSettings_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butSettings.Click
		frmSettings.ShowDialog()
		listview.Focus()
	End Sub

	''' <summary>
	''' Opens the download dialog only while serviceupload is 0. changed is cleared so that only the
	''' dialog can set it; when it is set, the instrument combo, the last-download labels and the
	''' log view are all rebuilt.
	''' </summary>
	Private Sub butUpload_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butUpload.Click
		If serviceupload = 0 Then
			changed = False
			frmDownload.ShowDialog()
			If changed Then
				DisplayInstr()
				DisplayLastDownload()
				DisplayCurrentLog()
			End If
		End If
	End Sub

	''' <summary>
	''' The combo index is used directly as the instrument slot, which works because DisplayInstr
	''' adds the instruments in slot order.
	''' </summary>
	Private Sub comboSerialNo_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles comboSerialNo.SelectedIndexChanged
		instrselected = comboSerialNo.SelectedIndex
		DisplayCurrentLog()
		DisplayLastDownload()
	End Sub

	''' <summary>
	''' Index 0 means oldest first and any other index means newest first. dontupdate lets
	''' DisplayViewSettings set the index without causing a redraw.
	''' </summary>
	Private Sub comboSortOrder_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles comboSortOrder.SelectedIndexChanged
		If comboSortOrder.SelectedIndex = 0 Then
			sortorder(currentview) = SORTOLDESTFIRST
		Else
			sortorder(currentview) = SORTNEWESTFIRST
		End If
		If Not dontupdate Then DisplayCurrentLog()
	End Sub

	''' <summary>
	''' Character code 1 (Ctrl-A) selects every row and code 3 (Ctrl-C) copies the selection. The
	''' character is written back unchanged, and only a NUL character is marked as handled.
	''' </summary>
	Private Sub frmMain_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
		Dim i As Integer
		Dim tempc As Short

		tempc = Asc(e.KeyChar)

		Select Case tempc
			Case 1 ' Ctrl-A
				For i = 0 To listview.Items.Count - 1
					listview.Items(i).Selected = True
				Next i
				listview.Focus()
			Case 3 ' Ctrl-C
				CopyEntries()
		End Select
		e.KeyChar = Chr(tempc)
		If tempc = 0 Then e.Handled = True
	End Sub

	''' <summary>
	''' F1 opens the user guide from the working directory through the shell's file association. A
	''' missing file or a failed launch is shown in a message box instead of being raised.
	''' </summary>
	Private Sub frmMain_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = System.Windows.Forms.Keys.F1 Then
            If IO.File.Exists(workingdir + "userguide.pdf") Then
                Try
                    Process.Start(workingdir + "userguide.pdf")
                Catch exc As Exception
                    MsgBox(exc.ToString)
                End Try
            Else
                MsgBox("Unable to open file '" + workingdir + "userguide.pdf'.", MsgBoxStyle.Critical)
            End If
        End If
	End Sub

	''' <summary>
	''' The order matters. InitVariables sets workingdir, which LoadProgramSettings uses for the
	''' default export paths, and it sets defaults that the settings file may overwrite. LoadLogs
	''' needs noofinstr and the serials read from the settings.
	''' </summary>
	Private Sub frmMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		InitVariables()
		LoadProgramSettings()
		LoadLogs()

		' While dontupdate is True, the option-button and sort-combo handlers only store their
		' values, so the list is built once by the final DisplayCurrentLog instead of on each
		' control change.
		dontupdate = True
		If currentview = SYSTEMLOG Then
			optSystemLog.Checked = True
		Else
			optResultLog.Checked = True
		End If
		DisplayInstr()
		DisplayViewSettings()
		DisplayLastDownload()
		dontupdate = False
		DisplayCurrentLog()
	End Sub

	''' <summary>
	''' Keeps the system log's last column, Text, at the same width formula InitLogDisplay uses, so
	''' it follows the window width. Result view columns keep fixed widths.
	''' </summary>
	Private Sub frmMain_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
		If currentview = SYSTEMLOG Then
			listview.Columns.Item(listview.Columns.Count - 1).Width = Me.Width - 480
		End If
	End Sub

	''' <summary>
	''' Fills the two labels with how long ago the selected instrument's system log and result log
	''' were last downloaded. A date not after 1 Jan 1900, the default LoadProgramSettings assigns,
	''' means the log was never downloaded.
	''' </summary>
	Sub DisplayLastDownload()
		Dim diffdays As Long

        If sysloglast(instrselected) > DateSerial(1900, 1, 1) Then
            ' DateDiff by day counts calendar-day boundaries, not 24-hour spans. A download at
            ' 23:50 yesterday, viewed at 00:10 today, gives 1 and reads as yesterday. Str adds a
            ' leading space to positive numbers, giving "Last downloaded 5 days ago."
            diffdays = DateDiff(DateInterval.Day, sysloglast(instrselected), Now)
            If diffdays < 1 Then
                labLastSysLogUp.Text = "Last downloaded today at " + sysloglast(instrselected).ToString("HH:mm") + "."
            ElseIf diffdays = 1 Then
                labLastSysLogUp.Text = "Last downloaded yesterday at " + sysloglast(instrselected).ToString("HH:mm") + "."
            Else
                labLastSysLogUp.Text = "Last downloaded" & Str(diffdays) & " days ago."
            End If
        Else
            labLastSysLogUp.Text = "Download has never occurred."
        End If

        If resultlast(instrselected) > DateSerial(1900, 1, 1) Then
            diffdays = DateDiff(DateInterval.Day, resultlast(instrselected), Now)
            If diffdays < 1 Then
                labResultLogUp.Text = "Last downloaded today at " + resultlast(instrselected).ToString("HH:mm") + "."
            ElseIf diffdays = 1 Then
                labResultLogUp.Text = "Last downloaded yesterday at " + resultlast(instrselected).ToString("HH:mm") + "."
            Else
                labResultLogUp.Text = "Last downloaded" & Str(diffdays) & " days ago."
            End If
        Else
            labResultLogUp.Text = "Download has never occurred."
        End If
	End Sub

	''' <summary>
	''' Rebuilds the list for the current view and selected instrument: clears the rows, recreates
	''' the columns, then adds one row per stored entry that passes the filter, in the chosen order.
	''' The count labels afterwards show the totals stored for the instrument, not the number of
	''' rows displayed.
	''' </summary>
	Sub DisplayCurrentLog()
		Dim j As Integer
		Dim li As ListViewItem
		Dim displayit As Boolean
		Dim startj, stopj, stepj As Integer
		Dim temps As String
		Dim ci As Globalization.CultureInfo

        ' A fixed en-US culture keeps a point as the decimal separator in the numeric columns,
        ' whatever the user's locale.
        ci = Globalization.CultureInfo.CreateSpecificCulture("en-US")

		listview.Items.Clear()
		InitLogDisplay()

		If currentview = SYSTEMLOG Then
			' display system log
			If sortorder(SYSTEMLOG) = SORTOLDESTFIRST Then
				' With no entries, the bounds are 0 to -1 step 1 or -1 to 0 step -1, and either
				' loop runs zero times.
				startj = 0
				stopj = syslognoof(instrselected) - 1
				stepj = 1
			Else
				startj = syslognoof(instrselected) - 1
				stopj = 0
				stepj = -1
			End If
			For j = startj To stopj Step stepj
				displayit = False

				' The today filter compares calendar dates only. The between filter accepts
				' entries from filterstart to filterend, both ends included. Any other filter type
				' shows every entry.
				If (filtertype(SYSTEMLOG) = FILTERTODAY) Then
					' show only those entries that have been added that day
                    If DateDiff(DateInterval.Day, syslog(instrselected, j).nowtime.Date, Now.Date) = 0 Then displayit = True
				ElseIf (filtertype(SYSTEMLOG) = FILTERBETWEEN) Then
					' show only those entries that have been added in a date range
					If syslog(instrselected, j).nowtime.Date >= filterstart(SYSTEMLOG) And syslog(instrselected, j).nowtime.Date <= filterend(SYSTEMLOG) Then
						displayit = True
					End If
				Else
					displayit = True
				End If
				' A per-type flag overrides the date check: an entry whose type has a filteropts
				' value other than 1 is hidden. The result log has no such type filter.
				If filteropts(SYSTEMLOG, syslog(instrselected, j).type) <> 1 Then displayit = False

				If displayit Then
					' Subitems are added in the same order, and under the same showcolumn
					' conditions, as the columns in InitLogDisplay; copy and export depend on
					' that. The type name comes from one of the two tables filled in
					' InitVariables, chosen by instrumentAge.
					li = New ListViewItem(syslog(instrselected, j).date, "")
                    li.SubItems.Add(syslog(instrselected, j).time)
                    If showcolumn(SYSTEMLOG, FIELD_TYPE) <> 0 Then li.SubItems.Add(syslogentrytypes(instrumentAge(instrselected), syslog(instrselected, j).type))
                    If showcolumn(SYSTEMLOG, FIELD_USER) <> 0 Then li.SubItems.Add(syslog(instrselected, j).user)
					li.SubItems.Add(syslog(instrselected, j).text)
					listview.Items.Add(li)
				End If
			Next j
		Else
			' display result log
			If sortorder(RESULTLOG) = SORTOLDESTFIRST Then
				startj = 0
				stopj = resultnoof(instrselected) - 1
				stepj = 1
			Else
				startj = resultnoof(instrselected) - 1
				stopj = 0
				stepj = -1
			End If

			For j = startj To stopj Step stepj
				displayit = False

				If (filtertype(RESULTLOG) = FILTERTODAY) Then
					' show only those entries that have been added that day
                    If DateDiff(DateInterval.Day, result(instrselected, j).nowtime.Date, Now.Date) = 0 Then displayit = True
				ElseIf (filtertype(RESULTLOG) = FILTERBETWEEN) Then
					' show only those entries that have been added in a date range
					If result(instrselected, j).nowtime.Date >= filterstart(RESULTLOG) And result(instrselected, j).nowtime.Date <= filterend(RESULTLOG) Then displayit = True
				Else
					displayit = True
				End If

				If displayit Then
					li = New ListViewItem(result(instrselected, j).date, "")
                    li.SubItems.Add(result(instrselected, j).time)
                    If showcolumn(RESULTLOG, FIELD_BATCH) <> 0 Then li.SubItems.Add(result(instrselected, j).batch)
                    If showcolumn(RESULTLOG, FIELD_OP) <> 0 Then li.SubItems.Add(result(instrselected, j).user)
					' The limits text is built from bits 1, 2 and 4 of limhi and limlo. A set high
					' bit gives "+", otherwise a set low bit gives "-", otherwise "o". Example:
					' limhi = 1 and limlo = 4 give "Fail - R+/To/O-"; both zero give "OK".
					If showcolumn(RESULTLOG, FIELD_LIMIT) <> 0 Then
						If result(instrselected, j).limhi <> 0 Or result(instrselected, j).limlo <> 0 Then
							temps = "Fail - "
							If (result(instrselected, j).limhi And 1) Then
                                temps = temps + "R+"
							ElseIf (result(instrselected, j).limlo And 1) Then
                                temps = temps + "R-"
							Else
								temps = temps & "Ro"
							End If
                            temps = temps + "/"
							If (result(instrselected, j).limhi And 2) Then
                                temps = temps + "T+"
							ElseIf (result(instrselected, j).limlo And 2) Then
                                temps = temps + "T-"
							Else
								temps = temps & "To"
							End If
                            temps = temps + "/"
							If (result(instrselected, j).limhi And 4) Then
                                temps = temps + "O+"
							ElseIf (result(instrselected, j).limlo And 4) Then
                                temps = temps + "O-"
							Else
								temps = temps & "Oo"
							End If
							li.SubItems.Add(temps)
						Else
							li.SubItems.Add("OK")
						End If
					End If
					If showcolumn(RESULTLOG, FIELD_READING) <> 0 Then
						temps = ""
						' The reading text is whatever temps holds after variabledisplay is called
						' with the reading and its numformat.
						variabledisplay(result(instrselected, j).reading, result(instrselected, j).numformat, temps)
						li.SubItems.Add(temps)
					End If
					If showcolumn(RESULTLOG, FIELD_STABILITY) <> 0 Then li.SubItems.Add(result(instrselected, j).stabstatus)
					If showcolumn(RESULTLOG, FIELD_TEMP) <> 0 Then li.SubItems.Add(result(instrselected, j).temp(0))
					If showcolumn(RESULTLOG, FIELD_OD) <> 0 Then
                        ' An OD of -9999 or lower is shown as "-".
                        If result(instrselected, j).od > -9999 Then
                            li.SubItems.Add(result(instrselected, j).od.ToString("0.0", ci))
                        Else
                            li.SubItems.Add("-")
                        End If
                    End If
                    If showcolumn(RESULTLOG, FIELD_CONFIG) <> 0 Then
                        ' temp(4) is appended to the config text only when its numeric value is
                        ' positive.
                        If Val(result(instrselected, j).temp(4)) > 0 Then
                            li.SubItems.Add((result(instrselected, j).selectedprofilename + "  (" + result(instrselected, j).selectedscale + " " + result(instrselected, j).selectedtc + " " + result(instrselected, j).temp(4).ToString(ci) + ")"))
                        Else
                            li.SubItems.Add((result(instrselected, j).selectedprofilename + "  (" + result(instrselected, j).selectedscale + " " + result(instrselected, j).selectedtc + ")"))
                        End If
                    End If
					' The four raw values fill four columns, the first two with two decimals and
					' the last two with five.
					If showcolumn(RESULTLOG, FIELD_RAW) <> 0 Then
						li.SubItems.Add(result(instrselected, j).misc(0).ToString("0.00", ci))
                        li.SubItems.Add(result(instrselected, j).misc(1).ToString("0.00", ci))
						li.SubItems.Add(result(instrselected, j).misc(2).ToString("0.00000", ci))
						li.SubItems.Add(result(instrselected, j).misc(3).ToString("0.00000", ci))
					End If
					listview.Items.Add(li)
				End If
			Next j
		End If

		' Str pads positive numbers with a leading space, which LTrim removes, so 12 gives "12
		' results."
		If resultnoof(instrselected) > 1 Then
			labResultNoOf.Text = LTrim(Str(resultnoof(instrselected))) + " results."
		ElseIf resultnoof(instrselected) = 1 Then
			labResultNoOf.Text = "1 result."
		Else
			labResultNoOf.Text = "No results."
		End If

		If syslognoof(instrselected) > 1 Then
			labSysLogNoOf.Text = LTrim(Str(syslognoof(instrselected))) + " events."
		ElseIf syslognoof(instrselected) = 1 Then
			labSysLogNoOf.Text = "1 event."
		Else
			labSysLogNoOf.Text = "No events."
		End If
	End Sub

	''' <summary>
	''' Rebuilds the columns for the current view. Date and Time are always present, and so is Text
	''' for the system log; the other columns depend on showcolumn. This order must match the
	''' subitems that DisplayCurrentLog adds.
	''' </summary>
	Sub InitLogDisplay()
		listview.View = System.Windows.Forms.View.Details
		listview.Columns.Clear()
		If currentview = SYSTEMLOG Then
			listview.Columns.Add("", "Date", 55)
			listview.Columns.Add("", "Time", 60)
            If showcolumn(SYSTEMLOG, FIELD_TYPE) <> 0 Then listview.Columns.Add("", "Type", 80)
            If showcolumn(SYSTEMLOG, FIELD_USER) <> 0 Then listview.Columns.Add("", "User", 90)
			listview.Columns.Add("", "Text", Me.Width - 480)
		Else
            listview.Columns.Add("", "Date", 55)
            listview.Columns.Add("", "Time", 60)
            If showcolumn(RESULTLOG, FIELD_BATCH) <> 0 Then listview.Columns.Add("", "Batch", 55)
            If showcolumn(RESULTLOG, FIELD_OP) <> 0 Then listview.Columns.Add("", "Op.", 55)
            If showcolumn(RESULTLOG, FIELD_LIMIT) <> 0 Then listview.Columns.Add("", "Limits", 65)
            If showcolumn(RESULTLOG, FIELD_READING) <> 0 Then listview.Columns.Add("", "Reading", 65)
            If showcolumn(RESULTLOG, FIELD_STABILITY) <> 0 Then listview.Columns.Add("", "Stability", 55)
            If showcolumn(RESULTLOG, FIELD_TEMP) <> 0 Then listview.Columns.Add("", "Temp.", 50)
            If showcolumn(RESULTLOG, FIELD_OD) <> 0 Then listview.Columns.Add("", "OD", 40)
            If showcolumn(RESULTLOG, FIELD_CONFIG) <> 0 Then listview.Columns.Add("", "Config", 200)
            If showcolumn(RESULTLOG, FIELD_RAW) <> 0 Then
                listview.Columns.Add("", "pix", 60)
                listview.Columns.Add("", "linpix", 60)
                listview.Columns.Add("", "ns", 60)
                listview.Columns.Add("", "linri", 60)
            End If
		End If
	End Sub

	''' <summary>
	''' Closing the form always saves the settings, whatever serviceupload holds, and then ends the
	''' program.
	''' </summary>
	Private Sub frmMain_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		SaveProgramSettings()
		End
	End Sub

	''' <summary>
	''' CheckedChanged fires for the button being cleared as well as the one being set, so only the
	''' newly checked button acts. The list is redrawn first, then the labels and sort combo are
	''' refreshed with dontupdate True so the combo change does not redraw again. While dontupdate
	''' is already True, as during loading, only currentview is stored.
	''' </summary>
	Private Sub optResultLog_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optResultLog.CheckedChanged
		If eventSender.Checked Then
			currentview = RESULTLOG
			If Not dontupdate Then
				DisplayCurrentLog()
				dontupdate = True
				DisplayViewSettings()
				dontupdate = False
			End If
		End If
	End Sub

	''' <summary>
	''' Works the same way as the result-log handler, with currentview set to SYSTEMLOG.
	''' </summary>
	Private Sub optSystemLog_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optSystemLog.CheckedChanged
		If eventSender.Checked Then
			currentview = SYSTEMLOG
			If Not dontupdate Then
				DisplayCurrentLog()
				dontupdate = True
				DisplayViewSettings()
				dontupdate = False
			End If
		End If
	End Sub

	''' <summary>
	''' Pushes the current view's settings into the sort combo and into the filter and column
	''' summary labels. Setting the combo index fires comboSortOrder_SelectedIndexChanged, so
	''' callers set dontupdate to decide whether that redraws the list.
	''' </summary>
	Sub DisplayViewSettings()
		Dim allshown As Boolean
		Dim j As Integer
		Dim filtered As Boolean

		' The stored sort order is used as the combo index. The round trip through the combo
		' handler works only if SORTOLDESTFIRST is 0 and SORTNEWESTFIRST is a nonzero item index.
		comboSortOrder.SelectedIndex = sortorder(currentview)
		If filtertype(currentview) = FILTERSHOWALL Then
			If currentview = SYSTEMLOG Then
				filtered = False
				' In show-all mode, the system log is still reported as filtered when any of entry
				' types 1 to 5 is switched off.
				For j = 1 To 5
					If filteropts(SYSTEMLOG, j) = 0 Then filtered = True
				Next
				If filtered Then
					labFilter.Text = " Filtered"
				Else
					labFilter.Text = " Show all"
				End If
			Else
				labFilter.Text = " Show all"
			End If
		ElseIf filtertype(currentview) = FILTERBETWEEN Then
			labFilter.Text = " Between..."
		Else
			labFilter.Text = " Today's only"
		End If

		' "All shown" requires every flag at indexes 0 to 4 (system log) or 0 to 8 (result log) to
		' be nonzero. Flags above those ranges do not affect the label.
		allshown = True
		If currentview = SYSTEMLOG Then
			For j = 0 To 4
				If showcolumn(SYSTEMLOG, j) = 0 Then allshown = False
			Next
		Else
			For j = 0 To 8
				If showcolumn(RESULTLOG, j) = 0 Then allshown = False
			Next
		End If
		If allshown Then
			labColumns.Text = " All shown"
		Else
			labColumns.Text = " Some hidden"
		End If
	End Sub

	''' <summary>
	''' Builds a numeric format string from bits 4 to 7 of dform, which give the number of decimal
	''' places. Example: dform = 48 gives 48 And 240 = 48 and 48 / 16 = 3, so the result is "0.000".
	''' When those bits are zero, the result is "0", and the low four bits are always ignored.
	''' </summary>
	Function dformCalc(ByRef dform As Short) As String
		Dim temps As String

		If (dform And 240) Then
            temps = "0." + New String("0"c, (dform And 240) / 16)
		Else
			temps = "0"
		End If

		dformCalc = temps
	End Function

	''' <summary>
	''' Sets every setting to a default, then reads settings.cfg from the user's application data
	''' folder in exactly the order SaveProgramSettings writes it.
	''' </summary>
	Sub LoadProgramSettings()
		Dim i, j As Integer
		Dim ff As Byte
		Dim tempd As Double
		Dim records() As String
		Dim temps As String

		temps = ""

		' If reading fails, SettingsError closes all files and writes out the current values: the
		' defaults plus whatever was read before the failure. It then resumes at ReadSettings to
		' read that fresh file, so a missing file is created from the defaults.
		On Error GoTo SettingsError
		noofinstr = 0
		instrselected = 0

		uploadwhat = 3
		currentview = SYSTEMLOG
        ' Only slot 0 gets the never-downloaded date here; other slots take their dates from the
        ' file.
        resultlast(0) = DateSerial(1900, 1, 1)
        sysloglast(0) = DateSerial(1900, 1, 1)
		sortorder(SYSTEMLOG) = SORTOLDESTFIRST
		sortorder(RESULTLOG) = SORTOLDESTFIRST
		filtertype(SYSTEMLOG) = FILTERSHOWALL
		filtertype(RESULTLOG) = FILTERSHOWALL
		For j = 0 To 9
			filteropts(SYSTEMLOG, j) = 1
			filteropts(RESULTLOG, j) = 1
		Next j
		commsmode = commsmode_serial
        showcolumn(SYSTEMLOG, FIELD_DATE) = 1
        showcolumn(SYSTEMLOG, FIELD_TIME) = 1
		showcolumn(SYSTEMLOG, FIELD_TYPE) = 1
		showcolumn(SYSTEMLOG, FIELD_USER) = 1
        showcolumn(SYSTEMLOG, FIELD_TEXT) = 1
        showcolumn(RESULTLOG, FIELD_DATE) = 1
        showcolumn(RESULTLOG, FIELD_TIME) = 1
		showcolumn(RESULTLOG, FIELD_BATCH) = 1
		showcolumn(RESULTLOG, FIELD_OP) = 1
		showcolumn(RESULTLOG, FIELD_LIMIT) = 0
		showcolumn(RESULTLOG, FIELD_READING) = 1
		showcolumn(RESULTLOG, FIELD_STABILITY) = 1
		showcolumn(RESULTLOG, FIELD_TEMP) = 1
		showcolumn(RESULTLOG, FIELD_OD) = 1
        showcolumn(RESULTLOG, FIELD_CONFIG) = 1
        copyheadings = 0
		exportfiletype(SYSTEMLOG) = EXPORTTYPE_CSV
		exportfiletype(RESULTLOG) = EXPORTTYPE_CSV
		exportfilename(SYSTEMLOG) = workingdir + "system.csv"
		exportfilename(RESULTLOG) = workingdir + "result.csv"
		' The default date range covers the last seven days, made by subtracting 7 from the OLE
		' automation date.
		filterstart(SYSTEMLOG) = Date.FromOADate(Now.ToOADate - 7)
        filterend(SYSTEMLOG) = Now
		filterstart(RESULTLOG) = Date.FromOADate(Now.ToOADate - 7)
        filterend(RESULTLOG) = Now
		servicemode = 0

        ff = FreeFile()
ReadSettings:
        FileOpen(ff, Application.UserAppDataPath + "\settings.cfg", OpenMode.Input)
        Input(ff, temps)
        commsport = temps
        temps = LineInput(ff)
        ' The second line holds the baud rate, the parity letter and further fields, and only the
        ' first two are used. Any parity letter other than n means even parity.
        records = temps.Split(",") ' split the record up into its parts
        commsbaud = records(0)
        If records(1).ToLower = "n" Then
            commsparity = IO.Ports.Parity.None
        Else
            commsparity = IO.Ports.Parity.Even
        End If
        Input(ff, uploadwhat)
        Input(ff, currentview)
        Input(ff, temps)
        ' The instrument count is read as text and converted with Val. The serial and software
        ' pairs come first, then the last-download dates as OLE automation numbers.
        noofinstr = Val(temps)
        For i = 0 To noofinstr - 1
            Input(ff, instrserial(i))
            Input(ff, instrsoftware(i))
        Next
        For i = 0 To noofinstr - 1
            Input(ff, tempd)
            resultlast(i) = Date.FromOADate(tempd)
            Input(ff, tempd)
            sysloglast(i) = Date.FromOADate(tempd)
        Next
        Input(ff, sortorder(SYSTEMLOG))
        Input(ff, sortorder(RESULTLOG))
        Input(ff, filtertype(SYSTEMLOG))
        Input(ff, filtertype(RESULTLOG))
        For j = 0 To 9
            Input(ff, filteropts(SYSTEMLOG, j))
            Input(ff, filteropts(RESULTLOG, j))
        Next j
        For j = 0 To 10
            Input(ff, showcolumn(SYSTEMLOG, j))
            Input(ff, showcolumn(RESULTLOG, j))
        Next j
        Input(ff, copyheadings)
        Input(ff, exportfiletype(SYSTEMLOG))
        Input(ff, exportfiletype(RESULTLOG))
        Input(ff, exportfilename(SYSTEMLOG))
        Input(ff, exportfilename(RESULTLOG))
        ' Indexes 1 and 2 of filterstart and filterend are read here. The dates are stored as
        ' numbers parsed with Val, which expects a point as decimal separator, matching Str in
        ' SaveProgramSettings.
        For j = 1 To 2
            Input(ff, temps)
            filterstart(j) = Date.FromOADate(Val(temps))
            Input(ff, temps)
            filterend(j) = Date.FromOADate(Val(temps))
        Next j
        Input(ff, servicemode)
        ' The connection mode and IP address list are optional at the end, so a file without them
        ' still loads. IP slots past the count read, up to 99, are cleared.
        If EOF(ff) = False Then
            Input(ff, commsmode)
            Input(ff, temps)
            i = Val(temps)
            For j = 0 To i - 1
                Input(ff, ipaddresses(j))
            Next j
            For j = i To 99
                ipaddresses(j) = ""
            Next j
        End If
        ' Any mode other than serial or network falls back to serial.
        If (commsmode <> commsmode_serial) And commsmode <> commsmode_network Then commsmode = commsmode_serial
        FileClose(ff)
        Exit Sub

SettingsError:
        FileClose()
        SaveProgramSettings()
        Resume ReadSettings

	End Sub

	''' <summary>
	''' Writes every setting, one value per line, in the order LoadProgramSettings reads them, so a
	''' change to either routine must be mirrored in the other.
	''' </summary>
	Private Sub SaveProgramSettings()
		Dim ff As Byte
		Dim i As Integer
		Dim temps As String

		temps = ""
        ff = FreeFile()
        FileOpen(ff, Application.UserAppDataPath + "\settings.cfg", OpenMode.Output)
        PrintLine(ff, commsport)
        temps = commsbaud.ToString
        If commsparity = IO.Ports.Parity.None Then
            ' The data bits and stop bits are written as fixed text after the parity letter; the
            ' loader reads only the baud rate and the letter.
            temps = temps + ",n,8,1"
        Else
            temps = temps + ",e,7,1"
        End If
        PrintLine(ff, temps)
        PrintLine(ff, uploadwhat)
        PrintLine(ff, currentview)
        PrintLine(ff, Str(noofinstr))
        For i = 0 To noofinstr - 1
            PrintLine(ff, instrserial(i))
            PrintLine(ff, instrsoftware(i))
        Next
        For i = 0 To noofinstr - 1
            ' Str formats the OLE date number with a point whatever the locale, which Val in
            ' LoadProgramSettings reads back.
            PrintLine(ff, Str(resultlast(i).ToOADate))
            PrintLine(ff, Str(sysloglast(i).ToOADate))
        Next
        PrintLine(ff, sortorder(SYSTEMLOG))
        PrintLine(ff, sortorder(RESULTLOG))
        PrintLine(ff, filtertype(SYSTEMLOG))
        PrintLine(ff, filtertype(RESULTLOG))
        For i = 0 To 9
            PrintLine(ff, filteropts(SYSTEMLOG, i))
            PrintLine(ff, filteropts(RESULTLOG, i))
        Next
        For i = 0 To 10
            PrintLine(ff, showcolumn(SYSTEMLOG, i))
            PrintLine(ff, showcolumn(RESULTLOG, i))
        Next
        PrintLine(ff, copyheadings)
        PrintLine(ff, exportfiletype(SYSTEMLOG))
        PrintLine(ff, exportfiletype(RESULTLOG))
        PrintLine(ff, exportfilename(SYSTEMLOG))
        PrintLine(ff, exportfilename(RESULTLOG))
        For i = 1 To 2
            PrintLine(ff, Str(filterstart(i).ToOADate))
            PrintLine(ff, Str(filterend(i).ToOADate))
        Next
        PrintLine(ff, servicemode)
        PrintLine(ff, commsmode)
        ' The IP list is written as noOfIPAddressesUsed followed by that many addresses, and the
        ' loader reads that number as its count.
        PrintLine(ff, noOfIPAddressesUsed)
        For i = 0 To noOfIPAddressesUsed - 1
            PrintLine(ff, ipaddresses(i))
        Next
        FileClose(ff)
	End Sub

	''' <summary>
	''' Checks for a directory by opening test.txt inside it, adding a trailing backslash when the
	''' path lacks one. The result starts at -1 and becomes 0 only when the open fails with error
	''' number 76. Success and every other error keep -1.
	''' </summary>
	Function PathExists(ByVal path As String) As Short
        ' tests if a directory exists.
		Dim ff As Byte

		On Error GoTo PathError

		ff = FreeFile()

		If (path.Substring(path.Length - 1, 1) <> "\") Then path = path + "\"
		PathExists = -1
        FileOpen(ff, path + "test.txt", OpenMode.Input)
        FileClose(ff)
        GoTo PathDone

PathError:
        If Err.Number = 76 Then
            PathExists = 0
        End If
PathDone:
        On Error GoTo 0
	End Function

	''' <summary>
	''' Reads each instrument's system.log and result.log from a folder named after its serial under
	''' the user's application data path; a missing file leaves that log as it was. The first error
	''' closes all files and stops loading, so later instruments are not read, while counts already
	''' read stay set.
	''' </summary>
	Sub LoadLogs()
		Dim i, j, k As Integer
		Dim ff As Byte
		Dim temps, instrdir As String

		temps = ""
		instrdir = ""
		On Error GoTo LogsError

		' One file number serves every file because each file is closed before the next one is
		' opened.
		ff = FreeFile()
        For i = 0 To noofinstr - 1
            instrdir = System.Windows.Forms.Application.UserAppDataPath + "\" + instrserial(i)
            If IO.File.Exists(instrdir + "\system.log") Then
                FileOpen(ff, instrdir + "\system.log", OpenMode.Input)
                Input(ff, syslognoof(i))
                ' System log counts above SYSLOGMAXSTORED are clamped, and entries past that limit
                ' are not read. Each entry holds type, date, time and user, then a whole text
                ' line, then an OLE date number parsed in the invariant culture.
                If syslognoof(i) > SYSLOGMAXSTORED Then syslognoof(i) = SYSLOGMAXSTORED
                For j = 0 To syslognoof(i) - 1
                    Input(ff, syslog(i, j).type)
                    Input(ff, syslog(i, j).date)
                    Input(ff, syslog(i, j).time)
                    Input(ff, syslog(i, j).user)
                    syslog(i, j).text = LineInput(ff)
                    Input(ff, temps)
                    syslog(i, j).nowtime = Date.FromOADate(Convert.ToDouble(temps, Globalization.CultureInfo.InvariantCulture))
                Next
                FileClose(ff)
            End If
            If IO.File.Exists(instrdir + "\result.log") Then
                FileOpen(ff, instrdir + "\result.log", OpenMode.Input)
                Input(ff, resultnoof(i))
                For j = 0 To resultnoof(i) - 1
                    Input(ff, result(i, j).reading)
                    Input(ff, result(i, j).numformat)
                    Input(ff, result(i, j).od)
                    Input(ff, result(i, j).tubelength)
                    result(i, j).stabstatus = LineInput(ff)
                    For k = 0 To 5
                        ' The consts, temp and misc arrays are allocated on first use. ReDim
                        ' consts(6) gives indexes 0 to 6 for the six values read, and temp(5) and
                        ' misc(5) hold their five values at indexes 0 to 4.
                        If result(i, j).consts Is Nothing Then ReDim result(i, j).consts(6)
                        Input(ff, result(i, j).consts(k))
                    Next k
                    Input(ff, result(i, j).peltierstatus)
                    For k = 0 To 4
                        If result(i, j).temp Is Nothing Then ReDim result(i, j).temp(5)
                        Input(ff, result(i, j).temp(k))
                    Next k
                    For k = 0 To 4
                        If result(i, j).misc Is Nothing Then ReDim result(i, j).misc(5)
                        Input(ff, result(i, j).misc(k))
                    Next k
                    ' Free-text fields are read with LineInput, so commas inside them are kept.
                    result(i, j).batch = LineInput(ff)
                    result(i, j).user = LineInput(ff)
                    Input(ff, result(i, j).time)
                    Input(ff, result(i, j).date)
                    result(i, j).selectedprofilename = LineInput(ff)
                    result(i, j).selectedscale = LineInput(ff)
                    result(i, j).selectedtc = LineInput(ff)
                    Input(ff, result(i, j).limcount)
                    Input(ff, result(i, j).limlo)
                    Input(ff, result(i, j).limhi)
                    Input(ff, temps)
                    result(i, j).nowtime = Date.FromOADate(Convert.ToDouble(temps, Globalization.CultureInfo.InvariantCulture))
                Next
                FileClose(ff)
            End If
        Next
        Exit Sub

LogsError:
        FileClose()

	End Sub

	''' <summary>
	''' Sets workingdir from the process's current directory with a trailing backslash, clears the
	''' service flags, fills the two entry-type name tables and sets the serial defaults that
	''' LoadProgramSettings may overwrite.
	''' </summary>
	Sub InitVariables()
        Dim i As Integer

        workingdir = CurDir()
        If workingdir.Substring(workingdir.Length - 1, 1) <> "\" Then workingdir = workingdir + "\"
        servicemode = 0
        serviceupload = 0
        ' Tables 0 and 1 differ from type 5 onward. DisplayCurrentLog picks the table by
        ' instrumentAge, and index 0 of each table is left unset.
        syslogentrytypes(0, 1) = "Calibration"
        syslogentrytypes(0, 2) = "Configuration"
        syslogentrytypes(0, 3) = "Error Message"
        syslogentrytypes(0, 4) = "Power Status"
        syslogentrytypes(0, 5) = "Data Saved"
        syslogentrytypes(0, 6) = "Data Saved"
        syslogentrytypes(0, 7) = "Information"
        syslogentrytypes(0, 8) = "Security"
        syslogentrytypes(1, 1) = "Calibration"
        syslogentrytypes(1, 2) = "Configuration"
        syslogentrytypes(1, 3) = "Error Message"
        syslogentrytypes(1, 4) = "Power Status"
        syslogentrytypes(1, 5) = "Information"
        syslogentrytypes(1, 6) = "Security"
        syslogentrytypes(1, 7) = "File Saved"
        commsport = 1
        commsbaud = 9600
        commsparity = IO.Ports.Parity.None
        ' All 100 IP slots start empty.
        For i = 0 To 99
            ipaddresses(i) = ""
        Next

    End Sub

    ''' <summary>
    ''' Puts the selected rows on the clipboard as tab-separated lines ending in CR LF, quoted as in
    ''' the export, with a heading line when copyheadings is nonzero. The copy button is disabled
    ''' and shows progress while the text is built.
    ''' </summary>
    Sub CopyEntries()
        Dim i, itemcount, j, k As Integer
        Dim field, LineOut As String
        Dim stringOldText As String

        itemcount = listview.SelectedItems.Count
        k = 1
        stringOldText = butCopy.Text

        LineOut = ""
        field = vbTab

        If listview.FocusedItem Is Nothing Then Exit Sub
        If itemcount = 0 Then Exit Sub
        butCopy.Text = "&Copying..."
        butCopy.Enabled = False
        butCopy.Refresh()

        ' copyheadings is tested as a Boolean, so any nonzero value adds the heading line.
        If copyheadings Then
            LineOut = "" + Chr(34) + "Index" + Chr(34) + field
            For i = 0 To listview.Columns.Count - 1
                LineOut = LineOut + Chr(34) + listview.Columns(i).Text + Chr(34) + field
            Next i
            LineOut = LineOut.Substring(0, LineOut.Length - 1) & vbCrLf
        End If

        For j = 0 To listview.Items.Count - 1
            If listview.Items(j).Selected = True Then
                LineOut = LineOut + Chr(34) + k.ToString + Chr(34) + field
                LineOut = LineOut + Chr(34) + listview.Items(j).Text + Chr(34) + field
                For i = 1 To listview.Columns.Count - 1
                    LineOut = LineOut + Chr(34) + listview.Items(j).SubItems(i).Text.Replace(Chr(34), Chr(34) + Chr(34)) + Chr(34) + field
                Next i
                LineOut = LineOut.Substring(0, LineOut.Length - 1) + vbCrLf
                k = k + 1
            End If
            ' Whenever k is a multiple of 100, the button shows progress and DoEvents lets the
            ' window repaint; the disabled button keeps a second copy from starting through it.
            ' Example: k = 200 with 800 selected shows "Copying - 25%". The check also runs on
            ' unselected rows, so it repeats while k stays at such a value.
            If k Mod 100 = 0 Then
                butCopy.Text = "Copying - " + (k / itemcount * 100).ToString("0") + "%"
                butCopy.Refresh()
                System.Windows.Forms.Application.DoEvents()
            End If
        Next j
        ' The clipboard is replaced only when some text was built.
        If LineOut <> "" Then
            My.Computer.Clipboard.Clear()
            My.Computer.Clipboard.SetText(LineOut)
        End If
        butCopy.Text = stringOldText
        butCopy.Enabled = True
        butCopy.Refresh()
        listview.Focus()
    End Sub

    ''' <summary>
    ''' Refills the serial combo with one item per instrument, each with a leading space, or a
    ''' single "Unknown" item when there are none. instrselected is saved and restored because the
    ''' combo's change handler writes it. Setting SelectedIndex at the end can fire that handler,
    ''' which redraws the log and labels.
    ''' </summary>
    Sub DisplayInstr()
        Dim temp, i As Integer

        temp = instrselected

        comboSerialNo.Items.Clear()

        If noofinstr > 0 Then
            For i = 0 To noofinstr - 1
                comboSerialNo.Items.Add(" " & instrserial(i))
            Next
        Else
            comboSerialNo.Items.Add("Unknown")
        End If
        instrselected = temp
        comboSerialNo.SelectedIndex = instrselected
    End Sub

End Class
