Imports System.Threading

''' <summary>Units through the TUSBSACC stand-in: open, settings, sampling into files, and 開始.</summary>
Public Class SamplingTests
    Implements IDisposable

    ''' <summary>
    ''' Each test instance has its own temporary folder for the channel files; Dispose deletes it.
    ''' </summary>
    Private ReadOnly mDir As String = NewFolder()

    ''' <summary>
    ''' The sampling state is held in shared globals (gCHSampling, gSmpflg, gFileMemo). Each test
    ''' therefore starts from InitSmpstatus(False), and Dispose closes every unit and clears
    ''' gSmpflg.
    ''' </summary>
    Public Sub New()
        InitSmpstatus(False)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAllUnits()
        gSmpflg = False
        Directory.Delete(mDir, True)
    End Sub

    <Fact>
    Public Sub OpenAppliesSettingsAndCloses()
        gCHSampling(1).setting = Setting10kHz(100)
        ' 0 means the open succeeded. Opening the same unit again straight through TUSBSACC must
        ' then give 3, because it is still open.
        Assert.Equal(0S, DeviceOpen(1))
        Assert.Equal(3S, TUSBSACC.Tusbs01acc_Device_Open(1))   ' it is open
        DeviceClose(1)
        ' After DeviceClose, applying settings to unit 1 must fail with 7. Unit 5 has nothing
        ' connected and gives 6.
        Assert.Equal(7S, DevSamplingSet(1))                    ' closed again
        Assert.Equal(6S, DeviceOpen(5))                        ' not connected
    End Sub

    <Fact>
    Public Sub SettingRefusedByTheUnitLeavesItOpen()
        gCHSampling(0).setting = Setting10kHz(100)
        gCHSampling(0).setting.ClockM = 0
        ' A ClockM of 0 is refused with 8, yet the unit is left open, as the second open returning
        ' 3 shows. A range flag of 3 is refused the same way by DevSamplingSet.
        Assert.Equal(8S, DeviceOpen(0))
        Assert.Equal(3S, TUSBSACC.Tusbs01acc_Device_Open(0))
        gCHSampling(0).setting.ClockM = 48
        gCHSampling(0).setting.rangeflg = 3
        Assert.Equal(8S, DevSamplingSet(0))
    End Sub

    ' Polls ReadSamplingData as Timer1 does, until it stops polling.
    Private Shared Function PollUntilDone(ByVal f As frmMain, ByVal chno As Short) As Short
        ' The loop polls every 50 ms and stops at the first nonzero result or after 10 seconds. A
        ' timeout returns 0, so the caller's assert of 1 fails instead of hanging.
        Dim deadline As Date = Now.AddSeconds(10)
        Dim ret As Short = 0
        Do While ret = 0 And Now < deadline
            Thread.Sleep(50)
            ret = CShort(CallPrivate(f, "ReadSamplingData", chno))
        Loop
        Return ret
    End Function

    Private Sub OpenForRun(ByVal chno As Short, ByVal trgtype As Byte)
        ' The order matters: the settings must be in place before DeviceOpen applies them, devflg
        ' marks the channel as in use, and the file name and memos must be set before
        ' WriteCHFileOpen writes the header.
        gCHSampling(chno).setting = Setting10kHz(2000)
        gCHSampling(chno).setting.trgtype = trgtype
        Assert.Equal(0S, DeviceOpen(chno))
        gCHSampling(chno).devflg = True
        gCHSampling(chno).fname = GetChannelFilename(Path.Combine(mDir, "run"), chno)
        gFileMemo = {"a", "b", "c", "d", "e"}
        gMeasStartDate = Now
        Assert.True(WriteCHFileOpen(chno))
    End Sub

    <Fact>
    Public Sub ShortRunWritesTotalLenSamples()
        Using f As New frmMain
            OpenForRun(0, 1)
            ' StartCHSampling returns 0 when the run starts; polling until 1 then waits for all
            ' 2000 samples.
            Assert.Equal(0S, CallPrivate(f, "StartCHSampling", 0S))
            Assert.Equal(1S, PollUntilDone(f, 0))
            ' The file is closed before it is read back, so its contents are complete on disk.
            WriteCHFileClose(0)
            StopCHSampling(0)

            Dim setdata As New CHSETTING, datestr As String = "", memo(4) As String, data As New ArrayList
            Assert.True(ReadBinaryfile(Path.Combine(mDir, "run_ID0.tu4"), setdata, datestr, memo, data))
            Assert.Equal(2000, data.Count)
            Assert.Equal(2000, gCHSampling(0).datCounter)
            Assert.Equal("b", memo(1))
            ' A quarter period of 50 Hz at 10 kHz is sample 50: the samples arrive in order.
            Assert.Equal(1500S, data(50))
        End Using
    End Sub

    <Fact>
    Public Sub SoftTriggerStartsWaitingUnits()
        Using f As New frmMain
            f.Show()
            ' Units held after Show are closed first, so OpenForRun can open channel 1 afresh.
            CloseAllUnits()
            OpenForRun(1, 0)
            Assert.Equal(0S, CallPrivate(f, "StartCHSampling", 1S))
            gCHSampling(1).mflg = True
            Thread.Sleep(100)
            ' Trigger type 0 waits for the soft trigger. After 100 ms, reading still returns 0 and
            ' no sample has been counted.
            Assert.Equal(0S, CallPrivate(f, "ReadSamplingData", 1S))
            Assert.Equal(0, gCHSampling(1).datCounter)

            ' The button is enabled by hand here. Clicking it must start the waiting unit and
            ' disable the button again.
            f.btnSoftTrg.Enabled = True
            f.btnSoftTrg.PerformClick()
            Assert.False(f.btnSoftTrg.Enabled)
            Assert.Equal(1S, PollUntilDone(f, 1))
            WriteCHFileClose(1)
        End Using
    End Sub

    ' Runs 開始 on a shown main window, filling dlgFileSave with name when it opens.
    Private Shared Function ClickStart(ByVal f As frmMain, ByVal name As String, ByVal answer As DialogResult) As List(Of String)
        ' Answering presses 開始, returns any message texts and gives answer to each question. When
        ' dlgFileSave opens, it fills in name and memo 1 and presses OK.
        Return Answering(Sub() f.btnSampling.PerformClick(), answer,
                         Sub(dlg)
                             Dim save As dlgFileSave = DirectCast(dlg, dlgFileSave)
                             save.txtFilename.Text = name
                             save.txtMemo1.Text = "one"
                             save.OK_Button.PerformClick()
                         End Sub)
    End Function

    <Fact>
    Public Sub StartRecordsEachOpenUnitUntilItsTotalLen()
        ' The saved settings leave only unit 0 marked as used, with ClockM 48, ClockN 2 and 3000
        ' samples, so the form opens just that unit when shown.
        For i As Integer = 0 To CHMAX - 1
            SaveSetting("UnitACC", "SettingId" & i, "devflg", (i = 0).ToString)
        Next
        SaveSetting("UnitACC", "SettingId0", "clockM", "48")
        SaveSetting("UnitACC", "SettingId0", "clockN", "2")
        SaveSetting("UnitACC", "SettingId0", "totallen", "3000")
        Using f As New frmMain
            f.Show()
            Assert.Empty(ClickStart(f, Path.Combine(mDir, "run"), DialogResult.OK))
            Assert.True(gSmpflg)
            Assert.Equal("停　止", f.btnSampling.Text)
            Dim deadline As Date = Now.AddSeconds(10)
            ' Pumping messages lets the form's timer read the samples, until the run clears
            ' gSmpflg or 10 seconds pass.
            Do While gSmpflg And Now < deadline
                Application.DoEvents()
                Thread.Sleep(20)
            Loop
            Assert.Equal("3000", f.lblCH0.Text)
            Assert.Equal(ColorTranslator.FromOle(&H80FF80), f.lblCH0.BackColor)
            Assert.Equal("開　始", f.btnSampling.Text)
            Assert.True(File.Exists(Path.Combine(mDir, "run_ID0.tu4")))

            ' The same name again: いいえ to the overwrite question abandons the start.
            Dim asked As List(Of String) = ClickStart(f, Path.Combine(mDir, "run.tu4"), DialogResult.No)
            Assert.Equal({"上書きされるファイルがありますがよろしいですか？"}, asked)
            Assert.False(gSmpflg)

            CloseAllUnits()
            ' With every unit closed, 開始 is refused before any dialog opens.
            Assert.Equal({"サンプリングするチャンネルが選択されていません"},
                         Answering(Sub() f.btnSampling.PerformClick()))
        End Using
    End Sub

    <Fact>
    Public Sub FileSaveDialogSetsNameAndMemosForTheFiles()
        Using dlg As New dlgFileSave
            dlg.Show()
            ' An empty name keeps the dialog open after the message.
            Assert.Equal({"ファイル名を入力して下さい"}, Answering(Sub() dlg.OK_Button.PerformClick()))
            Assert.True(dlg.Visible)

            ' The chosen ".tu4" is stripped, so the base name becomes mDir\run, as asserted below.
            dlg.txtFilename.Text = Path.Combine(mDir, "run.tu4")
            dlg.txtMemo1.Text = "first"
            dlg.txtMemo2.Text = "second"
            dlg.OK_Button.PerformClick()
            Assert.Equal(DialogResult.OK, dlg.DialogResult)
        End Using
        Assert.Equal(Path.Combine(mDir, "run"), gSmpFilename)
        ' Memo boxes left empty give empty strings, not Nothing.
        Assert.Equal({"first", "second", "", "", ""}, gFileMemo)

        ' The header written from gFileMemo must carry the memos back through ReadBinaryfile.
        gCHSampling(0).fname = GetChannelFilename(gSmpFilename, 0)
        Assert.True(WriteCHFileOpen(0))
        WriteCHFileClose(0)
        Dim setdata As New CHSETTING, datestr As String = "", memo(4) As String, data As New ArrayList
        ReadBinaryfile(Path.Combine(mDir, "run_ID0.tu4"), setdata, datestr, memo, data)
        Assert.Equal({"first", "second", "", "", ""}, memo)
    End Sub
End Class
