''' <summary>
''' Holds the application's shared constants: device and file naming, value limits, display and
''' print formats, status-bar labels, communication control codes, response and message identifiers,
''' and timeouts. Nothing here runs, and other code reads these values by name, so changing one
''' changes every use at once. The communication result enum puts device response codes at zero and
''' above and host-detected conditions at negative values. Each EnumMSGID identifier has a matching
''' MSG_ string constant declared in the same order.
''' </summary>
Module modConst
    ' ------------------------------------------------------------
    ' アプリケーション名
    Public Const APP_NAME As String = "HSM_DSP"

    ' デバイス名称
    Public Const TARGET_DEVICE_NAME As String = "HSM-1"
    ' デバイスチェックコード
    Public Const DEVICE_CHECK_CODE As String = "HSM"

    ' USB デバイス名称
    Public Const USB_DEVICE_NAME As String = "COMM-01"

    ' レジストリのバージョン
    Public Const REGISTRY_VERSION As String = "0.01"

    ' システムメニュー用パスワード
    Public Const SYSTEM_PASSWORD As String = "radix"

    ' X軸の型設定
    ' 　True : DATETIME
    ' 　False : 数値
    Public Const AXIS_X_TYPE_DATETIME As Boolean = True

    ' データ最大数
    Public Const MAX_POINT_TEMP As Integer = 6
    ''' <summary>
    ''' Temperature and humidity keep separate point counts, both 6 here, so each standard-value
    ''' array in SetData_t holds six usable entries.
    ''' </summary>
    Public Const MAX_POINT_HUMI As Integer = 6

    ' 開始／停止ボタン用文字列
    Public Const STR_START_BTN As String = "＞開始"
    Public Const STR_STOP_BTN As String = "■停止"

    ' データファイル保存場所
    Public Const DATA_SAVE_FOLDER As String = "C:\HSM_DSP\Data"
    ' データファイル拡張子
    Public Const DATA_FILE_EXT As String = ".hsm"
    ' データファイルのフィルター
    Public Const DATA_FILE_FILTER As String = "HSM-1データファイル(*.hsm)|*.hsm"
    ' データファイルのリスト表示最大数
    Public Const DATA_FILE_LIST_MAX As Integer = 10

    ' CSV ファイル保存場所
    Public Const CSV_SAVE_FOLDER As String = "C:\HSM_DSP\Data\CSV"
    ' CSV ファイル拡張子
    Public Const CSV_FILE_EXT As String = ".csv"
    ' CSV ファイルのフィルター
    Public Const CSV_FILE_FILTER As String = "カンマ区切りファイル(*.csv)|*.csv"

    ' -------------------------------------
    ' ファイル情報のタイトル
    Public Const TITLE_FILE_NAME As String = "ファイル名"
    Public Const TITLE_SAVE_FILE_NAME As String = "保存ファイル名"
    Public Const TITLE_MEASURE_LOCATION As String = "測定場所"
    Public Const TITLE_MEASURE_COMPANY As String = "測定会社"
    Public Const TITLE_PERSON As String = "記録者"
    Public Const TITLE_COMMENT As String = "備考"
    Public Const TITLE_START_DATETIME As String = "記録開始日時"
    Public Const TITLE_END_DATETIME As String = "記録終了日時"
    Public Const TITLE_LOG_INTERVAL As String = "記録間隔"
    Public Const TITLE_LOG_WBGT_MODE As String = "測定モード"
    Public Const TITLE_LOG_DATA_COUNT As String = "データ数"

    ' ----------------------------------
    ' 測定開始設定の設定可能な最大値
    Public Const EDIT_VALUE_TEMP_MAX As Integer = 100
    '　測定開始設定の設定可能な最小値
    Public Const EDIT_VALUE_TEMP_MIN As Integer = -20
    '　測定開始設定の設定時の単位
    Public Const EDIT_VALUE_TEMP_UNIT As String = "℃"

    ' 測定開始設定の設定可能な最大値
    Public Const EDIT_VALUE_HUMI_MAX As Integer = 100
    '　測定開始設定の設定可能な最小値
    Public Const EDIT_VALUE_HUMI_MIN As Integer = 0
    '　測定開始設定の設定時の単位
    Public Const EDIT_VALUE_HUMI_UNIT As String = "%rh"

    ' 入力文字数制限
    Public Const LIMIT_MEASURE_LOCATION_LENGTH As Integer = &H2E
    ''' <summary>
    ''' &amp;H2E equals 46 characters, the same limit as the location field above and the person
    ''' field below.
    ''' </summary>
    Public Const LIMIT_MEASURE_COMPANY_LENGTH As Integer = &H2E
    Public Const LIMIT_PERSON_LENGTH As Integer = &H2E
    ''' <summary>
    ''' &amp;H190 equals 400, so the comment may be far longer than the 46-character fields.
    ''' </summary>
    Public Const LIMIT_COMMECT_LENGTH As Integer = &H190

    ' --------------------------------------------
    ' 印刷処理用

    ' 記録データのタイトル
    Public Const PRINT_TITLE_MEASURE_LOCATION As String = "測定場所　　："
    ''' <summary>
    ''' Every print title is seven full-width characters wide, padded with ideographic spaces before
    ''' the colon so the values line up in one column; for example, 記録者 takes three padding spaces
    ''' and 備考 takes four.
    ''' </summary>
    Public Const PRINT_TITLE_MEASURE_COMPANY As String = "測定会社　　："
    Public Const PRINT_TITLE_PERSON As String = "記録者　　　："
    Public Const PRINT_TITLE_COMMENT As String = "備考　　　　："
    Public Const PRINT_TITLE_START_DATETIME As String = "記録開始日時："
    Public Const PRINT_TITLE_END_DATETIME As String = "記録終了日時："
    Public Const PRINT_TITLE_LOG_INTERVAL As String = "記録間隔　　："
    ''' <summary>
    ''' The judgement title keeps the same seven-character width as the record titles above it.
    ''' </summary>
    Public Const PRINT_TITLE_JUDGE As String = "判定値　　　："

    ' 粉塵測定値表示書式
    Public Const STDDUST_MG_FORMAT As String = "0.000"
    ''' <summary>
    ''' Micrograms print as whole numbers while milligrams keep three decimals; 0.0126 mg formats as
    ''' 0.013, and 12.6 µg formats as 13.
    ''' </summary>
    Public Const STDDUST_UG_FORMAT As String = "0"

    ' その他の測定値表示書式
    Public Const CO2_FORMAT As String = "0"
    ''' <summary>
    ''' One decimal place is shown, so 23.46 formats as 23.5.
    ''' </summary>
    Public Const TEMP_FORMAT As String = "0.0"
    Public Const HUMI_FORMAT As String = "0.0"
    ''' <summary>
    ''' Two decimals are shown, so 1.234 becomes 1.23.
    ''' </summary>
    Public Const K_VALUE_FORMAT As String = "0.00"
    ''' <summary>
    ''' The trailing 0 forces at least one digit with no padding, so 0 prints as 0 and 60 prints as
    ''' 60.
    ''' </summary>
    Public Const LOG_INTERVAL_FORMAT As String = "#0"

    ' 本体時計表示書式
    Public Const CLOCK_DATETIME_FORMAT As String = "yyyy/MM/dd HH:mm:ss"

    ' アプリケーションログの書式
    ' 　記録データ操作ログファイル
    Public Const LOGFILE_DATETIME_FORMAT As String = "yyyy年MM月dd日 HH時mm分ss秒"

    ' 記録データの書式
    Public Const LOGDATA_DATE_FORMAT As String = "yyyy/MM/dd"
    Public Const LOGDATA_TIME_FORMAT As String = "HH:mm:ss"
    ''' <summary>
    ''' Equals the date and time formats above joined by one space, and is identical to
    ''' CLOCK_DATETIME_FORMAT.
    ''' </summary>
    Public Const LOGDATA_DATETIME_FORMAT As String = "yyyy/MM/dd HH:mm:ss"

    ' グラフのX軸書式設定
    Public Const GRAPH_DATETIME_FORMAT As String = "dd日HH:mm:ss"

    ' --------------------------------------------
    ' ステータスバー用文字列
    Public Const LABEL_GET_LOGDATA_START As String = "取得開始"
    Public Const LABEL_GET_LOGDATA_STOP As String = "取得中止"


    ' --------------------------------------------
    Public Const SOH As Short = 1
    ''' <summary>
    ''' These are the ASCII control codes of the same names; NAK is 21, which is hexadecimal 15.
    ''' </summary>
    Public Const STX As Short = 2
    Public Const ETX As Short = 3
    Public Const EOT As Short = 4
    Public Const ACK As Short = 6
    Public Const NAK As Short = 21

    ''' <summary>
    ''' Members without a value count up from the previous one, so OK is 0 and COMM_RES_ERROR_DATA
    ''' is 5.
    ''' </summary>
    Public Enum EnumCOMM_RESPONSE
        COMM_RES_OK
        COMM_RES_ERROR_FORMAT
        COMM_RES_ERROR_VALUE
        COMM_RES_ERROR_EEPROM
        COMM_RES_ERROR_NOTACCEPT
        COMM_RES_ERROR_DATA
        ''' <summary>
        ''' Setting 8 here skips 6 and 7, and COMM_RES_ERROR_CMD on the next line becomes 9.
        ''' </summary>
        COMM_RES_ERROR_CMD_VOID = 8
        COMM_RES_ERROR_CMD

        ''' <summary>
        ''' Negative values stay clear of every non-negative device code above.
        ''' </summary>
        COMM_RES_CANCEL = -1
        COMM_RES_TIMEOUT = -2
        COMM_RES_ERASE_NG = -3
        ''' <summary>
        ''' Takes its value from the EOT constant, which is 4.
        ''' </summary>
        COMM_RES_IO_ERROR = EOT
    End Enum

    ' リトライ回数
    Public Const RETRY_MAX As Short = 3
    '　レスポンスタイムアウト(msec)
    Public Const COMM_RECEIVEDATA_TIMEOUT As Integer = 500
    ' データ保存応答待ちタイムアウト（msec)
    Public Const COMM_DATASAVE_RESPONSE_TIMEOUT As Integer = 1000
    ' ログ消去応答待ちタイムアウト（msec)
    Public Const COMM_LOG_ERASE_TIMEOUT As Integer = 10000
    ' 記録データ取得コマンド送信からデータ受信完了までのタイムアウト（msec)
    Public Const COMM_LOG_DATA_RECEIVE_TIMEOUT As Integer = 3000


    ''' <summary>
    ''' Implicit numbering runs from MSGID_BLANK at 0 to MSGID_ERROR_HUMI_COEFS at 11, twelve
    ''' identifiers in all.
    ''' </summary>
    Public Enum EnumMSGID
        MSGID_BLANK = 0
        MSGID_NO_SAMPLE
        MSGID_NO_FINISH_POINT
        MSGID_EXEC_SAMPLE
        MSGID_STOP_SAMPLE
        MSGID_FINISH_SAMPLE
        MSGID_FINISH_CAL_COEFS
        MSGID_FINISH_TEMP_COEFS
        MSGID_FINISH_HUMI_COEFS
        MSGID_ERROR_COMM
        MSGID_ERROR_TEMP_COEFS
        MSGID_ERROR_HUMI_COEFS
    End Enum

    ''' <summary>
    ''' Each string below shares its suffix with an EnumMSGID member and appears in the same order,
    ''' so adding an identifier means adding a matching constant here.
    ''' </summary>
    Public Const MSG_BLANK As String = ""
    Public Const MSG_NO_SAMPLE As String = "未サンプリング"
    Public Const MSG_NO_FINISH_POINT As String = "未測定のポイントあり"
    Public Const MSG_EXEC_SAMPLE As String = "サンプリング中"
    Public Const MSG_STOP_SAMPLE As String = "サンプリング中止"
    Public Const MSG_FINISH_SAMPLE As String = "サンプリング終了"
    Public Const MSG_FINISH_CAL_COEFS As String = "係数計算完了"
    Public Const MSG_FINISH_TEMP_COEFS As String = "温度補正係数設定完了"
    Public Const MSG_FINISH_HUMI_COEFS As String = "湿度補正係数設定完了"
    Public Const MSG_ERROR_COMM As String = "通信エラー"
    Public Const MSG_ERROR_TEMP_COEFS As String = "温度補正係数設定エラー"
    Public Const MSG_ERROR_HUMI_COEFS As String = "湿度補正係数設定エラー"

End Module
