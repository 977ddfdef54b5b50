Imports System.Windows.Forms.DataVisualization.Charting

''' <summary>
''' Draws one line series on the Chart that frmGraph hands in. X values are sample numbers (1-based)
''' divided by DataUnitTM, so the axis reads in msec or sec.
''' </summary>
Public Class clsMyChart

    Public MyChartObject As Chart          '描画対象のChart
    Public XAxisTitle As String            'X軸タイトル
    Public DataUnitTM As Double = 1        '時間単位あたりのサンプル数
    Public DrawLineColor As Color          '線の色

    Private mData As New ArrayList         '表示データ
    Private mMinN As Integer               '表示範囲の最初のサンプル
    Private mMaxN As Integer               '表示範囲の最後のサンプル

    '----------------------------------------------
    ' 名称：SetData
    ' 機能：表示データ設定
    ' 引数： buf:  (I) 表示データ（間引き済み）
    ' 戻値：なし
    '----------------------------------------------
    Public Sub SetData(ByVal buf As ArrayList)
        mData = buf
    End Sub

    '----------------------------------------------
    ' 名称：SetXDataRange
    ' 機能：表示データのサンプル範囲設定
    ' 引数： minN:  (I) 最初のサンプル番号
    '        maxN:  (I) 最後のサンプル番号
    ' 戻値：なし
    '----------------------------------------------
    Public Sub SetXDataRange(ByVal minN As Integer, ByVal maxN As Integer)
        mMinN = minN
        mMaxN = maxN
    End Sub

    '----------------------------------------------
    ' 名称：SetDataSource
    ' 機能：表示データをChartに設定
    ' 引数：なし
    ' 戻値：なし
    '----------------------------------------------
    Public Sub SetDataSource()
        Dim ser As Series = MyChartObject.Series(0)
        Dim axX As Axis = MyChartObject.ChartAreas(0).AxisX
        Dim num As Integer = mData.Count
        Dim xN As Double

        ser.Points.Clear()
        ser.Color = DrawLineColor
        For i As Integer = 0 To num - 1
            ' 間引いたデータは範囲内に均等に並べる
            xN = mMinN
            If num > 1 Then xN = mMinN + i * (mMaxN - mMinN) / (num - 1)
            ser.Points.AddXY(xN / DataUnitTM, CDbl(mData(i)))
        Next

        axX.Title = XAxisTitle
        axX.Minimum = mMinN / DataUnitTM
        axX.Maximum = mMaxN / DataUnitTM
        MyChartObject.Invalidate()
    End Sub

    '----------------------------------------------
    ' 名称：SetAxisYRangeManual
    ' 機能：Y軸の表示範囲を固定
    ' 引数： minV:  (I) 最小値
    '        maxV:  (I) 最大値
    ' 戻値：なし
    '----------------------------------------------
    Public Sub SetAxisYRangeManual(ByVal minV As Double, ByVal maxV As Double)
        MyChartObject.ChartAreas(0).AxisY.Minimum = minV
        MyChartObject.ChartAreas(0).AxisY.Maximum = maxV
        MyChartObject.Invalidate()
    End Sub

    '----------------------------------------------
    ' 名称：SetAxisYRangeAuto
    ' 機能：Y軸の表示範囲を自動に戻す
    ' 引数：なし
    ' 戻値：なし
    '----------------------------------------------
    Public Sub SetAxisYRangeAuto()
        MyChartObject.ChartAreas(0).AxisY.Minimum = Double.NaN
        MyChartObject.ChartAreas(0).AxisY.Maximum = Double.NaN
        MyChartObject.Invalidate()
    End Sub

End Class
