''' <summary>Measurement files for the tests, written as a measurement writes them.</summary>
Friend Module Measurement

    ''' <summary>A fresh folder for one test's files.</summary>
    Public Function NewFolder() As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), "unitacc-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Return dir
    End Function

    ''' <summary>10 kHz, voltage, range ×1, trigger プラス, with TotalLen samples.</summary>
    Public Function Setting10kHz(ByVal totalLen As Integer) As CHSETTING
        Return New CHSETTING With {.unitflg = 0, .dcf = 1, .ClockM = 48, .ClockN = 2, .rangeflg = 0, .hpfflg = 0,
                                   .TotalLen = totalLen, .pretrg = 0, .trgtype = 1, .trglevel = 0}
    End Function

    ''' <summary>
    ''' Writes fname through WriteCHFileOpen, the samples as ReadSamplingData writes them, and
    ''' WriteCHFileClose, on unit 15 (never connected), with the memos "memo1" to "memo5".
    ''' </summary>
    Public Sub WriteFile(ByVal fname As String, ByVal setting As CHSETTING, ByVal samples As IEnumerable(Of Short))
        InitSmpstatus(False)
        gCHSampling(15).setting = setting
        gCHSampling(15).fname = fname
        For i As Integer = 0 To FILEMEMOMAX - 1
            gFileMemo(i) = "memo" & (i + 1)
        Next
        gMeasStartDate = New Date(2026, 12, 1, 9, 5, 7)
        Assert.True(WriteCHFileOpen(15))
        For Each s As Short In samples
            gCHSampling(15).bw.Write(s)
        Next
        WriteCHFileClose(15)
    End Sub

    ''' <summary>Sample i of a 50 Hz sine at 10 kHz with amplitude 3200 (0.5 V).</summary>
    Public Function Sine(ByVal count As Integer) As IEnumerable(Of Short)
        Return Enumerable.Range(0, count).Select(Function(i) CShort(Math.Round(3200 * Math.Sin(2 * Math.PI * 50 * i / 10000))))
    End Function
End Module
