Imports HSM_DSP
Imports Xunit

Public Class UsbTests

    ''' <summary>
    ''' Each test sees one attached device, described as USB_DEVICE_NAME with serial number
    ''' HS000123, through the stub's device list variable.
    ''' </summary>
    Public Sub New()
        Environment.SetEnvironmentVariable("HSM_FTD2XX_DEVICES", USB_DEVICE_NAME & ":HS000123")
    End Sub

    <Fact>
    Public Sub AttachedDeviceIsListedOpenedConfiguredAndClosed()
        Assert.Equal(1, CInt(Usb_GetDeviceCount()))
        ' The stub appends a null character to the string, so the value asserted here has to come
        ' back with it removed.
        Assert.Equal("COMM-01", Usb_GetDeviceDescription(0))
        Assert.Equal("HS000123", Usb_GetDeviceSerialNo(0))

        Assert.Equal(FTD2XX.FT_RESULT_t.FT_OK, Usb_DeviceOpen(enumUSB_OPENTYPE.USB_OPEN_DESCRIPTION, USB_DEVICE_NAME))
        Assert.Equal(FTD2XX.FT_RESULT_t.FT_OK, Usb_SetConfig(enumUSB_CONFIG_BAUDRATE.BAUD_9600, enumUSB_CONFIG_PARITY.PARITY_NONE, enumUSB_CONFIG_DATA_BITS.DATA_8, enumUSB_CONFIG_STOP_BITS.STOP_1))
        Assert.Equal(FTD2XX.FT_RESULT_t.FT_OK, Usb_DeviceClose())
        ' A second close of the same handle must fail, because the first close removed it.
        Assert.Equal(FTD2XX.FT_RESULT_t.FT_INVALID_HANDLE, Usb_DeviceClose())
    End Sub

    <Fact>
    Public Sub OpenFailsOnUnknownNameOrWrongMode()
        Assert.Equal(FTD2XX.FT_RESULT_t.FT_DEVICE_NOT_FOUND, Usb_DeviceOpen(enumUSB_OPENTYPE.USB_OPEN_SERIALNO, "HS999999"))
        ' A number passed where a serial number string is expected must be refused with
        ' FT_INVALID_PARAMETER.
        Assert.Equal(FTD2XX.FT_RESULT_t.FT_INVALID_PARAMETER, Usb_DeviceOpen(enumUSB_OPENTYPE.USB_OPEN_SERIALNO, 0))
    End Sub

    <Fact>
    Public Sub BccMakesTheFrameSumZero()
        Assert.Equal("7D", CalcBcc("[AB]"))
    End Sub

End Class
