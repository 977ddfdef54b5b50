' Reads one binary measurement file into a list of converted sample values, shows a range of it on
' a chart, and lets the user change the X range, scroll it, fix the Y range and print. Load calls
' InitChartData, which reads the header and samples. GetChartDataBuff then copies the selected
' 1-based sample range and, above CALDNUM points, SetZoomoutData reduces it to min/max pairs
' before SetChartData hands the buffer to MyChart. Every later range change goes through
' ResetChartData with the same two steps, always starting from the unreduced mReadDatbuf. The form
' adds its file path to gGraphFormList on load and removes it on closing, and printing copies the
' header labels into prDatainfo before each page captures the chart as an image.
Imports System.Math

Imports System.Drawing.Imaging
Imports System.IO
Imports System.Drawing.Printing
Imports System.Windows.Forms.DataVisualization.Charting

Public Class frmGraph
    ''' <summary>
    ''' Caps the samples taken for the first view and the X span CheckXRange accepts;
    ''' GetChartDataBuff also uses it to trigger a second reduction pass.
    ''' </summary>
    Private Const GRDATMAX As Integer = 100000 '最大表示データ数
    ''' <summary>
    ''' Selected spans longer than this are reduced to min/max pairs, so the chart gets at most
    ''' about this many values.
    ''' </summary>
    Private Const CALDNUM As Integer = 10000 '最大計算対象データ数(処理時間から推定)

    Private mFilepathname As String
    Private mSetting As CHSETTING       'チャンネル設定
    ''' <summary>
    ''' Holds every sample read from the file as a converted Single, in file order; index i-1 holds
    ''' the sample numbered i in the X text boxes.
    ''' </summary>
    Private mReadDatbuf As New ArrayList 'ファイルから読み込んだデータ

    Private mSmpdateStr As String '測定年月日
    ''' <summary>
    ''' True when the file held at most GRDATMAX samples, so the first view covers the whole file;
    ''' False keeps the show-all button disabled.
    ''' </summary>
    Private mDrawflg As Boolean
    Private mDatnum As Integer 'データ数
    Private mXTMStr As String 'X軸の単位
    ''' <summary>
    ''' mXMin and mXMax are the current inclusive, 1-based sample range on the X axis.
    ''' </summary>
    Private mXMax As Integer
    Private mXMin As Integer
    Private mYMax As Double
    Private mYMin As Double
    Private mGrDatanum As Integer  'グラフ表示数
    ''' <summary>
    ''' Half the width of the current X range, reset whenever a range is applied; GraphScroll moves
    ''' by this amount and rebuilds the window about twice as wide.
    ''' </summary>
    Private mScrollNum As Integer '移動数
    Private mXInitMin As Double '最初の表示範囲の値
    Private mXInitMax As Double
    Private mYInitMin As Double
    Private mYInitMax As Double

    Private MyChart As New clsMyChart

    ''' <summary>
    ''' Points actually plotted: either a copy of the selected samples or their reduced min/max
    ''' pairs.
    ''' </summary>
    Private mGrdbuf As New ArrayList '表示データ
    Public Sub SetFilename(ByVal fname As String)
        mFilepathname = fname
    End Sub
    Private Sub OK_Button_Click(ByVal sender As System.Object,
                                                              ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmGraph_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        DeleteGraphFormList()
    End Sub

    Private Sub frmGraph_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The chart must be attached before InitChartData, because SetChartData pushes data
        ' through MyChart.
        MyChart.MyChartObject = Chart1
        ' DeleteGraphFormList removes this entry on closing, so the list holds the paths of open
        ' graph windows.
        gGraphFormList.Add(mFilepathname)

        Dim fname = System.IO.Path.GetFileName(mFilepathname)
        Me.Text = "グラフ" & "[ " & (fname & " ]")

        '-----データ範囲の初期設定
        'Chart 最初のデータから 最大値のグラフ描画数まで表示
        mGrDatanum = InitChartData(mFilepathname)
        'ヘッダー表示
        DispSetting()
        txtXMin.Text = mXMin.ToString
        txtXMax.Text = mXMax.ToString

        '移動ボタン可
        If mDrawflg Then
            btnSetXAll.Enabled = True
            ' After a full load mXMax equals the sample count, so a file of at most GRDATMAX
            ' samples starts with nothing to scroll to.
            If mXMin = 1 And mXMax = mReadDatbuf.Count Then
                ButtonEnableXGrmove(False)
            Else
                ButtonEnableXGrmove(True)
            End If

        Else
            ' A longer file starts on its first GRDATMAX samples; show-all is off because the
            ' initial range is not the whole file, and scrolling reaches the rest.
            btnSetXAll.Enabled = False
            ButtonEnableXGrmove(True)
        End If

        '-----Y軸の設定
        'データ値を表示
        txtDispMin.Text = mYMin.ToString("0.00000")
        txtDispMax.Text = mYMax.ToString("0.00000")

    End Sub

    ''' <summary>
    ''' Maps unitflg 0, 1 and 2 to the volt, G and m/s^2 labels; any other value gives an empty
    ''' string.
    ''' </summary>
    Private Function GetAxisYTitle() As String
        Dim retstr As String = ""

        Select Case mSetting.unitflg
            Case 0
                retstr = "[V]"
            Case 1
                retstr = "[G]"
            Case 2
                retstr = "[m/s^2]"
        End Select
        Return retstr
    End Function

    ''' <summary>
    ''' Picks the X axis time unit from the span length and the clock settings, then hands mGrdbuf
    ''' and the range minN..maxN to MyChart; minV and maxV are not used here. mGrdbuf must already
    ''' be filled by GetChartDataBuff for the same range.
    ''' </summary>
    Private Sub SetChartData(ByVal minN As Integer, ByVal maxN As Integer, ByVal minV As Double, ByVal maxV As Double)

        Dim dlen As Integer
        Dim dartm, dgrtm As Double
        Dim tmstr As String = ""

        dlen = maxN - minN + 1 '表示数
        ' Example: ClockM 1 and ClockN 3 give 48000000 / 1000 = 48000.
        dartm = 48000000.0 / (mSetting.ClockM * 10 ^ mSetting.ClockN)  '実データの間隔

        ' With that 48000 and a 10000-sample span, 10000 / 48000 is far below 5000, so msec is
        ' chosen and DataUnitTM becomes 48; only spans above 5000 times dartm switch to seconds.
        If dlen / dartm <= 5000 Then
            mXTMStr = "(msec)"
            tmstr = "開始からの経過時間" & mXTMStr
            dgrtm = dartm / 1000 ' ms
        Else
            mXTMStr = "(sec)"
            tmstr = "開始からの経過時間" & mXTMStr
            dgrtm = dartm
        End If

        MyChart.XAxisTitle = tmstr
        MyChart.DataUnitTM = dgrtm '間隔の単位

        MyChart.DrawLineColor = Color.Blue
        MyChart.SetData(mGrdbuf)

        MyChart.SetXDataRange(minN, maxN)
        MyChart.SetDataSource()
    End Sub

    ''' <summary>
    ''' Reads the file, caps the first view at GRDATMAX samples, builds the display buffer, records
    ''' the initial ranges and draws. Returns the capped count, or 0 when nothing was read, in which
    ''' case the ranges and chart are left untouched.
    ''' </summary>
    Private Function InitChartData(ByVal fname As String) As Integer
        Dim datnum As Integer
        Dim grnum As Integer
        Dim maxV, minV As Double
        '読み込み

        datnum = ReadFileData(fname)
        If datnum > GRDATMAX Then
            datnum = GRDATMAX
            mDrawflg = False
        Else
            mDrawflg = True
        End If
        If datnum > 0 Then
            mXMin = 1
            mXMax = datnum
            ' mDatnum keeps the full count read, even when datnum was capped.
            mDatnum = mReadDatbuf.Count

            grnum = GetChartDataBuff(mXMin, mXMax)
            ' For a span starting at 1 the returned span length equals its last index, so mXMax
            ' keeps its value here.
            mXMax = grnum
            mXInitMin = mXMin
            mXInitMax = mXMax
            mScrollNum = (mXMax - mXMin + 1) \ 2

            ' The Y range is taken over the whole file rather than the first view, so it stays
            ' fixed while scrolling.
            GetDataMaxmin(minV, maxV, mReadDatbuf)
            mYInitMin = minV
            mYInitMax = maxV
            mYMin = minV
            mYMax = maxV
            SetChartData(mXMin, mXMax, mYMin, mYMax)
            lblYTitle.Text = GetAxisYTitle()
        End If

        Return datnum
    End Function

    ''' <summary>
    ''' Fills mGrdbuf for the inclusive 1-based range minData..maxData and returns the span length,
    ''' capped at GRDATMAX. Spans up to CALDNUM samples are copied as they are; longer ones are
    ''' reduced toward CALDNUM values, and spans over GRDATMAX are reduced twice, first toward
    ''' GRDATMAX values and then toward CALDNUM.
    ''' </summary>
    Private Function GetChartDataBuff(ByVal minData As Integer, ByVal maxData As Integer) As Integer
        Dim grnum As Integer  '表示データ数
        Dim rnd As Integer '計算数
        Dim datlen As Integer '読み込みデータ数
        Dim i As Integer
        Dim orgbuf As New ArrayList

        grnum = maxData - minData + 1
        orgbuf.Clear()

        If minData = 1 And maxData = mReadDatbuf.Count Then
            orgbuf = mReadDatbuf.Clone
        Else
            For i = minData To maxData
                ' X numbers are 1-based, so sample n sits at index n-1.
                orgbuf.Add(CDbl(mReadDatbuf(i - 1)))
            Next
        End If
        datlen = orgbuf.Count

        rnd = CALDNUM
        ' Example: a 50000-sample span exceeds CALDNUM, so SetZoomoutData is asked for 5000 pairs,
        ' giving chunks of 10 samples, 5000 chunks and 10000 plotted values.
        If datlen <= rnd Then
            mGrdbuf = orgbuf.Clone
        Else
            If datlen > GRDATMAX Then
                rnd = GRDATMAX
                grnum = GRDATMAX
            End If

            maxData = rnd
            SetZoomoutData(mGrdbuf, orgbuf, rnd \ 2)

            ' Reached only when the span exceeded GRDATMAX; the first-pass result is reduced again
            ' so the chart gets about CALDNUM values.
            If rnd >= GRDATMAX Then
                rnd = CALDNUM
                orgbuf.Clear()
                orgbuf = mGrdbuf.Clone
                SetZoomoutData(mGrdbuf, orgbuf, rnd \ 2)
            End If

        End If
        Return grnum
    End Function

    ''' <summary>
    ''' Splits orgbuf into consecutive chunks of equal length and appends each chunk's minimum and
    ''' then its maximum to calbuf, so grdnum is the target pair count and peaks survive the
    ''' reduction. The minimum is always stored first, whatever its position in time. calbuf is
    ''' cleared and refilled, or replaced by a copy of orgbuf when reducing would not shrink the
    ''' data.
    ''' </summary>
    Private Sub SetZoomoutData(ByRef calbuf As ArrayList, ByVal orgbuf As ArrayList, ByVal grdnum As Integer)
        Dim divnum As Integer = 1 '区間長さ
        Dim orgnum As Integer = orgbuf.Count
        Dim i As Integer, j As Integer, n As Integer, k As Integer
        Dim gmax, gmin As Double
        Dim lastN As Boolean
        Dim divbuf As New ArrayList

        '分割数を算出
        divnum = orgnum \ grdnum
        If orgnum Mod divnum <> 0 Then
            divnum = divnum + 1
        End If
        '間引く必要がない場合
        If divnum <= 2 Then
            calbuf = orgbuf.Clone
            Exit Sub
        End If

        '分割数
        n = (orgnum + divnum - 1) \ divnum
        divbuf = New ArrayList
        k = 0
        calbuf.Clear()
        For i = 1 To n
            lastN = False
            divbuf.Clear()
            For j = 1 To divnum
                divbuf.Add(CDbl(orgbuf(k)))
                k = k + 1
                ' A short last chunk stops here, and lastN ends the outer loop once its pair is
                ' added.
                If k >= orgnum Then '終端まで来た場合
                    lastN = True
                    Exit For
                End If
            Next

            divbuf.Sort()
            gmin = CDbl(divbuf(0))
            gmax = CDbl(divbuf(divbuf.Count - 1))
            calbuf.Add(gmin)
            calbuf.Add(gmax)

            If lastN = True Then
                Exit For
            End If


        Next

    End Sub

    ''' <summary>
    ''' Returns the smallest and largest value of datbuf through minV and maxV by sorting a copy,
    ''' which leaves datbuf's order intact. When all values are equal, both ends are widened by
    ''' GetGraphRangeValue's magnitude so the axis has height: all 0.034 gives -0.006 to 0.074, and
    ''' all 0 gives -1 to 1. An empty datbuf leaves the incoming values.
    ''' </summary>
    Private Sub GetDataMaxmin(ByRef minV As Double, ByRef maxV As Double, ByVal datbuf As ArrayList)
        Dim dbuf As New ArrayList

        dbuf = datbuf.Clone
        If dbuf.Count > 0 Then
            dbuf.Sort()
            minV = CDbl(dbuf(0))
            maxV = CDbl(dbuf(dbuf.Count - 1))
        End If
        If minV = maxV Then


            Dim n As Double
            n = GetGraphRangeValue(minV)
            minV = minV - Abs(n)
            maxV = maxV + Abs(n)

        End If

    End Sub

    ''' <summary>
    ''' Same mapping as GetAxisYTitle, written straight to lblYTitle.
    ''' </summary>
    Private Sub DispAxisYTitle()
        Dim titleStr As String

        titleStr = ""
        Select Case mSetting.unitflg
            Case 0
                titleStr = "[V]"
            Case 1
                titleStr = "[G]"
            Case 2
                titleStr = "[m/s^2]"
        End Select
        lblYTitle.Text = titleStr

    End Sub

    ''' <summary>
    ''' Converts one raw 16-bit sample. For unitflg 0 the result is raw / 6400 times the range
    ''' factor; otherwise that value is multiplied by 1000 and divided by dcf. Example: raw 6400
    ''' with rangeflg 1 gives 0.1, and with unitflg 1 and dcf 10 gives 1 * 1000 * 0.1 / 10 = 10. A
    ''' rangeflg outside 0 to 2 leaves rng at 0, so every sample becomes 0.
    ''' </summary>
    Private Function ConvGrdatValue(ByVal rdata As Short) As Single
        Dim retdat As Single
        Dim rng As Single

        Select Case mSetting.rangeflg
            Case 0
                rng = 1.0
            Case 1
                rng = 0.1
            Case 2
                rng = 0.01
        End Select

        If mSetting.unitflg = 0 Then  'mV 示力
            retdat = rdata / 6400.0F * rng
        Else  'Gまたはm/ss
            retdat = rdata / 6400.0F * 1000 * rng / mSetting.dcf
        End If
        Return retdat
    End Function

    ''' <summary>
    ''' Reads the header, FILEMEMOMAX memo strings and then Int16 samples into mReadDatbuf,
    ''' converting each with ConvGrdatValue, which depends on the unitflg, rangeflg and dcf read
    ''' first. Reading stops after TotalLen samples or at the first failed read, such as end of
    ''' file, and the method returns the number stored. Errors while opening the file or reading the
    ''' header are swallowed and return 0.
    ''' </summary>
    Private Function ReadFileData(ByVal fname As String) As Integer
        Dim datanum As Integer = 0
        Dim i As Integer
        Dim rdatV As Single
        Dim rsd As Short
        Dim strbuf(FILEMEMOMAX - 1) As String

        Try
            Using fs As New System.IO.FileStream(
            fname,
            System.IO.FileMode.Open,
            System.IO.FileAccess.Read)

                Dim br As New System.IO.BinaryReader(fs)

                Dim ver As String = br.ReadString()

                ' Fields are read in this fixed order and binary width; changing any read shifts
                ' every later field and the sample data.
                mSetting.unitflg = br.ReadByte
                mSetting.dcf = br.ReadSingle
                mSetting.ClockM = br.ReadInt32
                mSetting.ClockN = br.ReadByte
                mSetting.rangeflg = br.ReadByte
                mSetting.hpfflg = br.ReadByte
                mSetting.TotalLen = br.ReadInt32
                mSetting.pretrg = br.ReadInt32
                mSetting.trgtype = br.ReadByte
                mSetting.trglevel = br.ReadSingle

                mSmpdateStr = br.ReadString 'データサンプリング実行年月日時分

                ' The memo strings are read to move the stream past them; they are not kept after
                ' this method returns.
                For i = 0 To FILEMEMOMAX - 1
                    strbuf(i) = br.ReadString
                Next

                mReadDatbuf.Clear()
                Do
                    Try

                        rsd = br.ReadInt16
                        rdatV = ConvGrdatValue(rsd)
                        mReadDatbuf.Add(rdatV)

                        datanum = datanum + 1


                        ' The check follows the add, so at most TotalLen samples are kept, but at
                        ' least one when TotalLen is 1 or less.
                        If datanum >= mSetting.TotalLen Then
                            'データ数に達した場合
                            Exit Do
                        End If


                    Catch ex As Exception
                        ' ReadInt16 throws at end of stream, which ends the loop and keeps the
                        ' samples read so far.
                        Exit Do
                    End Try
                Loop

                br.Close()
                fs.Close()
            End Using


        Catch ex As Exception

        End Try
        Return datanum
    End Function
    ''' <summary>
    ''' Removes only the first entry equal to this form's path, so another window showing the same
    ''' file keeps its entry.
    ''' </summary>
    Private Sub DeleteGraphFormList()

        For i As Integer = 0 To gGraphFormList.Count - 1
            If gGraphFormList.Item(i) = mFilepathname Then
                gGraphFormList.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Shows the path, sampling date, sample count and header settings; SetPrintDatainfo later
    ''' copies these label texts, so this must run first.
    ''' </summary>
    Private Sub DispSetting()
        TextBox1.Text = mFilepathname
        lblDate.Text = mSmpdateStr
        lblDatanum.Text = mDatnum.ToString
        If mSetting.unitflg = 0 Then 'mV 示力
            lblSetdat1.Text = "1" & GetUnitString(mSetting.unitflg)
        Else  'Gまたはm/ss
            lblSetdat1.Text = mSetting.dcf.ToString & GetUnitString(mSetting.unitflg)
        End If
        lblSetdat2.Text = GetSmpclockString(CalcSmpclock(mSetting.ClockM, mSetting.ClockN))
        lblSetdat3.Text = GetStrRange(mSetting.rangeflg)
        lblSetdat4.Text = GetStrHPFilter(mSetting.hpfflg)
        lblSetdat5.Text = mSetting.TotalLen.ToString
        lblSetdat6.Text = mSetting.pretrg.ToString
        lblSetdat7.Text = GetStrTrgtype(mSetting.trgtype)
        lblSetdat8.Text = mSetting.trglevel.ToString & GetUnitString(mSetting.unitflg)

    End Sub

    ''' <summary>
    ''' Rounds the magnitude of datV up to a coarse step and restores its sign. Below 1 it
    ''' multiplies by 10 until the value reaches 1, floors it, adds 1 and scales back, so 0.034
    ''' becomes 3.4 after two steps, then 4, then 0.04. From 1 upward it floors the value and uses
    ''' its digit count: one digit adds 1 (7 gives 8), two digits add 2 (45 gives 47), and longer
    ''' values keep the first two digits and round them up, so 12345 gives 13 * 1000 = 13000. An
    ''' input of 0 gives 1.
    ''' </summary>
    Private Function GetGraphRangeValue(ByVal datV As Double) As Double
        Dim calV As Double
        Dim n As Byte
        Dim tmpV As Double
        Dim posiF As Boolean = True

        If datV < 0 Then posiF = False
        tmpV = Abs(datV)

        calV = 10
        n = 0

        Try
            If tmpV > 0 And tmpV < 1 Then
                '小数点で小数点の必要な桁数を求める
                Do
                    tmpV = tmpV * calV
                    n = n + 1
                    If tmpV >= 1 Then
                        Exit Do
                    End If
                Loop
                tmpV = Floor(tmpV)
                tmpV = tmpV + 1
                tmpV = tmpV / (calV ^ n)
            Else
                '書く桁数をもとめる
                Dim m As Integer
                Dim mn As Integer

                tmpV = Floor(tmpV)
                n = tmpV.ToString.Length
                If n < 2 Then
                    tmpV = tmpV + 1
                ElseIf n = 2 Then
                    tmpV = tmpV + CInt(calV \ 5)
                Else
                    n = CByte(n - 2)  '最初の2桁は残ってるので引く
                    m = CInt(calV ^ n)
                    mn = CInt(tmpV \ m)
                    mn = mn + 1
                    tmpV = mn * m
                End If
            End If
        Catch ex As Exception

        End Try
        If posiF = False Then
            tmpV = tmpV * (-1)
        End If

        Return tmpV

    End Function

    '表示範囲(Y軸)の設定
    Private Sub btnSetYMaxmin_Click(sender As Object, e As EventArgs) Handles btnSetYMaxmin.Click
        Dim mindat As Double
        Dim maxdat As Double

        Try
            mindat = CDbl(txtDispMin.Text)
            maxdat = CDbl(txtDispMax.Text)

            ' Only a strictly increasing pair is applied; equal or reversed values show an error
            ' and leave the axis as it was.
            If mindat < maxdat Then
                MyChart.SetAxisYRangeManual(mindat, maxdat)
            Else
                DispErrorMessage("表示範囲の設定値に誤りがあります")
            End If
        Catch ex As Exception
            DispErrorMessage("入力に誤りがあります")
        End Try
    End Sub

    'Y軸の値を自動にする
    Private Sub btnSetYAll_Click(sender As Object, e As EventArgs) Handles btnSetYAll.Click
        MyChart.SetAxisYRangeAuto()
    End Sub

    ''' <summary>
    ''' Validates a 1-based inclusive X range against the loaded sample count. An xmin below 1 is
    ''' raised to 1 through the ByRef argument, so the caller shows the corrected value; other
    ''' problems show a message and return False. A range passes when xmin &lt; xmax &lt;= count and
    ''' xmax - xmin &lt;= GRDATMAX, so up to GRDATMAX + 1 samples can be selected.
    ''' </summary>
    Private Function CheckXRange(ByRef xmin As Integer, ByRef xmax As Integer) As Boolean
        Dim retB As Boolean = False

        If xmin < 1 Then
            xmin = 1
        Else
            If xmin >= mReadDatbuf.Count Then
                DispErrorMessage("最小値に取込みデータ数以上の値が入力されました")
                Return retB
            End If
        End If

        If xmax > mReadDatbuf.Count Then
            DispErrorMessage("最大値に取込みデータ数以上の値が入力されました")
        Else
            If xmin < xmax Then
                If xmax - xmin > GRDATMAX Then
                    DispErrorMessage("最大表示データ数" & "(" & GRDATMAX & ")" & "を超えています")
                ElseIf xmax - xmin + 1 > mReadDatbuf.Count Then
                    'should quit
                Else
                    retB = True
                End If
            Else
                DispErrorMessage("表示範囲の入力に誤りがあります")
            End If
        End If

        Return retB
    End Function

    Private Sub btnSetXMaxmin_Click(sender As Object, e As EventArgs) Handles btnSetXMaxmin.Click
        Dim minN As Integer
        Dim maxN As Integer

        Try
            ' CInt throws on non-numeric text, which the Catch turns into a message; fractional
            ' text is rounded.
            minN = CInt(txtXMin.Text)
            maxN = CInt(txtXMax.Text)

            ' An accepted range also resets mScrollNum to half its width, so a scroll then moves
            ' half a screen; the scroll buttons are enabled in both branches.
            If CheckXRange(minN, maxN) Then

                mXMin = minN
                mXMax = maxN
                mScrollNum = (mXMax - mXMin + 1) \ 2
                ResetChartData(mXMin, mXMax, mYMin, mYMax)
                txtXMin.Text = mXMin.ToString
                txtXMax.Text = mXMax.ToString

                ButtonEnableXGrmove(True)
            Else
                ButtonEnableXGrmove(True)
            End If
        Catch ex As Exception
            DispErrorMessage("入力に誤りがあります")
        End Try

    End Sub
    Private Sub ButtonEnableXGrmove(ByVal flg As Boolean)
        Me.btnGrLeft.Enabled = flg
        Me.btnGrRight.Enabled = flg

    End Sub
    'X軸の範囲を全表示
    Private Sub btnSetXAll_Click(sender As Object, e As EventArgs) Handles btnSetXAll.Click

        ' Available only when the first view covered the whole file; it restores the initial range
        ' saved by InitChartData.
        If mDrawflg Then
            Try
                mXMin = CInt(mXInitMin)
                mXMax = CInt(mXInitMax)
                mScrollNum = (mXMax - mXMin + 1) \ 2

                ResetChartData(mXMin, mXMax, mYMin, mYMax)
                txtXMin.Text = mXMin.ToString
                txtXMax.Text = mXMax.ToString
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Moves the X window by mScrollNum, to the right when flg is True and to the left otherwise.
    ''' It starts from the text box values rather than mXMin and mXMax, so an edit that was not
    ''' applied becomes the starting point. The window is rebuilt as about 2 * mScrollNum samples
    ''' and clamped to 1..count, and mScrollNum itself does not change.
    ''' </summary>
    Private Sub GraphScroll(ByVal flg As Boolean)
        Dim retF As Boolean = False
        Dim minN As Integer
        Dim maxN As Integer
        Dim datN As Integer

        Try
            minN = CInt(txtXMin.Text)
            maxN = CInt(txtXMax.Text)
        Catch ex As Exception
            DispErrorMessage("入力に誤りがあります")
            Exit Sub
        End Try
        datN = mGrDatanum \ 2

        If flg = True Then
            ' Example: with 1000 samples and range 1..200 (mScrollNum 100), a right move gives
            ' maxN 300 and minN 100; once maxN reaches 1000 nothing moves.
            If maxN < mReadDatbuf.Count Then  'データの最後が取込みデータ数ま

                If maxN + mScrollNum > mReadDatbuf.Count Then

                    maxN = mReadDatbuf.Count
                Else
                    maxN = maxN + mScrollNum
                End If
                minN = maxN - mScrollNum * 2
                If minN < 1 Then minN = 1
                retF = True
            End If
        Else 'マイナス
            If minN > 1 Then '開始データ処理では移動しない
                ' Example: from 100..300 with mScrollNum 100, 100 - 100 is 0, so the window snaps
                ' to 1..200; from 500..700 it becomes 400..600.
                If minN - mScrollNum <= 0 Then
                    minN = 1

                    maxN = minN + mScrollNum * 2 - 1
                Else
                    minN = minN - mScrollNum '終端データ同様の算出
                    maxN = minN + mScrollNum * 2
                    If maxN > mReadDatbuf.Count Then maxN = mReadDatbuf.Count
                End If
                retF = True
            End If
        End If

        If retF = True Then
            mXMin = minN
            mXMax = maxN
            ResetChartData(mXMin, mXMax, mYMin, mYMax)
            txtXMin.Text = mXMin.ToString
            txtXMax.Text = mXMax.ToString

        End If
    End Sub

    ''' <summary>
    ''' Rebuilds mGrdbuf for the new range from the full sample buffer and redraws; the Y arguments
    ''' are passed through unchanged.
    ''' </summary>
    Private Function ResetChartData(ByVal minN As Integer, ByVal maxN As Integer, ByVal minV As Double, ByVal maxV As Double)
        Dim grdn As Integer '表示データ数 デフォルトを越えた場合の数
        grdn = GetChartDataBuff(minN, maxN)

        SetChartData(minN, maxN, minV, maxV)

        Return grdn
    End Function

    Private Sub btnGrLeft_Click(sender As Object, e As EventArgs) Handles btnGrLeft.Click
        GraphScroll(False)

    End Sub

    Private Sub btnGrRight_Click(sender As Object, e As EventArgs) Handles btnGrRight.Click
        GraphScroll(True)
    End Sub


    '印刷関連
    Public Sub OutPrinter()

        ' Also wired to the replaced first button of the preview toolbar, so printing from the
        ' preview goes through PrintSetting with this form's page setup, document and dialog.
        PrintSetting(PageSetupDialog1, PrintDocument1, PrintPreviewDialog1)

    End Sub

    ''' <summary>
    ''' Shows the print preview in landscape. First it stores the paper size in millimetres, with
    ''' width and height swapped for landscape. It then replaces the toolbar's first item with a
    ''' button using the same image that calls OutPrinter. When the toolbar is not found the preview
    ''' opens with its own buttons; any exception is swallowed.
    ''' </summary>
    Private Sub PrintPreviewData(ByVal objDoc As PrintDocument, ByVal objPreview As PrintPreviewDialog)
        Try
            objDoc.DefaultPageSettings.Landscape = True
            objPreview.Document = objDoc


            Dim tStrip As ToolStrip
            tStrip = TryCast(objPreview.Controls("toolStrip1"), ToolStrip)

            ' PaperSize is in hundredths of an inch, and 0.254 converts that to millimetres: 827
            ' gives about 210 mm.
            mPrPaperH = objDoc.DefaultPageSettings.PaperSize.Width * 0.254
            mPrPaperW = objDoc.DefaultPageSettings.PaperSize.Height * 0.254

            If Not tStrip Is Nothing Then

                'ToolStripButtonを作成し、画像を設定して追加
                Dim toolStripButton1 As ToolStripButton = New ToolStripButton
                toolStripButton1.DisplayStyle = ToolStripItemDisplayStyle.Image
                toolStripButton1.Image = tStrip.Items(0).Image
                toolStripButton1.ImageTransparentColor = Color.Magenta
                toolStripButton1.Name = "ToolStripButton1"
                toolStripButton1.Size = New Size(23, 22)
                toolStripButton1.Text = "ToolStripButton1"

                '元のボタンを削除
                tStrip.Items.RemoveAt(0)
                tStrip.Items.Insert(0, toolStripButton1)

                ' ClickイベントにOutPrinter()を登録
                AddHandler toolStripButton1.Click, AddressOf OutPrinter

            End If

            objPreview.Size = New Size(1000, 900) 'プレビュー画面ウィンドウサイズを変更 


            objPreview.PrintPreviewControl.Zoom = 0.75
            objPreview.ShowDialog()

        Catch ex As Exception

        End Try
    End Sub
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click

        ' The header texts are copied before the preview opens, because the preview renders pages
        ' through PrintPage.
        SetPrintDatainfo()
        PrintPreviewData(PrintDocument1, PrintPreviewDialog1)

    End Sub

    Private Sub Chart1_MouseDown(sender As Object, e As MouseEventArgs) Handles Chart1.MouseDown

    End Sub

    Private Sub Chart1_MouseMove(sender As Object, e As MouseEventArgs) Handles Chart1.MouseMove


    End Sub

    Private Sub Chart1_MouseUp(sender As Object, e As MouseEventArgs) Handles Chart1.MouseUp

    End Sub

    ''' <summary>
    ''' After a real print, as opposed to preview rendering, the preview dialog is closed and the
    ''' user returns to the graph.
    ''' </summary>
    Private Sub PrintDocument1_EndPrint(sender As Object, e As PrintEventArgs) Handles PrintDocument1.EndPrint

        'プレビュー以外の場合プレビュー画面を閉じる
        If e.PrintAction <> PrintAction.PrintToPreview Then
            If PrintPreviewDialog1.IsDisposed = False Then
                PrintPreviewDialog1.Close()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Renders Chart1 to an in-memory BMP and returns it as an Image, passing through the clipboard
    ''' and replacing its contents. If the clipboard returns nothing, a new Bitmap copy is made
    ''' instead. cbmp is disposed while its stream is still open, and the caller must dispose the
    ''' returned image, as PrintPage does.
    ''' </summary>
    Public Function GetSamplingGraphImage() As Image
        Dim objImage As Image

        Using msImage As New MemoryStream()
            Chart1.SaveImage(msImage, ImageFormat.Bmp)


            Dim cbmp As Bitmap = New Bitmap(msImage)

            Clipboard.SetDataObject(cbmp) '画像を取りたい
            objImage = Clipboard.GetImage()
            If objImage Is Nothing Then objImage = New Bitmap(cbmp)
            cbmp.Dispose()

        End Using

        Return objImage

    End Function

    ''' <summary>
    ''' Returns the chart's width-to-height ratio, for example 2.0 for 800 by 400, which PrintPage
    ''' passes along with the image.
    ''' </summary>
    Public Function GetMultGrsize() As Single
        Dim graphH As Integer
        Dim mult As Single = 1.0

        graphH = Chart1.Height
        Dim w As Integer = Chart1.Width


        mult = w / graphH

        Return mult

    End Function
    ''' <summary>
    ''' Each printed page captures a fresh chart image and ratio and gives them to
    ''' PrintSetGraphImage before PrintMeasGraph draws the page, then disposes the image.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim grImage As Image
        Dim smult As Single

        grImage = GetSamplingGraphImage()
        smult = GetMultGrsize()
        PrintSetGraphImage(grImage, smult)
        PrintMeasGraph(e)
        grImage.Dispose()

    End Sub
    ''' <summary>
    ''' Fills prDatainfo in a fixed order: path, sampling date, sample count, the eight setting
    ''' labels and the Y unit label, twelve entries in all. The labels are read as displayed, so
    ''' DispSetting and the Y title must already be set.
    ''' </summary>
    Public Sub SetPrintDatainfo()

        prDatainfo.Clear()
        prDatainfo.Add(mFilepathname)

        prDatainfo.Add(mSmpdateStr)
        prDatainfo.Add(mDatnum.ToString)

        prDatainfo.Add(lblSetdat1.Text)
        prDatainfo.Add(lblSetdat2.Text)
        prDatainfo.Add(lblSetdat3.Text)
        prDatainfo.Add(lblSetdat4.Text)
        prDatainfo.Add(lblSetdat5.Text)
        prDatainfo.Add(lblSetdat6.Text)
        prDatainfo.Add(lblSetdat7.Text)
        prDatainfo.Add(lblSetdat8.Text)

        prDatainfo.Add(lblYTitle.Text)

    End Sub

End Class
