' Three buttons redraw one chart from the same ten-country population data as a 3D pie, a flat
' line or a 3D column chart. Each handler edits the first series and first chart area in place, so
' any setting a handler leaves alone, such as the title, light style or 3D angles, carries over
' from the button clicked before.
Imports System.Windows.Forms.DataVisualization.Charting

Public Class Form1
    ''' <summary>
    ''' Parallel to xPaises: the value at index i is plotted for the country at index i, so both
    ''' arrays must keep the same length and order; New Double(9) holds ten items, indices 0 to 9.
    ''' </summary>
    Dim yPopulacao() As Double = New Double(9) {191480, 46000, 39934, 28221, 28121, 16803, 13481, 9694, 6238, 3350}
    Dim xPaises() As String = New String(9) {"Brasil", "Colombia", "Argentina", "Peru", "Venezuela", "Chile", "Equador", "Bolivia", "Paraguai", "Uruguai"}
    ''' <summary>
    ''' Shared by the axis titles of the line and column views.
    ''' </summary>
    Dim fonteTitulo As New Font("Times New Roman", 12, FontStyle.Bold)

    Private Sub btnGraficoTorta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGraficoTorta.Click
        With Chart1
            .Series(0).ChartType = SeriesChartType.Pie
            ' Clearing first keeps repeated clicks from stacking titles; the other handlers never
            ' touch Titles, so this title stays once set.
            .Titles.Clear()
            .Titles.Add("Os 10 países mais populosos da América do Sul")
            .ChartAreas(0).Area3DStyle.Enable3D = True
            .ChartAreas(0).Area3DStyle.Inclination = 20
            .ChartAreas(0).Area3DStyle.Rotation = 50
            .ChartAreas(0).Area3DStyle.Perspective = 10
            .ChartAreas(0).Area3DStyle.LightStyle = LightStyle.Realistic
            .Palette = ChartColorPalette.BrightPastel
            ' Rebinding the same arrays replaces the series points, so every click shows the same
            ' ten points.
            .Series(0).Points.DataBindXY(xPaises, yPopulacao)
            .Series(0).IsValueShownAsLabel = True

        End With
    End Sub
    Private Sub btnGráficoLinha_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGráficoLinha.Click
        With Chart1
            .Series(0).ChartType = SeriesChartType.Line
            .Series(0).LegendText = "Países"
            .ChartAreas(0).Area3DStyle.LightStyle = LightStyle.Simplistic
            .ChartAreas(0).AxisY.Title = "População (Milhares)"
            .ChartAreas(0).AxisY.TitleFont = fonteTitulo
            .ChartAreas(0).AxisY.TitleForeColor = Color.Blue
            .ChartAreas(0).AxisX.Title = "Países"
            .ChartAreas(0).AxisX.TitleFont = fonteTitulo
            .ChartAreas(0).AxisX.TitleForeColor = Color.Blue
            .Palette = ChartColorPalette.Chocolate
            .Series(0).Points.DataBindXY(xPaises, yPopulacao)
            .Series(0).IsValueShownAsLabel = True
            .ChartAreas(0).Area3DStyle.Enable3D = False
        End With
    End Sub
    Private Sub btnGraficoColunas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGraficoColunas.Click
        With Chart1
            .Series(0).ChartType = SeriesChartType.Column
            .Series(0).LegendText = "Países"
            .ChartAreas(0).AxisY.Title = "População (Milhares)"
            .ChartAreas(0).AxisY.TitleFont = fonteTitulo
            .ChartAreas(0).AxisY.TitleForeColor = Color.Blue
            .ChartAreas(0).AxisX.Title = "Países"
            .ChartAreas(0).AxisX.TitleFont = fonteTitulo
            .ChartAreas(0).AxisX.TitleForeColor = Color.Blue
            .Palette = ChartColorPalette.Fire

            .Series(0).Points.DataBindXY(xPaises, yPopulacao)
            .Series(0).IsValueShownAsLabel = True
            ' No angles are set here, so the 3D view keeps those left by the pie handler, or the
            ' chart's defaults if it has not run.
            .ChartAreas(0).Area3DStyle.Enable3D = True
        End With
    End Sub

End Class
