''' <summary>The graph window: a file's header and wave, the X and Y ranges, and the thinning.</summary>
Public Class GraphTests
    Implements IDisposable

    Private ReadOnly mDir As String = NewFolder()
    Private ReadOnly mFile As String = Path.Combine(mDir, "run_ID0.tu4")
    Private ReadOnly mGraph As New frmGraph

    ''' <summary>
    ''' Each test starts with the same 3000-sample, 10 kHz file open in a shown graph window. Later
    ''' asserts read the window's labels and chart, so the form must be shown first.
    ''' </summary>
    Public Sub New()
        WriteFile(mFile, Setting10kHz(3000), Sine(3000))
        mGraph.SetFilename(mFile)
        mGraph.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        mGraph.Close()
        Directory.Delete(mDir, True)
    End Sub

    ''' <summary>
    ''' The graph draws into the first series, so the tests read its points directly.
    ''' </summary>
    Private Function Points() As DataVisualization.Charting.DataPointCollection
        Return mGraph.Chart1.Series(0).Points
    End Function

    <Fact>
    Public Sub LoadShowsHeaderAndWave()
        Assert.Equal("グラフ[ run_ID0.tu4 ]", mGraph.Text)
        Assert.Equal(mFile, mGraph.TextBox1.Text)
        Assert.Equal(gMeasStartDate.ToString("yyyy/M/d H:m:s"), mGraph.lblDate.Text)
        Assert.Equal("3000", mGraph.lblDatanum.Text)
        Assert.Equal("10.0KHz", mGraph.lblSetdat2.Text)
        Assert.Equal("プラス", mGraph.lblSetdat7.Text)
        Assert.Equal("[V]", mGraph.lblYTitle.Text)
        ' gGraphFormList holds the file of each open graph window. The entry must be gone once the
        ' window is closed.
        Assert.Contains(mFile, gGraphFormList.Cast(Of String))

        ' 3000 samples are drawn as they are: sample n at n / 10 msec, raw / 6400 volts.
        Assert.Equal(3000, Points.Count)
        ' Sample 1 lies at 1 / 10 = 0.1 msec and sample 3000 at 300 msec. Sample 50 has the raw
        ' value 3200, and 3200 / 6400 gives 0.5 V.
        Assert.Equal(0.1, Points(0).XValue, 6)
        Assert.Equal(300.0, Points(2999).XValue, 6)
        Assert.Equal(0.5, Points(50).YValues(0), 3)
        Assert.Equal("開始からの経過時間(msec)", mGraph.Chart1.ChartAreas(0).AxisX.Title)

        mGraph.Close()
        Assert.DoesNotContain(mFile, gGraphFormList.Cast(Of String))
    End Sub

    ''' <summary>
    ''' SetX types a range and presses 更新 inside Answering, which returns the texts of any messages
    ''' the click raised. An empty list means the range was accepted.
    ''' </summary>
    Private Function SetX(ByVal min As String, ByVal max As String) As List(Of String)
        mGraph.txtXMin.Text = min
        mGraph.txtXMax.Text = max
        Return Answering(Sub() mGraph.btnSetXMaxmin.PerformClick())
    End Function

    <Fact>
    Public Sub XRangeRedrawsOrRefuses()
        ' Samples 1001 to 2000 give 1000 points. The first lies at 1001 / 10 = 100.1 msec and the
        ' axis ends at 2000 / 10 = 200 msec.
        Assert.Empty(SetX("1001", "2000"))
        Assert.Equal(1000, Points.Count)
        Assert.Equal(100.1, Points(0).XValue, 6)
        Assert.Equal(200.0, mGraph.Chart1.ChartAreas(0).AxisX.Maximum, 6)

        ' With 3000 samples, a minimum of 3000 is refused, and so is a maximum of 3001. Equal
        ' bounds are refused too, and so is text that is not a number.
        Assert.Equal({"最小値に取込みデータ数以上の値が入力されました"}, SetX("3000", "3000"))
        Assert.Equal({"最大値に取込みデータ数以上の値が入力されました"}, SetX("1", "3001"))
        Assert.Equal({"表示範囲の入力に誤りがあります"}, SetX("500", "500"))
        Assert.Equal({"入力に誤りがあります"}, SetX("a", "500"))

        ' The 全体 button resets the boxes to 1 and 3000 and redraws every sample.
        mGraph.btnSetXAll.PerformClick()
        Assert.Equal("1", mGraph.txtXMin.Text)
        Assert.Equal("3000", mGraph.txtXMax.Text)
        Assert.Equal(3000, Points.Count)
    End Sub

    <Fact>
    Public Sub ScrollMovesHalfAWindowAndStopsAtTheEnds()
        SetX("1", "1000")
        ' The window 1 to 1000 is 999 samples wide and already starts at sample 1.
        mGraph.btnGrLeft.PerformClick()                      ' at the start: no move
        Assert.Equal("1", mGraph.txtXMin.Text)

        mGraph.btnGrRight.PerformClick()
        Assert.Equal({"500", "1500"}, {mGraph.txtXMin.Text, mGraph.txtXMax.Text})
        ' The right scroll goes from 500–1500 to 1000–2000, then 1500–2500, then 2000–3000. The
        ' fourth click is held at the file's end.
        For i As Integer = 1 To 4
            mGraph.btnGrRight.PerformClick()
        Next
        Assert.Equal({"2000", "3000"}, {mGraph.txtXMin.Text, mGraph.txtXMax.Text})
        Assert.Equal(300.0, mGraph.Chart1.ChartAreas(0).AxisX.Maximum, 6)

        SetX("300", "1299")
        ' Half a window to the left from 300–1299 would pass sample 1. The window is placed at 1
        ' instead and keeps its width: 1–1000.
        mGraph.btnGrLeft.PerformClick()                      ' clamped at sample 1
        Assert.Equal({"1", "1000"}, {mGraph.txtXMin.Text, mGraph.txtXMax.Text})

        ' Values typed without 更新 are scrolled from, and kept within the file.
        mGraph.txtXMax.Text = "200"
        mGraph.btnGrRight.PerformClick()
        Assert.Equal({"1", "700"}, {mGraph.txtXMin.Text, mGraph.txtXMax.Text})
        SetX("2001", "3000")
        mGraph.txtXMin.Text = "2990"
        mGraph.btnGrLeft.PerformClick()
        Assert.Equal({"2490", "3000"}, {mGraph.txtXMin.Text, mGraph.txtXMax.Text})
        mGraph.txtXMin.Text = "a"
        ' A box that is not numeric stops the scroll with a message, and the chart keeps its last
        ' range, which ends at 300 msec.
        Assert.Equal({"入力に誤りがあります"}, Answering(Sub() mGraph.btnGrLeft.PerformClick()))
        Assert.Equal(300.0, mGraph.Chart1.ChartAreas(0).AxisX.Maximum, 6)
    End Sub

    <Fact>
    Public Sub LongFileScrollsFromItsFirstView()
        Dim longFile As String = Path.Combine(mDir, "long_ID0.tu4")
        ' Each value is its index divided by 10, so a point's value shows which sample it came
        ' from.
        WriteFile(longFile, Setting10kHz(200000), Enumerable.Range(0, 200000).Select(Function(i) CShort(i \ 10)))
        Using g As New frmGraph
            g.SetFilename(longFile)
            g.Show()
            ' The first view holds the first 100000 samples, drawn from them alone: it ends at
            ' sample 100000 (9999), not at the file's last (19999); → moves it by half.
            Assert.Equal({"1", "100000"}, {g.txtXMin.Text, g.txtXMax.Text})
            Assert.Equal(9999 / 6400, g.Chart1.Series(0).Points.Last().YValues(0), 6)
            ' The file runs past the first view, so scrolling right must be possible.
            Assert.True(g.btnGrRight.Enabled)
            g.btnGrRight.PerformClick()
            ' Half of the 100000-sample window moves the view from 1–100000 to 50000–150000.
            Assert.Equal({"50000", "150000"}, {g.txtXMin.Text, g.txtXMax.Text})
        End Using
    End Sub

    <Fact>
    Public Sub YRangeIsFixedAndFreed()
        Dim axisY As DataVisualization.Charting.Axis = mGraph.Chart1.ChartAreas(0).AxisY
        mGraph.txtDispMin.Text = "1"
        mGraph.txtDispMax.Text = "-1"
        ' A minimum above the maximum is refused, and the Y axis stays automatic (NaN).
        Assert.Equal({"表示範囲の設定値に誤りがあります"}, Answering(Sub() mGraph.btnSetYMaxmin.PerformClick()))
        Assert.True(Double.IsNaN(axisY.Minimum))

        mGraph.txtDispMin.Text = "-1"
        mGraph.txtDispMax.Text = "1"
        mGraph.btnSetYMaxmin.PerformClick()
        Assert.Equal({-1.0, 1.0}, {axisY.Minimum, axisY.Maximum})

        mGraph.btnSetYAll.PerformClick()
        ' The 全体 button for Y puts both bounds back to NaN, so they follow the data again.
        Assert.True(Double.IsNaN(axisY.Minimum) And Double.IsNaN(axisY.Maximum))
    End Sub

    <Fact>
    Public Sub ZoomoutKeepsEachBlocksMinimumAndMaximum()
        ' The values are i mod 7. Split into 5000 blocks of 6, the first block 0..5 gives a
        ' minimum of 0 and a maximum of 5. The second block (6,0,1,2,3,4) gives 0 and 6.
        Dim org As New ArrayList(Enumerable.Range(0, 30000).Select(Function(i) CDbl(i Mod 7)).ToList())
        ' The result is read back from args(0) after the call, so it is seen whether the method
        ' fills that list or replaces it.
        Dim args() As Object = {New ArrayList, org, 5000}
        CallPrivate(mGraph, "SetZoomoutData", args)
        Dim thinned As ArrayList = DirectCast(args(0), ArrayList)
        ' Blocks of 6 samples: 5000 blocks, a minimum and a maximum each.
        Assert.Equal(10000, thinned.Count)
        Assert.Equal({0.0, 5.0, 0.0, 6.0}, thinned.GetRange(0, 4).Cast(Of Double))

        ' Blocks of two or fewer samples would not shrink the data: it is copied.
        Dim few As New ArrayList({1.0, 2.0, 3.0})
        ' Three samples in two blocks make blocks of one or two samples, so the input comes back
        ' unchanged.
        args = {New ArrayList, few, 2}
        CallPrivate(mGraph, "SetZoomoutData", args)
        Assert.Equal(few.Cast(Of Double), DirectCast(args(0), ArrayList).Cast(Of Double))
    End Sub

    <Fact>
    Public Sub RangeValueRoundsTheMagnitudeUp()
        Dim round = Function(v As Double) CDbl(CallPrivate(mGraph, "GetGraphRangeValue", v))
        Assert.Equal(0.04, round(0.034), 9)
        Assert.Equal(8.0, round(7.3))
        Assert.Equal(44.0, round(42))
        Assert.Equal(1300.0, round(1234))
        ' A negative value moves away from zero: -2.5 gives -3.
        Assert.Equal(-3.0, round(-2.5))
    End Sub
End Class
