' Stand-in for the laboratory instrument, not the device itself. It answers the program's three
' download commands (ESC + getid 18, syslogrequest 21, resultlogrequest 19) over TCP on
' 127.0.0.1 from the entries in a data file, so that Download can be used and tested here.
' Usage: mono instrument.exe <data file> [port, 23 by default]
' Data file: line 1 the serial number, line 2 the software id, then a line an entry:
' S, TAB, type, date (dd/MM/yy), time (HH:mm:ss), user, text; or R, TAB, the 32 result fields
' in SaveResultLog's order. The file is read again for every command.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Module Instrument

    Sub Main(ByVal args() As String)
        Dim listener As New TcpListener(IPAddress.Loopback, If(args.Length > 1, CInt(args(1)), 23))
        listener.Start()
        Console.WriteLine("Instrument stand-in listening on " & listener.LocalEndpoint.ToString)
        Do
            Using client As TcpClient = listener.AcceptTcpClient()
                Serve(client.GetStream(), args(0))
            End Using
        Loop
    End Sub

    ' Answers each ESC command until EOT, or until the program goes away.
    Sub Serve(ByVal stream As NetworkStream, ByVal datafile As String)
        Dim inbyte As Integer
        Do
            inbyte = stream.ReadByte()
            If inbyte = 27 Then
                Dim reply() As Byte = Encoding.ASCII.GetBytes(Answer(stream.ReadByte(), File.ReadAllLines(datafile)))
                stream.Write(reply, 0, reply.Length)
            End If
        Loop Until inbyte = 4 Or inbyte = -1
    End Sub

    ' The reply lines, each ending in CR LF: the id, or a count and then the entries' fields.
    Function Answer(ByVal code As Integer, ByVal lines() As String) As String
        Dim kind As String
        Select Case code
            Case 18
                Return lines(0) & vbCrLf & lines(1) & vbCrLf
            Case 21
                kind = "S" & vbTab
            Case 19
                kind = "R" & vbTab
            Case Else
                Return ""
        End Select
        Dim entries = lines.Skip(2).Where(Function(l) l.StartsWith(kind)).ToList()
        Dim reply As New StringBuilder(entries.Count & vbCrLf)
        For Each entry In entries
            For Each field In entry.Split(vbTab).Skip(1)
                reply.Append(field & vbCrLf)
            Next
        Next
        Return reply.ToString
    End Function

End Module
