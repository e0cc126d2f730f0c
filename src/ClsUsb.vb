''' <summary>
''' One USB serial device of the FTD2XX driver: keeps the handle of the device it opened and hands
''' each call to the driver with it.
''' </summary>
Friend Class ClsUsb

    Private Handle As Integer

    Public Function DeviceOpenByIndex(ByVal Index As Integer) As FTD2XX.FT_RESULT_t
        Return FTD2XX.FT_Open(Index, Handle)
    End Function

    Public Function DeviceOpenBySerialNumber(ByVal SerialNumber As String) As FTD2XX.FT_RESULT_t
        Return FTD2XX.FT_OpenEx(SerialNumber, FTD2XX.FT_OPEN_BY_SERIAL_NUMBER, Handle)
    End Function

    Public Function DeviceOpenByDescription(ByVal Description As String) As FTD2XX.FT_RESULT_t
        Return FTD2XX.FT_OpenEx(Description, FTD2XX.FT_OPEN_BY_DESCRIPTION, Handle)
    End Function

    ' 受信・送信バッファをクリアする
    Public Function Purge() As FTD2XX.FT_RESULT_t
        Return FTD2XX.FT_Purge(Handle, FTD2XX.FT_PURGE_RX Or FTD2XX.FT_PURGE_TX)
    End Function

    Public Function SetTimeout(ByVal ReadTimeout As Integer, ByVal WriteTimeout As Integer) As FTD2XX.FT_RESULT_t
        Return FTD2XX.FT_SetTimeouts(Handle, ReadTimeout, WriteTimeout)
    End Function

    ''' <summary>
    ''' The enumUSB_CONFIG_* values are the driver's own numbers. The data characteristics are set
    ''' only after the baud rate is.
    ''' </summary>
    Public Function SetConfig(ByVal Baud As enumUSB_CONFIG_BAUDRATE, ByVal Parity As enumUSB_CONFIG_PARITY, ByVal DataBits As enumUSB_CONFIG_DATA_BITS, ByVal StopBits As enumUSB_CONFIG_STOP_BITS) As FTD2XX.FT_RESULT_t
        Dim Result As FTD2XX.FT_RESULT_t
        Result = FTD2XX.FT_SetBaudRate(Handle, Baud)
        If Result = FTD2XX.FT_RESULT_t.FT_OK Then
            Result = FTD2XX.FT_SetDataCharacteristics(Handle, CByte(DataBits), CByte(StopBits), CByte(Parity))
        End If
        Return Result
    End Function

    Public Function DeviceClose() As FTD2XX.FT_RESULT_t
        Return FTD2XX.FT_Close(Handle)
    End Function

End Class
