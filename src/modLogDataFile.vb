''' <summary>
''' Reads and writes measurement logs as Shift-JIS text. Save_LogData writes the marker line
''' HSM_DSP, then labelled header lines, then one six-value row per sample. Get_LogData reads that
''' format back into the shared LogFileInfo and MeasureData. Rows carry no time, so it rebuilds each
''' sample's timestamp from the start time plus the interval. Get_MeasureData copies MeasureData
''' into a one-table DataSet. Save_CSVData writes an export with numbered, dated rows, which
''' Get_LogData rejects because it has no marker line.
''' </summary>
Module modLogDataFile

    Public Sub Save_LogData(ByVal FileName As String, ByRef LogFileInfo As modUserType.LogFileInfo_t, ByRef LogData() As modUserType.MeasureData_t)
        Dim FileWriter As System.IO.StreamWriter
        Dim FileNameShort As String
        Dim i As Integer

        FileNameShort = System.IO.Path.GetFileName(FileName)

        ' Opened with append False, so an existing file is replaced. The writer is created before
        ' the Try, so if opening fails there is nothing for Finally to close.
        FileWriter = My.Computer.FileSystem.OpenTextFileWriter(FileName, False, System.Text.Encoding.GetEncoding("Shift-JIS"))

        Try
            FileWriter.WriteLine("HSM_DSP")

            FileWriter.WriteLine("保存ファイル名," & FileNameShort)
            FileWriter.WriteLine("測定場所," & LogFileInfo.MeasureLocation)
            FileWriter.WriteLine("記録者," & LogFileInfo.Person)
            ' All comment entries share one line, each preceded by a comma. Get_LogData splits
            ' them back on commas, so a comma inside a comment comes back as an extra entry.
            FileWriter.Write("備考")
            For i = 1 To LogFileInfo.Comment.Length
                FileWriter.Write("," & LogFileInfo.Comment(i - 1))
            Next
            FileWriter.Write(ControlChars.CrLf)
            FileWriter.WriteLine("記録開始日時," & LogFileInfo.LogFileData.StartDateTime.ToString("yyyy年MM月dd日 HH時mm分ss秒"))
            FileWriter.WriteLine("記録終了日時," & LogFileInfo.LogFileData.EndDateTime.ToString("yyyy年MM月dd日 HH時mm分ss秒"))
            FileWriter.WriteLine("記録間隔," & LogFileInfo.LogFileData.LogInterval.ToString())
            FileWriter.WriteLine("測定モード," & LogFileInfo.LogFileData.WBGT_Mode.ToString())
            FileWriter.WriteLine("データ数," & LogFileInfo.LogFileData.LogDataCount)

            For i = 1 To LogFileInfo.LogFileData.LogDataCount
                ' Get_LogData assigns the fields back in this same order: GloveTemp, Temp, Humi,
                ' Wbgt, Wet, GloveTemp_150. Having exactly six fields is what marks a line as a
                ' data row there. Values are rounded to one decimal.
                FileWriter.WriteLine( _
                    "{0},{1},{2},{3},{4},{5}", _
                    LogData(i - 1).GloveTemp.ToString("0.0"), _
                    LogData(i - 1).Temp.ToString("0.0"), _
                    LogData(i - 1).Humi.ToString("0.0"), _
                    LogData(i - 1).Wbgt.ToString("0.0"), _
                    LogData(i - 1).Wet.ToString("0.0"), _
                    LogData(i - 1).GloveTemp_150.ToString("0.0") _
                )
            Next i

            FileWriter.Flush()
        Finally
            FileWriter.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns 0 on success, because the function value is never assigned on that path and keeps
    ''' its Integer default. Returns -1 when the marker line is missing or any exception occurs.
    ''' </summary>
    Public Function Get_LogData(ByVal FileName As String) As Integer
        Dim StrTmp() As String
        Dim strArrayTmp() As String
        Dim i As Integer
        Dim Ct As Integer
        ' Stays -1 until the data count line is read. A data row before that line indexes
        ' MeasureData(-1), which throws and ends in the -1 return.
        Dim DataCount As Integer = -1
        Dim LogTime As Integer = 0
        Dim DateTimeTmp As Date
        ' Only DateTime.Parse uses this Japanese culture; CInt, CLng and CType below still follow
        ' the current culture.
        Dim ci As System.Globalization.CultureInfo = New System.Globalization.CultureInfo("ja-JP")

        Try

            StrTmp = System.IO.File.ReadAllLines(FileName, System.Text.Encoding.GetEncoding("Shift-JIS"))

            ' Double quotes are stripped before comparing or splitting, so quoted and unquoted
            ' fields read the same.
            StrTmp(0) = StrTmp(0).Replace("""", "")
            If StrTmp(0) = "HSM_DSP" Then

                For i = 1 To UBound(StrTmp)

                    StrTmp(i) = StrTmp(i).Replace("""", "")
                    strArrayTmp = StrTmp(i).Split(","c)

                    Select Case strArrayTmp(0)
                        Case "保存ファイル名"
                        Case "測定場所"
                            ' Takes everything after the first comma rather than strArrayTmp(1),
                            ' so commas inside the value are kept.
                            LogFileInfo.MeasureLocation = StrTmp(i).Substring(strArrayTmp(0).Length + 1)
                        Case "記録者"
                            LogFileInfo.Person = StrTmp(i).Substring(strArrayTmp(0).Length + 1)
                        Case "備考"
                            ' An upper bound of Length - 2 gives one slot per field after the
                            ' label. A label with no fields gives bound -1, which is an empty
                            ' array.
                            ReDim LogFileInfo.Comment(strArrayTmp.Length - 2)
                            For Ct = 1 To strArrayTmp.Length - 1
                                LogFileInfo.Comment(Ct - 1) = strArrayTmp(Ct)
                            Next
                        Case "記録開始日時"
                            LogFileInfo.LogFileData.StartDateTime = DateTime.Parse(strArrayTmp(1), ci, Globalization.DateTimeStyles.AssumeLocal)
                            ' DateTimeTmp is the running timestamp for data rows, so the start
                            ' time line must come before them.
                            DateTimeTmp = LogFileInfo.LogFileData.StartDateTime
                        Case "記録終了日時"
                            LogFileInfo.LogFileData.EndDateTime = DateTime.Parse(strArrayTmp(1), ci, Globalization.DateTimeStyles.AssumeLocal)
                        Case "記録間隔"
                            LogFileInfo.LogFileData.LogInterval = CInt(strArrayTmp(1))
                            LogTime = CInt(strArrayTmp(1))
                        Case "測定モード"
                            LogFileInfo.LogFileData.WBGT_Mode = CInt(strArrayTmp(1))
                        Case "データ数"
                            LogFileInfo.LogFileData.LogDataCount = CLng(strArrayTmp(1))
                            DataCount = 0
                            ' Allocates exactly LogDataCount entries. Any six-field row beyond
                            ' that count overruns the array and ends in the -1 return.
                            ReDim MeasureData(CInt(LogFileInfo.LogFileData.LogDataCount - 1))
                        Case Else
                            ' Any line with an unknown label and exactly six fields is a sample.
                            ' Other lines, such as a blank line that splits into one empty field,
                            ' are skipped.
                            If strArrayTmp.Length = 6 Then
                                MeasureData(DataCount).MeasureDateTime = DateTimeTmp
                                MeasureData(DataCount).GloveTemp = CType(strArrayTmp(0), Single)
                                MeasureData(DataCount).Temp = CType(strArrayTmp(1), Single)
                                MeasureData(DataCount).Humi = CType(strArrayTmp(2), Single)
                                MeasureData(DataCount).Wbgt = CType(strArrayTmp(3), Single)
                                MeasureData(DataCount).Wet = CType(strArrayTmp(4), Single)
                                MeasureData(DataCount).GloveTemp_150 = CType(strArrayTmp(5), Single)

                                DataCount += 1
                                ' Each row gets the start time plus DataCount times the interval,
                                ' in seconds. With a start of 10:00:00 and an interval of 60, the
                                ' third row gets 10:02:00.
                                DateTimeTmp = DateTimeTmp.AddSeconds(LogTime)
                            End If
                    End Select

                Next i

            Else

                ' Without the marker, the header text fields are cleared and Comment gets two
                ' slots with index 0 empty. MeasureData is left unchanged.
                LogFileInfo.MeasureLocation = ""
                LogFileInfo.Person = ""
                ReDim LogFileInfo.Comment(1)
                LogFileInfo.Comment(0) = ""
                Get_LogData = -1

            End If

        Catch ex As Exception

            ' An exception leaves any fields already filled in place; only the return value
            ' reports the failure.
            Get_LogData = -1

        End Try

    End Function

    ''' <summary>
    ''' One table of the module-level MeasureData, its columns named as the log data grid's
    ''' DataPropertyName values, No counting from 1.
    ''' </summary>
    Public Function Get_MeasureData() As DataSet
        Dim Table As New DataTable("MeasureData")
        Dim i As Integer

        Table.Columns.Add("No", GetType(Integer))
        Table.Columns.Add("MeasureDateTime", GetType(Date))
        Table.Columns.Add("Wbgt", GetType(Single))
        Table.Columns.Add("Temp", GetType(Single))
        Table.Columns.Add("Humi", GetType(Single))
        Table.Columns.Add("Wet", GetType(Single))
        Table.Columns.Add("GloveTemp", GetType(Single))
        Table.Columns.Add("GloveTemp_150", GetType(Single))

        ' Covers the whole MeasureData array, not LogDataCount. The values passed to Rows.Add must
        ' stay in the same order as the columns added above.
        For i = 1 To MeasureData.Length
            With MeasureData(i - 1)
                Table.Rows.Add(i, .MeasureDateTime, .Wbgt, .Temp, .Humi, .Wet, .GloveTemp, .GloveTemp_150)
            End With
        Next i

        Get_MeasureData = New DataSet
        Get_MeasureData.Tables.Add(Table)
    End Function

    Public Sub Save_CSVData(ByVal FileName As String, ByRef LogFileInfo As modUserType.LogFileInfo_t, ByRef LogData() As modUserType.MeasureData_t)
        Dim FileWriter As System.IO.StreamWriter
        Dim i As Integer

        FileWriter = My.Computer.FileSystem.OpenTextFileWriter(FileName, False, System.Text.Encoding.GetEncoding("Shift-JIS"))

        Try
            ' This export has no HSM_DSP marker, mode or count line, and this first line holds
            ' LogFileInfo.FileName, so Get_LogData cannot read it back.
            FileWriter.WriteLine("ファイル名," & LogFileInfo.FileName)
            FileWriter.WriteLine("測定場所," & LogFileInfo.MeasureLocation)
            FileWriter.WriteLine("記録者," & LogFileInfo.Person)
            FileWriter.Write("備考")
            For i = 1 To LogFileInfo.Comment.Length
                FileWriter.Write("," & LogFileInfo.Comment(i - 1))
            Next
            FileWriter.Write(ControlChars.CrLf)
            FileWriter.WriteLine("記録開始日時," & LogFileInfo.LogFileData.StartDateTime.ToString("yyyy年MM月dd日 HH時mm分ss秒"))
            FileWriter.WriteLine("記録終了日時," & LogFileInfo.LogFileData.EndDateTime.ToString("yyyy年MM月dd日 HH時mm分ss秒"))
            FileWriter.WriteLine("記録間隔," & LogFileInfo.LogFileData.LogInterval.ToString())

            FileWriter.WriteLine()
            ' Nine headings for the nine fields per row. The third is empty because date and time
            ' go in separate columns.
            FileWriter.WriteLine("No.,測定日時,,WBGT[℃(WBGT)],温度[℃],湿度[%RH],湿球温度[℃(w)],黒球温度[℃(g)],Φ150相当の黒球温度[℃(150g)]")

            For i = 1 To LogFileInfo.LogFileData.LogDataCount
                With LogData(i - 1)
                    ' Rows are numbered from 1 and carry each sample's own date and time, with
                    ' Wbgt first, unlike the log file's column order.
                    FileWriter.WriteLine(String.Format("{0},{1},{2},{3},{4},{5},{6},{7},{8}", _
                            i.ToString, _
                            .MeasureDateTime.ToString("yyyy/MM/dd"), _
                            .MeasureDateTime.ToString("HH:mm:ss"), _
                            .Wbgt.ToString("0.0"), _
                            .Temp.ToString("0.0"), _
                            .Humi.ToString("0.0"), _
                            .Wet.ToString("0.0"), _
                            .GloveTemp.ToString("0.0"), _
                            .GloveTemp_150.ToString("0.0")))
                End With
            Next i

            FileWriter.Flush()
        Finally
            FileWriter.Close()
        End Try

    End Sub

End Module
