''' <summary>
''' Declares the structures for device information, operator lists, log file headers, measurement
''' samples, communication frame results, setting data and correction coefficients, plus the
''' sampling status enum. DeviceInfo_t holds an array of LogFileInfo_t, each of which holds a
''' LogFileDataInfo_t header, and CommFormat_t holds a CtrlPos_t.
''' </summary>
Module modUserType
    ' DEVICE INFO
    Public Structure DeviceInfo_t
        Public Version As String
        Public LogFileCount As Integer
        Public LogInterval As Integer
        Public Clock As String
        ''' <summary>
        ''' Arrays and Collection fields are references, so a copy of one of these structures shares
        ''' the same elements; LogFileCount is a separate field and is not tied to this array's
        ''' length.
        ''' </summary>
        Public LogFileInfo() As LogFileInfo_t
    End Structure

    ' 作業者情報
    Public Structure OperatorInfo_t
        Public OperatorNames As Collection
        Public OperatorRegCount As Short
        Public LastOperator As String
    End Structure


    ' ファイル情報
    Friend Structure LogFileInfo_t
        Public FileName As String
        Public LogFileData As LogFileDataInfo_t
        Public MeasureLocation As String
        Public Person As String
        Public Comment() As String
    End Structure

    ' 記録データ
    Public Structure MeasureData_t
        Public MeasureDateTime As Date
        Public Wbgt As Single
        Public Temp As Single
        Public Humi As Single
        Public Wet As Single
        Public GloveTemp As Single
        Public GloveTemp_150 As Single

    End Structure

    ' ファイル情報内の記録データヘッダ
    Friend Structure LogFileDataInfo_t
        Public StartDateTime As Date
        Public EndDateTime As Date
        ''' <summary>
        ''' Long is 64-bit, wider than the Integer counts used elsewhere.
        ''' </summary>
        Public LogDataCount As Long
        Public LogInterval As Integer
        Public WBGT_Mode As Integer
    End Structure

    Public Structure CommFormat_t
        Public OKFlag As Boolean
        Public CtrlPos As CtrlPos_t
        Public Bcc As Short
    End Structure

    Public Structure CtrlPos_t
        Public STX As Short
        Public ETX As Short
        Public EOT As Short
    End Structure

    ''' <summary>
    ''' Values run from 0 to 4 in declaration order, with mcSAMPLE_NONE at 0.
    ''' </summary>
    Public Enum EnumSampleStatus
        mcSAMPLE_NONE = 0
        mcSAMPLE_BUSY
        mcSAMPLE_STOP
        mcSAMPLE_FINISH
        mcSAMPLE_ERROR_STOP
    End Enum

    ' 設定データ
    Public Structure SetData_t
        ''' <summary>
        ''' Indexes 1 to MAX_POINT_TEMP and 1 to MAX_POINT_HUMI are used; Sub Main sizes both.
        ''' </summary>
        Public StdTemp() As Single
        Public StdHumi() As Single
        Public Temp_LineType As Integer
        Public Temp_SampleTime As Integer
        Public Humi_LineType As Integer
        Public Humi_SampleTime As Integer
    End Structure

    ''' <summary>
    ''' A Short whole-number reading is paired with two Single coefficients; HumiCoefs_t has the
    ''' same shape.
    ''' </summary>
    Public Structure TempCoefs_t
        Public Temp As Short
        Public CoefA As Single
        Public CoefB As Single
    End Structure

    Public Structure HumiCoefs_t
        Public Humi As Short
        Public CoefA As Single
        Public CoefB As Single
    End Structure

End Module
