''' <summary>
''' Stand-in for the FTDI D2XX driver of the USB serial chip in the HSM-1; neither the driver nor
''' the device can be had on these machines. The attached devices come from the environment
''' variable HSM_FTD2XX_DEVICES, a list of "description:serial" pairs separated by ";" (none when
''' unset). Only the members that the program calls are here, and no data goes over a wire.
''' </summary>
Module FTD2XX

    Public Enum FT_RESULT_t
        FT_OK = 0
        FT_INVALID_HANDLE = 1
        FT_DEVICE_NOT_FOUND = 2
        FT_INVALID_PARAMETER = 6
    End Enum

    Public Const FT_OPEN_BY_SERIAL_NUMBER As Integer = 1
    Public Const FT_OPEN_BY_DESCRIPTION As Integer = 2
    Public Const FT_LIST_BY_INDEX As Integer = &H40000000
    Public Const FT_LIST_NUMBER_ONLY As Integer = &H80000000
    Public Const FT_PURGE_RX As Integer = 1
    Public Const FT_PURGE_TX As Integer = 2

    ''' <summary>
    ''' What one open handle was last set to.
    ''' </summary>
    Private Class FT_Port_t
        Public BaudRate As Integer
        Public WordLength As Integer
        Public StopBits As Integer
        Public Parity As Integer
        Public ReadTimeout As Integer
        Public WriteTimeout As Integer
        Public PurgeMask As Integer
    End Class

    Private OpenPorts As New Dictionary(Of Integer, FT_Port_t)
    Private NextHandle As Integer = 1

    Private Function Devices() As String()()
        Dim List As String = Environment.GetEnvironmentVariable("HSM_FTD2XX_DEVICES")
        If String.IsNullOrEmpty(List) Then Return New String()() {}
        Return List.Split(";"c).Select(Function(d) d.Split(":"c)).ToArray()
    End Function

    Public Function FT_GetNumberOfDevices(ByRef NumDevs As Integer, ByVal Buffer As String, ByVal Flags As Integer) As FT_RESULT_t
        If Flags <> FT_LIST_NUMBER_ONLY Then Return FT_RESULT_t.FT_INVALID_PARAMETER
        NumDevs = Devices().Length
        Return FT_RESULT_t.FT_OK
    End Function

    Public Function FT_GetDeviceString(ByVal Index As Integer, ByRef Buffer As String, ByVal Flags As Integer) As FT_RESULT_t
        Dim List As String()() = Devices()
        If (Flags And FT_LIST_BY_INDEX) = 0 Then Return FT_RESULT_t.FT_INVALID_PARAMETER
        If Index < 0 OrElse Index >= List.Length Then Return FT_RESULT_t.FT_DEVICE_NOT_FOUND
        Select Case Flags And Not FT_LIST_BY_INDEX
            Case FT_OPEN_BY_DESCRIPTION
                Buffer = List(Index)(0) & vbNullChar
            Case FT_OPEN_BY_SERIAL_NUMBER
                Buffer = List(Index)(1) & vbNullChar
            Case Else
                Return FT_RESULT_t.FT_INVALID_PARAMETER
        End Select
        Return FT_RESULT_t.FT_OK
    End Function

    ''' <summary>
    ''' Opening the same index again while a handle to it is still open gives a further handle
    ''' instead of failing, unlike the D2XX driver, which will not open a device that is already
    ''' open.
    ''' </summary>
    Public Function FT_Open(ByVal Index As Integer, ByRef Handle As Integer) As FT_RESULT_t
        If Index < 0 OrElse Index >= Devices().Length Then Return FT_RESULT_t.FT_DEVICE_NOT_FOUND
        Handle = NextHandle
        NextHandle += 1
        OpenPorts(Handle) = New FT_Port_t
        Return FT_RESULT_t.FT_OK
    End Function

    ''' <summary>
    ''' Opens the first device whose serial number or description (by Flags) equals Name.
    ''' </summary>
    Public Function FT_OpenEx(ByVal Name As String, ByVal Flags As Integer, ByRef Handle As Integer) As FT_RESULT_t
        Dim Field As Integer
        Select Case Flags
            Case FT_OPEN_BY_DESCRIPTION
                Field = 0
            Case FT_OPEN_BY_SERIAL_NUMBER
                Field = 1
            Case Else
                Return FT_RESULT_t.FT_INVALID_PARAMETER
        End Select
        Return FT_Open(Array.FindIndex(Devices(), Function(d) d(Field) = Name), Handle)
    End Function

    Private Function Port(ByVal Handle As Integer, ByRef Result As FT_RESULT_t) As FT_Port_t
        If OpenPorts.ContainsKey(Handle) Then
            Result = FT_RESULT_t.FT_OK
            Return OpenPorts(Handle)
        End If
        Result = FT_RESULT_t.FT_INVALID_HANDLE
        Return New FT_Port_t
    End Function

    ''' <summary>
    ''' Only records the mask on the handle and discards nothing, unlike the D2XX driver, which
    ''' empties the device's receive and transmit buffers.
    ''' </summary>
    Public Function FT_Purge(ByVal Handle As Integer, ByVal Mask As Integer) As FT_RESULT_t
        Dim Result As FT_RESULT_t
        Port(Handle, Result).PurgeMask = Mask
        Return Result
    End Function

    Public Function FT_SetTimeouts(ByVal Handle As Integer, ByVal ReadTimeout As Integer, ByVal WriteTimeout As Integer) As FT_RESULT_t
        Dim Result As FT_RESULT_t
        With Port(Handle, Result)
            .ReadTimeout = ReadTimeout
            .WriteTimeout = WriteTimeout
        End With
        Return Result
    End Function

    ''' <summary>
    ''' The rate is only stored on the handle; the D2XX driver sends it to the chip.
    ''' </summary>
    Public Function FT_SetBaudRate(ByVal Handle As Integer, ByVal BaudRate As Integer) As FT_RESULT_t
        Dim Result As FT_RESULT_t
        Port(Handle, Result).BaudRate = BaudRate
        Return Result
    End Function

    Public Function FT_SetDataCharacteristics(ByVal Handle As Integer, ByVal WordLength As Byte, ByVal StopBits As Byte, ByVal Parity As Byte) As FT_RESULT_t
        Dim Result As FT_RESULT_t
        With Port(Handle, Result)
            .WordLength = WordLength
            .StopBits = StopBits
            .Parity = Parity
        End With
        Return Result
    End Function

    Public Function FT_Close(ByVal Handle As Integer) As FT_RESULT_t
        If Not OpenPorts.Remove(Handle) Then Return FT_RESULT_t.FT_INVALID_HANDLE
        Return FT_RESULT_t.FT_OK
    End Function

End Module
