Imports HSM_DSP

<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Three samples a minute apart, saved to a temporary .hsm file and read back as the start does.
''' </summary>
Module TestLog

    Public ReadOnly Start As New Date(2026, 7, 1, 10, 0, 0)

    Friend Function Sample() As LogFileInfo_t
        Sample.MeasureLocation = "第一工場"
        Sample.Person = "山田"
        Sample.Comment = {"屋外", "晴れ"}
        Sample.LogFileData.StartDateTime = Start
        Sample.LogFileData.EndDateTime = Start.AddMinutes(2)
        Sample.LogFileData.LogInterval = 60
        Sample.LogFileData.WBGT_Mode = 1
        Sample.LogFileData.LogDataCount = 3
    End Function

    Public Function Samples() As MeasureData_t()
        Dim Data(2) As MeasureData_t
        For i = 0 To 2
            Data(i) = New MeasureData_t With {.MeasureDateTime = Start.AddMinutes(i), .Wbgt = 27.4F + i, .Temp = 30.5F + i,
                .Humi = 60.0F - i, .Wet = 24.2F + i, .GloveTemp = 35.1F + i, .GloveTemp_150 = 36.3F + i}
        Next
        Return Data
    End Function

    ''' <summary>
    ''' Saves the sample log and loads it into LogFileInfo and MeasureData; returns Get_LogData's result.
    ''' </summary>
    Public Function LoadSample() As Integer
        Dim FileName As String = IO.Path.GetTempFileName()
        Save_LogData(FileName, Sample(), Samples())
        Return Get_LogData(FileName)
    End Function

End Module
