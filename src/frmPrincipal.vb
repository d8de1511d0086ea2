Partial Class frmPrincipal

    ''' <summary>
    ''' One helper instance serves every permission check, the schema setup and the manual link.
    ''' </summary>
    Private rotinas As New ClasseRotinasDiversas

    Private Sub frmPrincipal_Load(sender As Object, e As EventArgs) Handles Me.Load
        'Banco sem tabelas: cria o esquema e grava os dados iniciais
        If Not rotinas.ExisteTabela("assinantes") Then
            ' Only the assinantes table is checked. Its absence is taken as an empty database, so
            ' the tables are created before the initial data is loaded.
            rotinas.CriarTabelasMySQL()
            rotinas.CarregarDadosIniciais()
        End If
        ' Runs after the setup above, so on an empty database Personalizar and
        ' DadosDaPersanilizacao run only once the tables and initial data exist.
        rotinas.Personalizar()
        DadosConfig = rotinas.DadosDaPersanilizacao()
        ' Element 8 of the array from DadosDaPersanilizacao is appended to the window title after
        ' " - ".
        Me.Text = Me.Text & " - " & DadosConfig(8)
    End Sub

    ''' <summary>
    ''' One handler serves every Sair button, including Button1 to Button5, and the Sair menu item.
    ''' </summary>
    Private Sub Sair_Click(sender As Object, e As EventArgs) Handles ButtonSair.Click, Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, btnHotelSair.Click, btnSair.Click, SairToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub Manual_Click(sender As Object, e As EventArgs) Handles BtnManual.Click, btnManual2.Click, btnManual3.Click, btnManual4.Click, btnManual5.Click, btnHotelManual.Click, Button6.Click, BtnManual1.Click, ManualToolStripMenuItem.Click
        ' Every manual button and menu item opens the same address through ExecutarArquivo.
        rotinas.ExecutarArquivo("http://manual.example/tutorial/index.html")
    End Sub

    Private Sub Sobre_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        ' Show on the default instance, so repeated clicks bring up the same window.
        FormSobre.Show()
    End Sub

    Private Sub Sistema_Click(sender As Object, e As EventArgs) Handles btnSistema.Click, SistemaToolStripMenuItem.Click
        ' Every menu entry below follows this pattern: PodeEntrar with an area name and True, then
        ' Show on the form's default instance only when it returns True.
        If rotinas.PodeEntrar("CONFIGURACOES", True) Then FormSistemaLocal.Show()
    End Sub

    Private Sub Clientes_Click(sender As Object, e As EventArgs) Handles btnAnimais.Click, BtnClinClientes.Click, ListagemToolStripMenuItem.Click
        ' Three controls, including ListagemToolStripMenuItem, open the general animal listing
        ' under CLINICA.
        If rotinas.PodeEntrar("CLINICA", True) Then FormAnimaisListagemGeral.Show()
    End Sub

    'Clínica
    Private Sub Convenios_Click(sender As Object, e As EventArgs) Handles btnCovenios.Click
        If rotinas.PodeEntrar("CLINICA", True) Then FormConveniosListagem.Show()
    End Sub

    Private Sub EspFarm_Click(sender As Object, e As EventArgs) Handles BtnEspFarm.Click, ToolStripMenuItem5.Click
        If rotinas.PodeEntrar("CLINICA", True) Then FormEspFarmListagem.Show()
    End Sub

    Private Sub AgendaVacinas_Click(sender As Object, e As EventArgs) Handles btnAgendaVacinas.Click, ToolStripMenuItem3.Click
        If rotinas.PodeEntrar("CLINICA", True) Then FormAnimaisListagemVacinas.Show()
    End Sub

    Private Sub ExameLab_Click(sender As Object, e As EventArgs) Handles btnExameLab.Click, ExLabToolStripMenuItem.Click
        ' Lab exams open a web page through ExecutarArquivo instead of a form.
        If rotinas.PodeEntrar("CLINICA", True) Then rotinas.ExecutarArquivo("http://servidor.example/assinantes/cl_hemog_interpretar.php")
    End Sub

    Private Sub TabHonor_Click(sender As Object, e As EventArgs) Handles btnTabHonor.Click, TabelaHonToolStripMenuItem.Click
        ' The honorários table also opens from Honorarios_Click under CONTABILIDADE, so a user
        ' allowed in either area reaches the same form.
        If rotinas.PodeEntrar("CLINICA", True) Then FormHonorariosListagem.Show()
    End Sub

    Private Sub Dieta_Click(sender As Object, e As EventArgs) Handles btnDieta.Click, DietaToolStripMenuItem.Click
        If rotinas.PodeEntrar("CLINICA", True) Then FormDietaEmag.Show()
    End Sub

    Private Sub Estudos_Click(sender As Object, e As EventArgs) Handles btnEstudos.Click, EstudosToolStripMenuItem.Click
        If rotinas.PodeEntrar("CLINICA", True) Then FormEstudosListagem.Show()
    End Sub

    Private Sub Receituario_Click(sender As Object, e As EventArgs) Handles btnReceituario.Click, ReceituárioToolStripMenuItem.Click
        If rotinas.PodeEntrar("CLINICA", True) Then FormReceitasRelatorio.Show()
    End Sub

    Private Sub Doses_Click(sender As Object, e As EventArgs) Handles btnDoses.Click, DosesToolStripMenuItem.Click
        If rotinas.PodeEntrar("CLINICA", True) Then FormCalcDose.Show()
    End Sub

    Private Sub Medicamentos_Click(sender As Object, e As EventArgs) Handles btnMedicamentos.Click, MedicamentosToolStripMenuItem.Click
        If rotinas.PodeEntrar("CLINICA", True) Then FormmedicamentosListagem.Show()
    End Sub

    Private Sub Relatorios_Click(sender As Object, e As EventArgs) Handles btnRelatorios.Click, RelatóriosToolStripMenuItem.Click
        If rotinas.PodeEntrar("CLINICA", True) Then FormRelatorios.Show()
    End Sub

    'Contabilidade: a tabela de honorários
    Private Sub Honorarios_Click(sender As Object, e As EventArgs) Handles btnHonorarios.Click
        If rotinas.PodeEntrar("CONTABILIDADE", True) Then FormHonorariosListagem.Show()
    End Sub

    'Pet Shop, Agendas e Contabilidade
    Private Sub Vendas_Click(sender As Object, e As EventArgs) Handles btnVendas.Click, VendasToolStripMenuItem.Click
        If rotinas.PodeEntrar("VENDAS", True) Then
            ' Vendas is the only screen created with New. Each click opens a separate
            ' FormPetShopVendas, here with four empty arguments.
            Dim Tela As New FormPetShopVendas("", "", "", "")
            Tela.Show()
        End If
    End Sub

    Private Sub Estoque_Click(sender As Object, e As EventArgs) Handles btnEstoque.Click, EstoqueToolStripMenuItem.Click
        ' Stock is checked against ESTOQUE, not VENDAS.
        If rotinas.PodeEntrar("ESTOQUE", True) Then FormpetshopListProd.Show()
    End Sub

    Private Sub Fornecedores_Click(sender As Object, e As EventArgs) Handles btnFornecedores.Click, FornecedoresToolStripMenuItem.Click
        ' Fornecedores is gated by ESTOQUE. The default instance shown here is the one
        ' FormfornecedoresCadastro reads acao and StrCodigoRegistro from.
        If rotinas.PodeEntrar("ESTOQUE", True) Then FormfornecedoresListagem.Show()
    End Sub

    Private Sub Vendedores_Click(sender As Object, e As EventArgs) Handles btnVendedores.Click, VendedoresToolStripMenuItem.Click
        ' Vendedores is gated by VENDAS, and its default instance is the one its cadastro reads.
        If rotinas.PodeEntrar("VENDAS", True) Then FormvendedoresListagem.Show()
    End Sub

    Private Sub Telefones_Click(sender As Object, e As EventArgs) Handles btnTelefones.Click, TelefonesToolStripMenuItem.Click
        ' The Telefones list sits in this block but is checked against CLINICA.
        If rotinas.PodeEntrar("CLINICA", True) Then FormTelefonesListagem.Show()
    End Sub

    Private Sub LivroCaixa_Click(sender As Object, e As EventArgs) Handles btnContabilidade.Click, LivroCaixaToolStripMenuItem.Click
        ' The livro caixa listing is gated by CONTABILIDADE.
        If rotinas.PodeEntrar("CONTABILIDADE", True) Then FormlivrocaixaListagem.Show()
    End Sub

    'Banho e Tosa
    Private Sub AgendaBT_Click(sender As Object, e As EventArgs) Handles Agenda.Click, AgendaToolStripMenuItem1.Click
        ' Every Banho e Tosa entry below is checked against BANHOTOSA.
        If rotinas.PodeEntrar("BANHOTOSA", True) Then FormBtListagem.Show()
    End Sub

    Private Sub Tosadores_Click(sender As Object, e As EventArgs) Handles btnTosadores.Click, TosadoresToolStripMenuItem.Click
        ' Shown through its default instance, the same instance FormtosadoresCadastro reads acao
        ' and StrCodigoRegistro from.
        If rotinas.PodeEntrar("BANHOTOSA", True) Then FormtosadoresListagem.Show()
    End Sub

    Private Sub ProcedimentosBT_Click(sender As Object, e As EventArgs) Handles btnBTProcedimentos.Click, ProcedimentosToolStripMenuItem.Click
        ' Procedures for banho e tosa use the same BANHOTOSA check.
        If rotinas.PodeEntrar("BANHOTOSA", True) Then FormProcedBtListagem.Show()
    End Sub

    Private Sub PrecosBT_Click(sender As Object, e As EventArgs) Handles btnBTPrecos.Click, PreçosToolStripMenuItem.Click
        ' Prices for banho e tosa also require BANHOTOSA.
        If rotinas.PodeEntrar("BANHOTOSA", True) Then FormPrecosBtListagem.Show()
    End Sub
End Class
