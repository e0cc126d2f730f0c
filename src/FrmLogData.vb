''' <summary>
''' Shows the header details and measurement table of the log held in the shared LogFileInfo, lets
''' the user edit the location, recorder and notes, saves everything to an .hsm file, and opens a
''' graph dialog. DataSaveFlag links saving to closing: Load sets it False, only a completed save
''' sets it True, and while it is False a close asks the user to confirm.
''' </summary>
Public Class FrmLogData

    ''' <summary>
    ''' True only after BtnFileSave_Click finishes a save; FormClosing reads it to decide whether to
    ''' ask.
    ''' </summary>
    Private DataSaveFlag As Boolean

    Private Sub FrmLogData_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim MeasureData As DataSet

        ' データの保存完了フラグをクリアする
        DataSaveFlag = False

        ' ログファイル情報を表示する
        With LogFileInfo
            ' 記録開始日時
            TxtStartDateTime.Text = .LogFileData.StartDateTime.ToString("yyyy年MM月dd日 HH時mm分ss秒")
            ' 記録終了日時
            TxtEndDateTime.Text = .LogFileData.EndDateTime.ToString("yyyy年MM月dd日 HH時mm分ss秒")
            ' 測定場所
            TxtMeasureLocation.Text = .MeasureLocation
            ' 記録者
            TxtPerson.Text = .Person
            ' 備考
            TxtComment.Lines = .Comment
        End With

        ' 測定データを表示する
        MeasureData = Get_MeasureData()

        ' DataMember takes the first table's name so the grid shows that table, which needs
        ' Get_MeasureData to return at least one table.
        With DgvMeasureData
            .DataSource = MeasureData
            .DataMember = MeasureData.Tables(0).TableName

        End With

    End Sub

    Private Sub FrmLogData_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' Closing through BtnReturn also passes through this check.
        If DataSaveFlag = False Then

            ' データ未保存確認メッセージを表示する
            If DispMessage_Query_DataNotSave() = MsgBoxResult.No Then
                ' Only a No answer keeps the form open; any other answer lets it close.
                e.Cancel = True
            End If

        End If

    End Sub

    Private Sub BtnFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFileSave.Click

        Dim SaveFileName As String

        ' A cancelled dialog returns before LogFileInfo is changed, so DataSaveFlag stays False.
        With DlgFileSave
            ' デフォルトの初期設定フォルダ
            .InitialDirectory = "C:\HSM_DSP\Data"
            ' 保存ファイルのデフォルト拡張子
            .DefaultExt = ".hsm"
            ' 初期状態指定ファイル名
            .FileName = "*.hsm"
            ' 保存ファイルのフィルタ
            .Filter = "HSM-1データファイル(*.hsm)|*.hsm"
            ' 存在するファイル指定チェックを無効(上書きを許可）にする
            .CheckFileExists = False
            ' 既に存在し上書きした時にメッセージを表示する
            .OverwritePrompt = True

            ' ファイルの保存指定用ダイアログボックスをオープンする
            If .ShowDialog() <> System.Windows.Forms.DialogResult.Cancel Then

                ' フォルダ付のファイル名を取得する
                SaveFileName = .FileName

            Else
                ' キャンセル時は何もしない
                Return
            End If

        End With

        ' ログファイル情報を設定する
        With LogFileInfo
            ' ファイル名（拡張子付）
            .FileName = System.IO.Path.GetFileName(SaveFileName)
            ' 測定場所
            .MeasureLocation = TxtMeasureLocation.Text
            ' 記録者
            .Person = TxtPerson.Text
            ' 備考
            .Comment = TxtComment.Lines
        End With

        ' ログデータをファイルに保存する
        Save_LogData(SaveFileName, LogFileInfo, MeasureData)

        ' データファイル保存完了メッセージを表示する
        DispMessage_Finish_LogData_FileSave()

        ' データの保存完了フラグをセットする
        DataSaveFlag = True

    End Sub

    ''' <summary>
    ''' A form opened with ShowDialog is not disposed when it closes, so Dispose is called
    ''' afterwards and the next click gets a new default instance.
    ''' </summary>
    Private Sub BtnDispGraph_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDispGraph.Click

        ' データを戻し先のフォームを更新する
        GraphParentForm = enumFORM.FORM_MAIN

        ' データグラフ表示画面を開く
        FrmDispGraph.ShowDialog()

        ' データグラフ表示画面を閉じる
        FrmDispGraph.Dispose()

    End Sub

    ''' <summary>
    ''' Close raises FormClosing, so unsaved data still triggers the prompt.
    ''' </summary>
    Private Sub BtnReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReturn.Click

        ' ログデータ表示画面を閉じる
        Me.Close()

    End Sub

End Class
