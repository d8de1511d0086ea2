''' <summary>
''' Animais com vacina marcada no período (DataDaProximaVacina1 ou 2), com o proprietário e o fone.
''' </summary>
Public Class FormAnimaisListagemVacinas
    ''' <summary>
    ''' Reused by Selecionar for the date conversions and by btnEditar_Click for the access check.
    ''' </summary>
    Dim rotinas As New ClasseRotinasDiversas

    Public Sub New()
        InitializeComponent()
        ' The period opens on today and closes 30 days later, and both ends are included by the
        ' BETWEEN tests in Selecionar.
        DataInicial.Value = Today
        DataFinal.Value = Today.AddDays(30)
    End Sub

    Private Sub FormAnimaisListagemVacinas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Selecionar()
    End Sub

    Private Sub btnListar_Click(sender As Object, e As EventArgs) Handles btnListar.Click
        Selecionar()
    End Sub

    ''' <summary>
    ''' Lists each matching animal once, even when both vaccine dates fall in the period. In that
    ''' case the row shows vaccine 1 and its date, because the IF tests DataDaProximaVacina1 first
    ''' and uses the second slot only when the first is outside the range.
    ''' </summary>
    Private Sub Selecionar()
        Dim bancodados As New ClasseOleDb
        Dim Tabela As DataTable
        bancodados.Abrir()
        bancodados.ComandoSQL = "SELECT clientes.NomeCompleto AS Proprietário, clientes.Fone, animais.NomeAnimal AS Animal, " & _
            "IF(animais.DataDaProximaVacina1 BETWEEN @Data1 AND @Data2, animais.ProximaVacina1, animais.ProximaVacina2) AS Vacina, " & _
            "IF(animais.DataDaProximaVacina1 BETWEEN @Data1 AND @Data2, animais.DataDaProximaVacina1, animais.DataDaProximaVacina2) AS Data, " & _
            "animais.Codigo_Animal, animais.Codigo_Proprietario " & _
            "FROM animais INNER JOIN clientes ON clientes.Codigo_Proprietario = animais.Codigo_Proprietario " & _
            "WHERE animais.id_assinante = @id_assinante AND (animais.DataDaProximaVacina1 BETWEEN @Data1 AND @Data2 " & _
            "OR animais.DataDaProximaVacina2 BETWEEN @Data1 AND @Data2) ORDER BY Data, clientes.NomeCompleto"
        bancodados.CriaComandoSQL()
        bancodados.AdicionaParametros("@id_assinante", Id_do_Assinante)
        ' Both ends go through DataInvertida so they compare in the same form as the stored dates.
        bancodados.AdicionaParametros("@Data1", rotinas.DataInvertida(DataInicial.Value, False))
        bancodados.AdicionaParametros("@Data2", rotinas.DataInvertida(DataFinal.Value, False))
        bancodados.CriaDataAdapter()
        bancodados.DataAdapterComando()
        Tabela = New DataTable
        bancodados.PreencherDataSet(Tabela)
        bancodados.Fechar()
        ' Data comes back in the stored form and is sorted in that form. DesinverteData turns each
        ' value back for display, and this must happen before the table is bound to the grid.
        For Each Linha As DataRow In Tabela.Rows
            Linha("Data") = rotinas.DesinverteData(Linha("Data").ToString)
        Next
        DataGridView1.DataSource = Tabela
        ' The code columns stay in the table because btnEditar_Click reads Codigo_Animal from the
        ' current row, but the user does not see them.
        DataGridView1.Columns("Codigo_Animal").Visible = False
        DataGridView1.Columns("Codigo_Proprietario").Visible = False
    End Sub

    ''' <summary>
    ''' Abre a ficha do animal da linha, como FormAnimaisListagemGeral abre o registro.
    ''' </summary>
    Private Sub btnEditar_Click(sender As Object, e As EventArgs) Handles btnEditar.Click, DataGridView1.DoubleClick
        If DataGridView1.CurrentRow Is Nothing Then
            MsgBox("Selecione um registro")
            Exit Sub
        End If
        Dim strCodigoAnimal As String = DataGridView1.CurrentRow.Cells("Codigo_Animal").Value.ToString
        ' The full animal form opens only when PodeEntrar allows the animais area; otherwise
        ' FormBtCadAnCli opens with the same three arguments.
        If rotinas.PodeEntrar("animais", False) Then
            Dim FormAnimaisCadastro As New FormAnimaisCadastro(strCodigoAnimal, "0", "EDITAR")
            FormAnimaisCadastro.Show()
        Else
            Dim FormBtCadAnCli As New FormBtCadAnCli(strCodigoAnimal, "0", "EDITAR")
            FormBtCadAnCli.Show()
        End If
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub
End Class
