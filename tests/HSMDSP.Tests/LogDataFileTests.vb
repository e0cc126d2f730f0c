Imports HSM_DSP
Imports Xunit

Public Class LogDataFileTests

    <Fact>
    Public Sub SavedLogReadsBack()
        Assert.Equal(0, LoadSample())

        With LogFileInfo
            Assert.Equal("第一工場", .MeasureLocation)
            Assert.Equal("山田", .Person)
            Assert.Equal({"屋外", "晴れ"}, .Comment)
            Assert.Equal(Start, .LogFileData.StartDateTime)
            Assert.Equal(Start.AddMinutes(2), .LogFileData.EndDateTime)
            Assert.Equal(60, .LogFileData.LogInterval)
            Assert.Equal(1, .LogFileData.WBGT_Mode)
            Assert.Equal(3L, .LogFileData.LogDataCount)
        End With
        ' Assert.Equal compares the arrays element by element, so all three samples must come back
        ' with every field exactly as they were written.
        Assert.Equal(Samples(), MeasureData)
    End Sub

    <Fact>
    Public Sub CommasInLocationAndPersonReadBack()
        Dim FileName As String = IO.Path.GetTempFileName()
        Dim Info As LogFileInfo_t = Sample()
        Info.MeasureLocation = "第一工場,東棟"
        Info.Person = "山田, 佐藤"
        Save_LogData(FileName, Info, Samples())

        ' The return value is not checked here; only the two text fields are, so that a comma
        ' inside a field does not split it when the file is read back.
        Get_LogData(FileName)
        Assert.Equal("第一工場,東棟", LogFileInfo.MeasureLocation)
        Assert.Equal("山田, 佐藤", LogFileInfo.Person)
    End Sub

    <Fact>
    Public Sub FileWithoutMarkerIsRejected()
        Dim FileName As String = IO.Path.GetTempFileName()
        ' The first line is not the expected marker, so Get_LogData must return -1, and the
        ' location must read back empty after the rejection.
        IO.File.WriteAllLines(FileName, {"OTHER", "データ数,0"})

        Assert.Equal(-1, Get_LogData(FileName))
        Assert.Equal("", LogFileInfo.MeasureLocation)
    End Sub

    <Fact>
    Public Sub MoreSamplesThanTheCountAreRejected()
        Dim FileName As String = IO.Path.GetTempFileName()
        Dim Info As LogFileInfo_t = Sample()
        ' The header promises two samples, but three are written and a fourth row is appended
        ' after them; reading must then fail with -1.
        Info.LogFileData.LogDataCount = 2
        Save_LogData(FileName, Info, Samples())
        IO.File.AppendAllText(FileName, "1.0,2.0,3.0,4.0,5.0,6.0" & vbCrLf)

        Assert.Equal(-1, Get_LogData(FileName))
    End Sub

    <Fact>
    Public Sub CsvHasHeaderRowsThenOneRowEachSample()
        Dim FileName As String = IO.Path.GetTempFileName()
        Dim Info As LogFileInfo_t = Sample()
        Info.FileName = "log.hsm"
        Save_CSVData(FileName, Info, Samples())

        ' The file is read as Shift-JIS, so the Japanese header text only matches if Save_CSVData
        ' wrote it in that encoding.
        Dim Lines() As String = IO.File.ReadAllLines(FileName, Text.Encoding.GetEncoding("Shift-JIS"))
        ' Expected layout: seven header rows with dates written as yyyy年MM月dd日 HH時mm分ss秒, then a
        ' blank row and the column titles. After that comes one row for each sample, holding its
        ' 1-based number, its date and time in two separate columns (hence the empty title after
        ' 測定日時) and each value with one decimal, so a humidity of 60 is written as 60.0.
        Assert.Equal({"ファイル名,log.hsm", "測定場所,第一工場", "記録者,山田", "備考,屋外,晴れ",
            "記録開始日時,2026年07月01日 10時00分00秒", "記録終了日時,2026年07月01日 10時02分00秒", "記録間隔,60", "",
            "No.,測定日時,,WBGT[℃(WBGT)],温度[℃],湿度[%RH],湿球温度[℃(w)],黒球温度[℃(g)],Φ150相当の黒球温度[℃(150g)]",
            "1,2026/07/01,10:00:00,27.4,30.5,60.0,24.2,35.1,36.3",
            "2,2026/07/01,10:01:00,28.4,31.5,59.0,25.2,36.1,37.3",
            "3,2026/07/01,10:02:00,29.4,32.5,58.0,26.2,37.1,38.3"}, Lines)
    End Sub

End Class
