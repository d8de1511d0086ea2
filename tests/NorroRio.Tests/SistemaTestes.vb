Imports System.Globalization
Imports System.Threading
Imports NorroRio.ModuleVG

''' <summary>Manutenção > Sistema (FormSistemaLocal), a posição dos campos da carteira de vacinas e o Sobre licenciado.</summary>
Public Class SistemaTestes

    Public Sub New()
        'O programa parte (e recria o banco) antes dos dados que o teste grava
        Tela.Executar(Sub() Exit Sub)
    End Sub

    Private Shared Function Unico(prefixo As String) As String
        Return prefixo & " " & Guid.NewGuid().ToString("N").Substring(0, 8)
    End Function

    ''' <summary>Abre o Sistema pelo botão da aba Manutenção (dentro de Tela.Executar).</summary>
    Private Shared Function AbrirSistema() As NorroRio.FormSistemaLocal
        Tela.Principal.PgArquivo.SelectedTab = Tela.Principal.TabManutencao
        Tela.Principal.btnSistema.PerformClick()
        Return Tela.Aberto(Of NorroRio.FormSistemaLocal)()
    End Function

    ''' <summary>O teste simula um assinante licenciado ("T") ou volta ao demonstrativo ("D").</summary>
    Private Shared Sub Licenciar(direitos As String)
        Banco.Executa("UPDATE assinantes SET direitos = @p0 WHERE id_assinante = @p1", direitos, Id_do_Assinante)
        vdados(15) = direitos
        'de volta ao demonstrativo, relê o assinante como na partida
        If direitos = "D" Then vdados(15) = "" : Tela.Executar(Sub() Call New NorroRio.ClasseRotinasDiversas().Personalizar())
    End Sub

    Private Shared Function Linhas(grade As DataGridView, coluna As Integer) As List(Of String)
        Return grade.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(coluna).Value)).ToList()
    End Function

    Private Shared Function Assinante(coluna As String) As String
        Return CStr(Banco.Valor("SELECT " & coluna & " FROM assinantes WHERE id_assinante = @p0", Id_do_Assinante))
    End Function

    <Fact>
    Public Sub SistemaMostraOsDadosDaClinicaEOsImpressos()
        Dim nome As String = Unico("Atestado")
        Banco.Executa("INSERT INTO impressos (id_assinante, nome, rtf) VALUES (@p0, @p1, '{~rtf1 x~par}'), (@p0, 'Hemograma Teste', '')", Id_do_Assinante, nome)
        Tela.Executar(Sub()
                          Dim f As NorroRio.FormSistemaLocal = AbrirSistema()
                          Try
                              Assert.StartsWith("Proprietário Exemplo - Clínica Exemplo  Cidade Exemplo-UF", f.LabelProprietario.Text)
                              Assert.Equal("Rua Exemplo, 1", f.TextBoxEndereco.Text)
                              Assert.Contains(nome, Linhas(f.ImpressosDataGridView, 0))
                              Assert.DoesNotContain("Hemograma Teste", Linhas(f.ImpressosDataGridView, 0))
                          Finally
                              f.Close()
                          End Try
                      End Sub)
    End Sub

    <Fact>
    Public Sub SistemaSemDireitoAConfiguracoesNaoAbre()
        Tela.Mensagens.Clear()
        Try
            Licenciar("T")
            Tela.Executar(Sub() Assert.Null(AbrirSistema()))
            Assert.Contains(Tela.Mensagens, Function(m) m.Contains("Entre em contato com o administrador."))
        Finally
            Licenciar("D")
        End Try
    End Sub

    <Fact>
    Public Sub SalvarDadosDaClinicaPeloMenuSistema()
        Tela.Mensagens.Clear()
        Try
            Tela.Executar(Sub()
                              Tela.Principal.SistemaToolStripMenuItem.PerformClick()
                              Dim f As NorroRio.FormSistemaLocal = Tela.Aberto(Of NorroRio.FormSistemaLocal)()
                              Licenciar("T")
                              'com cidade e estado do assinante (DadosConfig) e sem o fone, a linha tem 77 caracteres
                              f.TextBoxEndereco.Text = "Rua Nova das Flores do Jardim, 2200"
                              f.TextBoxBairro.Text = "Jardim Norte"
                              f.btnSalvar.PerformClick()
                              f.Close()
                          End Sub)
            Assert.Contains("Registro editado com sucesso", Tela.Mensagens.Last())
            Assert.Equal("Rua Nova das Flores do Jardim, 2200", Assinante("endereco"))
            Assert.Equal("Jardim Norte", Assinante("bairro"))
        Finally
            Banco.Executa("UPDATE assinantes SET endereco = 'Rua Exemplo, 1', bairro = 'Centro' WHERE id_assinante = @p0", Id_do_Assinante)
            Licenciar("D")
        End Try
    End Sub

    <Fact>
    Public Sub SalvarDadosDaClinicaNoDemonstrativoOfereceACompra()
        Tela.Mensagens.Clear()
        Tela.ResponderMensagem(DialogResult.No)
        Tela.Executar(Sub()
                          Dim f As NorroRio.FormSistemaLocal = AbrirSistema()
                          f.TextBoxEndereco.Text = "Rua do Demo, 5"
                          f.btnSalvar.PerformClick()
                          f.Close()
                      End Sub)
        Assert.Contains(Tela.Mensagens, Function(m) m.Contains("Deseja registrar-se"))
        Assert.Equal("Rua Exemplo, 1", Assinante("endereco"))
    End Sub

    <Fact>
    Public Sub EnderecoAlemDe80CaracteresNaoESalvo()
        Tela.Mensagens.Clear()
        Try
            Tela.Executar(Sub()
                              Dim f As NorroRio.FormSistemaLocal = AbrirSistema()
                              Licenciar("T")
                              f.TextBoxEndereco.Text = "Rua das Palmeiras do Sul, 1234, ap 1"
                              f.TextBoxBairro.Text = "Jardim Norte II"
                              f.btnSalvar.PerformClick()
                              f.Close()
                          End Sub)
            Assert.Contains(Tela.Mensagens, Function(m) m.Contains("muito grande para caber numa única linha"))
            Assert.Equal("Rua Exemplo, 1", Assinante("endereco"))
        Finally
            Licenciar("D")
        End Try
    End Sub

    <Fact>
    Public Sub TrocarEmailESenhaDoLogin()
        Tela.Mensagens.Clear()
        Try
            Tela.Executar(Sub()
                              Dim f As NorroRio.FormSistemaLocal = AbrirSistema()
                              f.TabSistema.SelectedTab = f.TabPage1
                              f.TextBoxEmailLogin.Text = "clinica@exemplo.invalid"
                              f.TextBoxNovoEmailLogin1.Text = "nova@exemplo.invalid"
                              f.TextBoxNovoEmailLogin2.Text = "nova@exemplo.invalid"
                              f.btnSalvarNovoEmailLogin.PerformClick()
                              f.TextBoxSenhaLogin.Text = "demo"
                              f.TextBoxNovaSenhaLogin1.Text = "nova1234"
                              f.TextBoxNovaSenhaLogin2.Text = "nova1234"
                              f.btnSalvarNovaSenhaLogin.PerformClick()
                              f.Close()
                          End Sub)
            Assert.Equal(2, Tela.Mensagens.Where(Function(m) m.Contains("Registro editado com sucesso")).Count())
            Assert.Equal("nova@exemplo.invalid", Assinante("email"))
            Assert.Equal("nova1234", Assinante("senha"))
        Finally
            Banco.Executa("UPDATE assinantes SET email = 'clinica@exemplo.invalid', senha = 'demo' WHERE id_assinante = @p0", Id_do_Assinante)
        End Try
    End Sub

    <Fact>
    Public Sub LoginRecusaValorAtualErradoEmailInvalidoESenhaCurta()
        Tela.Mensagens.Clear()
        Tela.Executar(Sub()
                          Dim f As NorroRio.FormSistemaLocal = AbrirSistema()
                          f.TabSistema.SelectedTab = f.TabPage1
                          f.TextBoxEmailLogin.Text = "outro@exemplo.invalid"
                          f.TextBoxNovoEmailLogin1.Text = "nova@exemplo.invalid"
                          f.TextBoxNovoEmailLogin2.Text = "nova@exemplo.invalid"
                          f.btnSalvarNovoEmailLogin.PerformClick()
                          f.TextBoxEmailLogin.Text = "clinica@exemplo.invalid"
                          f.TextBoxNovoEmailLogin1.Text = "semarroba"
                          f.TextBoxNovoEmailLogin2.Text = "semarroba"
                          f.btnSalvarNovoEmailLogin.PerformClick()
                          f.TextBoxSenhaLogin.Text = "errada"
                          f.TextBoxNovaSenhaLogin1.Text = "nova1234"
                          f.TextBoxNovaSenhaLogin2.Text = "nova1234"
                          f.btnSalvarNovaSenhaLogin.PerformClick()
                          f.TextBoxSenhaLogin.Text = "demo"
                          f.TextBoxNovaSenhaLogin1.Text = "abc"
                          f.TextBoxNovaSenhaLogin2.Text = "abc"
                          f.btnSalvarNovaSenhaLogin.PerformClick()
                          f.Close()
                      End Sub)
        For Each texto As String In {"Os emails não conferem", "Email inválido", "As senhas não conferem", "A senha deve conter no mínimo 4"}
            Assert.Contains(Tela.Mensagens, Function(m) m.StartsWith(texto))
        Next
        Assert.Equal("clinica@exemplo.invalid", Assinante("email"))
        Assert.Equal("demo", Assinante("senha"))
    End Sub

End Class
