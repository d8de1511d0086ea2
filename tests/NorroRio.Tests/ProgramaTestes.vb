''' <summary>A partida do programa e a janela principal (Sair, Manual, Sobre).</summary>
Public Class ProgramaTestes

    <Fact>
    Public Sub PartidaNumBancoVazioCriaTabelasEDadosEMostraAClinicaNoTitulo()
        Dim titulo As String = Nothing
        ' Controls belong to the UI thread that Tela starts, so the title is read inside
        ' Tela.Executar; the first Executar or Banco call in a run starts the program once on a
        ' recreated database, and MensagensDaPartida keeps the messages of that start whichever
        ' test triggered it.
        Tela.Executar(Sub() titulo = Tela.Principal.Text)
        Assert.EndsWith(" - Clínica Exemplo", titulo)
        ' Counts every table in the connected schema, so 38 is the number the startup creates on
        ' an empty database.
        Assert.Equal(38L, CLng(Banco.Valor("SELECT COUNT(*) FROM information_schema.tables WHERE table_schema = DATABASE()")))
        Assert.Equal("D", Banco.Valor("SELECT direitos FROM assinantes WHERE id_assinante = @p0", ModuleVG.Id_do_Assinante))
        Assert.Equal("OUTRA", Banco.Valor("SELECT Especie FROM racas WHERE Codigo_Raca = 876"))
        Assert.Contains("Criada a tabela 36", Tela.MensagensDaPartida)
        Assert.DoesNotContain(Tela.MensagensDaPartida, Function(m) m.StartsWith("Falha"))
    End Sub

    <Fact>
    Public Sub SairFechaAJanelaPrincipal()
        Tela.Executar(Sub()
                          Dim janela As New NorroRio.frmPrincipal
                          janela.Show()
                          ' A separate frmPrincipal instance is clicked so that Tela.Principal,
                          ' which every other test uses, stays open.
                          janela.ButtonSair.PerformClick()
                          Assert.False(janela.Visible)
                      End Sub)
    End Sub

    <Fact>
    Public Sub ManualEntregaAPaginaDoManualAoSistema()
        'Este Mono não abre páginas (Process.Start com UseShellExecute falha): o programa avisa
        Tela.Mensagens.Clear()
        Tela.Executar(Sub() Tela.Principal.BtnManual.PerformClick())
        Assert.Contains(Tela.Mensagens, Function(m) m.StartsWith("Arquivo já aberto"))
    End Sub

    <Fact>
    Public Sub SobreMostraAVersaoEODemonstrativo()
        Tela.Executar(Sub()
                          Tela.Principal.ToolStripMenuItem1.PerformClick()
                          Dim sobre As NorroRio.FormSobre = Tela.Aberto(Of NorroRio.FormSobre)()
                          Assert.StartsWith("Versão nº ", sobre.LabelVersao.Text)
                          Assert.Equal("Aplicativo para demonstração", sobre.LabelLicenca.Text)
                          sobre.Close()
                      End Sub)
    End Sub
End Class
