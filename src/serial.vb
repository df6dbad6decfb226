Imports System.Net.Sockets
Imports System.IO.Ports
Imports System.Math

Module serial
    Public Const commsmode_serial As Short = 0
    Public Const commsmode_network As Short = 1
    Public Enum portcon As Short
        SERIAL = commsmode_serial
        NETWORK = commsmode_network
    End Enum
    Public Const EOT As Byte = 4

    'used for serial comms
    Public commport As SerialPort
    'used for network comms
    Public winsocket As TcpClient
    Public serverStream As NetworkStream

    Public Function CommsOpenPort() As Boolean
        Dim OK As Boolean = True
        Dim endtime As Double

        If commsmode = commsmode_serial Then
            'setup serial port
            If commport Is Nothing Then
                'init the port parameters
                commport = New System.IO.Ports.SerialPort("COM" & commsport.ToString, commsbaud, commsparity)
                'open the port
                Try
                    commport.Open()
                Catch ex As Exception
                    OK = False
                End Try
                commport.DtrEnable = True           'let the instrument know we are ready
                commport.RtsEnable = True
            ElseIf commport.IsOpen = False Then
                'must already have port object but is not opemnn
                'open the port
                Try
                    commport.Open()
                Catch ex As Exception
                    OK = False
                End Try
            End If
        Else
            'setup the network
            If winsocket Is Nothing Then
                winsocket = New TcpClient
                Try
                    winsocket.Connect(ipaddresses(activeinstr), 23) 'connect to dlog and hyperterm are both on 23
                Catch ex As Exception
                    OK = False
                    winsocket.Close()
                    winsocket = Nothing
                End Try
                If OK = True Then
                    'open the network stream
                    serverStream = winsocket.GetStream()
                    Dim st As New Stopwatch
                    'wait for TCP object to be ready before proceeding.  Timeout after 10 seconds
                    st.Start()
                    Do
                        Application.DoEvents()
                        endtime = st.Elapsed.Seconds
                    Loop Until winsocket.Connected Or endtime > 10
                    If winsocket.Connected = False Then OK = False
                End If
            End If
        End If
        If OK = True Then CommsFlush()
        Return OK
    End Function

    Public Sub CommsClosePort()
        If commsmode = commsmode_serial Then
            commport.Close()                'close the port
            commport = Nothing
        Else
            CommsSendData(Chr(EOT))
            Application.DoEvents()
            If Not winsocket Is Nothing Then
                winsocket.Close()
                Do
                    Application.DoEvents()
                Loop While winsocket.Connected = True
            End If
            winsocket = Nothing

        End If
    End Sub

    Public Function CommsReadByte(ByRef inbyte As Byte) As Boolean
        If commsmode = commsmode_serial Then
            CommsReadByte = ReadSerialByte(inbyte)
        Else
            CommsReadByte = ReadNetworkByte(serverStream, inbyte)
        End If
    End Function

    Public Function CommsReadLine(ByRef intxt As String, Optional ByRef terminator As Byte = 10) As Boolean
        If commsmode = commsmode_serial Then
            CommsReadLine = ReadSerialLine(intxt, terminator)         'communicate using the serial port
        Else
            CommsReadLine = ReadNetworkLine(serverStream, intxt, terminator)    'or the network
        End If
    End Function

    Public Sub CommsFlush()
        If commsmode = commsmode_serial Then
            Do While commport.BytesToRead > 0
                commport.ReadExisting()
            Loop
        Else        'network connection
            Do While serverStream.DataAvailable = True
                serverStream.ReadByte()
            Loop
        End If
    End Sub

    Public Function CommsSendData(ByVal intxt As String) As Boolean
        Dim netbytes() As Byte
        Dim ok As Boolean = True

        If commsmode = commsmode_serial Then
            'print using the serial port
            commport.Write(intxt)
        Else
            'format proper string for sending over TCP
            If Not winsocket Is Nothing Then
                If winsocket.Connected = True Then
                    'Translate the passed message into ASCII and store it as a Byte array.
                    netbytes = System.Text.Encoding.ASCII.GetBytes(intxt)
                    'send the message
                    Try
                        serverStream.Write(netbytes, 0, netbytes.Length)
                    Catch ex As Exception
                        MsgBox("Error occurred when writing to network stream. " & ex.ToString)
                        ok = False
                    End Try
                Else
                    'write went wrong!
                    If Debugger.IsAttached Then Debugger.Break()
                    ok = False
                End If
            End If
            Application.DoEvents()
        End If
        Return ok
    End Function

    Public Function ReadSerialLine(ByRef intxt As String, Optional ByVal terminator As Byte = 10) As Boolean
        Dim done As Boolean
        Dim endtime As Double
        Dim st As New Stopwatch
        Dim instr As String = ""

        'wait for data to arrive
        st.Start()
        Do
            If commport.BytesToRead > 0 Then done = True
            Application.DoEvents()
            endtime = st.Elapsed.Seconds
        Loop Until done Or endtime > 15
        If done Then
            'data has arrived, read it in
            intxt = ""
            done = False
            st.Reset()
            st.Start()
            Do
                'read only what has arrived, so a line that stops short times out
                If commport.BytesToRead > 0 Then
                    instr = Chr(commport.ReadChar)
                    If instr = Chr(terminator) Then
                        If terminator = 10 Then
                            intxt = intxt.TrimEnd(Chr(13))     'strip the carraige return
                        End If
                        done = True       'exit loop when we get a line feed or timed out
                    Else
                        intxt = intxt & instr
                    End If
                End If
                Application.DoEvents()
                endtime = st.Elapsed.Seconds
            Loop Until done Or endtime > 15
            If done Then           'if Not timed out
                Return True
            Else
                Return False        'we must have timed out
            End If
        Else
            'must have Timed out, return false
            Return False
        End If
    End Function

    Public Function ReadNetworkLine(ByRef stream As NetworkStream, ByRef intxt As String, Optional ByVal terminator As Byte = 10) As Boolean
        Dim done As Boolean
        Dim endtime As Double
        Dim st As New Stopwatch
        Dim instr As String = ""
        Dim inbyte As Byte


        'wait for some data to arrive
        st.Start()
        Do
            If stream.DataAvailable Then done = True
            Application.DoEvents()
            endtime = st.Elapsed.Seconds
        Loop Until done Or endtime > 15
        If done Then
            'data has arrived, read it in
            intxt = ""
            done = False
            Do
                'read only what has arrived, so a line that stops short, or a connection closed
                'in the middle of one, times out 15 seconds after the last byte
                If stream.DataAvailable Then
                    inbyte = stream.ReadByte()
                    instr = Chr(inbyte)

                    st.Reset()
                    st.Start()

                    If instr = Chr(terminator) Then
                        If terminator = 10 Then intxt = intxt.TrimEnd(Chr(13))     'strip the carraige return
                        done = True       'exit loop when we get a line feed or timed out
                    Else
                        intxt = intxt & instr
                    End If
                End If
                Application.DoEvents()
                endtime = st.Elapsed.Seconds
            Loop Until done Or endtime > 15
            If done Then           'if Not timed out
                Return True
            Else
                Return False        'we must have timed out
            End If
        Else
            'must have Timed out, return false
            Return False
        End If
    End Function

    Public Function ReadSerialByte(ByRef inbyte As Byte) As Boolean
        Dim done As Boolean
        Dim endtime As Double
        Dim st As New Stopwatch

        ReadSerialByte = False
        'wait for data to arrive
        st.Start()
        Do
            If commport.BytesToRead > 0 Then done = True
            Application.DoEvents()
            endtime = st.Elapsed.Seconds
        Loop Until done Or endtime > 15
        If done Then
            'data has arrived, read it in
            inbyte = commport.ReadByte()
            ReadSerialByte = True
        End If
    End Function

    Public Function ReadNetworkByte(ByRef stream As NetworkStream, ByRef inbyte As Byte) As Boolean
        Dim done As Boolean
        Dim endtime As Double
        Dim st As New Stopwatch

        'wait for data to arrive
        ReadNetworkByte = False
        st.Start()
        Do
            If stream.DataAvailable Then done = True
            Application.DoEvents()
            endtime = st.Elapsed.Seconds
        Loop Until done Or endtime > 15
        If done Then
            'data has arrived, read it in
            inbyte = stream.ReadByte()
            ReadNetworkByte = True
        End If
    End Function

End Module
