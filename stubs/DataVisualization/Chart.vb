' Stand-in for System.Windows.Forms.DataVisualization.Charting: no package serves that assembly for net48,
' and Mono's own is a skeleton that throws NotImplementedException. Written from Form1's calls alone: it
' keeps what the code sets and paints the chart plainly in 2D with GDI+ (Area3DStyle is kept, not drawn).
Namespace System.Windows.Forms.DataVisualization.Charting

    Public Enum SeriesChartType
        Column
        Line
        Pie
    End Enum

    Public Enum LightStyle
        Simplistic
        Realistic
    End Enum

    Public Enum ChartColorPalette
        BrightPastel
        Chocolate
        Fire
    End Enum

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Private Shared ReadOnly Centered As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}

        Public ReadOnly Property ChartAreas As New List(Of ChartArea)
        Public ReadOnly Property Legends As New List(Of Legend)
        Public ReadOnly Property Series As New SeriesCollection(Me)
        ''' <summary>
        ''' The Titles collection holds plain strings in this stub, whereas the real Chart.Titles is
        ''' a TitleCollection of Title objects.
        ''' </summary>
        Public ReadOnly Property Titles As New List(Of String)
        Public Property Palette As ChartColorPalette

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Private Function PaletteColors() As Color()
            Select Case Palette
                Case ChartColorPalette.Chocolate
                    Return {Color.Sienna, Color.Chocolate, Color.SaddleBrown, Color.Peru, Color.BurlyWood, Color.Maroon}
                Case ChartColorPalette.Fire
                    Return {Color.Gold, Color.Red, Color.DarkOrange, Color.Firebrick, Color.OrangeRed, Color.Goldenrod}
                Case Else
                    Return {Color.SteelBlue, Color.Coral, Color.LightGreen, Color.Plum, Color.Khaki, Color.LightSkyBlue}
            End Select
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g = e.Graphics
            g.Clear(BackColor)
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            Dim top = 5.0F
            Using titleFont As New Font(Font.FontFamily, 12, FontStyle.Bold)
                For Each title In Titles
                    Dim height = g.MeasureString(title, titleFont, Width).Height
                    g.DrawString(title, titleFont, Brushes.Black, New RectangleF(0, top, Width, height), Centered)
                    top += height
                Next
            End Using
            Dim colors = PaletteColors()
            Dim legendItems As New List(Of KeyValuePair(Of String, Color))
            Dim plot As New RectangleF(10, top + 10, Width - 160, Height - top - 20)
            For i = 0 To Series.Count - 1
                Dim s = Series(i)
                Dim area = ChartAreas.Find(Function(a) a.Name = s.ChartArea)
                If area Is Nothing OrElse s.Points.Count = 0 Then Continue For
                If s.ChartType = SeriesChartType.Pie Then
                    DrawPie(g, s, plot, colors)
                    For j = 0 To s.Points.Count - 1
                        legendItems.Add(New KeyValuePair(Of String, Color)(s.Points(j).AxisLabel, colors(j Mod colors.Length)))
                    Next
                Else
                    DrawAxes(g, s, area, plot, colors(i Mod colors.Length))
                    legendItems.Add(New KeyValuePair(Of String, Color)(If(s.LegendText, s.Name), colors(i Mod colors.Length)))
                End If
            Next
            ' Every item goes into one legend whenever at least one Legend exists, and
            ' Series.Legend is ignored in this stub; the real chart puts each series in the legend
            ' its Legend name picks.
            If Legends.Count = 0 Then Return
            Dim y = plot.Top
            For Each item In legendItems
                Using brush As New SolidBrush(item.Value)
                    g.FillRectangle(brush, Width - 140, y, 12, 12)
                End Using
                g.DrawString(item.Key, Font, Brushes.Black, Width - 124, y)
                y += 18
            Next
        End Sub

        Private Sub DrawPie(g As Graphics, s As Series, plot As RectangleF, colors As Color())
            Dim total = s.Points.Sum(Function(p) p.YValue)
            Dim radius = Math.Min(plot.Width, plot.Height) / 2
            Dim cx = plot.X + plot.Width / 2, cy = plot.Y + plot.Height / 2
            Dim start = -90.0F
            For i = 0 To s.Points.Count - 1
                Dim sweep = CSng(360 * s.Points(i).YValue / total)
                Using brush As New SolidBrush(colors(i Mod colors.Length))
                    g.FillPie(brush, cx - radius, cy - radius, 2 * radius, 2 * radius, start, sweep)
                End Using
                g.DrawPie(Pens.White, cx - radius, cy - radius, 2 * radius, 2 * radius, start, sweep)
                If s.IsValueShownAsLabel Then
                    Dim angle = (start + sweep / 2) * Math.PI / 180
                    g.DrawString(s.Points(i).YValue.ToString(), Font, Brushes.Black,
                                 CSng(cx + radius * 0.75 * Math.Cos(angle)), CSng(cy + radius * 0.75 * Math.Sin(angle)), Centered)
                End If
                start += sweep
            Next
        End Sub

        Private Sub DrawAxes(g As Graphics, s As Series, area As ChartArea, plot As RectangleF, color As Color)
            Dim axes As New RectangleF(plot.X + 30, plot.Y, plot.Width - 30, plot.Height - 50)
            g.DrawLine(Pens.Black, axes.Left, axes.Top, axes.Left, axes.Bottom)
            g.DrawLine(Pens.Black, axes.Left, axes.Bottom, axes.Right, axes.Bottom)
            Dim max = s.Points.Max(Function(p) p.YValue)
            Dim slot = axes.Width / s.Points.Count
            Dim points(s.Points.Count - 1) As PointF
            Using brush As New SolidBrush(color)
                For i = 0 To s.Points.Count - 1
                    Dim x = axes.Left + slot * (i + 0.5F)
                    Dim y = axes.Bottom - CSng(s.Points(i).YValue / max) * axes.Height * 0.9F
                    points(i) = New PointF(x, y)
                    If s.ChartType = SeriesChartType.Column Then g.FillRectangle(brush, x - slot * 0.3F, y, slot * 0.6F, axes.Bottom - y)
                    g.DrawString(s.Points(i).AxisLabel, Font, Brushes.Black, x, axes.Bottom + 10, Centered)
                    If s.IsValueShownAsLabel Then g.DrawString(s.Points(i).YValue.ToString(), Font, Brushes.Black, x, y - 10, Centered)
                Next
            End Using
            If s.ChartType = SeriesChartType.Line Then
                Using pen As New Pen(color, 2)
                    g.DrawLines(pen, points)
                End Using
            End If
            Using brush As New SolidBrush(area.AxisX.TitleForeColor)
                g.DrawString(area.AxisX.Title, area.AxisX.TitleFont, brush, axes.Left + axes.Width / 2, axes.Bottom + 35, Centered)
            End Using
            Using brush As New SolidBrush(area.AxisY.TitleForeColor)
                g.TranslateTransform(plot.X + 10, axes.Top + axes.Height / 2)
                g.RotateTransform(-90)
                g.DrawString(area.AxisY.Title, area.AxisY.TitleFont, brush, 0, 0, Centered)
                g.ResetTransform()
            End Using
        End Sub
    End Class

    Public Class ChartArea
        Public Property Name As String
        Public ReadOnly Property Area3DStyle As New ChartArea3DStyle
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis
    End Class

    Public Class ChartArea3DStyle
        Public Property Enable3D As Boolean
        Public Property Inclination As Integer
        Public Property Rotation As Integer
        Public Property Perspective As Integer
        Public Property LightStyle As LightStyle
    End Class

    Public Class Axis
        Public Property Title As String = ""
        Public Property TitleFont As Font = Control.DefaultFont
        Public Property TitleForeColor As Color = Color.Black
    End Class

    Public Class Legend
        Public Property Name As String
    End Class

    Public Class Series
        Public Property Name As String
        Public Property ChartArea As String
        Public Property Legend As String
        Public Property ChartType As SeriesChartType
        Public Property LegendText As String
        Public Property IsValueShownAsLabel As Boolean
        Public ReadOnly Property Points As New DataPointCollection
    End Class

    ''' <summary>Hands each series it takes the chart, so that a new binding of points repaints it.</summary>
    Public Class SeriesCollection
        Inherits Collection(Of Series)
        Private ReadOnly owner As Chart

        Friend Sub New(owner As Chart)
            Me.owner = owner
        End Sub

        ''' <summary>
        ''' The stub does not check for duplicate names, while the real SeriesCollection rejects a
        ''' second series with a name already in the chart.
        ''' </summary>
        Protected Overrides Sub InsertItem(index As Integer, item As Series)
            item.Points.Owner = owner
            MyBase.InsertItem(index, item)
        End Sub
    End Class

    Public Class DataPoint
        Public Property AxisLabel As String
        Public Property YValue As Double
    End Class

    Public Class DataPointCollection
        Inherits List(Of DataPoint)
        Friend Owner As Chart

        ''' <summary>Replaces the points with one per x value: the x value as its label, the y value beside it.</summary>
        Public Sub DataBindXY(xValues As IEnumerable, yValues As IEnumerable)
            Clear()
            Dim y = yValues.GetEnumerator()
            For Each x In xValues
                y.MoveNext()
                Add(New DataPoint With {.AxisLabel = x.ToString(), .YValue = CDbl(y.Current)})
            Next
            Owner?.Invalidate()
        End Sub
    End Class
End Namespace
