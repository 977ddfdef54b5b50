''' <summary>SET: the channel settings dialog, its checks and what it returns.</summary>
Public Class SettingTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for every test, so each fact starts from a fresh dialog loaded
    ''' with the same stored channel, and Dispose releases it afterwards.
    ''' </summary>
    Private ReadOnly mDlg As New dlgSetting

    Public Sub New()
        ' Stored channel: unit flag 0 (電圧, so the rate box starts disabled), M=480 with N index 0,
        ' which the dialog shows as 100.0KHz, and 1000 samples.
        Dim stored As New CHSETTING With {.unitflg = 0, .dcf = 1, .ClockM = 480, .ClockN = 0, .rangeflg = 0, .hpfflg = 0,
                                          .TotalLen = 1000, .pretrg = 0, .trgtype = 1, .trglevel = 0}
        mDlg.SetChannelData(1, stored)
        ' Shown modelessly so the controls exist and the tests can read Visible and DialogResult;
        ' ShowDialog would block the test thread.
        mDlg.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        mDlg.Dispose()
    End Sub

    <Fact>
    Public Sub DialogShowsStoredValuesAndReturnsTheChangedOnes()
        Assert.Equal("ID1サンプリング設定", mDlg.Text)
        Assert.Equal("480", mDlg.txtClkM.Text)
        Assert.Equal("100.0KHz", mDlg.lblSmpclk.Text)
        Assert.Equal("1000", mDlg.txtDataNum.Text)
        Assert.False(mDlg.txtDcf.Enabled)                     ' 電圧 needs no conversion rate

        ' Ticking the G option enables the rate box and switches the unit label, so from here on
        ' the rate is read.
        mDlg.optDDType1.Checked = True
        Assert.True(mDlg.txtDcf.Enabled)
        Assert.Equal("[mV/G]", mDlg.lblUnitName.Text)
        mDlg.txtDcf.Text = "100"
        mDlg.txtClkM.Text = "48"
        mDlg.cmbClkN.SelectedIndex = 2
        ' The clock is inversely proportional to M (480 gives 100 kHz, 400 gives 120 kHz), so M=48
        ' at index 0 would give 1 MHz; 10.0KHz means index 2 divides a hundredfold more than index
        ' 0.
        Assert.Equal("10.0KHz", mDlg.lblSmpclk.Text)
        mDlg.optRange2.Checked = True
        mDlg.optHPFilter1.Checked = True
        mDlg.txtDataNum.Text = "20000"
        mDlg.txtPretrg.Text = "100"
        mDlg.cmbTrgtype.SelectedIndex = 0
        mDlg.txtTrglevel.Text = "0.2"

        ' PerformClick runs the same OK handler a user click would; with every box valid it sets
        ' DialogResult to OK, and GetChannelData then hands back the values read from the boxes.
        mDlg.OK_Button.PerformClick()
        Assert.Equal(DialogResult.OK, mDlg.DialogResult)
        Dim result As CHSETTING
        mDlg.GetChannelData(result)
        ' Structure equality compares every field, so any value the dialog failed to carry back
        ' shows up as a mismatch here.
        Assert.Equal(New CHSETTING With {.unitflg = 1, .dcf = 100, .ClockM = 48, .ClockN = 2, .rangeflg = 2, .hpfflg = 1,
                                         .TotalLen = 20000, .pretrg = 100, .trgtype = 0, .trglevel = 0.2}, result)
    End Sub

    <Fact>
    Public Sub VoltageLeavesTheDisabledConversionRateUnread()
        ' A rate cleared in G, then 電圧: the disabled box is not read, and the stored rate stays.
        mDlg.optDDType1.Checked = True
        ' An empty rate would be refused if read; switching back to 電圧 disables the box first.
        mDlg.txtDcf.Text = ""
        mDlg.optDDType0.Checked = True
        mDlg.OK_Button.PerformClick()
        Assert.Equal(DialogResult.OK, mDlg.DialogResult)
        Dim result As CHSETTING
        mDlg.GetChannelData(result)
        Assert.Equal(0, CInt(result.unitflg))
        ' 1.0F is the dcf stored by the constructor, so the blank box was skipped.
        Assert.Equal(1.0F, result.dcf)
    End Sub

    ' Sets one box, presses OK and puts the box back; returns the messages shown.
    Private Function RefusedWith(ByVal box As TextBox, ByVal value As String) As List(Of String)
        ' Restoring the old text after each try keeps only one box invalid per call, so each
        ' assert sees that box's message alone.
        Dim old As String = box.Text
        box.Text = value
        Dim shown As List(Of String) = Answering(Sub() mDlg.OK_Button.PerformClick())
        ' A refused OK leaves DialogResult at None and the dialog visible, so the user can correct
        ' the value.
        Assert.Equal(DialogResult.None, mDlg.DialogResult)
        Assert.True(mDlg.Visible)
        box.Text = old
        Return shown
    End Function

    <Fact>
    Public Sub ChecksRefuseBadInputAndKeepTheDialogOpen()
        ' Each expected list has one element: one bad box yields exactly one message box per OK
        ' press.
        Assert.Equal({"サンプリングクロックの設定に誤りがあります"}, RefusedWith(mDlg.txtClkM, "0"))
        Assert.Equal({"全取り込み長は60000000以下の数値を入力して下さい"}, RefusedWith(mDlg.txtDataNum, "0"))
        Assert.Equal({"全取り込み長の入力値がエラーです"}, RefusedWith(mDlg.txtDataNum, "x"))
        Assert.Equal({"プレトリガ長は10000000以下の数値を入力して下さい"}, RefusedWith(mDlg.txtPretrg, "10000001"))
        Assert.Equal({"プレトリガ長の入力値がエラーです"}, RefusedWith(mDlg.txtPretrg, "x"))
        Assert.Equal({"トリガレベルの入力値が範囲を超えています"}, RefusedWith(mDlg.txtTrglevel, "5.12"))
        Assert.Equal({"トリガレベル値がエラーです"}, RefusedWith(mDlg.txtTrglevel, "x"))
        ' The range scales the level as the unit gets it: 1 V at ×10 is 64000 counts.
        mDlg.optRange1.Checked = True
        Assert.Equal({"トリガレベルの入力値が範囲を超えています"}, RefusedWith(mDlg.txtTrglevel, "1"))

        ' In G the level is scaled by the conversion rate: 60 G at 100 mV/G is 6 V.
        mDlg.optDDType1.Checked = True
        mDlg.txtDcf.Text = "100"
        Assert.Equal({"トリガレベルの入力値が範囲を超えています"}, RefusedWith(mDlg.txtTrglevel, "60"))
        ' With G ticked the rate box is enabled and read, so a non-number there is now refused.
        Assert.Equal({"データ変換率の入力値に誤りがあります"}, RefusedWith(mDlg.txtDcf, "x"))
    End Sub

    <Fact>
    Public Sub SamplingClockMustBeAtMost100kHzWithMUpTo65536()
        ' check sets M and the N index, then calls the private CheckSmpclock through reflection
        ' and casts its Object result to Boolean.
        Dim check = Function(m As String, n As Integer)
                        mDlg.txtClkM.Text = m
                        mDlg.cmbClkN.SelectedIndex = n
                        Return CBool(CallPrivate(mDlg, "CheckSmpclock"))
                    End Function
        Assert.True(check("480", 0))
        Assert.False(check("400", 0))                         ' 120 kHz is over 100 kHz
        Assert.Equal("100.0KHz", mDlg.lblSmpclk.Text)         ' the last valid clock stays
        ' 65537 is one past the largest M this test's name allows, so it fails even at N index 4.
        Assert.False(check("65537", 4))
        Assert.False(check("0", 2))
        Assert.False(check("x", 2))
    End Sub
End Class
