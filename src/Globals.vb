''' <summary>
''' Shared program state. Per-instrument arrays declared with (NOOFINSTRMAX) hold 101 entries,
''' indexed 0 to 100.
''' </summary>
Module Globals

    'resources
    Public Const NOOFINSTRMAX As Short = 100
    Public noofinstr As Short, instrselected As Short
    ''' <summary>
    ''' 8192 entries per instrument fits the Short counters resultnoof and syslognoof, which top out
    ''' at 32767.
    ''' </summary>
    Public Const RESULTMAXSTORED As Short = 8192            'maximum stored
    Public Const SYSLOGMAXSTORED As Short = 8192            'maximum stored at any one time
    Public instrserial(NOOFINSTRMAX) As String              'serial numbers
    Public instrsoftware(NOOFINSTRMAX) As String              'software ids
    Public resultlast(NOOFINSTRMAX) As Date                ' time of the last download
    Public resultnoof(NOOFINSTRMAX) As Short        ' no of results stored
    ''' <summary>
    ''' 101 x 8193 structures are allocated up front. The array fields of each resulttype start as
    ''' Nothing, so Initialize must run on an entry before it is filled or saved.
    ''' </summary>
    Public result(NOOFINSTRMAX, RESULTMAXSTORED) As resulttype            ' the actual stores
    Public sysloglast(NOOFINSTRMAX) As Date
    Public syslognoof(NOOFINSTRMAX) As Short
    Public syslog(NOOFINSTRMAX, SYSLOGMAXSTORED) As syslogtype
    Structure resulttype
        Public reading As Double                'measurement reading
        Public numformat As Short ' data format part of result.
        Public od, tubelength As Single
        Public stabstatus As String             'stability
        Public consts() As Single               'alpha beta etc.
        Public peltierstatus As Short           'peltier on flag
        Public temp() As String          '5 temperatures
        Public misc() As Single          'misc (for now) CO, CI, CTD etc.
        Public batch As String                 'batch, operator, limit etc.
        Public user As String
        Public time As String
        Public [date] As String
        Public selectedprofilename As String    'profile in use
        Public selectedscale As String          'scale in use
        Public selectedtc As String             'time constant
        Public limcount As Byte                 'check limit number
        Public limlo As Byte                    'low limit
        Public limhi As Byte                    'high limit
        Public nowtime As DateTime
        Public Sub Initialize()
            ' consts gets 7 elements (0-6), and temp and misc get 6 each (0-5). SaveResultLog
            ' writes only consts 0-5, temp 0-4 and misc 0-4.
            ReDim consts(6)
            ReDim temp(5)
            ReDim misc(5)
        End Sub
    End Structure
    Structure syslogtype
        Public type As Short ' 1=factory save (general), 2=config, 3=caution, 4= stability,5=power
        Public [date] As String ' when it occured.
        Public time As String
        Public user As String
        Public text As String
        Public nowtime As DateTime
    End Structure
    Public swVersion(NOOFINSTRMAX) As String     ' software version
    Public swLockCode As String     ' Lock state.
    Public swKeyCode As String     ' Unlock code.
    Public workingdir As String
    Public changed As Boolean

    'view options
    Public sortorder(2) As Byte             'list order (oldest first or newest first) 
    Public filtertype(2) As Byte            'filter type (show all, show only today or between dates)
    Public filteropts(2, 10) As Byte        'bitmapped specific types to show. 
    Public filterstart(2), filterend(2) As Date 'start/end date of a between filter
    ''' <summary>
    ''' Second index 0-10 covers the FIELD_ column constants, which run up to FIELD_STABILITY = 10.
    ''' </summary>
    Public showcolumn(2, 10) As Byte        'bitmapped columns to display
    Public exportfilename(2) As String      'name the data will be saved as
    Public exportfiletype(2) As Byte        'type ( CSV, TXT, XML, XLS?? etc.)
    Public uploadwhat As Byte               'what data do we want from instrument.
    Public currentview As Byte              'the data type shown on the spread.
    Public dontupdate As Boolean            'flag set true when reading in view params and clean up afterwards.
    Public copyheadings As Byte
    Public servicemode As Byte              ' 0 if not service mode, else service mode.
    Public serviceupload As Byte            'for service upload == 0 if upload not been done for new result.
    Public Const SERVUPLOADNOT As Short = 0
    Public Const SERVUPLOADDONE As Short = 1

    'result log constants
    Public Const SYSTEMLOG As Short = 1
    Public Const RESULTLOG As Short = 2
    Public Enum viewType
        systemLog = Globals.SYSTEMLOG
    End Enum

    'export types
    Public Const EXPORTTYPE_CSV As Byte = 1
    Public Const EXPORTTYPE_TXT As Byte = 2

    'commands
    Public Const getid As Byte = 18         'command to get serial and software.
    Public Const resultlogrequest As Byte = 19
    Public Const resultlogclear As Byte = 20
    Public Const syslogrequest As Byte = 21
    Public Const syslogclear As Byte = 22

    'control characters
    Public Const ESC As Byte = 27

    'offset of log types for old instruments
    Public Const LOGENTRY_OLD As Byte = 0
    Public Const LOGENTRY_OLD_CALIB As Byte = 1
    Public Const LOGENTRY_OLD_CONFIG As Byte = 2
    Public Const LOGENTRY_OLD_ERROR As Byte = 3
    Public Const LOGENTRY_OLD_POWER As Byte = 4
    Public Const LOGENTRY_OLD_APPSAVE As Byte = 5
    Public Const LOGENTRY_OLD_FACTSAVE As Byte = 6
    Public Const LOGENTRY_OLD_INFO As Byte = 7
    Public Const LOGENTRY_OLD_SECURITY As Byte = 8
    'offset of log types for new instruments
    Public Const LOGENTRY_NEW As Byte = 1
    Public Const LOGENTRY_CALIB As Byte = 1
    Public Const LOGENTRY_CONFIG As Byte = 2
    Public Const LOGENTRY_ERROR As Byte = 3
    Public Const LOGENTRY_POWER As Byte = 4
    Public Const LOGENTRY_INFO As Byte = 5
    Public Const LOGENTRY_SECURITY As Byte = 6
    Public Const LOGENTRY_FILESAVED As Byte = 7
    'class 3 types for Density only.
    Public Const TEMPDEGC As Byte = 0
    Public Const TEMPPCB As Byte = 1
    'sort order
    Public Const SORTOLDESTFIRST As Byte = 0
    Public Const SORTNEWESTFIRST As Byte = 1
    'filter type
    Public Const FILTERSHOWALL As Byte = 0
    Public Const FILTERTODAY As Byte = 1
    Public Const FILTERBETWEEN As Byte = 2
    'columns for sysLogScreen
    Public Const FIELD_DATE As Byte = 0
    Public Const FIELD_TIME As Byte = 1
    Public Const FIELD_TYPE As Byte = 2
    Public Const FIELD_USER As Byte = 3
    Public Const FIELD_TEXT As Byte = 4
    'columns for resultScreen
    Public Const FIELD_BATCH As Byte = 2
    Public Const FIELD_OP As Byte = 3
    Public Const FIELD_LIMIT As Byte = 4
    Public Const FIELD_READING As Byte = 5
    Public Const FIELD_TEMP As Byte = 6
    Public Const FIELD_OD As Byte = 7
    Public Const FIELD_CONFIG As Byte = 8
    Public Const FIELD_RAW As Byte = 9
    Public Const FIELD_STABILITY As Byte = 10

    ' for service. FTDI usb.
    Public activeinstr As Integer
    Public usbdevicename As String
    Public usbdevicenumber As Integer
    Public usbdevicehandle As Integer

    ' currently selected comms method.
    Public commsmode As Short
    Public commsport As Integer
    Public commsbaud As Integer
    Public commsparity As System.IO.Ports.Parity
    Public ipaddress As String
    Public ipaddresses(NOOFINSTRMAX) As String                    ' list of ip addresses, so that app can be made to scan for previously used inst

    Public syslogentrytypes(2, 8) As String ' 0-2, because there are now 3 instruments at present.

    ''' <summary>
    ''' Counts entries up to the first empty one, so entries after a gap are not counted. An unset
    ''' entry compares equal to "" in VB and also ends the count. The result ranges from 0 to 100.
    ''' </summary>
    Public Function noOfIPAddressesUsed() As Integer
        Dim idx As Integer = 0
        ' And evaluates both sides. ipaddresses(idx) at idx 100 stays in bounds because the array
        ' has 101 entries.
        While ipaddresses(idx) <> "" And idx < NOOFINSTRMAX
            idx = idx + 1
        End While
        Return idx
    End Function

    'taken from terminal.bas
    ' Control line will not display a number with a value over a pre-set figure *********
    ' CLI line is allowed to overrun and alarm light comes on to indicate that the value displayed is not correct
    ' added 2002-06-24
    ' Version will display a truncated number with $ to left or $ and 9's to represent over range.

    Public Sub variabledisplay(ByVal tf As Double, ByVal dform As Integer, ByRef outputstr As String)
        Dim v As Integer, thresh As Double, sign As Integer
        Dim digit As Integer
        Dim t1 As Integer, t As Integer
        ' At most 16 bytes are used: sign, 6 digits, point, 7 decimals and the terminator.
        Dim tempstring(100) As Byte
        t = 0               'counter for character being built up.
        dform = dform And &H7F ' drop the hi bit 
        t1 = dform And 7
        ' Defaults for the first char to be set in the array depending on control parameter
        If t1 > 6 Then t1 = 6 ' display an error as 6 is max for 1280 a/d ?????????????
        If t1 = 0 Then t1 = 1

        ' now part 2 of the low byte .. get the number of decimal places from 0-9
        v = (dform And &H70) / 16
        ' IF it is a negative number set the minus sign and -ve -ve
        If tf < 0 Then
            sign = 1
            tf *= (-1) ' invert to do the compare
        Else
            sign = 0
        End If
        ' now we want to find out if a roundup is due by adding for dec places
        ' 1 = +.05  0
        ' 2 = +.005
        ' 3 = +.0005
        ' 4 = +.00005
        ' 5 = +.000005 etc.
        ' so a value with 3 dec places added to .0005 will round up to a 4 dec place value
        thresh = 0.5
        ' Half a unit in the last place is added. With 2 decimals that is 0.005, so 1.235 prints
        ' 1.24 and 1.234 prints 1.23. A negative value that rounds to zero, such as -0.004, loses
        ' its minus sign.
        For v1 = 1 To v ' for the number of dec places.
            thresh = thresh / 10
        Next
        ' add on the rounder 
        tf += thresh
        ' if the value is less than half a unit in the last dec place
        ' then don't let it go -ve
        If sign = 1 And tf < thresh * 2 Then sign = 0
        ' to start just check the front num (the digit it starts at) against the threshold
        ' so 3 decimal places will have 10 in this case as t1 = 4 i.e.4 digits
        'Alternatively you want the integer size to be only 2 digits  so 07.765 (t1=3) will have a thresh of 10 i.e. 07.765 will be allowed, 10.0 will *-!

        thresh = 10
        ' The over-range limit is 10 to the power of the digit count. 3 integer digits give 1000,
        ' so 999.996 at 2 decimals rounds past it and prints as dashes.
        For v1 = 1 To t1 - 1 ' get power /2^4 say 10000
            thresh *= 10
        Next
        ' now space or -ve in next char
        If (dform And 8) = 0 Then
            ' With bit 3 clear, one column holds a space or '-'. With it set, a negative value
            ' prints as its magnitude.
            If sign = 0 Then
                tempstring(t) = 32
            Else
                tempstring(t) = &H2D ' -ve
            End If
            t += 1
        End If
        ' just do the number bit next.
        '  check against the threshold for the show stoppers happens here.
        If tf >= thresh Then
            ' Over range fills every digit position with '-' and keeps the point, so the width
            ' matches a normal value.
            For v1 = 1 To t1
                tempstring(t) = &H2D ' -ve
                t += 1
            Next v1
            If v Then ' add decimal point if v>0
                tempstring(t) = &H2E ' dec pt
                t += 1
                For v1 = 1 To v ' as we're at  
                    tempstring(t) = &H2D ' -ve
                    t += 1
                Next
            End If
        Else ' value is a sensible number to display
            ' Leading positions print as spaces until the first nonzero digit. The last integer
            ' position always prints, so values below 1 show as 0.xx. With 3 digits and 2
            ' decimals, 5.678 gives "   5.68".
            For v1 = 1 To t1 ' the places before the decimal point.
                thresh /= 10     ' divide threshold by 10 to allow the first num to be printed
                ' on the first round we won't print the num if it is <1  unless we have no dof or are a negative
                If tf < thresh Then
                    If v1 = t1 Or dform And &H80 Then
                        tempstring(t) = 48 ' zero
                    Else
                        tempstring(t) = 32 ' suppress hidden zero leading
                    End If
                    t += 1
                Else
                    ' Digits are held as ASCII codes, 48 for '0'. The remainder then drops digit -
                    ' 48 times the place value.
                    digit = Fix((tf / thresh) + 48)
                    tempstring(t) = digit ' this is the first number printed.
                    t += 1
                    tf -= ((digit - 48) * thresh) 'take the number of *10 to get just the fraction this gives
                    dform = dform Or &H80
                End If
            Next v1
            ' next do the decimal places if any
            If v Then
                tempstring(t) = &H2E ' dec pt
                t += 1
                For v1 = 1 To v ' as we're at 
                    tf *= 10 ' n*10 each time in order to get at each number in turn value already normalised at this point
                    digit = Fix(tf + 48)
                    tempstring(t) = digit
                    t += 1
                    ' Remove the digit just emitted, leaving the remaining fraction.
                    tf = tf - digit + 48
                Next
            End If
        End If
        ' The terminator is counted in t but not copied, because the final loop stops at t - 2.
        tempstring(t) = &H0 ' null terminate the output string.
        t += 1
        ' code to check that we have not changed a positive to a negative due to rounding errors
        If (tempstring(0) = 45) Then
            sign = 1
            For v1 = 1 To t - 2
                If ((tempstring(v1) > 48 And tempstring(v1) <= 57)) Then sign = 0
            Next
            If sign = 1 Then tempstring(0) = 32
        End If
        ' move to string
        outputstr = ""
        For v1 = 0 To t - 2
            outputstr = outputstr + Chr(tempstring(v1))
        Next
    End Sub

    ''' <summary>
    ''' Writes one instrument's system log to system.log in a folder named after its serial number,
    ''' replacing any earlier file. The layout is a count line, then six lines per entry: type,
    ''' date, time, user, text, timestamp. Fields must not contain line breaks.
    ''' </summary>
    Public Sub SaveSystemLog(ByVal instrselected As Integer)
        Dim sysloglogfile As Byte, v As Integer, instrdir As String

        instrdir = Application.UserAppDataPath + "\" + instrserial(instrselected)
        sysloglogfile = FreeFile()

        ' directory name is the serial number
        TryMkDir(instrdir)
        ' TryMkDir must run first, because FileOpen creates the file but not its folder.
        FileOpen(sysloglogfile, instrdir & "\system.log", OpenMode.Output)
        PrintLine(sysloglogfile, syslognoof(instrselected)) ' write lines
        For v = 0 To syslognoof(instrselected) - 1
            PrintLine(sysloglogfile, syslog(instrselected, v).type)
            PrintLine(sysloglogfile, syslog(instrselected, v).date)
            PrintLine(sysloglogfile, syslog(instrselected, v).time)
            PrintLine(sysloglogfile, syslog(instrselected, v).user)
            PrintLine(sysloglogfile, syslog(instrselected, v).text)
            ' Stored as an OLE Automation date: whole days, with the time of day as the fraction
            ' (0.5 is noon). Str always uses '.' as the decimal point, whatever the regional
            ' setting.
            PrintLine(sysloglogfile, Str(syslog(instrselected, v).nowtime.ToOADate))
        Next
        FileClose(sysloglogfile)
    End Sub

    ''' <summary>
    ''' Like SaveSystemLog, but writes result.log. Each result takes 33 lines in the order below,
    ''' and a reader must use the same order and counts. Every saved entry needs its consts, temp
    ''' and misc arrays allocated.
    ''' </summary>
    Public Sub SaveResultLog(ByVal instrselected As Integer)
        Dim resultlogfile As Byte, v As Integer, v1 As Integer, instrdir As String

        instrdir = Application.UserAppDataPath + "\" + instrserial(instrselected)
        resultlogfile = FreeFile()

        TryMkDir(instrdir)
        FileOpen(resultlogfile, instrdir & "\result.log", OpenMode.Output)

        'number of results
        PrintLine(resultlogfile, resultnoof(instrselected)) 'write lines
        For v = 0 To resultnoof(instrselected) - 1
            'variable type double
            PrintLine(resultlogfile, Str(result(instrselected, v).reading))
            'variable type integer
            PrintLine(resultlogfile, result(instrselected, v).numformat)
            PrintLine(resultlogfile, Str(result(instrselected, v).od))
            PrintLine(resultlogfile, Str(result(instrselected, v).tubelength))
            'variable type string
            PrintLine(resultlogfile, result(instrselected, v).stabstatus)
            'array type single
            '7 elements
            For v1 = 0 To 5
                PrintLine(resultlogfile, result(instrselected, v).consts(v1))    'alphabeta etc
            Next
            'integer
            PrintLine(resultlogfile, result(instrselected, v).peltierstatus)
            'array type string
            '5 elements
            For v1 = 0 To 4
                PrintLine(resultlogfile, result(instrselected, v).temp(v1))      's temperatures
            Next
            'array type single
            For v1 = 0 To 4
                PrintLine(resultlogfile, Str(result(instrselected, v).misc(v1)))          'misc (for now) C, CTD etc.
            Next
            'variable type string
            PrintLine(resultlogfile, result(instrselected, v).batch)               'batch, operator, limit etc.
            PrintLine(resultlogfile, result(instrselected, v).user)
            PrintLine(resultlogfile, result(instrselected, v).time)
            PrintLine(resultlogfile, result(instrselected, v).date)
            PrintLine(resultlogfile, result(instrselected, v).selectedprofilename)            'profile in use
            PrintLine(resultlogfile, result(instrselected, v).selectedscale)          'scale in use
            PrintLine(resultlogfile, result(instrselected, v).selectedtc)            'time constant
            'variable type byte
            PrintLine(resultlogfile, result(instrselected, v).limcount)                 'check limit number
            PrintLine(resultlogfile, result(instrselected, v).limlo)                   'low limit
            PrintLine(resultlogfile, result(instrselected, v).limhi)                    'high limit
            PrintLine(resultlogfile, Str(result(instrselected, v).nowtime.ToOADate))
        Next
        'loop around and write result variables one by one as text lines.
        FileClose(resultlogfile)
    End Sub
    ''' <summary>
    ''' Any MkDir error, including the folder already existing, is ignored. A folder that truly
    ''' could not be made shows up when FileOpen fails.
    ''' </summary>
    Public Sub TryMkDir(ByRef path As String)
        On Error GoTo FileExists
        MkDir(path)
FileExists:
        On Error GoTo 0
    End Sub
    ' instrumentAge value whose type names are syslogentrytypes table 0
    Public Enum InstrumentVersion
        OldType = 0
    End Enum
    ' return 0 if age is less than 6 months, else 1
    Public Function instrumentAge(ByVal instrselected As Integer) As Integer
        Dim strPartNo As String = Left(instrsoftware(instrselected), 6)
        Select Case strPartNo
            Case "37-631" ' in service simulator.  To service this, just return 0
                Return 0
            Case "37-641"
                '37-641 new-release    = older style say < 6 months?
            Case "37-681" ' new enough not to need calibration.
                Return 0
            Case "37-682" ' new enough not to need calibration.
                Return 0
            Case "37-671" ' new enough not to need calibration.
                Return 0
            Case "37-673"
                Return 0
            Case Else
                Return 1 ' suggest calibration.
        End Select
    End Function

End Module
