''' <summary>
''' Wraps the FTD2XX library behind module-level functions that list attached devices and read their
''' description or serial strings, open one device through the shared Usb object, and pass
''' configuration and close calls on to it. Each library call stores its status in the shared
''' FT_Result. Both open overloads run open, then Purge, then SetTimeout(100, 100). Each step runs
''' only after the one before returns FT_OK, so the returned code comes from the first step that
''' fails. CalcBcc is a separate helper that computes a two-hex-digit checksum over the inner
''' characters of a framed string.
''' </summary>
Module UsbModule

    Public Usb As New ClsUsb
    ''' <summary>
    ''' The last FTD2XX status, overwritten by each call here. The open functions also return it, so
    ''' a failed step's code stays readable until the next call.
    ''' </summary>
    Private FT_Result As FTD2XX.FT_RESULT_t
    Private CBUS_Dir As Integer

    Public Enum enumUSB_OPENTYPE
        USB_OPEN_INDEX = 0
        USB_OPEN_SERIALNO = 1
        USB_OPEN_DESCRIPTION = 2
    End Enum

    Public Enum enumUSB_CONFIG_BAUDRATE
        BAUD_300 = 300
        BAUD_600 = 600
        BAUD_1200 = 1200
        BAUD_2400 = 2400
        BAUD_4800 = 4800
        BAUD_9600 = 9600
        BAUD_14400 = 14400
        BAUD_19200 = 19200
        BAUD_38400 = 38400
        BAUD_57600 = 57600
        BAUD_115200 = 115200
        BAUD_230400 = 230400
        BAUD_460800 = 460800
        BAUD_921600 = 921600
    End Enum

    Public Enum enumUSB_CONFIG_FLOW
        FLOW_NONE = &H0
        FLOW_RTS_CTS = &H100
        FLOW_DTR_DSR = &H200
        FLOW_XON_XOFF = &H400
    End Enum

    Public Enum enumUSB_CONFIG_PARITY
        PARITY_NONE = 0
        PARITY_ODD = 1
        PARITY_EVEN = 2
        PARITY_MARK = 3
        PARITY_SPACE = 4
    End Enum

    Public Enum enumUSB_CONFIG_DATA_BITS
        DATA_7 = 7
        DATA_8 = 8
    End Enum

    Public Enum enumUSB_CONFIG_STOP_BITS
        STOP_1 = 0
        STOP_2 = 2
    End Enum

    ''' <summary>
    ''' Trims a fixed-size buffer to its text. A nonzero sz is used as the length; otherwise the
    ''' text ends at the first null character. With sz 0 the buffer must contain a null: InStr then
    ''' returns 0, and Left rejects a length of -1.
    ''' </summary>
    Private Function GetString(ByRef strBuffer As String, ByRef sz As Integer) As String
        If sz <> 0 Then
            Return Left(strBuffer, sz)
        End If
        Return Left(strBuffer, InStr(strBuffer, vbNullChar) - 1)
    End Function

    ''' <summary>
    ''' Asks only for the number of devices. On success, the count written into sz is returned
    ''' through the status type, so callers read the result as a number.
    ''' </summary>
    Public Function Usb_GetDeviceCount() As FTD2XX.FT_RESULT_t
        Dim strBuffer As String
        Dim sz As Integer
        strBuffer = vbNullChar
        FT_Result = FTD2XX.FT_GetNumberOfDevices(sz, strBuffer, FTD2XX.FT_LIST_NUMBER_ONLY)
        If FT_Result = FTD2XX.FT_RESULT_t.FT_OK Then
            Return sz
        Else
            Return FTD2XX.FT_RESULT_t.FT_OK
        End If
    End Function

    Public Function Usb_GetDeviceDescription(ByVal Index As Integer) As String
        Dim Buffer As String
        Dim sz As Integer

        ' The library writes into this preallocated 64-character buffer, and GetString with sz 0
        ' cuts it at the null terminator. Any failed lookup returns an empty string.
        Buffer = Space(64)
        FT_Result = FTD2XX.FT_GetDeviceString(Index, Buffer, FTD2XX.FT_LIST_BY_INDEX Or FTD2XX.FT_OPEN_BY_DESCRIPTION)
        If FT_Result = FTD2XX.FT_RESULT_t.FT_OK Then
            sz = 0
            Return GetString(Buffer, sz)
        Else
            Return ""
        End If
    End Function

    Public Function Usb_GetDeviceSerialNo(ByVal Index As Integer) As String
        Dim Buffer As String
        Dim sz As Integer
        Buffer = Space(16)
        FT_Result = FTD2XX.FT_GetDeviceString(Index, Buffer, FTD2XX.FT_LIST_BY_INDEX Or FTD2XX.FT_OPEN_BY_SERIAL_NUMBER)
        If FT_Result = FTD2XX.FT_RESULT_t.FT_OK Then
            sz = 0
            Return GetString(Buffer, sz)
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' This index overload accepts only USB_OPEN_INDEX. The serial and description modes belong to
    ''' the string overload, so here they return FT_INVALID_PARAMETER without touching the device.
    ''' </summary>
    Public Function Usb_DeviceOpen(ByVal mode As enumUSB_OPENTYPE, ByVal index As Integer) As Integer
        Select Case mode
            Case enumUSB_OPENTYPE.USB_OPEN_INDEX
                FT_Result = Usb.DeviceOpenByIndex(index)
            Case enumUSB_OPENTYPE.USB_OPEN_SERIALNO
                FT_Result = FTD2XX.FT_RESULT_t.FT_INVALID_PARAMETER
                Return FT_Result
            Case enumUSB_OPENTYPE.USB_OPEN_DESCRIPTION
                FT_Result = FTD2XX.FT_RESULT_t.FT_INVALID_PARAMETER
                Return FT_Result
        End Select

        ' Purge runs only after a successful open, and SetTimeout only after a successful purge,
        ' so a failure skips the remaining setup.
        If FT_Result = FTD2XX.FT_RESULT_t.FT_OK Then
            FT_Result = Usb.Purge()
            If FT_Result = FTD2XX.FT_RESULT_t.FT_OK Then
                FT_Result = Usb.SetTimeout(100, 100)
            End If
        End If

        Return FT_Result

    End Function

    ''' <summary>
    ''' This string overload opens by serial number or description. USB_OPEN_INDEX is rejected and
    ''' must use the integer overload.
    ''' </summary>
    Public Function Usb_DeviceOpen(ByVal mode As enumUSB_OPENTYPE, ByVal name As String) As Integer
        Select Case mode
            Case enumUSB_OPENTYPE.USB_OPEN_INDEX
                FT_Result = FTD2XX.FT_RESULT_t.FT_INVALID_PARAMETER
                Return FT_Result
            Case enumUSB_OPENTYPE.USB_OPEN_SERIALNO
                FT_Result = Usb.DeviceOpenBySerialNumber(name)
            Case enumUSB_OPENTYPE.USB_OPEN_DESCRIPTION
                FT_Result = Usb.DeviceOpenByDescription(name)
        End Select

        If FT_Result = FTD2XX.FT_RESULT_t.FT_OK Then
            FT_Result = Usb.Purge()
            If FT_Result = FTD2XX.FT_RESULT_t.FT_OK Then
                FT_Result = Usb.SetTimeout(100, 100)
            End If
        End If

        Return FT_Result

    End Function

    Public Function Usb_SetConfig(ByVal baud As enumUSB_CONFIG_BAUDRATE, ByVal parity As enumUSB_CONFIG_PARITY, ByVal databits As enumUSB_CONFIG_DATA_BITS, ByVal stopbits As enumUSB_CONFIG_STOP_BITS) As Integer
        Return Usb.SetConfig(baud, parity, databits, stopbits)
    End Function

    Public Function Usb_DeviceClose() As Integer
        Return Usb.DeviceClose()
    End Function

    ''' <summary>
    ''' Adds the character codes of every character except the first and last, negates the sum, and
    ''' keeps the last two hex digits, so the inner bytes plus the checksum total 0 modulo 256. For
    ''' "#AB$", the sum is 65+66 = 131; Hex(-131) on a Short is FF7D, giving "7D". A sum of 0 gives
    ''' "0", which the "00" prefix pads to "00".
    ''' </summary>
    Public Function CalcBcc(ByRef dt As String) As String

        Dim i As Short
        Dim bc As Short

        For i = 2 To Len(dt) - 1
            bc = bc + Asc(Mid(dt, i, 1))
        Next i
        CalcBcc = Right("00" & Hex(-bc), 2)

    End Function

End Module
