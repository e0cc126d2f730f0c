Imports HSM_DSP
Imports Xunit

''' <summary>
''' Run with HOME set to a fresh folder: Mono keeps these settings under $HOME/.mono/registry.
''' </summary>
Public Class RegistryTests

    ''' <summary>
    ''' Each test starts with no saved settings. The whole HSM_DSP key is deleted only when a
    ''' Version value exists, because DeleteSetting raises an error when there is nothing to delete.
    ''' The two calibration arrays are sized again because SetData is module state shared by all
    ''' tests.
    ''' </summary>
    Public Sub New()
        If GetSetting("HSM_DSP", "SYSTEM", "Version", "") <> "" Then DeleteSetting("HSM_DSP")
        ReDim SetData.StdTemp(MAX_POINT_TEMP)
        ReDim SetData.StdHumi(MAX_POINT_HUMI)
    End Sub

    <Fact>
    Public Sub InitStoresVersionAndDefaults()
        Init_Registry()

        ' StdTemp6 and StdHumi6 are checked as the highest points, the same ones the loop in the
        ' next test fills last.
        Assert.Equal("0.01", GetSetting("HSM_DSP", "SYSTEM", "Version"))
        Assert.Equal("0", GetSetting("HSM_DSP", "SYSTEM", "OperatorRegCount"))
        Assert.Equal("C:\HSM_DSP\Data", GetSetting("HSM_DSP", "SYSTEM", "DataSaveFolder"))
        Assert.Equal("1", GetSetting("HSM_DSP", "SYSTEM", "LogInterval"))
        Assert.Equal("0", GetSetting("HSM_DSP", "SYSTEM", "StdTemp6"))
        Assert.Equal("0", GetSetting("HSM_DSP", "SYSTEM", "StdHumi6"))
        Assert.Equal("0", GetSetting("HSM_DSP", "SYSTEM", "LineType"))
        Assert.Equal("10", GetSetting("HSM_DSP", "SYSTEM", "TempSampleTime"))
        Assert.Equal("0", GetSetting("HSM_DSP", "SYSTEM", "Humi_LineType"))
        Assert.Equal("10", GetSetting("HSM_DSP", "SYSTEM", "HumiSampleTime"))
    End Sub

    <Fact>
    Public Sub SavedSettingsComeBackThroughLoad()
        ' Only Version is written directly; every other value read back must come from the three
        ' Reg_Save_ calls below.
        SaveSetting("HSM_DSP", "SYSTEM", "Version", "0.01")
        OperatorInfo.OperatorNames = New Collection From {"佐藤", "鈴木"}
        OperatorInfo.LastOperator = "鈴木"
        For i = 1 To 6
            ' Points 1 to 6 get 10.5, 21.0 … 63.0 and 15.5, 31.0 … 93.0; index 0 stays 0, which is
            ' the first element of each expected array.
            SetData.StdTemp(i) = i * 10.5F
            SetData.StdHumi(i) = i * 15.5F
        Next
        Reg_Save_OperatorInfo()
        Reg_Save_StdTemp()
        Reg_Save_StdHumi()

        ' The values held in memory are cleared before loading, so the asserts can only pass on
        ' data read back from the settings.
        OperatorInfo = New OperatorInfo_t
        ReDim SetData.StdTemp(MAX_POINT_TEMP)
        ReDim SetData.StdHumi(MAX_POINT_HUMI)
        Load_Registry()

        ' OperatorRegCount is never set in this test, so Load_Registry must give 2, the number of
        ' names saved.
        Assert.Equal(2S, OperatorInfo.OperatorRegCount)
        Assert.Equal({"佐藤", "鈴木"}, OperatorInfo.OperatorNames.Cast(Of String)())
        Assert.Equal("鈴木", OperatorInfo.LastOperator)
        Assert.Equal({0F, 10.5F, 21.0F, 31.5F, 42.0F, 52.5F, 63.0F}, SetData.StdTemp)
        Assert.Equal({0F, 15.5F, 31.0F, 46.5F, 62.0F, 77.5F, 93.0F}, SetData.StdHumi)
    End Sub

End Class
