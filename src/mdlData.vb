' Keeps the shared per-channel state for up to CHMAX channels and turns settings into display
' strings and binary data files. InitSmpstatus resets that state. WriteCHFileOpen creates a
' channel file, writes its header from gCHSampling, gMyVersion, gMeasStartDate and gFileMemo, and
' leaves the writer open in gCHSampling until WriteCHFileClose. ReadBinaryfile reads the same
' header back in the same field order, then 16-bit samples. The Get* helpers map setting codes to
' labels, and GetDummyData fills a buffer with random test values.
Option Strict On
Option Explicit On

Imports System.IO

Module mdlData

    ''' <summary>
    ''' Channel numbers used as indexes into gCHSampling must lie in 0 to CHMAX - 1.
    ''' </summary>
    Public Const CHMAX As Short = 16                 'チャンネル数
    Public Const TMINTERVAL As Short = 200           'サンプリング間隔
    Public Const TOTALLENMAX As Integer = 1000000    '全取り込み長上限[サンプル]
    Public Const DATBUFMAX As Integer = 100000       'データバッファ長上限[サンプル]
    Public Const FILEMEMOMAX As Byte = 5             'ファイルメモ数
    Public Const BINARYEXT As String = ".tu4"        'バイナリデータファイル拡張子
    ''' <summary>
    ''' The upper bound is CHMAX - 1, giving 16 entries. Elements are structures, so code changes
    ''' fields through gCHSampling(chno) directly rather than through a local copy.
    ''' </summary>
    Public gCHSampling(CHMAX - 1) As CHSAMPLING      'Tu01Acc結果
    ''' <summary>
    ''' Each entry is written as a header string, so every entry must be non-Nothing when
    ''' WriteCHFileOpen runs. BinaryWriter.Write throws on a Nothing string, and the open then
    ''' returns False.
    ''' </summary>
    Public gFileMemo(FILEMEMOMAX - 1) As String      'ファイルメモ（構造体設定用）
    Public gGraphFormList As New ArrayList           'グラフ表示フォーム格納用ArrayList
    Public gMeasStartDate As Date                    '測定日時
    Public gSmpFilename As String                    'アプリケーションの設定ファイル名（アプリケーションフォルダ）
    Public gSmpflg As Boolean                        '測定データ保存用ファイルのフラグ
    Public Const MYVERSTR As String = "Ver"          'バージョン識別用
    Public gMyVersion As String

    '----------------------------------------------
    ' 名称：InitSmpstatus
    ' 機能：サンプリング状態初期化
    ' 引数： flg：(I)  True->状態を初期化（バイナリデータファイル読込）
    '                     False->アプリケーション起動または新規測定
    ' 戻値：なし
    '----------------------------------------------
    Public Sub InitSmpstatus(ByVal flg As Boolean)
        Dim chno As Byte

        ' Only the False path captures the version string, which WriteCHFileOpen stamps into every
        ' file header.
        If flg = False Then
            '-------------------------------
            ' アプリケーション起動または新規測定
            '-------------------------------
            gMyVersion = My.Application.Info.Version.ToString
            'サンプリング状態フラグ
            gSmpflg = False
        End If

        gSmpFilename = ""

        For chno = 0 To CHMAX - 1
            'サンプリングフラグ
            gCHSampling(chno).mflg = False
            gCHSampling(chno).fname = "" 'ファイル名
            ' The True path only clears existing buffers, so InitSmpstatus(False) must have run at
            ' least once before; otherwise datbuf is Nothing. On this path devflg and the buffer
            ' objects are kept.
            If flg = False Then
                ''デバイスデータバッファコレクション
                gCHSampling(chno).datbuf = New ArrayList
                'Tu01Acc測定デバイス接続フラグ
                gCHSampling(chno).devflg = False
            Else
                'デバイスデータバッファコレクションのクリア
                gCHSampling(chno).datbuf.Clear()
            End If

            gCHSampling(chno).datCounter = 0 'データ取り込みカウンタ（サンプル）

        Next chno

    End Sub

    '----------------------------------------------
    ' 名称：GetChannelFilename
    ' 機能：チャンネル用ファイル名取得
    ' 引数： fname: (I)  ファイル名(フルパス）
    '        chno:  (I) デバイスNo
    ' 戻値： チャンネル用ファイル名
    '----------------------------------------------
    Public Function GetChannelFilename(ByVal fname As String, ByVal chno As Short) As String
        Dim retname As String = ""

        ' Example: fname "run" and chno 3 give "run_ID3.tu4". Any extension already in fname stays
        ' in front of the suffix.
        retname = fname & "_ID" & chno.ToString & BINARYEXT

        Return retname

    End Function

    '----------------------------------------------
    ' 名称：GetUnitString
    ' 機能：単位文字取得
    ' 引数： flg： (I)
    ' 戻値： (String)
    '----------------------------------------------
    Public Function GetUnitString(ByVal flg As Byte) As String
        Dim temp As String = ""

        ' Code 0 and any code above 2 return an empty string. Codes 1 and 2 return the
        ' millivolt-per-unit label for the conversion constant.
        Select Case flg
            Case 0
                '電圧
                temp = ""

            Case 1
                '加速度[G]
                temp = "[mV/G]"

            Case 2
                '加速度[m/s)
                temp = "[mV/(m/s^2)]"

        End Select

        Return temp
    End Function

    '----------------------------------------------
    ' 名称：CalcSmpclock
    ' 機能：サンプリングクロック算出
    ' 引数： m: (I) 分周値
    '        n: (I) 1/10値
    ' 戻値：サンプリングレート
    '----------------------------------------------
    Public Function CalcSmpclock(ByVal m As Integer, ByVal n As Short) As Double
        Dim temp As Double
        ' Rate = 48000000 / (m × 10^n), computed in Double. Example: m = 48 and n = 3 give
        ' 48000000 / 48000 = 1000. An m of zero gives Infinity rather than an exception.
        temp = 48000000 / (m * 10 ^ n)
        Return temp
    End Function

    '----------------------------------------------
    ' 名称：GetSmpclockString
    ' 機能：サンプリングレート文字列取得
    ' 引数：smpV:  (I) サンプリングレート
    ' 戻値：(String)
    '----------------------------------------------
    Public Function GetSmpclockString(ByVal smpV As Double) As String
        Dim temp As String = ""

        ' Examples: 1500 gives "1.5KHz", 12345.678 gives "12.346KHz" and 250 gives "250.0Hz". The
        ' format keeps at least one and at most three decimals.
        If smpV >= 1000 Then
            '[kHz Order]
            temp = Format(smpV / 1000, "##0.0##") & "KHz"
        Else
            '[Hz Order]
            temp = Format(smpV, "##0.0##") & "Hz"
        End If

        Return temp
    End Function

    '----------------------------------------------
    ' 名称：GetStrDattype
    ' 機能：物理量文字列
    ' 引数： flg: (I)
    ' 戻値： (String)
    '----------------------------------------------
    Public Function GetStrDattype(ByVal flg As Byte) As String
        Dim temp As String = ""

        ' Any code other than 0 or 1 falls through to the last label.
        If flg = 0 Then
            temp = "電圧[V]"
        ElseIf flg = 1 Then
            temp = "加速度[G]"
        Else
            temp = "加速度[m/s^2]"
        End If
        Return temp
    End Function

    '----------------------------------------------
    ' 名称：GetStrRange
    ' 機能：レンジ文字列
    ' 引数： flg: (I)
    ' 戻値： (String)
    '----------------------------------------------
    Public Function GetStrRange(ByVal flg As Byte) As String
        Dim temp As String = ""

        ' As in GetStrDattype, every code above 1 maps to the last entry.
        If flg = 0 Then
            temp = "×1" 'Socket Board RAN1 
        ElseIf flg = 1 Then
            temp = "×10" 'Socket Board RAN10
        Else
            temp = "×100" 'Socket Board RAN100
        End If
        Return temp
    End Function

    '----------------------------------------------
    ' 名称：GetStrHPFilter
    ' 機能：ハイパスフィルタ文字列
    ' 引数： flg: (I)
    ' 戻値： (String)
    '----------------------------------------------
    Public Function GetStrHPFilter(ByVal flg As Byte) As String
        Dim temp As String = ""
        If flg = 0 Then
            temp = "0.1Hz" 'HPF0_1Hz
        ElseIf flg = 1 Then
            temp = "1Hz" 'HPF1Hz
        Else
            temp = "10Hz" 'HPF10Hz
        End If
        Return temp
    End Function

    '----------------------------------------------
    ' 名称：GetStrTrgtype
    ' 機能：トリガタイプ文字列
    ' 引数： flg: (I)
    ' 戻値： (String)
    '----------------------------------------------
    Public Function GetStrTrgtype(ByVal flgNo As Byte) As String
        Dim temp As String = ""

        ' Codes above 5 leave the result empty.
        Select Case flgNo
            Case 0 'TRG_SOFT
                temp = "ソフト"
            Case 1 'TRG_PLUS
                temp = "プラス"
            Case 2 'TRG_MINUS
                temp = "マイナス"
            Case 3 'TRG_ABS
                temp = "絶対値"
            Case 4
                temp = "立上り"
            Case 5
                temp = "立下り"
        End Select
        Return temp
    End Function

    '----------------------------------------------
    ' 名称：WriteCHFileOpen
    ' 機能：チャンネル毎のバイナリデータファイルオープン
    ' 引数： chno:    (I) デバイスNo
    ' 戻値： True: 成功, False: 失敗
    '----------------------------------------------
    Public Function WriteCHFileOpen(chno As Short) As Boolean
        Dim rflg As Boolean = False
        Dim fname As String
        Dim bytestr As String

        ' The file name must already be set in gCHSampling(chno).fname. FileMode.Create replaces
        ' an existing file of that name.
        fname = gCHSampling(chno).fname
        Try
            gCHSampling(chno).fsW = New FileStream(fname, FileMode.Create)
            gCHSampling(chno).bw = New BinaryWriter(gCHSampling(chno).fsW)

            ' バージョン番号書き込み
            bytestr = MYVERSTR & gMyVersion
            ' The header order here must match ReadBinaryfile field for field: a length-prefixed
            ' version string, then the CHSETTING fields in declaration order at their own sizes
            ' (Byte 1, Single 4, Integer 4 bytes), then the date string and FILEMEMOMAX memo
            ' strings.
            gCHSampling(chno).bw.Write(bytestr)

            '設定情報書込み
            gCHSampling(chno).bw.Write(gCHSampling(chno).setting.unitflg)   '単位
            gCHSampling(chno).bw.Write(gCHSampling(chno).setting.dcf)       '変換定数
            gCHSampling(chno).bw.Write(gCHSampling(chno).setting.ClockM)    '分周
            gCHSampling(chno).bw.Write(gCHSampling(chno).setting.ClockN)    '1/10
            gCHSampling(chno).bw.Write(gCHSampling(chno).setting.rangeflg)  'レンジ
            gCHSampling(chno).bw.Write(gCHSampling(chno).setting.hpfflg)    'ハイパス
            gCHSampling(chno).bw.Write(gCHSampling(chno).setting.TotalLen)  '全取り込み長
            gCHSampling(chno).bw.Write(gCHSampling(chno).setting.pretrg)    'プレトリガー
            gCHSampling(chno).bw.Write(gCHSampling(chno).setting.trgtype)   'トリガータイプ
            gCHSampling(chno).bw.Write(gCHSampling(chno).setting.trglevel)  'トリガーレベル
            '測定日時
            bytestr = gMeasStartDate.ToString("yyyy/M/d H:m:s")
            ' The date is stored as text in this custom pattern. ReadBinaryfile returns it without
            ' parsing.
            gCHSampling(chno).bw.Write(bytestr)

            '測定メモ
            For index As Integer = 0 To FILEMEMOMAX - 1
                gCHSampling(chno).bw.Write(gFileMemo(index))
            Next

            ' On success both streams stay open in gCHSampling(chno) for further writes. Any
            ' exception skips this line, so the function returns False.
            rflg = True

        Catch ex As Exception
        End Try

        Return rflg

    End Function

    '----------------------------------------------
    ' 名称：WriteCHFileClose
    ' 機能：チャンネル毎のバイナリデータファイルクローズ
    ' 引数： chno:    (I) デバイスNo
    ' 戻値： True: 成功, False: 失敗
    '----------------------------------------------
    Public Function WriteCHFileClose(chno As Short) As Boolean

        ' Requires a prior successful WriteCHFileOpen. The writer is closed before the stream so
        ' its buffered bytes reach the file.
        gCHSampling(chno).bw.Close()
        gCHSampling(chno).fsW.Close()
        Return True

    End Function

    '----------------------------------------------
    ' 名称：ReadBinaryfile
    ' 機能：バイナリデータファイル読込
    ' 引数： fname:      (I) 読み込みファイル名
    '        setdata:    (O) センサ設定データ
    '        datestr:    (O) 測定日時
    '        memo():     (O) ファイルメモ
    '        datalist() (O) データ
    ' 戻値： True: 成功, False: 失敗
    '----------------------------------------------
    Public Function ReadBinaryfile(fname As String, ByRef setdata As CHSETTING,
                                        ByRef datestr As String,
                                        ByRef memo() As String,
                                        ByRef datalist As ArrayList) As Boolean
        ' Becomes True only when exactly setdata.TotalLen samples have been read.
        Dim rflg As Boolean = False
        Dim index As Integer

        ' バイナリファイル読込
        index = 0
        Try
            Using fs = New FileStream(fname, FileMode.Open, FileAccess.Read)
                ' The header is read in the same order that WriteCHFileOpen writes it. The leading
                ' version string is read only to move past it and is not checked.
                Dim br = New BinaryReader(fs)
                '----------------
                ' ファイルヘッダ
                '----------------
                Dim bytestr As String
                ' バージョン番号読込み
                bytestr = br.ReadString


                '----------------
                ' センサ設定情報
                '----------------
                setdata.unitflg = br.ReadByte      '単位
                setdata.dcf = br.ReadSingle        '変換定数
                setdata.ClockM = br.ReadInt32      '分周
                setdata.ClockN = br.ReadByte       '1/10
                setdata.rangeflg = br.ReadByte     'レンジ
                setdata.hpfflg = br.ReadByte       'ハイパス
                setdata.TotalLen = br.ReadInt32    '全取り込み長
                setdata.pretrg = br.ReadInt32      'プレトリガー
                setdata.trgtype = br.ReadByte      'トリガタイプ
                setdata.trglevel = br.ReadSingle   'トリガーレベル

                '測定日時
                datestr = br.ReadString

                '測定メモ
                For i As Integer = 0 To FILEMEMOMAX - 1
                    ' memo must already hold at least FILEMEMOMAX elements; it is filled in place,
                    ' not resized.
                    memo(i) = br.ReadString
                Next

                '----------------
                ' Data
                '----------------
                datalist.Clear()
                ' datalist must be non-Nothing. Its earlier contents are cleared, and each sample
                ' is added as a boxed Short.
                Do
                    'データ取得
                    Try
                        Dim temp As Short
                        temp = br.ReadInt16
                        datalist.Add(temp)
                        '行インデックス更新
                        index += 1

                        ' Reading stops at TotalLen even if more bytes follow. Example: TotalLen
                        ' 1000 adds samples 1 to 1000, then exits with True.
                        If index >= setdata.TotalLen Then
                            rflg = True
                            Exit Do
                        End If

                    Catch e As Exception
                        ' Reaching end of file, or any other read error, before TotalLen leaves
                        ' rflg False, but datalist keeps the samples read so far.
                        Exit Do
                    End Try
                Loop

                br.Close()
                fs.Close()
            End Using

        Catch e As Exception
            rflg = False
        End Try
        Return rflg
    End Function

    '----------------------------------------------
    ' 名称：DispErrorMessage
    ' 機能：エラーメッセージボックス表示
    ' 引数： errmsg:  (I) エラーメッセージ
    ' 戻値： なし
    '----------------------------------------------
    Public Sub DispErrorMessage(ByVal errmsg As String)
        MessageBox.Show(errmsg, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    '----------------------------------------------
    ' 名称：DispOKMessage
    ' 機能：メッセージボックス表示
    ' 引数： errmsg:  (I) メッセージ
    ' 戻値： なし
    '----------------------------------------------
    Public Sub DispOKMessage(ByVal okmsg As String)
        MessageBox.Show(okmsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.None)
    End Sub

    '----------------------------------------------
    ' 名称：GetDummyData
    ' 機能：ダミーデータ取得
    ' 引数： buf[]:   (O) データバッファ
    ' 　　   dlen:   (I) データ長
    ' 戻値： デバイス戻り値
    '----------------------------------------------
    Public Function GetDummyData(chno As Short, ByRef buf() As Short, dlen As Integer) As Short

        Dim retval As Short = 0  'デバイス戻り値
        Dim itemp As Integer
        Dim level_plus As Integer
        Dim level_minus As Integer
        level_plus = 100
        level_minus = -100

        ' The range widens by 10 per channel number. Example: chno 2 gives bounds -120 and 120.
        ' Random.Next excludes the upper bound, so values fall in -120 to 119.
        itemp = chno * 10

        level_minus -= itemp
        level_plus += itemp


        Dim r As New Random()
        ' buf must hold at least dlen elements. A dlen of zero or less leaves it unchanged.
        For i As Integer = 0 To dlen - 1
            buf(i) = CShort(r.Next(level_minus, level_plus))
        Next i

        ' The returned code is always 0.
        Return retval

    End Function

End Module
