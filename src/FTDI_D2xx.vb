''' <summary>
''' Binds the FTDI D2XX driver functions in FTD2XX.DLL and names the status, framing, flow, purge,
''' open and list codes they take or return. A device handle comes back through the ByRef lngHandle
''' of FT_Open or FT_OpenEx. It is then passed by value to the calls that take lngHandle, until
''' FT_Close releases it. Each bound function returns a status, and success is FT_OK. ft_noofdevices
''' wraps the device-count query and turns any failure status into -1.
''' </summary>
Module FTDI_D2xx
    ' // Exported functions
    ' Below are the enumeration declarations:

    Public Const FT_OK As Short = 0
    ''' <summary>
    ''' Failure codes from the bound functions; callers test the Integer result against FT_OK rather
    ''' than against each of these.
    ''' </summary>
    Public Const FT_INVALID_HANDLE As Short = 1
    Public Const FT_DEVICE_NOT_FOUND As Short = 2
    Public Const FT_DEVICE_NOT_OPENED As Short = 3
    Public Const FT_IO_ERROR As Short = 4
    Public Const FT_INSUFFICIENT_RESOURCES As Short = 5
    Public Const FT_INVALID_PARAMETER As Short = 6
    Public Const FT_INVALID_BAUD_RATE As Short = 7
    ''' <summary>
    ''' Word lengths are the literal bit counts, passed as the byWordLength byte of
    ''' FT_SetDataCharacteristics.
    ''' </summary>
    Public Const FT_BITS_8 As Short = 8
    Public Const FT_BITS_7 As Short = 7
    ''' <summary>
    ''' Stop-bit values are codes, not counts: one and a half stop bits is 1 and two is 2.
    ''' </summary>
    Public Const FT_STOP_BITS_1 As Short = 0
    Public Const FT_STOP_BITS_1_5 As Short = 1
    Public Const FT_STOP_BITS_2 As Short = 2
    Public Const FT_PARITY_NONE As Short = 0
    Public Const FT_PARITY_ODD As Short = 1
    Public Const FT_PARITY_EVEN As Short = 2
    Public Const FT_PARITY_MARK As Short = 3
    Public Const FT_PARITY_SPACE As Short = 4
    Public Const FT_FLOW_NONE As Integer = 0
    ''' <summary>
    ''' &amp;H100S is a Short literal of 256; the three flow modes use separate bits 256, 512 and
    ''' 1024 for the intFlowControl argument.
    ''' </summary>
    Public Const FT_FLOW_RTS_CTS As Integer = &H100S
    Public Const FT_FLOW_DTR_DSR As Integer = &H200S
    Public Const FT_FLOW_XON_XOFF As Integer = &H400S
    ''' <summary>
    ''' Purge values are mask bits for FT_Purge; FT_PURGE_RX Or FT_PURGE_TX gives 3 and clears both
    ''' queues.
    ''' </summary>
    Public Const FT_PURGE_RX As Short = 1
    Public Const FT_PURGE_TX As Short = 2
    Public Const FT_OPEN_BY_SERIAL_NUMBER As Short = 1
    Public Const FT_OPEN_BY_DESCRIPTION As Short = 2
    ''' <summary>
    ''' &amp;H80000000 is the Integer -2147483648, the top bit; these list flags go in dwFlags, and
    ''' only the number-only flag is used below.
    ''' </summary>
    Public Const FT_LIST_BY_NUMBER_ONLY As Integer = &H80000000
    Public Const FT_LIST_BY_INDEX As Integer = &H40000000
    Public Const FT_LIST_ALL As Integer = &H20000000

    ' Below are the function declarations:

    Public Declare Function FT_Open Lib "FTD2XX.DLL" (ByVal intDeviceNumber As Short, ByRef lngHandle As Integer) As Integer
    Public Declare Function FT_OpenEx Lib "FTD2XX.DLL" (ByVal arg1 As String, ByVal arg2 As Integer, ByRef lngHandle As Integer) As Integer
    Public Declare Function FT_Close Lib "FTD2XX.DLL" (ByVal lngHandle As Integer) As Integer
    ''' <summary>
    ''' lngBytesReturned receives how many bytes were actually read, which can be fewer than
    ''' lngBufferSize.
    ''' </summary>
    Public Declare Function FT_Read Lib "FTD2XX.DLL" (ByVal lngHandle As Integer, ByVal lpszBuffer As String, ByVal lngBufferSize As Integer, ByRef lngBytesReturned As Integer) As Integer
    Public Declare Function FT_Write Lib "FTD2XX.DLL" (ByVal lngHandle As Integer, ByVal lpszBuffer As String, ByVal lngBufferSize As Integer, ByRef lngBytesWritten As Integer) As Integer
    Public Declare Function FT_SetBaudRate Lib "FTD2XX.DLL" (ByVal lngHandle As Integer, ByVal lngBaudRate As Integer) As Integer
    Public Declare Function FT_SetDataCharacteristics Lib "FTD2XX.DLL" (ByVal lngHandle As Integer, ByVal byWordLength As Byte, ByVal byStopBits As Byte, ByVal byParity As Byte) As Integer
    Public Declare Function FT_SetFlowControl Lib "FTD2XX.DLL" (ByVal lngHandle As Integer, ByVal intFlowControl As Short, ByVal byXonChar As Byte, ByVal byXoffChar As Byte) As Integer
    Public Declare Function FT_ResetDevice Lib "FTD2XX.DLL" (ByVal lngHandle As Integer) As Integer
    Public Declare Function FT_SetDtr Lib "FTD2XX.DLL" (ByVal lngHandle As Integer) As Integer
    Public Declare Function FT_ClrDtr Lib "FTD2XX.DLL" (ByVal lngHandle As Integer) As Integer
    Public Declare Function FT_SetRts Lib "FTD2XX.DLL" (ByVal lngHandle As Integer) As Integer
    Public Declare Function FT_ClrRts Lib "FTD2XX.DLL" (ByVal lngHandle As Integer) As Integer
    Public Declare Function FT_GetModemStatus Lib "FTD2XX.DLL" (ByVal lngHandle As Integer, ByRef lngModemStatus As Integer) As Integer
    Public Declare Function FT_Purge Lib "FTD2XX.DLL" (ByVal lngHandle As Integer, ByVal lngMask As Integer) As Integer
    Public Declare Function FT_GetStatus Lib "FTD2XX.DLL" (ByVal lngHandle As Integer, ByRef lngRxBytes As Integer, ByRef lngTxBytes As Integer, ByRef lngEventsDWord As Integer) As Integer
    Public Declare Function FT_GetQueueStatus Lib "FTD2XX.DLL" (ByVal lngHandle As Integer, ByRef lngRxBytes As Integer) As Integer
    Public Declare Function FT_GetEventStatus Lib "FTD2XX.DLL" (ByVal lngHandle As Integer, ByRef lngEventsDWord As Integer) As Integer
    Public Declare Function FT_SetChars Lib "FTD2XX.DLL" (ByVal lngHandle As Integer, ByVal byEventChar As Byte, ByVal byEventCharEnabled As Byte, ByVal byErrorChar As Byte, ByVal byErrorCharEnabled As Byte) As Integer
    Public Declare Function FT_SetTimeouts Lib "FTD2XX.DLL" (ByVal lngHandle As Integer, ByVal lngReadTimeout As Integer, ByVal lngWriteTimeout As Integer) As Integer
    Public Declare Function FT_SetBreakOn Lib "FTD2XX.DLL" (ByVal lngHandle As Integer) As Integer
    Public Declare Function FT_SetBreakOff Lib "FTD2XX.DLL" (ByVal lngHandle As Integer) As Integer
    Public Declare Function FT_ListDevices Lib "FTD2XX.DLL" (ByVal arg1 As Integer, ByVal arg2 As String, ByVal dwFlags As Integer) As Integer
    ''' <summary>
    ''' Same entry point as FT_ListDevices, but arg1 is declared ByRef so the driver can write the
    ''' device count into the caller's variable.
    ''' </summary>
    Public Declare Function FT_GetNumDevices Lib "FTD2XX.DLL" Alias "FT_ListDevices" (ByRef arg1 As Integer, ByVal arg2 As String, ByVal dwFlags As Integer) As Integer

#Region "helper functions"
    ' Convenience functions wrapping the library functions above.

    ' Find the number of FTDI devices
    Public Function ft_noofdevices() As Short
        Dim lngReturnCode As Integer
        Dim strVal As String = ""
        Dim lngNoOfDevices As Integer

        ' With FT_LIST_BY_NUMBER_ONLY only the count is requested and written into lngNoOfDevices.
        lngReturnCode = FT_GetNumDevices(lngNoOfDevices, strVal, FT_LIST_BY_NUMBER_ONLY)

        If lngReturnCode <> FT_OK Then
            ' -1 keeps a driver failure distinct from a genuine count of zero devices.
            ft_noofdevices = -1
        Else
            ' The Integer count is narrowed to the Short return type.
            ft_noofdevices = lngNoOfDevices
        End If

    End Function
#End Region
End Module
