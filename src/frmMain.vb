' Main window of an acceleration-sensor data collection program. It opens and closes each
' channel's device through the TUSBSACC routines, edits each channel's settings, records samples
' to files, and converts or graphs recorded files. Methods share state through the gCHSampling
' array: devflg marks a channel whose device is open, and mflg marks one that is sampling now.
' gSmpflg is True while a run is in progress. A run starts in btnSampling_Click, and Timer1_Tick
' then polls every sampling channel through ReadSamplingData until it finishes or fails.
' SetFormCtrlArray must run before anything indexes the control arrays, so Load calls it first.
Imports System.IO
Imports UnitACC.TUSBSACC
Public Class frmMain

    ''' <summary>
    ''' The three control arrays are indexed by channel number, so mchkCH(i), mBtnSet(i) and
    ''' mlblCH(i) all belong to gCHSampling(i).
    ''' </summary>
    Private mchkCH() As System.Windows.Forms.CheckBox
    Private mBtnSet() As System.Windows.Forms.Button
    Private mlblCH() As System.Windows.Forms.Label

    Private Sub SetFormCtrlArray()

        ' Exactly sixteen controls are assigned per array, so each array is only fully and validly
        ' filled when CHMAX is 16.
        ReDim mchkCH(CHMAX - 1)
        mchkCH(0) = CheckBox0
        mchkCH(1) = CheckBox1
        mchkCH(2) = CheckBox2
        mchkCH(3) = CheckBox3
        mchkCH(4) = CheckBox4
        mchkCH(5) = CheckBox5
        mchkCH(6) = CheckBox6
        mchkCH(7) = CheckBox7
        mchkCH(8) = CheckBox8
        mchkCH(9) = CheckBox9
        mchkCH(10) = CheckBox10
        mchkCH(11) = CheckBox11
        mchkCH(12) = CheckBox12
        mchkCH(13) = CheckBox13
        mchkCH(14) = CheckBox14
        mchkCH(15) = CheckBox15
        For i As Byte = 0 To (mchkCH.Length - 1)
            ' Every checkbox shares one handler, which works out the channel from the control's
            ' name, so the names must stay CheckBox0 to CheckBox15.
            AddHandler mchkCH(i).Click, AddressOf Me.mchkCH_Click
        Next


        ReDim mBtnSet(CHMAX - 1)
        mBtnSet(0) = btnSet0
        mBtnSet(1) = btnSet1
        mBtnSet(2) = btnSet2
        mBtnSet(3) = btnSet3
        mBtnSet(4) = btnSet4
        mBtnSet(5) = btnSet5
        mBtnSet(6) = btnSet6
        mBtnSet(7) = btnSet7
        mBtnSet(8) = btnSet8
        mBtnSet(9) = btnSet9
        mBtnSet(10) = btnSet10
        mBtnSet(11) = btnSet11
        mBtnSet(12) = btnSet12
        mBtnSet(13) = btnSet13
        mBtnSet(14) = btnSet14
        mBtnSet(15) = btnSet15
        For i As Byte = 0 To (mBtnSet.Length - 1)
            AddHandler mBtnSet(i).Click, AddressOf Me.mBtnSet_Click
        Next

        ReDim mlblCH(CHMAX - 1)
        mlblCH(0) = lblCH0
        mlblCH(1) = lblCH1
        mlblCH(2) = lblCH2
        mlblCH(3) = lblCH3
        mlblCH(4) = lblCH4
        mlblCH(5) = lblCH5
        mlblCH(6) = lblCH6
        mlblCH(7) = lblCH7
        mlblCH(8) = lblCH8
        mlblCH(9) = lblCH9
        mlblCH(10) = lblCH10
        mlblCH(11) = lblCH11
        mlblCH(12) = lblCH12
        mlblCH(13) = lblCH13
        mlblCH(14) = lblCH14
        mlblCH(15) = lblCH15
    End Sub

    ''' <summary>
    ''' Redraws one channel's label from devflg and writes devflg to the registry, so every call
    ''' also fixes which channels Load will try to reopen next time.
    ''' </summary>
    Private Sub UpdateChannelStatus(ByVal chno As Short)

        If gCHSampling(chno).devflg Then
            ' An open channel gets a white label with a sample count of "0", which Timer1_Tick
            ' later overwrites with datCounter while sampling.
            mlblCH(chno).BackColor = ColorTranslator.FromOle(&HFFFFFF)
            mlblCH(chno).Text = "0"
        Else
            mlblCH(chno).BackColor = ColorTranslator.FromOle(&H8000000F)
            mlblCH(chno).Text = ""
        End If

        Dim keystring As String = "SettingId" & chno
        ' The key is the same SettingId<n> key that ReadRegistrySetdata reads devflg from.
        SaveSetting("UnitACC", keystring, "devflg", gCHSampling(chno).devflg)
    End Sub

    Private Sub mchkCH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim buf As String = DirectCast(sender, System.Windows.Forms.CheckBox).Name
        ' The digits left after removing "CheckBox" are converted implicitly to Byte. For example,
        ' "CheckBox12" becomes 12.
        Dim i As Byte = buf.Replace("CheckBox", "")

        If i >= 0 And i < CHMAX Then
            If mchkCH(i).Checked Then
                Dim err As Short
                ' DeviceOpen returns 0 on success. Any other code is shown to the user, and the
                ' box is unchecked again so the checkbox does not show a channel that failed to
                ' open.
                err = DeviceOpen(i)
                If err = 0 Then
                    gCHSampling(i).devflg = True
                Else
                    Call DispDevErrorMsg(err)
                    mchkCH(i).Checked = False
                End If
            Else
                ' Unchecking closes the device. UpdateChannelStatus then draws the label from
                ' whatever devflg holds afterwards.
                Call DeviceClose(i)
            End If

            UpdateChannelStatus(i)
        End If

    End Sub

    ''' <summary>
    ''' Edits one channel's settings in dlgSetting. On OK, the settings are stored in gCHSampling,
    ''' saved to the registry and, if the device is open, sent to it again.
    ''' </summary>
    Private Sub mBtnSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim i As Byte = DirectCast(sender, System.Windows.Forms.Button).Name.Replace("btnSet", "")

        If i >= 0 And i < CHMAX Then
            Dim dlg As New dlgSetting
            dlg.SetChannelData(i, gCHSampling(i).setting)

            If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                dlg.GetChannelData(gCHSampling(i).setting)
                ' The new settings are saved even when the device is closed, so they take effect
                ' the next time the channel is opened.
                Call SaveRegistrySetdata(i)

                If gCHSampling(i).devflg Then
                    ' A device that rejects the new settings is closed, so the channel drops out
                    ' of later runs until it is opened again.
                    Dim err As Short = DevSamplingSet(i)
                    If err <> 0 Then
                        Call DeviceClose(i)

                        Dim errmsg As String = "設定エラー発生のため"
                        errmsg = errmsg & "[ID" & i & "]"
                        errmsg = errmsg & "の接続はサンプリングできません"
                        Call DispErrorMessage(errmsg)
                    End If
                Else
                    Call DispErrorMessage("使用ユニットがオープンしていません")
                End If

                UpdateChannelStatus(i)
                ' The checkbox is re-synced because DeviceClose above may have changed devflg.
                mchkCH(i).Checked = gCHSampling(i).devflg
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns True as soon as any channel has devflg set, and False when none does.
    ''' </summary>
    Private Function IsOpenDevice() As Boolean
        Dim flg As Boolean = False
        For ch As Short = 0 To CHMAX - 1
            If gCHSampling(ch).devflg Then
                flg = True
                Exit For
            End If
        Next
        Return flg
    End Function

    ''' <summary>
    ''' Enables or disables every channel checkbox and settings button together.
    ''' </summary>
    Private Sub EnableChannelCheck(ByVal flg As Boolean)
        For i As Byte = 0 To CHMAX - 1
            mchkCH(i).Enabled = flg
            mBtnSet(i).Enabled = flg
        Next
    End Sub

    ''' <summary>
    ''' flg True puts the form in the idle state: a green start button, the software trigger
    ''' disabled, and the settings, convert, graph and exit controls enabled. flg False is the
    ''' sampling state: a pink stop button, the trigger enabled, and everything else locked.
    ''' </summary>
    Private Sub EnableButton(ByVal flg As Boolean)
        If flg Then
            btnSoftTrg.Enabled = Not flg
            btnSampling.BackColor = Color.LightGreen
            btnSampling.Text = "開　始"
        Else
            btnSoftTrg.Enabled = Not flg
            btnSampling.BackColor = Color.LightPink
            btnSampling.Text = "停　止"
        End If

        FrameSetting.Enabled = flg
        btnConvFile.Enabled = flg
        btnGraph.Enabled = flg
        btnEXIT.Enabled = flg
    End Sub

    ''' <summary>
    ''' Returns True when the run should be abandoned. For each open channel whose output file
    ''' already exists, it asks once, and it stops at the first No. For example, if channels 0 and 3
    ''' are open and both files exist, the user sees up to two prompts.
    ''' </summary>
    Private Function IsOverwrite(ByVal bfname As String) As Boolean
        Dim buf As Boolean = False

        For i As Byte = 0 To CHMAX - 1

            If gCHSampling(i).devflg Then
                Dim fname As String = GetChannelFilename(bfname, i)
                If System.IO.File.Exists(fname) Then
                    Dim ans As Short = MessageBox.Show("上書きされるファイルがありますがよろしいですか？", _
                                                       "Message", MessageBoxButtons.YesNo)
                    If ans = DialogResult.No Then
                        buf = True
                        Exit For
                    End If
                End If
            End If
        Next

        Return buf
    End Function

    ''' <summary>
    ''' Turns the trigger level into the device value. The level is multiplied by 6400, after first
    ''' being scaled by dcf/1000 in engineering units, and the result is then multiplied by the
    ''' range factor. For example, with unitflg 0, trglevel 0.1 and rangeflg 1, the value is
    ''' 0.1×6400 = 640, then ×10 = 6400. With unitflg 1, trglevel 50 and dcf 2, the value is
    ''' 50×2/1000×6400 = 640.
    ''' </summary>
    Private Function ConvDeviceLevelValue(ByVal chno As Short) As Short
        Dim valrate As Short
        Dim devValue As Short = 0
        'Rangeflg = 0 1G 1=10G 2=100G
        'TRGLEVEL単位：1/1000G
        Select Case gCHSampling(chno).setting.rangeflg
            Case 0
                valrate = 1
            Case 1
                valrate = 10
            Case 2
                valrate = 100
        End Select

        ' CInt rounds the product before it is stored in a Short, so a result beyond ±32767 raises
        ' an overflow exception.
        If gCHSampling(chno).setting.unitflg = 0 Then
            'mV表示
            devValue = CInt(gCHSampling(chno).setting.trglevel * 6400)
        Else
            '工業単位変換表示
            devValue = CInt(gCHSampling(chno).setting.trglevel * gCHSampling(chno).setting.dcf / 1000 * 6400)
        End If

        ' dlgSetting keeps the scaled level within a Short: it refuses, for example, 0.5 at
        ' rangeflg 2, which gives 320000. A rangeflg outside 0-2 leaves valrate at 0, so the device
        ' level becomes 0.
        devValue = devValue * valrate
        Return devValue
    End Function


    ''' <summary>
    ''' Returns 0 or the device error code. The channel is stopped before it is started, and any
    ''' error from the stop skips the start and is returned as is.
    ''' </summary>
    Private Function StartCHSampling(ByVal chno As Short) As Short
        Dim DevTrglv As Short
        Dim err As Short = 0
        DevTrglv = ConvDeviceLevelValue(chno)

        err = Tusbs01acc_Sampling_Stop(chno)
        If err = 0 Then
            ' The device is always given TOTALLENMAX as its length. The per-channel TotalLen is
            ' enforced instead by ReadSamplingData, which counts the samples it writes.
            err = Tusbs01acc_Sampling_Start(chno, _
                                         gCHSampling(chno).setting.trgtype, _
                                         DevTrglv, _
                                         gCHSampling(chno).setting.pretrg, TOTALLENMAX)
        End If

        Return err
    End Function

    ''' <summary>
    ''' True while any channel still has mflg set. Timer1_Tick uses it to decide whether the run is
    ''' over.
    ''' </summary>
    Private Function IsStartSamplingCH() As Boolean
        Dim flg As Boolean = False
        For i As Short = 0 To CHMAX - 1
            If gCHSampling(i).mflg Then
                flg = True
                Exit For
            End If
        Next
        Return flg
    End Function


    ''' <summary>
    ''' Starts a run when gSmpflg is False, and stops it otherwise. A run starts only if at least
    ''' one device is open, the save dialog returns OK and the user accepts any overwrites.
    ''' </summary>
    Private Sub btnSampling_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSampling.Click

        If Not gSmpflg Then

            '測定状態を初期化
            Call mdlData.InitSmpstatus(True)

            ' With no open channel, the method shows an error and leaves the form idle.
            If Not IsOpenDevice() Then
                Call DispErrorMessage("サンプリングするチャンネルが選択されていません")
                Call EnableButton(True)
                Exit Sub
            End If

            '測定開始
            If dlgFileSave.ShowDialog() = DialogResult.OK Then
                'ファイル上書きチェック
                If IsOverwrite(gSmpFilename) Then
                    ' The user declined to overwrite, so nothing has been opened yet and the run
                    ' is abandoned.
                    Exit Sub
                End If


                'ファイル書込み
                gMeasStartDate = Now   '測定開始日時

                ' For each open channel, the file must open before the device is started. A
                ' channel that fails either step is stopped, its file is closed and an error is
                ' reported, while the other channels carry on.
                For i As Byte = 0 To CHMAX - 1
                    '使用可者の場合
                    If gCHSampling(i).devflg Then

                        '収録ファイル名
                        gCHSampling(i).fname = GetChannelFilename(gSmpFilename, i)

                        'ファイル作成
                        If WriteCHFileOpen(i) Then
                            ' mflg is set only after the device start succeeds, so only started
                            ' channels are polled by the timer.
                            Dim ret As Short = StartCHSampling(i)
                            If ret = 0 Then
                                gCHSampling(i).mflg = True
                            Else
                                '停止コマンド
                                Call CHStopClose(i)
                                Call WriteCHFileClose(i)

                                Dim errmsg As String = "サンプリング開始エラー発生のため"
                                errmsg = errmsg & "[ID" & i & "]"
                                errmsg = errmsg & "の接続はサンプリングできません"
                                Call DispErrorMessage(errmsg)
                            End If
                        Else
                            '停止
                            Call WriteCHFileClose(i)

                            Dim errmsg As String = "ファイルエラー発生のため"
                            errmsg = errmsg & "[ID" & i & "]"
                            errmsg = errmsg & "の接続はサンプリングできません"
                            Call DispErrorMessage(errmsg)
                        End If
                    End If

                    ' This runs for every channel, including closed ones, which resets each
                    ' label's count to "0" or blank before the run.
                    UpdateChannelStatus(i)
                    mchkCH(i).Checked = gCHSampling(i).devflg
                Next

                'サンプリング開始チェンネルあり
                gSmpflg = IsStartSamplingCH()

                ' The run counts as started only if at least one channel started. Otherwise the
                ' form stays idle.
                If gSmpflg Then
                    EnableButton(False)
                    lblDateTime.Text = gMeasStartDate.ToString("yyyy/MM/dd HH:mm:ss")
                    Timer1.Interval = TMINTERVAL
                    Timer1.Enabled = True
                Else
                    EnableButton(True)
                End If

            End If
        Else
            '測定停止
            Call StopSampling()
            ' When the user stops the run, StopSampling has closed every active channel before
            ' gSmpflg is cleared.
            gSmpflg = False
            EnableButton(True)
        End If
    End Sub

    ''' <summary>
    ''' Shows a channel's outcome: green for a normal finish (flg True) and light red for an error.
    ''' </summary>
    Private Sub DispResultBackcol(ByVal chno As Short, ByVal flg As Boolean)
        If flg Then
            mlblCH(chno).BackColor = ColorTranslator.FromOle(&H80FF80)
        Else
            mlblCH(chno).BackColor = ColorTranslator.FromOle(&H8080FF)
        End If
    End Sub

    ''' <summary>
    ''' Stops the timer first so no further poll runs, then closes the file and stops the device of
    ''' every channel whose mflg is still set. Each such channel is shown as a normal finish.
    ''' </summary>
    Private Sub StopSampling()
        Timer1.Enabled = False

        For i As Short = 0 To CHMAX - 1
            If gCHSampling(i).mflg = True Then
                Call mdlData.WriteCHFileClose(i)
                Call StopCHSampling(i)    '停止コマンド出力
                DispResultBackcol(i, True)
            End If
        Next
    End Sub


    ''' <summary>
    ''' Reads whatever samples are ready for one channel and appends them to its BinaryWriter. It
    ''' returns 0 to keep polling, 1 when TotalLen samples have been written, and -1 on any error,
    ''' when the channel is unselected or when the device reports completion. Timer1_Tick shows -1
    ''' in the error colour.
    ''' </summary>
    Private Function ReadSamplingData(ByVal chno As Short) As Short
        Dim ReadMdata(DATBUFMAX) As Short
        Dim err As Short
        Dim eflg As Byte
        Dim sta As Byte
        Dim buf As Integer
        Dim iend As Boolean
        Dim retVal As Short

        ' The status call gives the run state sta, the flag eflg and the number of samples ready
        ' to read in buf.
        err = Tusbs01acc_Status_Read(chno, sta, eflg, buf)
        If err <> 0 Then
            retVal = -1
            Call DispDevErrorMsg(err)
        Else
            ' eflg 1 means an unselected channel. Nothing is read and -1 is returned.
            If eflg = 1 Then
                '未選択チェンネル
                iend = False
                retVal = -1
            Else
                ' sta 0 (complete) still reads any remaining data but returns -1 unless that read
                ' reaches TotalLen. sta 1 reads nothing and keeps polling. Any other value reads
                ' and keeps polling.
                If sta = 0 Then
                    'サンプリング完了
                    iend = True
                    retVal = -1
                ElseIf sta = 1 Then
                    iend = False
                    retVal = 0
                Else
                    'サンプリング中
                    iend = True
                    retVal = 0
                End If
            End If

            ' Nothing is read once datCounter has reached TotalLen or when no samples are waiting.
            If (iend) And (buf > 0) And (gCHSampling(chno).datCounter < gCHSampling(chno).setting.TotalLen) Then
                '読込み可能データ数がありかつ総取り込み数に達していない場合

                ReDim ReadMdata(buf - 1)

                ' The buffer is resized to exactly buf entries, and buf samples are requested.
                err = Tusbs01acc_Memory_Read(chno, ReadMdata, buf)
                If err = 0 Then
                    Try
                        ' Each sample is written as a 16-bit Short, and datCounter counts it.
                        For i As Integer = 0 To buf - 1
                            gCHSampling(chno).bw.Write(ReadMdata(i))
                            gCHSampling(chno).datCounter += 1

                            '総取込み長さ行き
                            If (gCHSampling(chno).datCounter >= gCHSampling(chno).setting.TotalLen) Then
                                ' Samples beyond TotalLen are discarded. For example, with
                                ' TotalLen 1000, datCounter 900 and buf 256, only 100 are written,
                                ' 1 is returned and the other 156 are dropped.
                                retVal = 1
                                Exit Try
                            End If
                        Next
                    Catch ex As Exception
                        '途中(DOSエラーなどの場合)
                        retVal = -1
                        Call DispErrorMessage(ex.Message)
                    End Try
                Else
                    'ブロック読込みエラー
                    Call DispDevErrorMsg(err)
                    retVal = -1
                End If
            End If
        End If
        Return retVal
    End Function

    ''' <summary>
    ''' Closing is refused while a run is active. Otherwise, after confirmation, the device of every
    ''' channel is closed.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim ans As Short

        If gSmpflg Then
            '測定中
            Call DispErrorMessage("サンプリング中です。停止してから終了して下さい。")
            e.Cancel = True
        Else
            ans = MessageBox.Show("終了してもよろしいですか", _
                                  "Message", _
                                  MessageBoxButtons.YesNo, _
                                  MessageBoxIcon.Question)

            If ans = DialogResult.No Then
                e.Cancel = True
            Else
                'デバイスクローズ
                For i As Short = 0 To CHMAX - 1
                    ' DeviceClose is called for every channel, open or not.
                    Call DeviceClose(i)
                Next
                e.Cancel = False
            End If

        End If
    End Sub

    ''' <summary>
    ''' Setup order matters. The control arrays come first because UpdateChannelStatus uses mlblCH.
    ''' The registry settings come next because they supply devflg.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Call SetFormCtrlArray()
        Call mdlData.InitSmpstatus(False)

        '設定読込み
        Call ReadRegistrySetdata()

        '使用不可デバイス
        For i As Integer = 0 To CHMAX - 1
            ' Channels stored as open are reopened. If one fails, devflg becomes False, and
            ' UpdateChannelStatus saves that to the registry, so the next start does not retry it.
            If gCHSampling(i).devflg Then
                Dim err As Short = DeviceOpen(i)
                If err <> 0 Then
                    gCHSampling(i).devflg = False
                End If
            End If
            mchkCH(i).Checked = gCHSampling(i).devflg
            UpdateChannelStatus(i)
        Next

        gSmpflg = False
        Call EnableButton(True)

        ' gGraphFormList starts empty, so IsGraphForm finds no graph window until names are added
        ' to the list.
        gGraphFormList.Clear()
    End Sub


    ''' <summary>
    ''' Loads each channel's settings from its SettingId&lt;n&gt; key. The string values are
    ''' converted implicitly to each field's type, and the defaults below apply when a key is
    ''' missing.
    ''' </summary>
    Private Sub ReadRegistrySetdata()
        Dim keystring As String
        For i As Byte = 0 To CHMAX - 1
            keystring = "SettingId" & i
            gCHSampling(i).setting.unitflg = GetSetting("UnitACC", keystring, "unitflg", "0")
            gCHSampling(i).setting.dcf = GetSetting("UnitACC", keystring, "dcf", "1")
            gCHSampling(i).setting.ClockM = GetSetting("UnitACC", keystring, "clockM", "480")
            gCHSampling(i).setting.ClockN = GetSetting("UnitACC", keystring, "clockN", "0")
            gCHSampling(i).setting.rangeflg = GetSetting("UnitACC", keystring, "rangeflg", "0")
            gCHSampling(i).setting.hpfflg = GetSetting("UnitACC", keystring, "hpfflg", "0")
            gCHSampling(i).setting.TotalLen = GetSetting("UnitACC", keystring, "totallen", "1")
            gCHSampling(i).setting.pretrg = GetSetting("UnitACC", keystring, "pretrg", "0")
            gCHSampling(i).setting.trgtype = GetSetting("UnitACC", keystring, "trgtype", "1")
            gCHSampling(i).setting.trglevel = GetSetting("UnitACC", keystring, "trglevel", "0")

            ' With no saved setting, only channel 0 is treated as open on the first run.
            If i = 0 Then
                gCHSampling(i).devflg = GetSetting("UnitACC", keystring, "devflg", "1")
            Else
                gCHSampling(i).devflg = GetSetting("UnitACC", keystring, "devflg", "0")
            End If
        Next

    End Sub

    ''' <summary>
    ''' Writes the same keys that ReadRegistrySetdata reads, so any key name changed here must also
    ''' be changed there.
    ''' </summary>
    Private Sub SaveRegistrySetdata(ByVal chno As Byte)

        Dim keystring As String = "SettingId" & chno
        SaveSetting("UnitACC", keystring, "unitflg", gCHSampling(chno).setting.unitflg)
        SaveSetting("UnitACC", keystring, "dcf", gCHSampling(chno).setting.dcf)
        SaveSetting("UnitACC", keystring, "clockM", gCHSampling(chno).setting.ClockM)
        SaveSetting("UnitACC", keystring, "clockN", gCHSampling(chno).setting.ClockN)
        SaveSetting("UnitACC", keystring, "rangeflg", gCHSampling(chno).setting.rangeflg)
        SaveSetting("UnitACC", keystring, "hpfflg", gCHSampling(chno).setting.hpfflg)
        SaveSetting("UnitACC", keystring, "totallen", gCHSampling(chno).setting.TotalLen)
        SaveSetting("UnitACC", keystring, "pretrg", gCHSampling(chno).setting.pretrg)
        SaveSetting("UnitACC", keystring, "trgtype", gCHSampling(chno).setting.trgtype)
        SaveSetting("UnitACC", keystring, "trglevel", gCHSampling(chno).setting.trglevel)
        SaveSetting("UnitACC", keystring, "devflg", gCHSampling(chno).devflg)
    End Sub

    ''' <summary>
    ''' Close raises FormClosing, so the check for an active run and the exit confirmation still
    ''' apply.
    ''' </summary>
    Private Sub btnEXIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEXIT.Click
        Try
            Close()
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' On each tick, every sampling channel is polled, and its label shows the running datCounter.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As System.EventArgs) Handles Timer1.Tick

        Dim iflg As Short
        Dim err As Short

        If gSmpflg Then
            For chno As Short = 0 To CHMAX - 1
                If gCHSampling(chno).mflg Then
                    iflg = ReadSamplingData(chno)
                    mlblCH(chno).Text = gCHSampling(chno).datCounter.ToString

                    ' Any nonzero result ends that channel: its file is closed, its device is
                    ' stopped and its colour shows the outcome.
                    If iflg <> 0 Then
                        '停止
                        Call WriteCHFileClose(chno)
                        err = StopCHSampling(chno)

                        If (iflg = 1) Then
                            '正常に終了
                            DispResultBackcol(chno, True)
                        Else
                            'デバイスエラー発生
                            DispResultBackcol(chno, False)
                        End If
                    End If
                End If
            Next
        End If

        ' This method never clears mflg itself. The run ends only when IsStartSamplingCH finds no
        ' mflg set.
        gSmpflg = IsStartSamplingCH()

        '全て終了
        If Not gSmpflg Then
            'タイマー終了
            Timer1.Enabled = False
            ' No mflg is set here, so StopSampling's loop does nothing. The call only stops the
            ' timer.
            Call StopSampling()
            gSmpflg = False
            EnableButton(True)
        End If
    End Sub

    ''' <summary>
    ''' Sends a software trigger to each sampling channel whose trgtype is 0. A channel whose
    ''' trigger fails is stopped and shown in the error colour.
    ''' </summary>
    Private Sub btnSoftTrg_Click(sender As System.Object, e As System.EventArgs) Handles btnSoftTrg.Click
        Dim err As Short = 0
        For chno As Short = 0 To CHMAX - 1
            If gCHSampling(chno).mflg And gCHSampling(chno).setting.trgtype = 0 Then
                err = Tusbs01acc_Sampling_Trigger(chno)
                If err <> 0 Then
                    err = StopCHSampling(chno)
                    DispResultBackcol(chno, False)
                Else
                    ' The button is disabled after the first successful trigger, but the loop
                    ' still triggers the remaining channels.
                    btnSoftTrg.Enabled = False
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns True if fname already appears in gGraphFormList, comparing the file name with the =
    ''' operator.
    ''' </summary>
    Private Function IsGraphForm(ByVal fname As String) As Boolean

        Dim enumQuery = From name In gGraphFormList _
                        Where name = fname

        Dim buf As Boolean = False
        Dim Cntnum As Integer
        Cntnum = enumQuery.Count
        If Cntnum >= 1 Then buf = True

        Return buf
    End Function

    Private Sub btnGraph_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGraph.Click
        Dim cntgraph As Integer = gGraphFormList.Count
        ' At most 16 graph windows are allowed. At 16 or more, the click does nothing.
        If cntgraph < 16 Then
            With OpenFileDialog1
                .FileName = ""
                .Filter = "専用ファイル  (*.tu4)|*.tu4| All files (*.*)|*.*"
                .FilterIndex = 1
                .RestoreDirectory = True

                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Dim fname As String = OpenFileDialog1.FileName

                    '上書きチェック
                    If Not (IsGraphForm(fname)) Then
                        ' The window is opened only when the file is not already shown in another
                        ' graph window.
                        Dim dlg As New frmGraph
                        dlg.SetFilename(fname)
                        dlg.Show()
                    Else
                        Call DispOKMessage("このファイルはすでに表示されています")
                    End If
                End If
            End With
        End If
    End Sub


    ''' <summary>
    ''' Asks for a source .tu4 file and a target file, then picks the converter from the target
    ''' name.
    ''' </summary>
    Private Sub btnConvFile_Click(sender As System.Object, e As System.EventArgs) Handles btnConvFile.Click

        Dim flg As Boolean
        Dim ofname As String = ""
        Dim nfname As String = ""
        Dim bflg As Boolean = False

        With OpenFileDialog1
            .FileName = ""
            .Title = "変換元ファイル"
            .Filter = "専用ファイル  (*.tu4)|*.tu4| All files (*.*)|*.*"
            .FilterIndex = 1
            .RestoreDirectory = True

            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                ofname = .FileName

                With SaveFileDialog1
                    .OverwritePrompt = True
                    ' The target name defaults to the source file's base name.
                    .FileName = System.IO.Path.GetFileNameWithoutExtension(ofname)
                    .Title = "変換先ファイル"
                    .Filter = "CSVファイル  (*.csv)|*.csv|WAVファイル  (*.wav)|*.wav| All files (*.*)|*.*"
                    If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                        nfname = .FileName
                        bflg = True
                    End If
                End With

            End If
        End With

        If bflg Then
            ' A target name shorter than five characters is ignored without any message.
            If nfname.Length >= 5 Then
                ' The case-sensitive search for ".csv" anywhere past the first character decides
                ' the format. "a.csv" and "a.csv.wav" go to CSV, while "a.CSV" or "a.txt" fall
                ' through to WAV.
                If nfname.LastIndexOf(".csv") > 0 Then
                    flg = FileConvCSV(ofname, nfname)
                    If flg Then
                        Call DispOKMessage("正常に終了しました")
                    Else
                        Call DispErrorMessage("エラー発生のためファイル変換を失敗しました")
                    End If
                Else
                    flg = FileConvWAV(ofname, nfname)
                    If flg Then
                        Call DispOKMessage("正常に終了しました")
                    Else
                        Call DispErrorMessage("エラー発生のためファイル変換を失敗しました")
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads a recorded file with ReadBinaryfile and writes it out as CSV. Returns False if reading
    ''' fails or the write throws an exception.
    ''' </summary>
    Private Function FileConvCSV(ByVal fname1 As String, ByVal fname2 As String) As Boolean
        Dim oflg As Boolean = False

        Dim CHSet As New CHSETTING
        Dim MData As New ArrayList
        Dim Ddate As String = ""
        Dim memo(FILEMEMOMAX - 1) As String

        oflg = ReadBinaryfile(fname1, CHSet, Ddate, memo, MData)

        '変換基ファイル生成
        If oflg Then
            oflg = False

            Dim sampnum As Integer = MData.Count

            ' Above 65500 samples, only a warning is shown. All rows are still written.
            If sampnum > 65500 Then
                Call DispOKMessage("アプリケーションによっては全データを読込むことができません")
            End If

            Try
                Dim fnum As Short = FreeFile()
                ' VB WriteLine writes its arguments separated by commas and puts strings in
                ' quotes, so each header line becomes a label,value CSV row.
                FileOpen(fnum, fname2, OpenMode.Output)
                WriteLine(fnum, "加速度センサ用データ収集ユニット")
                WriteLine(fnum, "測定日", Ddate)
                WriteLine(fnum, "メモ１", memo(0))
                WriteLine(fnum, "メモ２", memo(1))
                WriteLine(fnum, "メモ３", memo(2))
                WriteLine(fnum, "メモ４", memo(3))
                WriteLine(fnum, "メモ５", memo(4))
                WriteLine(fnum, "表示データ形式", GetStrDattype(CHSet.unitflg))
                ' In unitflg 0 mode, the conversion rate is written as 1 rather than dcf.
                If CHSet.unitflg = 0 Then
                    WriteLine(fnum, "データ変換率", "1" & GetUnitString(CHSet.unitflg))
                Else
                    WriteLine(fnum, "データ変換率", CHSet.dcf & GetUnitString(CHSet.unitflg))
                End If
                WriteLine(fnum, "サンプリングクロック", GetSmpclockString(CalcSmpclock(CHSet.ClockM, CHSet.ClockN)))
                WriteLine(fnum, "レンジ", GetStrRange(CHSet.rangeflg))
                WriteLine(fnum, "ハイパスフィルタ", GetStrHPFilter(CHSet.hpfflg))
                WriteLine(fnum, "全取込み長", CStr(CHSet.TotalLen))
                WriteLine(fnum, "プレトリガ長", CStr(CHSet.pretrg))
                WriteLine(fnum, "トリガタイプ", GetStrTrgtype(CHSet.trgtype))
                WriteLine(fnum, "トリガレベル", CHSet.trglevel & GetUnitString(CHSet.unitflg))
                WriteLine(fnum, "取込みデータ数", sampnum.ToString)

                If sampnum > 0 Then
                    For i As Integer = 0 To sampnum - 1
                        ' Each sample goes on its own line after the header rows.
                        WriteLine(fnum, MData(i))
                    Next
                End If

                FileClose(fnum)

                oflg = True

            Catch ex As Exception
                'エラー発生のためファイル変換失敗
                Try
                    ' FileClose with no arguments closes every file opened with FileOpen,
                    ' including the one left open by the failure.
                    FileClose()
                Catch
                End Try
            End Try
        End If

        Return oflg
    End Function

    ''' <summary>
    ''' Copies each character's code into byteary starting at index 0. byteary must hold at least
    ''' Len(dstr) bytes, and each caller sizes it to 4 for a four-character tag.
    ''' </summary>
    Private Sub GetAscArray(ByVal dstr As String, ByRef byteary() As Byte)
        For i As Short = 1 To Len(dstr)
            byteary(i - 1) = Asc(Mid(dstr, i, 1))
        Next
    End Sub
    ''' <summary>
    ''' Reads a recorded file and writes it as a mono 16-bit PCM WAV file. Returns False if there
    ''' are no samples or on any error, which is swallowed.
    ''' </summary>
    Private Function FileConvWAV(ByVal fname1 As String, ByVal fname2 As String) As Boolean

        Dim oflg As Boolean = False

        Dim CHSet As New CHSETTING
        Dim MData As New ArrayList
        Dim Ddate As String = ""
        Dim memo(FILEMEMOMAX - 1) As String
        Dim header As New WAVHEADER

        oflg = ReadBinaryfile(fname1, CHSet, Ddate, memo, MData)

        '変換基ファイル生成
        If oflg Then
            oflg = False

            Dim sampnum As Integer = MData.Count

            Try
                With header
                    ReDim .riff(3)
                    ReDim .wave(3)
                    ReDim .fmt(3)
                    ReDim .datachunk(3)

                    GetAscArray("RIFF", .riff)
                    ' The RIFF size counts everything after its own first 8 bytes: 36 header bytes
                    ' plus 2 per sample. For example, 1000 samples give 2036.
                    .fSize = 36 + sampnum * 2

                    GetAscArray("WAVE", .wave)
                    GetAscArray("fmt ", .fmt)
                    .chunksize = 16
                    .fmtID = 1
                    .chnum = 1
                    ' The sample rate is taken from CalcSmpclock on the recorded ClockM and ClockN
                    ' values.
                    Dim dbuf As Integer = CalcSmpclock(CHSet.ClockM, CHSet.ClockN)
                    .smprate = dbuf
                    ' Bytes per second equal the rate times the 2-byte block of one mono 16-bit
                    ' sample.
                    .datrate = dbuf * 2
                    .blksize = 2
                    .bitsmp = 16
                    GetAscArray("data", .datachunk)
                    .datsize = sampnum * 2
                End With

                ' With zero samples, no file is created and False is returned.
                If sampnum > 0 Then
                    Try
                        '書込みファイル作成
                        Using fs As FileStream = New FileStream(fname2, FileMode.Create)
                            Dim bw As BinaryWriter = New BinaryWriter(fs)
                            ' BinaryWriter writes each field little-endian at its declared width,
                            ' so the write order and the WAVHEADER field types must match the WAV
                            ' header layout.
                            bw.Write(header.riff)
                            bw.Write(header.fSize)
                            bw.Write(header.wave)
                            bw.Write(header.fmt)
                            bw.Write(header.chunksize)
                            bw.Write(header.fmtID)
                            bw.Write(header.chnum)
                            bw.Write(header.smprate)
                            bw.Write(header.datrate)
                            bw.Write(header.blksize)
                            bw.Write(header.bitsmp)
                            bw.Write(header.datachunk)
                            bw.Write(header.datsize)

                            '加速度データの書き込み
                            For i As Integer = 0 To sampnum - 1
                                ' Each ArrayList item is converted implicitly to Short before it
                                ' is written as one 16-bit sample.
                                Dim DData1 As Short = MData(i)
                                bw.Write(DData1)
                            Next

                            bw.Close()
                            fs.Close()
                        End Using

                        ' True is set only after every write has completed without an exception.
                        oflg = True

                    Catch ex As Exception
                        'セーブエラー
                    End Try
                End If

            Catch ex As Exception

            End Try

        End If

        Return oflg
    End Function

End Class
