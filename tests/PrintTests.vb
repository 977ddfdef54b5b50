Imports System.Drawing.Printing

''' <summary>印刷: a page drawn by mdlPrint from a graph window's data, with no printer.</summary>
Public Class PrintTests

    <Fact>
    Public Sub PageHoldsTheSettingsAboveTheChartImage()
        Dim dir As String = NewFolder()
        Dim fname As String = Path.Combine(dir, "run_ID0.tu4")
        WriteFile(fname, Setting10kHz(3000), Sine(3000))
        Using g As New frmGraph, page As New Bitmap(2970, 2100)
            g.SetFilename(fname)
            g.Show()
            g.SetPrintDatainfo()
            Assert.Equal(12, prDatainfo.Count)
            Assert.Equal({fname, "3000", "10.0KHz", "[V]"}, {prDatainfo(0), prDatainfo(2), prDatainfo(4), prDatainfo(11)})
            PrintSetGraphImage(g.GetSamplingGraphImage(), g.GetMultGrsize())

            ' A4 landscape, as PrintPreviewData sets it, at 10 pixels a millimetre.
            mPrPaperW = 297
            mPrPaperH = 210
            page.SetResolution(254, 254)
            Using gr As Graphics = Graphics.FromImage(page)
                gr.Clear(Color.White)
                PrintMeasGraph(New PrintPageEventArgs(gr, Rectangle.Empty, Rectangle.Empty, Nothing))
            End Using

            ' The chart image: 3/4 of the paper wide (223 mm), centred, 70 mm down, as high as
            ' the chart's width-to-height ratio gives.
            Dim height As Integer = CInt(223 / g.GetMultGrsize())
            Assert.Equal(g.Chart1.BackColor.ToArgb(), page.GetPixel(37 * 10 + 5, 70 * 10 + 50).ToArgb())
            Assert.Equal(g.Chart1.BackColor.ToArgb(), page.GetPixel(260 * 10 - 5, (70 + height) * 10 - 5).ToArgb())
            Assert.Equal(Color.White.ToArgb(), page.GetPixel(260 * 10 + 5, 100 * 10).ToArgb())
            Assert.Equal(Color.White.ToArgb(), page.GetPixel(100 * 10, (70 + height) * 10 + 5).ToArgb())
            ' The date, title and settings are written in the band above the image.
            Dim inked As Integer = 0
            For y As Integer = 0 To 699 Step 2
                For x As Integer = 0 To 2969 Step 2
                    If page.GetPixel(x, y).R < 128 Then inked += 1
                Next
            Next
            Assert.True(inked > 500, inked & " dark pixels above the chart")
        End Using
        Directory.Delete(dir, True)
    End Sub
End Class
