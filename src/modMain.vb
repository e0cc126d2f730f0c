Module modMain

    ' 読み込んだログファイルの情報と記録データ
    Friend LogFileInfo As LogFileInfo_t
    Public MeasureData() As MeasureData_t

    ' レジストリの設定値
    Public DeviceInfo As DeviceInfo_t
    Public OperatorInfo As OperatorInfo_t
    Public SystemPassword As String
    Public DataSaveFolder As String
    Public SetData As SetData_t

    ' データグラフ表示画面の戻り先
    Public GraphParentForm As enumFORM

    ''' <summary>
    ''' Opens the log data screen on the .hsm file named by the first argument.
    ''' </summary>
    Public Sub Main(ByVal Args() As String)

        ReDim SetData.StdTemp(MAX_POINT_TEMP)
        ReDim SetData.StdHumi(MAX_POINT_HUMI)

        Call Load_Registry()

        If Args.Length = 0 OrElse Get_LogData(Args(0)) <> 0 Then
            Call DispMessage_Error_LogData_FileRead()
            Return
        End If

        System.Windows.Forms.Application.Run(FrmLogData)

    End Sub

End Module
