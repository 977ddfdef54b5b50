' Edits one channel's acquisition settings in a modal dialog. The caller passes a CHSETTING and
' channel number through SetChannelData, shows the form, and after an OK result reads the edited
' copy back with GetChannelData. On load the three option-button groups are gathered into arrays
' with change handlers, and the stored values are shown in the controls. OK then validates the
' conversion-rate text, sampling clock, lengths and trigger level in a fixed order before writing
' every control back into mSetting.
Imports System.Math

Public Class dlgSetting


    Private mSetting As CHSETTING
    Private mChNo As Byte
    Private mRBtnDDType() As RadioButton
    Private mRBtnRange() As RadioButton
    Private mRBtnHPFilter() As RadioButton
    Private mLoadflg As Boolean

    ''' <summary>
    ''' Must be called before the form loads, because the Load handler uses mChNo for the title and
    ''' indexes the button arrays with mSetting's flag fields.
    ''' </summary>
    Public Sub SetChannelData(ByVal chNo As Byte, ByVal data As CHSETTING)
        mChNo = chNo
        mSetting = data
    End Sub

    Public Sub GetChannelData(ByRef data As CHSETTING)
        data = mSetting
    End Sub


    ''' <summary>
    ''' Must run before DispSettingData, which indexes these arrays. The handlers are attached
    ''' first, so checking a button from DispSettingData already raises the change handlers.
    ''' </summary>
    Private Sub SetFormCtrlArray()
        Dim i As Byte
        ReDim mRBtnDDType(2)
        mRBtnDDType(0) = Me.optDDType0
        mRBtnDDType(1) = Me.optDDType1
        mRBtnDDType(2) = Me.optDDType2
        For i = 0 To mRBtnDDType.Length - 1
            AddHandler mRBtnDDType(i).CheckedChanged, AddressOf mRBtnDDType_CheckedChanged
        Next i


        ReDim mRBtnRange(2)
        mRBtnRange(0) = Me.optRange0
        mRBtnRange(1) = Me.optRange1
        mRBtnRange(2) = Me.optRange2
        For i = 0 To mRBtnRange.Length - 1
            AddHandler mRBtnRange(i).CheckedChanged, AddressOf mRBtnRange_CheckedChanged
        Next i


        ReDim mRBtnHPFilter(2)
        mRBtnHPFilter(0) = Me.optHPFilter0
        mRBtnHPFilter(1) = Me.optHPFilter1
        mRBtnHPFilter(2) = Me.optHPFilter2
        For i = 0 To mRBtnHPFilter.Length - 1
            AddHandler mRBtnHPFilter(i).CheckedChanged, AddressOf mRBtnHPFilter_CheckedChanged
        Next i

    End Sub

    Private Sub mRBtnRange_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub mRBtnHPFilter_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' CheckedChanged fires both for the button being cleared and for the one being set, so the
    ''' loop looks for whichever button is checked rather than using sender. The first call copies
    ''' the stored rate into txtDcf just once, so later switches between units keep what the user
    ''' typed.
    ''' </summary>
    Private Sub mRBtnDDType_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim i As Byte
        Dim ddString As String

        If mLoadflg = False Then
            txtDcf.Text = mSetting.dcf
            mLoadflg = True
        End If
        For i = 0 To mRBtnDDType.Length - 1
            If mRBtnDDType(i).Checked = True Then
                mSetting.unitflg = i
                ddString = GetUnitString(i)
                ' Option 0 is the voltage unit, which needs no conversion rate, so the rate box
                ' and its label are disabled.
                If i = 0 Then
                    txtDcf.Enabled = False
                    lblUnitTypeStr.Enabled = False
                Else
                    txtDcf.Enabled = True
                    lblUnitTypeStr.Enabled = True
                End If
                lblUnitName.Text = ddString
                Exit For
            End If
            
        Next i

    End Sub

    ''' <summary>
    ''' Validation order matters: a bad rate is reported first, and CheckSetting shows its own
    ''' message for the first field that fails. Only when every check passes are the control values
    ''' copied into mSetting and the dialog closed with OK.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If IsDcf() = True Then
            If CheckSetting() Then
                ' 設定項目のチェックがOK
                GetResultSetting()
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        Else
            DispErrorMessage("データ変換率の入力値に誤りがあります")
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlgSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim tStr As String
        mLoadflg = False
        SetFormCtrlArray()

        tStr = "ID" & mChNo.ToString & "サンプリング設定"
        Me.Text = tStr

        ' 設定データを表示する
        DispSettingData()
    End Sub

    ''' <summary>
    ''' The flag fields must be 0 to 2, or the array index throws. txtClkM is filled before cmbClkN,
    ''' whose SelectedIndexChanged runs CheckSmpclock and needs the M value already in place.
    ''' </summary>
    Private Sub DispSettingData()
        mRBtnDDType(mSetting.unitflg).Checked = True
        txtClkM.Text = mSetting.ClockM.ToString
        cmbClkN.SelectedIndex = mSetting.ClockN

        lblSmpclk.Text = GetSmpclockString(CalcSmpclock(mSetting.ClockM, mSetting.ClockN))

        mRBtnRange(mSetting.rangeflg).Checked = True
        mRBtnHPFilter(mSetting.hpfflg).Checked = True
        txtDataNum.Text = mSetting.TotalLen       '(1000)
        txtPretrg.Text = mSetting.pretrg           '(0)
        cmbTrgtype.SelectedIndex = mSetting.trgtype       '(0)
        txtTrglevel.Text = mSetting.trglevel

    End Sub


    Private Function GetSettingData() As Boolean
        Dim retv As Boolean = False


        Return retv
    End Function

    Private Sub cmbClkN_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbClkN.SelectedIndexChanged
        CheckSmpclock()
    End Sub

    ''' <summary>
    ''' Returns the index of the checked voltage/unit button, or 0 (the Byte default) if none is
    ''' checked.
    ''' </summary>
    Private Function GetDDTypeflg() As Byte
        Dim i As Byte
        For i = 0 To 2
            If mRBtnDDType(i).Checked Then
                GetDDTypeflg = i
                Exit Function
            End If
        Next


    End Function


    ''' <summary>
    ''' Checks only that txtDcf parses as a Single when a non-voltage unit is chosen. The parsed
    ''' value is thrown away, and the voltage unit passes without reading the box.
    ''' </summary>
    Private Function IsDcf() As Boolean
        Dim retBool As Boolean = False
        Dim dcf As Single
        Try
            If GetDDTypeflg() > 0 Then
                dcf = CSng(txtDcf.Text)
                retBool = True
            Else
                retBool = True
            End If

        Catch ex As Exception
            ' retBoolはFalseのままにしておく
        End Try
        Return retBool
    End Function

    ''' <summary>
    ''' Gives False when the M text or the N combo text fails to parse, when M is outside 1 to
    ''' 65536, or when CalcSmpclock gives more than 100000. On success it also refreshes lblSmpclk,
    ''' so it doubles as the display update for both clock controls.
    ''' </summary>
    Private Function CheckSmpclock() As Boolean
        Dim retBool As Boolean = False
        Dim Mval As Integer
        Dim Nval As Short
        Dim slen As Double
        Dim stStr As String
        Try
            Mval = CInt(txtClkM.Text)
            Nval = CShort(cmbClkN.Text)
            If Mval > 0 And Mval <= 65536 Then
                slen = CalcSmpclock(Mval, Nval)
                If slen <= 100000 Then
                    stStr = GetSmpclockString(slen)
                    lblSmpclk.Text = stStr
                    retBool = True
                End If
            End If
        Catch ex As Exception
        End Try
        Return retBool
    End Function

    ''' <summary>
    ''' Maps range options 0/1/2 to multipliers 1/10/100. It returns 0 if no range button is
    ''' checked, which makes any trigger level scale to 0.
    ''' </summary>
    Private Function GetRangeValue() As Short
        Dim i As Byte
        Dim retv As Short = 0
        For i = 0 To 2
            If mRBtnRange(i).Checked Then
                Select Case i
                    Case 0
                        retv = 1
                    Case 1
                        retv = 10
                    Case 2
                        retv = 100
                End Select
                Exit For
            End If
        Next
        Return retv
    End Function

    ''' <summary>
    ''' トリガレベルの入力値に対するチェックをおこなう
    ''' 単位に対する数値の入力値をA-D変換した値に変換する
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function CheckTrgLevelValue() As Boolean
        Dim dcf As Single
        Dim trglevel As Single
        Dim trgHex As Long
        Dim retBool As Boolean = False
        Dim uType As Byte

        uType = GetDDTypeflg()

        ' トリガ入力値をワード(H8000 - H7FFFの範囲)に変換する
        Try
            trglevel = CSng(txtTrglevel.Text)
            If uType = 0 Then
                ' 単位が"電圧"なら,変換は電圧範囲(pm 5.12[v])のみ
                trgHex = CLng(trglevel * 6400) * GetRangeValue()
                retBool = True
            Else
                ' 単位が"電圧"以外なら
                ' 数値の単位を電圧に変換して、さらに変換率がもとめられていれば計算
                Try
                    dcf = CSng(txtDcf.Text)
                    ' The level is first scaled by dcf/1000 to volts. For example, a level of 500
                    ' with dcf 2 gives 1.0, then 6400, then times the range multiplier.
                    trgHex = CLng((trglevel * dcf / 1000) * 6400) * GetRangeValue()
                    retBool = True
                Catch ex As Exception
                    DispErrorMessage("データ変換率の入力値がエラーです")
                    retBool = False
                End Try

            End If


        Catch ex As Exception
            DispErrorMessage("トリガレベル値がエラーです")
            retBool = False
        End Try

        If retBool Then
            retBool = False
            ' The bounds are the signed 16-bit word range. With multiplier 1 they match ±5.12 V,
            ' since 5.12*6400 = 32768.
            If trgHex >= -32768 And trgHex <= 32767 Then
                retBool = True
            Else
                ' トリガレベル値の-5.12[Ｖ]～+5.12[V]の電圧範囲を超えている場合
                DispErrorMessage("トリガレベルの入力値が範囲を超えています")
            End If
        End If
        Return retBool

    End Function
    ''' <summary>
    ''' Checks the sampling clock, then the total length (1 to 60000000), then the pretrigger (0 to
    ''' 10000000), then the trigger level. The first failure stops the chain and shows one message.
    ''' The pretrigger is not compared with the total length.
    ''' </summary>
    Private Function CheckSetting() As Boolean
        Dim Nval As Integer
        Dim retBool As Boolean = False
        If CheckSmpclock() Then
            ' サンプリングクロックの設定値はOK
            Try
                Nval = CInt(txtDataNum.Text)
                If Nval > 0 And Nval <= 60000000 Then
                    ' CHの最大記録長は30000000[WORD]に制限する
                    ' どうやらUSB転送中に停止しまうのを防ぐ方法のようだ
                    ' でもカード取り込み中に数秒間空いてしまうけど・・・

                    ' 収集データ数範囲OK
                    Try
                        Nval = CInt(txtPretrg.Text)
                        If Nval >= 0 And Nval <= 10000000 Then
                            ' プレトリガ長範囲OK
                            If CheckTrgLevelValue() Then
                                retBool = True

                            End If

                        Else
                            DispErrorMessage("プレトリガ長は10000000以下の数値を入力して下さい")
                        End If
                    Catch ex As Exception
                        DispErrorMessage("プレトリガ長の入力値がエラーです")
                    End Try
                Else
                    DispErrorMessage("全取り込み長は60000000以下の数値を入力して下さい")
                End If

            Catch ex As Exception
                DispErrorMessage("全取り込み長の入力値がエラーです")
            End Try
        Else
            DispErrorMessage("サンプリングクロックの設定に誤りがあります")
        End If
        Return retBool

    End Function

    Private Function GetRangeflg() As Byte
        Dim i As Byte
        For i = 0 To 2
            If mRBtnRange(i).Checked Then
                GetRangeflg = i
                Exit Function
            End If
        Next
    End Function
    Private Function GetHPFilter() As Byte
        Dim i As Byte
        For i = 0 To 2
            If mRBtnHPFilter(i).Checked Then
                GetHPFilter = i
                Exit Function
            End If
        Next
    End Function

    ''' <summary>
    ''' Runs only after OK_Button_Click has validated everything, so the conversions here do not
    ''' throw. If the trigger combo has no selection, trgtype is stored as -1.
    ''' </summary>
    Private Sub GetResultSetting()
        mSetting.unitflg = GetDDTypeflg()
        ' 電圧 needs no conversion factor: the disabled box is not read, and the stored one stays.
        If mSetting.unitflg > 0 Then mSetting.dcf = CSng(txtDcf.Text)    '(0.000)
        mSetting.ClockM = CInt(txtClkM.Text)      '(1)
        mSetting.ClockN = CShort(cmbClkN.Text)      '(5)
        mSetting.rangeflg = GetRangeflg()
        mSetting.hpfflg = GetHPFilter()
        mSetting.TotalLen = CInt(txtDataNum.Text)       '(1000)
        mSetting.pretrg = CInt(txtPretrg.Text)           '(0)
        mSetting.trgtype = CShort(cmbTrgtype.SelectedIndex)       '(0)
        mSetting.trglevel = CSng(txtTrglevel.Text)
    End Sub

    ''' <summary>
    ''' Updates the sampling-clock label on each keystroke. A partial or invalid entry simply leaves
    ''' the previous label text in place.
    ''' </summary>
    Private Sub txtClkM_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtClkM.TextChanged
        CheckSmpclock()
    End Sub
End Class
