<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.btnGraficoTorta = New System.Windows.Forms.Button()
        Me.btnGráficoLinha = New System.Windows.Forms.Button()
        Me.btnGraficoColunas = New System.Windows.Forms.Button()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Chart1
        '
        Me.Chart1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        ChartArea1.Name = "ChartArea1"
        Me.Chart1.ChartAreas.Add(ChartArea1)
        Legend1.Name = "Legend1"
        Me.Chart1.Legends.Add(Legend1)
        Me.Chart1.Location = New System.Drawing.Point(12, 50)
        Me.Chart1.Name = "Chart1"
        Series1.ChartArea = "ChartArea1"
        Series1.Legend = "Legend1"
        Series1.Name = "Series1"
        Me.Chart1.Series.Add(Series1)
        Me.Chart1.Size = New System.Drawing.Size(713, 572)
        Me.Chart1.TabIndex = 0
        Me.Chart1.Text = "Chart1"
        '
        'btnGraficoTorta
        '
        Me.btnGraficoTorta.Location = New System.Drawing.Point(13, 21)
        Me.btnGraficoTorta.Name = "btnGraficoTorta"
        Me.btnGraficoTorta.Size = New System.Drawing.Size(232, 23)
        Me.btnGraficoTorta.TabIndex = 1
        Me.btnGraficoTorta.Text = "Exibir Gráfico de Torta"
        Me.btnGraficoTorta.UseVisualStyleBackColor = True
        '
        'btnGráficoLinha
        '
        Me.btnGráficoLinha.Location = New System.Drawing.Point(251, 21)
        Me.btnGráficoLinha.Name = "btnGráficoLinha"
        Me.btnGráficoLinha.Size = New System.Drawing.Size(232, 23)
        Me.btnGráficoLinha.TabIndex = 2
        Me.btnGráficoLinha.Text = "Exibir Gráfico de Linha"
        Me.btnGráficoLinha.UseVisualStyleBackColor = True
        '
        'btnGraficoColunas
        '
        Me.btnGraficoColunas.Location = New System.Drawing.Point(488, 21)
        Me.btnGraficoColunas.Name = "btnGraficoColunas"
        Me.btnGraficoColunas.Size = New System.Drawing.Size(232, 23)
        Me.btnGraficoColunas.TabIndex = 3
        Me.btnGraficoColunas.Text = "Exibir Gráfico de Barras"
        Me.btnGraficoColunas.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(737, 634)
        Me.Controls.Add(Me.btnGraficoColunas)
        Me.Controls.Add(Me.btnGráficoLinha)
        Me.Controls.Add(Me.btnGraficoTorta)
        Me.Controls.Add(Me.Chart1)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gráficos de Torta e de Linha"
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Chart1 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents btnGraficoTorta As System.Windows.Forms.Button
    Friend WithEvents btnGráficoLinha As System.Windows.Forms.Button
    Friend WithEvents btnGraficoColunas As System.Windows.Forms.Button

End Class
