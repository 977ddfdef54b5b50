' Prints one page with the date, a title, the sampling settings and a chart image, drawing in
' millimetres. PrintSetting shows the page setup dialog, records the paper size in mPrPaperW and
' mPrPaperH, then starts printing. PrintMeasGraph receives the page event, stores its Graphics in
' mGr and calls the private drawing steps, which all depend on mGr and the paper size. Before
' printing, PrintSetGraphImage must supply the chart image and its size ratio, and prDatainfo must
' hold at least 12 preformatted values, which are read by index.
Option Strict On
Option Explicit On

Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Drawing.Drawing2D

Module mdlPrint
    Public Const PR_CHARTYPE As String = "ＭＳ 明朝"             'フォント名
    Public Const PR_CHARTYPE1 As String = "ＭＳ ゴシック"        'フォント名

    'Print Font
    Public gPrFont8R As New Font(PR_CHARTYPE, 8, FontStyle.Regular)       '8pt
    ''' <summary>
    ''' Fonts are created once at module load and shared by every printed page.
    ''' </summary>
    Public gPrFont9R As New Font(PR_CHARTYPE, 9, FontStyle.Regular)
    Public gPrFont10R As New Font(PR_CHARTYPE, 10, FontStyle.Regular)
    Public gPrFont12R As New Font(PR_CHARTYPE, 12, FontStyle.Regular)
    Public gPrFontChart As New Font(PR_CHARTYPE1, 10, FontStyle.Bold)

    ''' <summary>
    ''' PrintMeasGraph sets this for each page, so the private drawing routines must run only after
    ''' it.
    ''' </summary>
    Private mGr As Graphics                 '印刷用Graphicsオブジェクト
    Private mGrImage As Image               'Chartイメージ
    Public mPrPaperW As Single      '用紙幅[mm]
    Public mPrPaperH As Single      '用紙高さ[mm]
    ''' <summary>
    ''' Used as width divided by height for the printed chart, so it must be non-zero.
    ''' </summary>
    Public mPageMult As Single      'グラフサイズの倍率
    ''' <summary>
    ''' Index map as used below: 0 file name, 1 date, 2 data count, 3 conversion rate, 4 clock, 5
    ''' range, 6 filter, 7 total length, 8 pretrigger, 9 trigger type, 10 trigger level, 11 max
    ''' level drawn on the chart.
    ''' </summary>
    Public prDatainfo As New ArrayList

    '----------------------------------------------
    ' 名称：PrintSetGraphImage
    ' 機能：印刷イメージ用パラメータ設定
    ' 引数： img:      (I) Chartイメージ
    '        mult フラグ(I) グラフの大きさ(倍率)
    ' 戻値：なし
    '----------------------------------------------
    Public Sub PrintSetGraphImage(ByVal img As Image, ByVal multSize As Single)

        mGrImage = img
        mPageMult = multSize

    End Sub
  
    '----------------------------------------------
    ' 名称：PrintMeasGraph
    ' 機能：印刷イメージ用パラメータセット
    ' 引数：e                    (I) PrintPageEventArgs クラス
    ' 戻値：なし
    '----------------------------------------------
    Public Sub PrintMeasGraph(ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        'Printing用Graphicsオブジェクト
        mGr = e.Graphics
        'Graphics の描画単位を[mm]に
        mGr.PageUnit = GraphicsUnit.Millimeter
        '日付
        PrintNowDateString()
        'タイトル
        PrTitle("----- 加速度センサ用データ収集ユニット -----")
        'サンプリング設定
        PrSamplingSetting()
        '印刷データ
        PrintDataGraph()

    End Sub

    '----------------------------------------------
    ' 名称：PrintSetting
    ' 機能：用紙設定ダイアログ作成
    ' 引数：objSetup    (I) PageSetupDialogオブジェクト
    '     ：objDoc      (I) PrintDocumentオブジェクト
    '     ：objPreview  (I) PrintPreviewDialogオブジェクト
    ' 戻値：True:成功, Flase:失敗
    '----------------------------------------------
    Public Function PrintSetting(ByVal objSetup As System.Windows.Forms.PageSetupDialog, _
                          ByVal objDoc As System.Drawing.Printing.PrintDocument, _
                          ByVal objPreview As System.Windows.Forms.PrintPreviewDialog) As Boolean
        Dim retval As Boolean = False
        ' Returns True only when the dialog returns OK and Print completes without throwing. Any
        ' other dialog result prints nothing.
        PrintSetting = False

        ' The dialog starts from the document's current defaults. The paper size is stored before
        ' Print so that page drawing uses these dimensions.
        Try
            ' 現在の用紙設定をセットする
            objSetup.PageSettings = objDoc.DefaultPageSettings

            'ダイアログを表示する
            If (objSetup.ShowDialog() = DialogResult.OK) Then
                ' 新しい用紙設定を適用する
                objDoc.DefaultPageSettings = objSetup.PageSettings
                ' 印刷プレビューで印刷されるドキュメントを指定する
                objPreview.Document = objDoc
                ' 用紙の縦横の大きさを変数にセット
                If objDoc.DefaultPageSettings.Landscape = False Then
                    ' PaperSize is in hundredths of an inch, so ×0.254 gives mm, e.g. 827 becomes
                    ' about 210.1. A landscape page swaps width and height.
                    mPrPaperH = CSng(objDoc.DefaultPageSettings.PaperSize.Height * 0.254)
                    mPrPaperW = CSng(objDoc.DefaultPageSettings.PaperSize.Width * 0.254)
                Else
                    mPrPaperH = CSng(objDoc.DefaultPageSettings.PaperSize.Width * 0.254)
                    mPrPaperW = CSng(objDoc.DefaultPageSettings.PaperSize.Height * 0.254)
                End If
                ' プリント実行
                objDoc.Print()

                retval = True
            End If
        Catch ex As Exception
            ' An exception is shown in a message box, and the function returns False.
            MessageBox.Show(ex.Message)
        End Try

        PrintSetting = retval
    End Function

    '----------------------------------------------
    ' 名称：PrintNowDateString
    ' 機能：日付印字
    ' 引数：なし
    ' 戻値：なし
    '----------------------------------------------
    Private Sub PrintNowDateString()
        Dim brs As New System.Drawing.SolidBrush(System.Drawing.Color.Black)
        Dim posX As Integer
        Dim posY As Integer
        Dim sf As New StringFormat
        Dim size As System.Drawing.SizeF
        Dim strNow As String

        strNow = Now.ToString("G")
        size = mGr.MeasureString(strNow, gPrFont9R, 300, sf)    '300はmmの単位
        ' The date starts 50 mm left of the right paper edge and 5 mm from the top.
        posX = CInt(mPrPaperW - 50)
        posY = 5
        mGr.DrawString(strNow, gPrFont9R, brs, posX, posY)

        brs.Dispose()
        sf.Dispose()

    End Sub

    '----------------------------------------------
    ' 名称：PrTitle
    ' 機能：印刷タイトル
    ' 引数：title:  (I) タイトル
    ' 戻値：なし
    '----------------------------------------------
    Private Sub PrTitle(ByVal title As String)
        Dim sbrs As New System.Drawing.SolidBrush(System.Drawing.Color.Black)
        Dim spos As Integer
        Dim sf As New StringFormat
        Dim sz As System.Drawing.SizeF
        sz = mGr.MeasureString(title, gPrFont12R, 300, sf)
        ' Centres the title: on 210 mm paper with a 90 mm wide title, (210 - 90) \ 2 = 60 mm. CLng
        ' rounds before the integer division. The title sits 10 mm from the top.
        spos = CInt(CLng(mPrPaperW - sz.Width) \ 2)
        mGr.DrawString(title, gPrFont12R, sbrs, spos, 10)
        sbrs.Dispose()
        sf.Dispose()

    End Sub

    '----------------------------------------------
    ' 名称：PrSamplingSetting
    ' 機能：サンプリング設定
    ' 引数：NA
    ' 戻値：NA
    '----------------------------------------------
    Private Sub PrSamplingSetting()
        Const yO As Integer = 20                    'y起点
        Dim space As Integer                        'サンプリング設定情報項目間隔[mm]
        Dim halfwidth As Integer
        Dim widthL1 As Integer                     'x1起点
        Dim widthL2 As Integer                     'x2起点
        Dim brs As New System.Drawing.SolidBrush(System.Drawing.Color.Black)
        Dim sf As New StringFormat
        Dim sz As System.Drawing.SizeF
        Dim len As Integer
        Dim tmpstr As String
        Dim yM As Integer                           'y起点(current)

        ' Example for 210 mm paper: halfwidth 105, widthL1 = 105 - 52 = 53 and widthL2 = 83.
        ' Labels start a quarter page in, and values start 30 mm later.
        halfwidth = CInt(CLng(mPrPaperW) \ 2)
        widthL1 = halfwidth - CInt(CLng(mPrPaperW) \ 4)
        widthL2 = widthL1 + 30

        tmpstr = "＜サンプリング設定＞"
        sz = mGr.MeasureString(tmpstr, gPrFont10R, 300, sf)
        ' Row height is the measured text height plus 1 mm, and each row below advances by it.
        len = CInt(sz.Height + 1)

        'ファイル名
        space = CInt(sz.Width + 10)
        tmpstr = "　　ファイル名"
        mGr.DrawString(tmpstr, gPrFont10R, brs, widthL1, yO)
        ' Each value goes through CStr. With fewer than 12 items in prDatainfo, Item throws.
        mGr.DrawString(CStr(prDatainfo.Item(0)), gPrFont10R, brs, widthL2, yO)
        '測定日
        yM = CInt(yO + len)
        tmpstr = "　　測定日"
        mGr.DrawString(tmpstr, gPrFont10R, brs, widthL1, yM)
        mGr.DrawString(CStr(prDatainfo.Item(1)), gPrFont10R, brs, widthL2, yM)

        'データ数
        yM = CInt(yM + len)
        tmpstr = "　　データ数"
        mGr.DrawString(tmpstr, gPrFont10R, brs, widthL1, yM)
        mGr.DrawString(CStr(prDatainfo.Item(2)), gPrFont10R, brs, widthL2, yM)
        'タイトル
        yM = yM + (len + 1)
        ' One extra millimetre above this heading separates the file block from the settings
        ' block.
        tmpstr = "＜サンプリング設定＞"
        mGr.DrawString(tmpstr, gPrFont10R, brs, widthL1, yM)

        '詳細設定
        space = 38
        ' In the second block the left column moves 3 mm further in, the right column starts 10 mm
        ' right of centre, and each value sits 38 mm after its label.
        widthL1 = widthL1 + 3
        widthL2 = halfwidth + 10
        '１ライン目
        yM = yM + len
        tmpstr = "データ変換率"
        mGr.DrawString(tmpstr, gPrFont10R, brs, widthL1, yM)
        mGr.DrawString(CStr(prDatainfo.Item(3)), gPrFont10R, brs, widthL1 + space, yM)
        tmpstr = "全取り込み長"
        mGr.DrawString(tmpstr, gPrFont10R, brs, widthL2, yM)
        mGr.DrawString(CStr(prDatainfo.Item(7)), gPrFont10R, brs, widthL2 + space, yM)
        '２ライン目
        yM = yM + len
        tmpstr = "サンプリングクロック"
        mGr.DrawString(tmpstr, gPrFont10R, brs, widthL1, yM)
        mGr.DrawString(CStr(prDatainfo.Item(4)), gPrFont10R, brs, widthL1 + space, yM)
        tmpstr = "プレトリガ長"
        mGr.DrawString(tmpstr, gPrFont10R, brs, widthL2, yM)
        mGr.DrawString(CStr(prDatainfo.Item(8)), gPrFont10R, brs, widthL2 + space, yM)
        '３ライン目
        yM = yM + len
        tmpstr = "レンジ"
        mGr.DrawString(tmpstr, gPrFont10R, brs, widthL1, yM)
        mGr.DrawString(CStr(prDatainfo.Item(5)), gPrFont10R, brs, widthL1 + space, yM)
        tmpstr = "トリガタイプ"
        mGr.DrawString(tmpstr, gPrFont10R, brs, widthL2, yM)
        mGr.DrawString(CStr(prDatainfo.Item(9)), gPrFont10R, brs, widthL2 + space, yM)
        '４ライン目
        yM = yM + len
        tmpstr = "ハイパスフィルタ"
        mGr.DrawString(tmpstr, gPrFont10R, brs, widthL1, yM)
        mGr.DrawString(CStr(prDatainfo.Item(6)), gPrFont10R, brs, widthL1 + space, yM)
        tmpstr = "トリガレベル"
        mGr.DrawString(tmpstr, gPrFont10R, brs, widthL2, yM)
        mGr.DrawString(CStr(prDatainfo.Item(10)), gPrFont10R, brs, widthL2 + space, yM)

        brs.Dispose()
        sf.Dispose()

    End Sub

    '----------------------------------------------
    ' 名称：PrintDataGraph
    ' 機能：印刷データグラフ
    ' 引数：なし
    ' 戻値：なし
    '----------------------------------------------
    Private Sub PrintDataGraph()
        Const yO As Integer = 70 'y起点
        Dim halfwidth As Integer
        Dim iHeight As Integer
        Dim brs As System.Drawing.SolidBrush
        Dim iwidth As Integer

        'グラフサイズ＆位置
        iwidth = CInt(mPrPaperW * 0.75)
        ' The chart takes 75% of the paper width, centred, with height following the ratio.
        ' Example: 210 mm paper and mPageMult 2 give iwidth 158 (157.5 rounds to even), iHeight 79
        ' and a left edge at 26.
        iHeight = CInt(iwidth / mPageMult)
        halfwidth = CInt(CLng(mPrPaperW - iwidth) \ 2)
        mGr.DrawImage(mGrImage, halfwidth, yO, iwidth, iHeight)

        'MAXデータレベル
        brs = New System.Drawing.SolidBrush(System.Drawing.Color.Black)
        ' The max level text is placed 1 mm inside the chart's top-left corner.
        mGr.DrawString(CStr(prDatainfo.Item(11)), gPrFontChart, brs, halfwidth + 1, yO + 1)
        brs.Dispose()

    End Sub

End Module
