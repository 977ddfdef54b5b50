''' <summary>The start (frmMain Load) and the exit of the main window.</summary>
Public Class StartTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Units opened by a test stay open in shared state, so each test closes all of them before
        ' the next one starts.
        CloseAllUnits()
    End Sub

    ''' <summary>
    ''' Writes the devflg that the main window reads at Load, as True or False from
    ''' Boolean.ToString, for every id below CHMAX; all ids not passed are stored closed.
    ''' </summary>
    Private Shared Sub StoreOpenState(ByVal ParamArray open() As Integer)
        For i As Integer = 0 To CHMAX - 1
            SaveSetting("UnitACC", "SettingId" & i, "devflg", open.Contains(i).ToString)
        Next
    End Sub

    <Fact>
    Public Sub LoadReopensStoredUnitsAndUnticksThoseThatFail()
        StoreOpenState(0, 1, 2)   ' unit 2 is not connected
        Using f As New frmMain
            f.Show()
            Assert.True(f.CheckBox0.Checked)
            Assert.True(f.CheckBox1.Checked)
            ' Unit 2 was stored open but failed to open, so Load unticks it and rewrites its
            ' stored flag to False.
            Assert.False(f.CheckBox2.Checked)
            Assert.False(f.CheckBox3.Checked)
            Assert.Equal("0", f.lblCH1.Text)
            Assert.Equal("", f.lblCH2.Text)
            Assert.Equal("False", GetSetting("UnitACC", "SettingId2", "devflg"))
            Assert.True(f.btnSampling.Enabled)
            Assert.False(f.btnSoftTrg.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ExitAsksAndClosesEveryUnitOnYes()
        StoreOpenState(0)
        ' Not in a Using block, because answering Yes disposes the form.
        Dim f As New frmMain
        f.Show()
        Dim asked As List(Of String) = Answering(Sub() f.Close(), DialogResult.No)
        Assert.Equal({"終了してもよろしいですか"}, asked)
        Assert.False(f.IsDisposed)
        Assert.True(gCHSampling(0).devflg)

        Answering(Sub() f.Close(), DialogResult.Yes)
        Assert.True(f.IsDisposed)
        Assert.False(gCHSampling(0).devflg)
        ' The unit was really closed: it opens again.
        Assert.Equal(0S, TUSBSACC.Tusbs01acc_Device_Open(0))
    End Sub

    <Fact>
    Public Sub ExitIsRefusedWhileSampling()
        StoreOpenState()
        Using f As New frmMain
            f.Show()
            ' gSmpflg is global; it is reset before the asserts so a failing assert cannot leave
            ' sampling on for later tests.
            gSmpflg = True
            Dim shown As List(Of String) = Answering(Sub() f.Close())
            gSmpflg = False
            Assert.Equal({"サンプリング中です。停止してから終了して下さい。"}, shown)
            Assert.True(f.Visible)
        End Using
    End Sub
End Class
