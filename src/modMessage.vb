''' <summary>
''' Wraps each message box of the program in a named routine, so every caller shows the same
''' Japanese text, icon and APP_NAME title. Only DispMessage_Query_DataNotSave asks a question and
''' returns the Yes/No answer; the others only inform and return nothing.
''' </summary>
Module modMessage

    Public Function DispMessage_Query_DataNotSave() As MsgBoxResult
        Return MsgBox("データが保存されていません。" & vbCrLf & "保存せずに閉じてもよろしいですか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, APP_NAME)
    End Function

    Public Sub DispMessage_Finish_LogData_FileSave()
        MsgBox("データファイルを保存しました。", MsgBoxStyle.Information, APP_NAME)
    End Sub

    Public Sub DispMessage_Error_LogData_FileRead()
        MsgBox("データファイルを読み込めませんでした。", MsgBoxStyle.Exclamation, APP_NAME)
    End Sub

    Public Sub DispMessage_Registry_NewMake()
        MsgBox("レジストリを作成します。", MsgBoxStyle.Information, APP_NAME)
    End Sub

    Public Sub DispMessage_Registry_NewMake_Finish()
        MsgBox("レジストリを作成しました。", MsgBoxStyle.Information, APP_NAME)
    End Sub

    Public Sub DispMessage_Registry_Update()
        MsgBox("レジストリを更新します。", MsgBoxStyle.Information, APP_NAME)
    End Sub

    Public Sub DispMessage_Registry_Update_Finish()
        MsgBox("レジストリを更新しました。", MsgBoxStyle.Information, APP_NAME)
    End Sub

End Module
