Option Strict Off
Option Explicit On
''' <summary>
''' Download dialog. Asks the instrument for its id and the logs ticked, then appends the entries
''' newer than those already held to the matching instrument, or to a new one, and writes its log
''' files. changed tells the caller whether anything was downloaded.
''' </summary>
Friend Class frmDownload
	Inherits System.Windows.Forms.Form

	Private Sub butClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butClose.Click
		Me.Close()
	End Sub

	Private Sub butDownload_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butDownload.Click
		Dim id() As String = Nothing, count() As String = Nothing, entry() As String = Nothing
		Dim newlog As New List(Of syslogtype), newresults As New List(Of resulttype)
		Dim i, k, n As Integer
		Dim ok As Boolean
		Dim newest As Date

		uploadwhat = 0
		If chkSystemLog.Checked Then uploadwhat = uploadwhat Or SYSTEMLOG
		If chkResultLog.Checked Then uploadwhat = uploadwhat Or RESULTLOG
		If uploadwhat = 0 Then
			MsgBox("Please select which logs to download.", MsgBoxStyle.Information)
			Exit Sub
		End If
		If commsmode = portcon.NETWORK Then
			If comboAddress.SelectedIndex < 0 Then
				MsgBox("Please add the instrument's address in Settings.", MsgBoxStyle.Information)
				Exit Sub
			End If
			activeinstr = comboAddress.SelectedIndex
		End If

		labStatus.Text = "Connecting..."
		labStatus.Refresh()
		If Not CommsOpenPort() Then
			CommsClosePort()
			labStatus.Text = ""
			MsgBox("Unable to connect to the instrument.", MsgBoxStyle.Critical)
			Exit Sub
		End If

		'the serial number and the software id
		labStatus.Text = "Downloading..."
		labStatus.Refresh()
		CommsSendData(Chr(ESC) & Chr(getid))
		ok = ReadReply(2, id)
		If ok And (uploadwhat And SYSTEMLOG) <> 0 Then
			'a count, then 5 lines an entry
			CommsSendData(Chr(ESC) & Chr(syslogrequest))
			ok = ReadReply(1, count)
			For n = 1 To If(ok, Val(count(0)), 0)
				ok = ReadReply(5, entry)
				If Not ok Then Exit For
				Dim s As New syslogtype
				s.type = Val(entry(0))
				s.date = entry(1)
				s.time = entry(2)
				s.user = entry(3)
				s.text = entry(4)
				s.nowtime = EntryTime(s.date, s.time)
				newlog.Add(s)
			Next
		End If
		If ok And (uploadwhat And RESULTLOG) <> 0 Then
			'a count, then 32 lines a result in SaveResultLog's order
			CommsSendData(Chr(ESC) & Chr(resultlogrequest))
			ok = ReadReply(1, count)
			For n = 1 To If(ok, Val(count(0)), 0)
				ok = ReadReply(32, entry)
				If Not ok Then Exit For
				Dim r As New resulttype
				r.Initialize()
				r.reading = Val(entry(0))
				r.numformat = Val(entry(1))
				r.od = Val(entry(2))
				r.tubelength = Val(entry(3))
				r.stabstatus = entry(4)
				For k = 0 To 5
					r.consts(k) = Val(entry(5 + k))
				Next
				r.peltierstatus = Val(entry(11))
				For k = 0 To 4
					r.temp(k) = entry(12 + k)
					r.misc(k) = Val(entry(17 + k))
				Next
				r.batch = entry(22)
				r.user = entry(23)
				r.time = entry(24)
				r.date = entry(25)
				r.selectedprofilename = entry(26)
				r.selectedscale = entry(27)
				r.selectedtc = entry(28)
				r.limcount = Val(entry(29))
				r.limlo = Val(entry(30))
				r.limhi = Val(entry(31))
				r.nowtime = EntryTime(r.date, r.time)
				newresults.Add(r)
			Next
		End If
		CommsClosePort()
		If Not ok Then
			labStatus.Text = ""
			MsgBox("The instrument did not answer. Nothing was stored.", MsgBoxStyle.Critical)
			Exit Sub
		End If

		'the instrument with this serial number, else a new one
		For i = 0 To noofinstr - 1
			If instrserial(i) = id(0) Then Exit For
		Next
		If i = noofinstr Then
			instrserial(i) = id(0)
			noofinstr = noofinstr + 1
		End If
		instrsoftware(i) = id(1)

		'only entries later than the newest already held are appended
		If (uploadwhat And SYSTEMLOG) <> 0 Then
			newest = Date.MinValue
			For k = 0 To syslognoof(i) - 1
				If syslog(i, k).nowtime > newest Then newest = syslog(i, k).nowtime
			Next
			For Each s As syslogtype In newlog
				If s.nowtime > newest And syslognoof(i) < SYSLOGMAXSTORED Then
					syslog(i, syslognoof(i)) = s
					syslognoof(i) = syslognoof(i) + 1
				End If
			Next
			sysloglast(i) = Now
		End If
		If (uploadwhat And RESULTLOG) <> 0 Then
			newest = Date.MinValue
			For k = 0 To resultnoof(i) - 1
				If result(i, k).nowtime > newest Then newest = result(i, k).nowtime
			Next
			For Each r As resulttype In newresults
				If r.nowtime > newest And resultnoof(i) < RESULTMAXSTORED Then
					result(i, resultnoof(i)) = r
					resultnoof(i) = resultnoof(i) + 1
				End If
			Next
			resultlast(i) = Now
		End If
		SaveSystemLog(i)
		SaveResultLog(i)
		instrselected = i
		changed = True
		labStatus.Text = "Download complete from " & id(0) & "."
	End Sub

	Private Sub frmDownload_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim i As Integer

		'network: the addresses in use; serial: the port, nothing to choose
		comboAddress.Items.Clear()
		If commsmode = portcon.NETWORK Then
			For i = 0 To noOfIPAddressesUsed() - 1
				comboAddress.Items.Add(ipaddresses(i))
			Next
			If activeinstr < comboAddress.Items.Count Then comboAddress.SelectedIndex = activeinstr
		Else
			comboAddress.Items.Add("COM" & commsport)
			comboAddress.SelectedIndex = 0
		End If
		comboAddress.Enabled = (commsmode = portcon.NETWORK)
		chkSystemLog.Checked = (uploadwhat And SYSTEMLOG) <> 0
		chkResultLog.Checked = (uploadwhat And RESULTLOG) <> 0
		labStatus.Text = ""
	End Sub

	' Reads lines of a reply, False when the instrument stops answering.
	Private Function ReadReply(ByVal lines As Integer, ByRef fields() As String) As Boolean
		ReDim fields(lines - 1)
		For k As Integer = 0 To lines - 1
			If Not CommsReadLine(fields(k)) Then Return False
		Next
		Return True
	End Function

	' An entry's date (dd/MM/yy) and time (HH:mm:ss) as one time.
	Private Function EntryTime(ByVal entrydate As String, ByVal entryclock As String) As Date
		Return Date.ParseExact(entrydate & " " & entryclock, "dd/MM/yy HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
	End Function
End Class
