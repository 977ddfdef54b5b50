' Stand-in for System.Windows.Forms.DataVisualization.Charting, used where the OS is not Windows:
' Mono's build of that assembly throws NotImplementedException. It holds only the types and members
' that frmGraph and clsMyChart use, and draws a line chart with its axes and grid for real, on
' screen (OnPaint) and into an image (SaveImage).
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.IO

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Enum IntervalAutoMode
        VariableCount
    End Enum

    Public Enum ChartDashStyle
        Dot
    End Enum

    Public Enum SeriesChartType
        Line
    End Enum

    Public Enum ChartValueType
        Int32
    End Enum

    Public Class Grid
        Public Property Interval As Double
        Public Property LineColor As Color = Color.Black
        ''' <summary>
        ''' LineDashStyle is never read in this stub, which always draws grid lines dotted; the
        ''' library draws them in the style set here.
        ''' </summary>
        Public Property LineDashStyle As ChartDashStyle
    End Class

    Public Class TickMark
        Inherits Grid
    End Class

    Public Class ElementPosition
        Public Property Auto As Boolean = True
        Public Property X As Single
        Public Property Y As Single
        Public Property Width As Single
        Public Property Height As Single
    End Class

    Public Class Axis
        Public Property Title As String = ""
        Public Property IntervalAutoMode As IntervalAutoMode
        ''' <summary>
        ''' IsMarginVisible, IntervalAutoMode, MinorGrid and MajorTickMark are kept but never used
        ''' when this stub draws, unlike the library, where they change the axis margins, intervals,
        ''' minor grid and tick marks.
        ''' </summary>
        Public Property IsMarginVisible As Boolean = True
        Public Property IsStartedFromZero As Boolean = True
        Public Property MajorGrid As New Grid
        Public Property MinorGrid As New Grid
        Public Property MajorTickMark As New TickMark
        ''' <summary>NaN: the bound follows the data.</summary>
        Public Property Minimum As Double = Double.NaN
        Public Property Maximum As Double = Double.NaN

        ' Bounds in use: Minimum and Maximum where set, else those of the data.
        Friend Sub GetBounds(ByVal values As IEnumerable(Of Double), ByRef lo As Double, ByRef hi As Double)
            Dim dlo As Double = Double.PositiveInfinity, dhi As Double = Double.NegativeInfinity
            For Each v As Double In values
                dlo = Math.Min(dlo, v)
                dhi = Math.Max(dhi, v)
            Next
            If Double.IsInfinity(dlo) Then dlo = 0 : dhi = 1
            If IsStartedFromZero Then dlo = Math.Min(dlo, 0) : dhi = Math.Max(dhi, 0)
            lo = If(Double.IsNaN(Minimum), dlo, Minimum)
            hi = If(Double.IsNaN(Maximum), dhi, Maximum)
            If hi <= lo Then hi = lo + 1
        End Sub
    End Class

    Public Class ChartArea
        Public Property Name As String = ""
        Public Property BackColor As Color = Color.Transparent
        Public Property AxisX As New Axis
        Public Property AxisY As New Axis
        Public Property Position As New ElementPosition
    End Class

    Public Class Legend
        Public Property Name As String = ""
        Public Property BackColor As Color
        ''' <summary>
        ''' This stub never draws a legend, whatever Enabled holds; the library draws an enabled
        ''' legend.
        ''' </summary>
        Public Property Enabled As Boolean = True
    End Class

    Public Class DataPoint
        Public Property XValue As Double
        Public Property YValues As Double()
    End Class

    Public Class DataPointCollection
        Inherits List(Of DataPoint)

        ''' <summary>
        ''' AddXY returns nothing here; the library's overload returns the index of the added point.
        ''' </summary>
        Public Sub AddXY(ByVal xValue As Double, ByVal yValue As Double)
            Add(New DataPoint With {.XValue = xValue, .YValues = {yValue}})
        End Sub
    End Class

    Public Class Series
        Public Property Name As String = ""
        Public Property ChartArea As String = ""
        Public Property ChartType As SeriesChartType
        Public Property IsVisibleInLegend As Boolean = True
        Public Property Legend As String = ""
        Public Property XValueType As ChartValueType
        Public Property Color As Color = Color.Empty
        Public Property Points As New DataPointCollection
    End Class

    Public Class Chart
        Inherits Control
        Implements Global.System.ComponentModel.ISupportInitialize

        Public ReadOnly Property ChartAreas As New List(Of ChartArea)
        Public ReadOnly Property Legends As New List(Of Legend)
        Public ReadOnly Property Series As New List(Of Series)

        Public Sub New()
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public Sub BeginInit() Implements Global.System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements Global.System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Public Sub SaveImage(ByVal imageStream As Stream, ByVal format As ImageFormat)
            Using bmp As New Bitmap(Math.Max(Width, 1), Math.Max(Height, 1))
                Using g As Graphics = Graphics.FromImage(bmp)
                    Draw(g)
                End Using
                bmp.Save(imageStream, format)
            End Using
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Draw(e.Graphics)
            MyBase.OnPaint(e)
        End Sub

        Private Sub Draw(ByVal g As Graphics)
            g.Clear(BackColor)
            For Each area As ChartArea In ChartAreas
                Dim pos As ElementPosition = area.Position
                Dim outer As RectangleF = New RectangleF(0, 0, Width, Height)
                If Not pos.Auto Then
                    outer = New RectangleF(Width * pos.X / 100, Height * pos.Y / 100, Width * pos.Width / 100, Height * pos.Height / 100)
                End If
                DrawArea(g, area, outer)
            Next
        End Sub

        Private Sub DrawArea(ByVal g As Graphics, ByVal area As ChartArea, ByVal outer As RectangleF)
            Dim mine As List(Of Series) = Series.FindAll(Function(s) s.ChartArea = area.Name)
            Dim xs As New List(Of Double), ys As New List(Of Double)
            For Each s As Series In mine
                For Each p As DataPoint In s.Points
                    xs.Add(p.XValue)
                    ys.Add(p.YValues(0))
                Next
            Next
            Dim xlo, xhi, ylo, yhi As Double
            area.AxisX.GetBounds(xs, xlo, xhi)
            area.AxisY.GetBounds(ys, ylo, yhi)

            ' Room for the tick labels and titles on the left and at the bottom.
            Dim plot As New RectangleF(outer.X + 70, outer.Y + 8, outer.Width - 80, outer.Height - 48)
            If plot.Width < 1 OrElse plot.Height < 1 Then Exit Sub
            Using br As New SolidBrush(area.BackColor)
                g.FillRectangle(br, plot)
            End Using

            Dim sx = Function(v As Double) CSng(plot.Left + (v - xlo) / (xhi - xlo) * plot.Width)
            Dim sy = Function(v As Double) CSng(plot.Bottom - (v - ylo) / (yhi - ylo) * plot.Height)

            Using f As New Font(Font.FontFamily, 8), tb As New SolidBrush(ForeColor)
                Using gp As New Pen(area.AxisX.MajorGrid.LineColor) With {.DashStyle = DashStyle.Dot}
                    For Each v As Double In Ticks(xlo, xhi, area.AxisX.MajorGrid.Interval)
                        g.DrawLine(gp, sx(v), plot.Top, sx(v), plot.Bottom)
                        Dim t As String = v.ToString("G6")
                        g.DrawString(t, f, tb, sx(v) - g.MeasureString(t, f).Width / 2, plot.Bottom + 2)
                    Next
                End Using
                Using gp As New Pen(area.AxisY.MajorGrid.LineColor) With {.DashStyle = DashStyle.Dot}
                    For Each v As Double In Ticks(ylo, yhi, area.AxisY.MajorGrid.Interval)
                        g.DrawLine(gp, plot.Left, sy(v), plot.Right, sy(v))
                        Dim t As String = v.ToString("G6")
                        Dim sz As SizeF = g.MeasureString(t, f)
                        g.DrawString(t, f, tb, plot.Left - sz.Width - 2, sy(v) - sz.Height / 2)
                    Next
                End Using
                Dim xt As SizeF = g.MeasureString(area.AxisX.Title, Font)
                g.DrawString(area.AxisX.Title, Font, tb, plot.Left + (plot.Width - xt.Width) / 2, plot.Bottom + 20)
                Dim yt As SizeF = g.MeasureString(area.AxisY.Title, Font)
                Dim st As GraphicsState = g.Save()
                g.TranslateTransform(outer.X + 2, plot.Top + (plot.Height + yt.Width) / 2)
                g.RotateTransform(-90)
                g.DrawString(area.AxisY.Title, Font, tb, 0, 0)
                g.Restore(st)
            End Using
            g.DrawRectangle(Pens.Black, plot.X, plot.Y, plot.Width, plot.Height)

            Dim clip As Region = g.Clip
            g.SetClip(plot)
            For Each s As Series In mine
                If s.Points.Count < 2 Then Continue For
                Dim pts As PointF() = s.Points.ConvertAll(Function(p) New PointF(sx(p.XValue), sy(p.YValues(0)))).ToArray()
                ' A series with no color set is drawn blue by this stub; the library takes a color
                ' from its palette instead.
                Using lp As New Pen(If(s.Color.IsEmpty, Color.Blue, s.Color))
                    g.DrawLines(lp, pts)
                End Using
            Next
            g.Clip = clip
        End Sub

        ' Tick values: the given interval, or a 1-2-5 step that gives about five to ten ticks.
        Private Shared Function Ticks(ByVal lo As Double, ByVal hi As Double, ByVal interval As Double) As List(Of Double)
            Dim stp As Double = interval
            If stp <= 0 Then
                Dim raw As Double = (hi - lo) / 6
                Dim mag As Double = Math.Pow(10, Math.Floor(Math.Log10(raw)))
                stp = mag * If(raw / mag >= 5, 5, If(raw / mag >= 2, 2, 1))
            End If
            Dim list As New List(Of Double)
            For v As Double = Math.Ceiling(lo / stp) * stp To hi + stp * 0.000001 Step stp
                list.Add(If(Math.Abs(v) < stp * 0.000001, 0, v))
            Next
            Return list
        End Function
    End Class

End Namespace
