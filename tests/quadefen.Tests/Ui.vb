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
            lines.Add(" 46357.5")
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

    ''' <summary>Presses the button with this text on the next dialog or message box that has one.</summary>
    Sub Press(ByVal text As String)
        Later(Of Form)(Sub(f) FindButton(f, text).PerformClick(), Function(f) FindButton(f, text) IsNot Nothing)
    End Sub

    Function FindButton(ByVal parent As Control, ByVal text As String) As Button
        For Each c As Control In parent.Controls
            If TypeOf c Is Button AndAlso c.Text.Replace("&", "") = text Then Return c
            Dim inner = FindButton(c, text)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

End Module
