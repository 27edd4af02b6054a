''' <summary>
''' Tests drive Form1 by clicking its three buttons and checking what each click leaves on the one
''' shared chart: series type, points, titles, 3D style and axis titles. Each button test builds and
''' shows a fresh form through ShownForm and disposes it with Using. The start-up test goes instead
''' through a subclass of the application class, so it gets the main form the program would create.
''' Because all buttons work on the same chart, tests click in sequence to check what carries over.
''' For example, the column click turns 3D back on after the line click turned it off, and keeps the
''' inclination, rotation and light style from the earlier pie click.
''' </summary>
Public Class Form1Tests
    ''' <summary>
    ''' The two arrays are parallel: populacao(i) is the value expected for paises(i), and
    ''' AssertTenCountries compares both in this order.
    ''' </summary>
    Private ReadOnly paises As String() = {"Brasil", "Colombia", "Argentina", "Peru", "Venezuela", "Chile", "Equador", "Bolivia", "Paraguai", "Uruguai"}
    Private ReadOnly populacao As Double() = {191480, 46000, 39934, 28221, 28121, 16803, 13481, 9694, 6238, 3350}

    ''' <summary>The program's own start, up to the main form it would run.</summary>
    Private Class Program
        Inherits Global.Graficos_Chart.My.MyApplication

        ''' <summary>
        ''' OnCreateMainForm is protected on the application base, so this subclass exposes it and
        ''' returns the MainForm it sets, without starting the message loop.
        ''' </summary>
        Public Function CreateMainForm() As Form
            OnCreateMainForm()
            Return MainForm
        End Function
    End Class

    Private Shared Function ShownForm() As Form1
        Dim form As New Form1()
        ' Showing the form creates the window handles, and Control.Invalidate raises Invalidated
        ' only when a handle exists, so the pie test's repaint check needs this.
        form.Show()
        Return form
    End Function

    Private Sub AssertTenCountries(series As Series)
        Assert.Equal(paises, series.Points.Select(Function(p) p.AxisLabel))
        Assert.Equal(populacao, series.Points.Select(Function(p) p.YValue))
    End Sub

    <Fact>
    Public Sub StartCreatesForm1WithItsChartAndThreeButtons()
        Dim form = Assert.IsType(Of Form1)(New Program().CreateMainForm())
        Assert.Equal("Gráficos de Torta e de Linha", form.Text)
        Assert.Equal({"btnGraficoColunas", "btnGráficoLinha", "btnGraficoTorta", "Chart1"}, form.Controls.Cast(Of Control).Select(Function(c) c.Name))
    End Sub

    <Fact>
    Public Sub PieButtonRepaintsTheTenCountriesAsA3DPieWithTitle()
        Using form = ShownForm()
            Dim repainted = False
            ' The handler records whether the click invalidated the chart, which in the stub
            ' happens when DataBindXY binds new points.
            AddHandler form.Chart1.Invalidated, Sub() repainted = True
            form.btnGraficoTorta.PerformClick()
            Dim chart = form.Chart1
            Assert.True(repainted)
            Assert.Equal(SeriesChartType.Pie, chart.Series(0).ChartType)
            AssertTenCountries(chart.Series(0))
            Assert.True(chart.Series(0).IsValueShownAsLabel)
            Assert.Equal({"Os 10 países mais populosos da América do Sul"}, chart.Titles)
            Assert.True(chart.ChartAreas(0).Area3DStyle.Enable3D)
        End Using
    End Sub

    <Fact>
    Public Sub LineButtonShowsTheTenCountriesFlatWithAxisTitles()
        Using form = ShownForm()
            form.btnGraficoTorta.PerformClick()
            form.btnGráficoLinha.PerformClick()
            Dim area = form.Chart1.ChartAreas(0)
            Assert.Equal(SeriesChartType.Line, form.Chart1.Series(0).ChartType)
            AssertTenCountries(form.Chart1.Series(0))
            Assert.False(area.Area3DStyle.Enable3D)
            Assert.Equal("Países", area.AxisX.Title)
            Assert.Equal("População (Milhares)", area.AxisY.Title)
            Assert.Equal(Color.Blue, area.AxisY.TitleForeColor)
        End Using
    End Sub

    <Fact>
    Public Sub ColumnButtonTurns3DBackOnKeepingTheEarlierPieAngles()
        Using form = ShownForm()
            form.btnGraficoTorta.PerformClick()
            form.btnGráficoLinha.PerformClick()
            form.btnGraficoColunas.PerformClick()
            Dim style = form.Chart1.ChartAreas(0).Area3DStyle
            Assert.Equal(SeriesChartType.Column, form.Chart1.Series(0).ChartType)
            AssertTenCountries(form.Chart1.Series(0))
            Assert.True(style.Enable3D)
            Assert.Equal(20, style.Inclination)
            Assert.Equal(50, style.Rotation)
            Assert.Equal(LightStyle.Simplistic, style.LightStyle)
            Assert.Equal("População (Milhares)", form.Chart1.ChartAreas(0).AxisY.Title)
        End Using
    End Sub

    <Fact>
    Public Sub ClickingTwiceStillLeavesTenPoints()
        Using form = ShownForm()
            form.btnGraficoColunas.PerformClick()
            ' The second click must replace the points, not add to them; DataBindXY clears the
            ' collection first, so the count stays at ten.
            form.btnGraficoColunas.PerformClick()
            AssertTenCountries(form.Chart1.Series(0))
        End Using
    End Sub
End Class
