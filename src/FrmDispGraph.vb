''' <summary>
''' Shows the loaded measurement log as a ZedGraph chart: on load it turns each sample's measurement
''' time into an XDate number and plots six curves against those same X values, one for each
''' measured quantity. It reads the module-level MeasureData, so that array must be filled, as
''' Get_LogData does, before the form is shown. The X axis becomes a date axis with
''' GRAPH_DATETIME_FORMAT only when AXIS_X_TYPE_DATETIME is set; otherwise it shows the plain XDate
''' numbers.
''' </summary>
Public Class FrmDispGraph

    ''' <summary>
    ''' Draws the module-level MeasureData, one line a measured value, against each sample's
    ''' MeasureDateTime.
    ''' </summary>
    Private Sub FrmDispGraph_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' All six curves share this one array, so point i of every curve sits at the time of
        ' sample i.
        Dim Times() As Double

        ' X軸の値は各データの測定日時
        Times = MeasureData.Select(Function(d) ZedGraph.XDate.DateTimeToXLDate(d.MeasureDateTime)).ToArray()

        With ZgcGraph.GraphPane
            .Title.Text = "測定データ"
            .XAxis.Title.Text = "測定日時"
            .YAxis.Title.Text = "測定値"
            If AXIS_X_TYPE_DATETIME Then
                .XAxis.Type = ZedGraph.AxisType.Date
                .XAxis.Scale.Format = GRAPH_DATETIME_FORMAT
            End If

            .AddCurve("WBGT", Times, MeasureData.Select(Function(d) CDbl(d.Wbgt)).ToArray(), System.Drawing.Color.Red, ZedGraph.SymbolType.None)
            .AddCurve("温度", Times, MeasureData.Select(Function(d) CDbl(d.Temp)).ToArray(), System.Drawing.Color.Orange, ZedGraph.SymbolType.None)
            .AddCurve("湿度", Times, MeasureData.Select(Function(d) CDbl(d.Humi)).ToArray(), System.Drawing.Color.Blue, ZedGraph.SymbolType.None)
            .AddCurve("湿球温度", Times, MeasureData.Select(Function(d) CDbl(d.Wet)).ToArray(), System.Drawing.Color.Green, ZedGraph.SymbolType.None)
            .AddCurve("黒球温度", Times, MeasureData.Select(Function(d) CDbl(d.GloveTemp)).ToArray(), System.Drawing.Color.Black, ZedGraph.SymbolType.None)
            .AddCurve("Φ150相当の黒球温度", Times, MeasureData.Select(Function(d) CDbl(d.GloveTemp_150)).ToArray(), System.Drawing.Color.Purple, ZedGraph.SymbolType.None)
        End With

        ' Recomputes the axis ranges from the curves just added; without it the scales would not
        ' be fitted to this data.
        ZgcGraph.AxisChange()

    End Sub

End Class
