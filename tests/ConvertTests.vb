Imports System.Text

''' <summary>ファイル変換: a measurement file to CSV and to WAV.</summary>
Public Class ConvertTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets its own instance and so its own temporary folder, which Dispose deletes with
    ''' every file written in it.
    ''' </summary>
    Private ReadOnly mDir As String = NewFolder()
    ''' <summary>
    ''' The name follows the channel file pattern "_ID&lt;n&gt;.tu4" that a measurement writes.
    ''' </summary>
    Private ReadOnly mFile As String = Path.Combine(mDir, "run_ID0.tu4")
    Private ReadOnly mMain As New frmMain

    Public Sub Dispose() Implements IDisposable.Dispose
        mMain.Dispose()
        Directory.Delete(mDir, True)
    End Sub

    <Fact>
    Public Sub CsvHoldsHeaderRowsThenOneSampleARow()
        WriteFile(mFile, Setting10kHz(200), Sine(200))
        Dim csv As String = Path.Combine(mDir, "run.csv")
        ' FileConvCSV is private to frmMain, so CallPrivate invokes it by name; its result is cast
        ' to Boolean for the assert.
        Assert.True(CBool(CallPrivate(mMain, "FileConvCSV", mFile, csv)))

        Dim lines() As String = File.ReadAllLines(csv, Encoding.Default)
        ' There are 17 header lines (indexes 0 to 16), then one line for each of the 200 samples.
        Assert.Equal(17 + 200, lines.Length)
        Assert.Equal("""測定日"",""" & gMeasStartDate.ToString("yyyy/M/d H:m:s") & """", lines(1))
        Assert.Equal("""メモ１"",""memo1""", lines(2))
        Assert.Equal("""メモ５"",""memo5""", lines(6))
        Assert.Equal("""表示データ形式"",""電圧[V]""", lines(7))
        Assert.Equal("""サンプリングクロック"",""10.0KHz""", lines(9))
        Assert.Equal("""全取込み長"",""200""", lines(12))
        Assert.Equal("""トリガタイプ"",""プラス""", lines(14))
        Assert.Equal("""取込みデータ数"",""200""", lines(16))
        ' The raw sample values are written, not volts: Sine gives 0 at i = 0 and
        ' 3200·sin(2π·50·50/10000) = 3200 at i = 50.
        Assert.Equal("0", lines(17))
        Assert.Equal("3200", lines(17 + 50))
    End Sub

    <Fact>
    Public Sub WavIsSixteenBitMonoPcmWithSizesThatAgree()
        Dim samples() As Short = Sine(300).ToArray()
        WriteFile(mFile, Setting10kHz(300), samples)
        Dim wav As String = Path.Combine(mDir, "run.wav")
        Assert.True(CBool(CallPrivate(mMain, "FileConvWAV", mFile, wav)))

        Dim bytes() As Byte = File.ReadAllBytes(wav)
        ' The 44-byte header plus 300 samples of 2 bytes each gives 644 bytes.
        Assert.Equal(44 + 600, bytes.Length)
        Using br As New BinaryReader(New MemoryStream(bytes))
            Assert.Equal("RIFF", Encoding.ASCII.GetString(br.ReadBytes(4)))
            ' The RIFF size counts everything after the "RIFF" id and the size field itself, which
            ' is the length minus 8.
            Assert.Equal(bytes.Length - 8, br.ReadInt32())
            Assert.Equal("WAVEfmt ", Encoding.ASCII.GetString(br.ReadBytes(8)))
            Assert.Equal(16, br.ReadInt32())
            Assert.Equal({1S, 1S}, {br.ReadInt16(), br.ReadInt16()})   ' PCM, mono
            ' The sample rate is 10000, and the byte rate is 10000 samples × 2 bytes = 20000.
            Assert.Equal({10000, 20000}, {br.ReadInt32(), br.ReadInt32()})
            Assert.Equal({2S, 16S}, {br.ReadInt16(), br.ReadInt16()})
            Assert.Equal("data", Encoding.ASCII.GetString(br.ReadBytes(4)))
            Assert.Equal(600, br.ReadInt32())
            ' The samples must come back in the same order and with the same values as they were
            ' written.
            Assert.Equal(samples, Enumerable.Range(0, 300).Select(Function(i) br.ReadInt16()))
        End Using
    End Sub

    <Fact>
    Public Sub TruncatedFileIsNotConverted()
        ' The header promises TotalLen 100, but only 60 samples follow it.
        WriteFile(mFile, Setting10kHz(100), Sine(60))
        Dim setdata As New CHSETTING, datestr As String = "", memo(4) As String, data As New ArrayList
        ' ReadBinaryfile reports the short file as a failure, yet the 60 samples it did read stay
        ' in data.
        Assert.False(ReadBinaryfile(mFile, setdata, datestr, memo, data))
        Assert.Equal(60, data.Count)

        Dim csv As String = Path.Combine(mDir, "run.csv")
        Assert.False(CBool(CallPrivate(mMain, "FileConvCSV", mFile, csv)))
        ' A failed conversion must leave no CSV file behind.
        Assert.False(File.Exists(csv))
    End Sub
End Class
