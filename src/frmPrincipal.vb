Partial Class frmPrincipal

    Private rotinas As New ClasseRotinasDiversas

    Private Sub frmPrincipal_Load(sender As Object, e As EventArgs) Handles Me.Load
        'Banco sem tabelas: cria o esquema e grava os dados iniciais
        If Not rotinas.ExisteTabela("assinantes") Then
            rotinas.CriarTabelasMySQL()
            rotinas.CarregarDadosIniciais()
        End If
        rotinas.Personalizar()
        DadosConfig = rotinas.DadosDaPersanilizacao()
        Me.Text = Me.Text & " - " & DadosConfig(8)
    End Sub

    Private Sub Sair_Click(sender As Object, e As EventArgs) Handles ButtonSair.Click, Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, btnHotelSair.Click, btnSair.Click, SairToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub Manual_Click(sender As Object, e As EventArgs) Handles BtnManual.Click, btnManual2.Click, btnManual3.Click, btnManual4.Click, btnManual5.Click, btnHotelManual.Click, Button6.Click, BtnManual1.Click, ManualToolStripMenuItem.Click
        rotinas.ExecutarArquivo("http://manual.example/tutorial/index.html")
    End Sub

    Private Sub Sobre_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        FormSobre.Show()
    End Sub

    Private Sub Sistema_Click(sender As Object, e As EventArgs) Handles btnSistema.Click, SistemaToolStripMenuItem.Click
        If rotinas.PodeEntrar("CONFIGURACOES", True) Then FormSistemaLocal.Show()
    End Sub

    Private Sub Clientes_Click(sender As Object, e As EventArgs) Handles btnAnimais.Click, BtnClinClientes.Click, ListagemToolStripMenuItem.Click
        If rotinas.PodeEntrar("CLINICA", True) Then FormAnimaisListagemGeral.Show()
    End Sub
End Class
