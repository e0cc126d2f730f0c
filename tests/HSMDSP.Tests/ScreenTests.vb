Imports HSM_DSP
Imports Xunit

Public Class ScreenTests

    <Fact>
    Public Sub LogDataScreenShowsTheLoadedFile()
        ' Loads the sample log into the module state that the form is shown on.
        Assert.Equal(0, LoadSample())
        Using Form As New FrmLogData
            ' Show raises the Load event, and the assertions below expect the controls to be
            ' filled by then.
            Form.Show()

            Assert.Equal("2026年07月01日 10時00分00秒", Form.TxtStartDateTime.Text)
            Assert.Equal("2026年07月01日 10時02分00秒", Form.TxtEndDateTime.Text)
            Assert.Equal("第一工場", Form.TxtMeasureLocation.Text)
            Assert.Equal("山田", Form.TxtPerson.Text)
            Assert.Equal({"屋外", "晴れ"}, Form.TxtComment.Lines)
            ' The grid must hold exactly the three samples, with no extra new-record row.
            Assert.Equal(3, Form.DgvMeasureData.Rows.Count)
            For i = 0 To 2
                With Form.DgvMeasureData.Rows(i)
                    ' No is 1-based while the row index is 0-based.
                    Assert.Equal(i + 1, .Cells("No").Value)
                    Assert.Equal(Start.AddMinutes(i), .Cells("ColDateTime").Value)
                    Assert.Equal({27.4F + i, 30.5F + i, 60.0F - i, 24.2F + i, 35.1F + i, 36.3F + i},
                        {.Cells("ColWbgt").Value, .Cells("ColTemp").Value, .Cells("ColHumi").Value,
                         .Cells("ColWet").Value, .Cells("ColGloveTemp").Value, .Cells("ColGloveTemp150").Value})
                End With
            Next
        End Using
    End Sub

    <Fact>
    Public Sub GraphDrawsEachValueOverTime()
        Assert.Equal(0, LoadSample())
        Using Form As New FrmDispGraph
            Form.Show()

            Dim Curves = Form.ZgcGraph.GraphPane.CurveList
            Assert.Equal(6, Curves.Count)
            For i = 0 To 2
                ' Copied into a local so the lambdas below capture a variable of their own for
                ' each pass instead of the loop counter.
                Dim Point = i
                Assert.All(Curves, Sub(c) Assert.Equal(ZedGraph.XDate.DateTimeToXLDate(Start.AddMinutes(Point)), c.Points(Point).X))
                ' The form widened each Single to Double, and narrowing back gives the exact
                ' original value, such as 27.4F. So the Y values, taken in the order the curves
                ' were added, compare as Single.
                Assert.Equal({27.4F + i, 30.5F + i, 60.0F - i, 24.2F + i, 35.1F + i, 36.3F + i},
                    Curves.Select(Function(c) CSng(c.Points(Point).Y)).ToArray())
            Next
            Assert.All(Curves, Sub(c) Assert.Equal(3, c.Points.Count))
        End Using
    End Sub

End Class
