''' <summary>
''' Drives the device library one channel at a time, keyed by the same channel number that indexes
''' gCHSampling. DeviceOpen opens the device, then sends that channel's stored setting through
''' DevSamplingSet, so the setting must be filled first. A code of 0 means success; any other code
''' stops the sequence and is returned. StopCHSampling and CHStopClose end sampling, and CHStopClose
''' also closes the device. DispDevErrorMsg turns a returned code into a message box.
''' </summary>
Module mdlDevice

    Public Const MeasDebug As Short = 0  'False:実機, True:デバッグ(Dummy Data)

    '----------------------------------------------
    ' 名称：DeviceOpen
    ' 機能：デバイスオープン
    ' 引数： chno:  (I) デバイスNo
    ' 戻値：Error Code
    '----------------------------------------------
    Public Function DeviceOpen(ByVal chno As Short) As Short
        ' 99 is the code that DispDevErrorMsg reports as an unknown error.
        Dim errcd As Short = 99
        errcd = TUSBSACC.Tusbs01acc_Device_Open(chno)
        If errcd = 0 Then
            ' Settings are sent only after a successful open, and the returned code then comes
            ' from the setting step.
            errcd = DevSamplingSet(chno)
        End If

        Return errcd
    End Function

    '----------------------------------------------
    ' 名称：DeviceClose
    ' 機能：デバイスクローズ
    ' 引数： chno:  (I) デバイスNo
    ' 戻値：なし
    '----------------------------------------------
    Public Sub DeviceClose(ByVal chno As Short)

        ' devflg is cleared before the close call, whatever that call does.
        gCHSampling(chno).devflg = False
        TUSBSACC.Tusbs01acc_Device_Close(chno)
    End Sub

    '----------------------------------------------
    ' 名称：DevSamplingSet
    ' 機能：サンプリング設定
    ' 引数： chno:  (I) デバイスNo
    ' 戻値：Error Code
    '----------------------------------------------
    Public Function DevSamplingSet(ByVal chno As Short) As Short
        Dim errcd As Short = 99
        ' ClockN is passed before ClockM. The input setup below is skipped if the timer step
        ' returns non-zero.
        errcd = TUSBSACC.Tusbs01acc_Timer_Set(chno, gCHSampling(chno).setting.ClockN, gCHSampling(chno).setting.ClockM)
        If errcd = 0 Then
            errcd = TUSBSACC.Tusbs01acc_Input_Set(chno, gCHSampling(chno).setting.hpfflg, gCHSampling(chno).setting.rangeflg)
        End If

        Return errcd
    End Function

    '----------------------------------------------
    ' 名称：CHStopClose
    ' 機能：サンプリングストップ・クローズ
    ' 引数： chno:  (I) デバイスNo
    ' 戻値：なし
    '----------------------------------------------
    Public Sub CHStopClose(ByVal chno As Short)
        Dim errcd As Short

        ' The stop result is not checked, and the device is closed regardless.
        errcd = TUSBSACC.Tusbs01acc_Sampling_Stop(chno)
        DeviceClose(chno)

    End Sub

    '----------------------------------------------
    ' 名称：StopCHSampling
    ' 機能：サンプリング終了
    ' 引数： chno:  (I) デバイスNo
    ' 戻値：Error Code
    '----------------------------------------------
    Public Function StopCHSampling(ByVal chno As Short) As Short
        ' mflg is cleared before the stop call, so it reads False even if stopping fails. The
        ' device stays open.
        Dim errcd As Short

        'サンプリングフラグ
        gCHSampling(chno).mflg = False

        'Tu01Acc's
        errcd = TUSBSACC.Tusbs01acc_Sampling_Stop(chno)

        Return errcd
    End Function

    '----------------------------------------------
    ' 名称：DispDevErrorMsg
    ' 機能：Tu01Accエラーメッセージ表示
    ' 引数： ErrCode: (I) Tu01Accエラーコード
    ' 戻値：なし
    '----------------------------------------------
    Public Sub DispDevErrorMsg(ByRef ErrCode As Short)

        Dim msg As String = ""

        ' ErrCode is only read. Codes not listed leave msg empty, and an empty error box is still
        ' shown.
        Select Case ErrCode
            Case 0
                msg = "正常に完了しました"
            Case 1
                msg = "ID番号が不正です"
            Case 2
                msg = "ドライバがインストールされていません"
            Case 3
                msg = "すでにデバイスはオープンされている"
            Case 4
                msg = "接続されている台数が多すぎます"
            Case 5
                msg = "オープンできません"
            Case 6
                msg = "デバイスが見つかりません"
            Case 7
                msg = "デバイスがオープンされていません"
            Case 8
                msg = "引数が不正です"
            Case 9
                msg = "USB通信エラーです"
            Case 10
                msg = "メモリ領域が確保できません"
            Case 11
                msg = "連続取り込み動作中で実行できません"
            Case 12
                msg = "データはありません"
            Case 99
                msg = "不明なエラーです"
            Case Else

        End Select

        ' メッセージを表示する
        DispErrorMessage(msg)
    End Sub

End Module
