''' <summary>
''' Keeps the application's settings in Visual Basic's per-user registry area under HSM_DSP/SYSTEM,
''' using GetSetting and SaveSetting. Load_Registry compares the stored Version with
''' REGISTRY_VERSION and, on a missing or different value, runs Init_Registry first; it then loads
''' every setting into the shared variables. Each Reg_Init_ routine loads its setting and saves it
''' straight back. A default fills any absent key, so existing values survive and missing keys get
''' created. Each Load and Save pair must use the same key text.
''' </summary>
Module modRegistry

    Public Sub Load_Registry()
        Dim ver As String

        ' An empty result means no Version key exists yet. Any other value that differs from
        ' REGISTRY_VERSION goes to the update case.
        ver = GetSetting("HSM_DSP", "SYSTEM", "Version", "")

        Select Case ver
            Case REGISTRY_VERSION        'レジストリのver0.01
            Case ""
                Call DispMessage_Registry_NewMake()
                Call Init_Registry()                        'まだ作ってない場合。レジストリを作る。
                Call DispMessage_Registry_NewMake_Finish()
            Case Else
                Call DispMessage_Registry_Update()
                Call Init_Registry()                        'アップデートされた場合。
                Call DispMessage_Registry_Update_Finish()
        End Select


        ' These loads run after any initialisation, so the keys they read exist. The password is
        ' only loaded, never initialised or saved here, so an absent key gives an empty password.
        Call Reg_Load_SystemPassword()
        Call Reg_Load_OperatorInfo()
        Call Reg_Load_DataSaveFolder()
        Call Reg_Load_Setup()

        Call Reg_Load_StdTemp()
        Call Reg_Load_Temp_LineType()
        Call Reg_Load_TempSampleTime()

        Call Reg_Load_StdHumi()
        Call Reg_Load_Humi_LineType()
        Call Reg_Load_HumiSampleTime()

    End Sub

    Public Sub Init_Registry()
        ' The version is written first. On the next start Load_Registry matches REGISTRY_VERSION
        ' and skips initialisation.
        SaveSetting("HSM_DSP", "SYSTEM", "Version", REGISTRY_VERSION)

        Call Reg_Init_OperatorInfo()
        Call Reg_Init_SaveFolder()
        Call Reg_Init_Setup()

        Call Reg_Init_StdTemp()
        Call Reg_Init_TempLineType()
        Call Reg_Init_TempSampleTime()

        Call Reg_Init_StdHumi()
        Call Reg_Init_HumiLineType()
        Call Reg_Init_HumiSampleTime()

    End Sub

    Public Sub Reg_Load_SystemPassword()
        SystemPassword = GetSetting("HSM_DSP", "SYSTEM", "Pwd", "")
    End Sub

    Public Sub Reg_Init_OperatorInfo()

        Call Reg_Load_OperatorInfo()
        Call Reg_Save_OperatorInfo()

    End Sub

    Public Sub Reg_Load_OperatorInfo()
        Dim i As Short
        Dim Key As String
        Dim KeyValue As String

        With OperatorInfo
            ' The stored count limits how many Operator keys are read. If it is absent, it
            ' defaults to 0 and no names are loaded.
            .OperatorRegCount = CType(GetSetting("HSM_DSP", "SYSTEM", "OperatorRegCount", "0"), Short)

            ' A fresh Collection replaces the old one, so loading twice does not duplicate names.
            .OperatorNames = New Microsoft.VisualBasic.Collection

            For i = 1 To .OperatorRegCount

                Key = "Operator" & i.ToString
                KeyValue = GetSetting("HSM_DSP", "SYSTEM", Key, "")
                ' Reading stops at the first empty entry, so OperatorNames.Count can be lower than
                ' OperatorRegCount. The next save lowers the stored count to match.
                If KeyValue = "" Then Exit For
                .OperatorNames.Add(KeyValue)

            Next i

            .LastOperator = GetSetting("HSM_DSP", "SYSTEM", "LastOperator", "")

        End With

    End Sub

    Public Sub Reg_Save_OperatorInfo()
        Dim i As Short
        Dim Key As String

        With OperatorInfo

            ' The count is taken from the collection, and names are written to Operator1 upward
            ' because Collection indexes start at 1. Keys above the new count are left in place,
            ' but the loader never reads past the count.
            .OperatorRegCount = CType(.OperatorNames.Count, Short)

            For i = 1 To .OperatorNames.Count
                Key = "Operator" & i.ToString
                SaveSetting("HSM_DSP", "SYSTEM", Key, CStr(.OperatorNames(i)))
            Next i

            SaveSetting("HSM_DSP", "SYSTEM", "OperatorRegCount", .OperatorRegCount.ToString)
            ' LastOperator must not be Nothing here, since ToString is called on it.
            SaveSetting("HSM_DSP", "SYSTEM", "LastOperator", .LastOperator.ToString)

        End With

    End Sub

    Public Sub Reg_Init_SaveFolder()

        Call Reg_Load_DataSaveFolder()
        Call Reg_Save_DataSaveFolder()

    End Sub

    Public Sub Reg_Load_DataSaveFolder()
        DataSaveFolder = GetSetting("HSM_DSP", "SYSTEM", "DataSaveFolder", "C:\HSM_DSP\Data")
    End Sub

    Public Sub Reg_Save_DataSaveFolder()
        SaveSetting("HSM_DSP", "SYSTEM", "DataSaveFolder", DataSaveFolder)
    End Sub


    Public Sub Reg_Init_Setup()

        Call Reg_Load_Setup()
        Call Reg_Save_Setup()

    End Sub

    Public Sub Reg_Load_Setup()
        DeviceInfo.LogInterval = CType(GetSetting("HSM_DSP", "SYSTEM", "LogInterval", "1"), Integer)
    End Sub

    Public Sub Reg_Save_Setup()
        SaveSetting("HSM_DSP", "SYSTEM", "LogInterval", CType(DeviceInfo.LogInterval, String))
    End Sub


    Public Sub Reg_Init_StdTemp()

        Call Reg_Load_StdTemp()
        ' On a fresh registry the fallbacks are the values SetData already holds, so those
        ' in-memory values are what get written.
        Call Reg_Save_StdTemp()

    End Sub

    Public Sub Reg_Load_StdTemp()
        Dim i As Short
        Dim Key As String

        For i = 1 To MAX_POINT_TEMP
            Key = "StdTemp" & i.ToString
            ' The default is the value already in memory, so an absent key leaves StdTemp(i)
            ' unchanged. Indexes 1 to MAX_POINT_TEMP are used, so the array needs that upper bound.
            SetData.StdTemp(i) = CSng(GetSetting("HSM_DSP", "SYSTEM", Key, SetData.StdTemp(i).ToString))
        Next i

    End Sub

    Public Sub Reg_Save_StdTemp()
        Dim i As Short
        Dim Key As String

        For i = 1 To MAX_POINT_TEMP
            Key = "StdTemp" & i.ToString
            SaveSetting("HSM_DSP", "SYSTEM", Key, SetData.StdTemp(i).ToString)
        Next i

    End Sub

    Public Sub Reg_Init_TempLineType()

        Call Reg_Load_Temp_LineType()
        Call Reg_Save_Temp_LineType()

    End Sub

    Public Sub Reg_Load_Temp_LineType()
        Dim Key As String

        ' Temperature uses the plain key LineType while humidity uses Humi_LineType. The load and
        ' save routines for each must keep matching key text.
        Key = "LineType"
        SetData.Temp_LineType = CInt(GetSetting("HSM_DSP", "SYSTEM", Key, "0"))    'def 0

    End Sub

    Public Sub Reg_Save_Temp_LineType()
        Dim Key As String

        Key = "LineType"
        SaveSetting("HSM_DSP", "SYSTEM", Key, SetData.Temp_LineType.ToString)

    End Sub

    Public Sub Reg_Init_TempSampleTime()
        Call Reg_Load_TempSampleTime()
        Call Reg_Save_TempSampleTime()
    End Sub

    Public Sub Reg_Load_TempSampleTime()
        Dim Key As String

        Key = "TempSampleTime"
        SetData.Temp_SampleTime = CInt(GetSetting("HSM_DSP", "SYSTEM", Key, "10"))    'def 10 sec

    End Sub

    Public Sub Reg_Save_TempSampleTime()
        Dim Key As String

        Key = "TempSampleTime"
        SaveSetting("HSM_DSP", "SYSTEM", Key, SetData.Temp_SampleTime.ToString)

    End Sub

    Public Sub Reg_Init_StdHumi()

        ' As with the temperature points, an absent key keeps the in-memory StdHumi value, which
        ' is then written back.
        Call Reg_Load_StdHumi()
        Call Reg_Save_StdHumi()

    End Sub

    Public Sub Reg_Load_StdHumi()
        Dim i As Short
        Dim Key As String

        For i = 1 To MAX_POINT_HUMI
            Key = "StdHumi" & i.ToString
            SetData.StdHumi(i) = CSng(GetSetting("HSM_DSP", "SYSTEM", Key, SetData.StdHumi(i).ToString))
        Next i

    End Sub

    Public Sub Reg_Save_StdHumi()
        Dim i As Short
        Dim Key As String

        For i = 1 To MAX_POINT_HUMI
            Key = "StdHumi" & i.ToString
            SaveSetting("HSM_DSP", "SYSTEM", Key, SetData.StdHumi(i).ToString)
        Next i

    End Sub

    Public Sub Reg_Init_HumiLineType()

        Call Reg_Load_Humi_LineType()
        Call Reg_Save_Humi_LineType()

    End Sub

    Public Sub Reg_Load_Humi_LineType()
        Dim Key As String

        Key = "Humi_LineType"
        SetData.Humi_LineType = CInt(GetSetting("HSM_DSP", "SYSTEM", Key, "0"))    'def 0

    End Sub

    Public Sub Reg_Save_Humi_LineType()
        Dim Key As String

        Key = "Humi_LineType"
        SaveSetting("HSM_DSP", "SYSTEM", Key, SetData.Humi_LineType.ToString)

    End Sub

    Public Sub Reg_Init_HumiSampleTime()
        Call Reg_Load_HumiSampleTime()
        Call Reg_Save_HumiSampleTime()
    End Sub

    Public Sub Reg_Load_HumiSampleTime()
        Dim Key As String

        Key = "HumiSampleTime"
        SetData.Humi_SampleTime = CInt(GetSetting("HSM_DSP", "SYSTEM", Key, "10"))    'def 10 sec

    End Sub

    Public Sub Reg_Save_HumiSampleTime()
        Dim Key As String

        Key = "HumiSampleTime"
        SaveSetting("HSM_DSP", "SYSTEM", Key, SetData.Humi_SampleTime.ToString)

    End Sub

End Module
