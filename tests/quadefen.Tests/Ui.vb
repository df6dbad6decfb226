''' <summary>
''' What the tests share: a settings folder of each test's own, a settings.cfg written as the
''' program lays it out, the main window, and dialogs answered from a timer while the test's own
''' call waits on them.
''' </summary>
Module Ui

    ''' <summary>
    ''' Points Application.UserAppDataPath at a new empty folder and clears what an earlier test
    ''' left in the module state, as a new start of the program would find it.
    ''' </summary>
    Function NewConfig() As String
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Path.Combine(Path.GetTempPath(), "quadefen-" & Guid.NewGuid.ToString("N")))
        Array.Clear(instrserial, 0, instrserial.Length)
        Array.Clear(instrsoftware, 0, instrsoftware.Length)
        Array.Clear(syslognoof, 0, syslognoof.Length)
        Array.Clear(resultnoof, 0, resultnoof.Length)
        Array.Clear(sysloglast, 0, sysloglast.Length)
        Array.Clear(resultlast, 0, resultlast.Length)
        activeinstr = 0
        currentview = 0
        Return Application.UserAppDataPath
    End Function

    ''' <summary>
    ''' settings.cfg in the order LoadProgramSettings reads it: every filter and column on, the
    ''' given view, the instruments (serial, software id) and the network addresses.
    ''' </summary>
    Sub WriteSettings(ByVal view As Integer, ByVal mode As Integer, ByVal instruments(,) As String, ParamArray addresses() As String)
        Dim n As Integer = instruments.GetLength(0)
        Dim lines As New List(Of String) From {"1", "9600,n,8,1", "3", view.ToString, n.ToString}
        For i = 0 To n - 1
            lines.Add(instruments(i, 0))
            lines.Add(instruments(i, 1))
        Next
        For i = 1 To 2 * n
            lines.Add(Str(Now.AddDays(-1).ToOADate))
        Next
        lines.AddRange({"0", "0", "0", "0"})
        lines.AddRange(Enumerable.Repeat("1", 20 + 22))
        lines.AddRange({"0", "1", "1", "system.csv", "result.csv", " 46350", " 46357", " 46350", " 46357", "0", mode.ToString, addresses.Length.ToString})
        lines.AddRange(addresses)
        File.WriteAllLines(Path.Combine(Application.UserAppDataPath, "settings.cfg"), lines)
    End Sub

    ''' <summary>The main window, made and loaded as the program makes it at its start.</summary>
    Function StartMain() As frmMain
        Dim main As New frmMain
        main.Show()
        Application.DoEvents()
        Return main
    End Function

    ''' <summary>
    ''' Starts the main window on two instruments, QD-1 of the old type and QD-2 of the new,
    ''' each with system-log entries of types 1, 5 and 7 from two days ago, yesterday and today,
    ''' and two results, the second over its limits. The logs are written with SaveSystemLog and
    ''' SaveResultLog and cleared from memory, so what shows was read from the files.
    ''' </summary>
    Function StartWithLogs(Optional ByVal view As Integer = 1) As frmMain
        NewConfig()
        WriteSettings(view, 0, {{"QD-1", "37-681-01"}, {"QD-2", "37-999-01"}})
        For i = 0 To 1
            instrserial(i) = "QD-" & (i + 1)
            syslognoof(i) = 3
            resultnoof(i) = 2
            For k = 0 To 2
                Dim stamp = Today.AddDays(k - 2).AddHours(8 + i)
                syslog(i, k) = New syslogtype With {.type = {1, 5, 7}(k), .date = stamp.ToString("dd/MM/yy"), .time = stamp.ToString("HH:mm:ss"), .user = "USER" & k, .text = "Event " & k, .nowtime = stamp}
            Next
            For k = 0 To 1
                Dim r As New resulttype With {.reading = 12.345 + k, .numformat = 35, .od = 0.5, .tubelength = 100, .stabstatus = "Stable", .peltierstatus = 1,
                    .batch = "B" & k, .user = "USER" & k, .time = "10:00:0" & k, .date = Today.ToString("dd/MM/yy"), .selectedprofilename = "Sugar",
                    .selectedscale = "ISS", .selectedtc = "2s", .limcount = 1, .limhi = k, .limlo = 4 * k, .nowtime = Today.AddHours(10).AddSeconds(k)}
                r.Initialize()
                For c = 0 To 4
                    r.consts(c) = c / 2
                    r.temp(c) = "20." & c
                    r.misc(c) = c + 0.25
                Next
                r.consts(5) = 2.5
                result(i, k) = r
            Next
            SaveSystemLog(i)
            SaveResultLog(i)
        Next
        Array.Clear(syslog, 0, syslog.Length)
        Array.Clear(result, 0, result.Length)
        Return StartMain()
    End Function

    ''' <summary>A key as the main window's key handlers get it.</summary>
    Sub Key(ByVal main As frmMain, ByVal handler As String, ByVal args As EventArgs)
        main.GetType.GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(main, {main, args})
    End Sub

    ''' <summary>The rows of the list as the user sees them, a string array a row.</summary>
    Function Rows(ByVal main As frmMain) As String()()
        Return main.listview.Items.Cast(Of ListViewItem).Select(Function(r) r.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(c) c.Text).ToArray).ToArray
    End Function

    ''' <summary>
    ''' Runs act, from a timer, on the first shown form of type T that pick accepts: a modal
    ''' dialog that the test's next call opens.
    ''' </summary>
    Sub Later(Of T As Form)(ByVal act As Action(Of T), Optional ByVal pick As Func(Of T, Boolean) = Nothing)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim found = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(f) f.Visible AndAlso (pick Is Nothing OrElse pick(f)))
                                   If found IsNot Nothing Then
                                       timer.Stop()
                                       act(found)
                                   End If
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>
    ''' Presses the button with this text on the next message box or input box (a form from outside
    ''' the program) that has one, first typing into its text box when typed is given.
    ''' </summary>
    Sub Press(ByVal text As String, Optional ByVal typed As String = Nothing)
        Later(Of Form)(Sub(f)
                           If typed IsNot Nothing Then Find(Of TextBox)(f, Function(c) True).Text = typed
                           FindButton(f, text).PerformClick()
                       End Sub, Function(f) f.GetType.Assembly IsNot GetType(frmMain).Assembly AndAlso FindButton(f, text) IsNot Nothing)
    End Sub

    Function FindButton(ByVal parent As Control, ByVal text As String) As Button
        Return Find(Of Button)(parent, Function(b) b.Text.Replace("&", "") = text)
    End Function

    Function Find(Of T As Control)(ByVal parent As Control, ByVal pick As Func(Of T, Boolean)) As T
        For Each c As Control In parent.Controls
            If TypeOf c Is T AndAlso pick(c) Then Return c
            Dim inner = Find(c, pick)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

End Module
