''' <summary>
''' Relatórios da clínica para um período: as vacinas a aplicar (ListagemDevacinas, na tela ou no
''' arquivo de texto) e as receitas (FormReceitasRelatorio).
''' </summary>
Public Class FormRelatorios
    Dim rotinas As New ClasseRotinasDiversas

    Public Sub New()
        InitializeComponent()
        DataInicial.Value = Today
        DataFinal.Value = Today.AddDays(30)
    End Sub

    Private Sub btnVacinasTela_Click(sender As Object, e As EventArgs) Handles btnVacinasTela.Click
        ' A lista na tela é a instância padrão de FormAnimaisListagemVacinas, que abre no período escolhido.
        FormAnimaisListagemVacinas.DataInicial.Value = DataInicial.Value
        FormAnimaisListagemVacinas.DataFinal.Value = DataFinal.Value
        rotinas.ListagemDevacinas(DataInicial.Value.ToShortDateString, DataFinal.Value.ToShortDateString, False, True)
    End Sub

    Private Sub btnVacinasArquivo_Click(sender As Object, e As EventArgs) Handles btnVacinasArquivo.Click
        rotinas.ListagemDevacinas(DataInicial.Value.ToShortDateString, DataFinal.Value.ToShortDateString, True, True)
    End Sub

    Private Sub btnReceitas_Click(sender As Object, e As EventArgs) Handles btnReceitas.Click
        FormReceitasRelatorio.Show()
        FormReceitasRelatorio.ToolStripTextBoxDe.Text = DataInicial.Value.ToShortDateString
        FormReceitasRelatorio.ToolStripTextBoxAte.Text = DataFinal.Value.ToShortDateString
        FormReceitasRelatorio.ToolStripButtonOK.PerformClick()
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub
End Class
