Imports NorroRio.ModuleVG

''' <summary>Manutenção > Sistema (FormSistemaLocal), a posição dos campos da carteira de vacinas e o Sobre licenciado.</summary>
Public Class SistemaTestes

    ''' <summary>Abre o Sistema pelo botão da aba Manutenção (dentro de Tela.Executar).</summary>
    Private Shared Function AbrirSistema() As NorroRio.FormSistemaLocal
        ' Button.PerformClick only raises Click when the button can be selected, so the Manutenção
        ' tab is shown for the click and the previous tab is put back afterwards.
        Dim aba As TabPage = Tela.Principal.PgArquivo.SelectedTab
        Tela.Principal.PgArquivo.SelectedTab = Tela.Principal.TabManutencao
        Tela.Principal.btnSistema.PerformClick()
        Tela.Principal.PgArquivo.SelectedTab = aba
        ' LastOrDefault gives Nothing when the form did not open, which
        ' SistemaSemDireitoAConfiguracoesNaoAbre asserts.
        Return Tela.Aberto(Of NorroRio.FormSistemaLocal)()
    End Function

    Private Shared Function Assinante(coluna As String) As String
        ' The column name is pasted into the SQL text, so only column names written in these tests
        ' are passed; the subscriber id goes in as parameter @p0.
        Return CStr(Banco.Valor("SELECT " & coluna & " FROM assinantes WHERE id_assinante = @p0", Id_do_Assinante))
    End Function

    <Fact>
    Public Sub SistemaMostraOsDadosDaClinicaEOsImpressos()
        Dim nome As String = "Atestado " & Unico()
        ' Two rows are inserted: the uniquely named one must be listed in the grid, and the one
        ' named Hemograma Teste must not be.
        Banco.Executa("INSERT INTO impressos (id_assinante, nome, rtf) VALUES (@p0, @p1, '{~rtf1 x~par}'), (@p0, 'Hemograma Teste', '')", Id_do_Assinante, nome)
        Tela.Mensagens.Clear()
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
        ' Opening the form produces exactly one MsgBox, answered with its first button, and no
        ' other message follows.
        Assert.Equal({"Acesso liberado."}, Tela.Mensagens)
    End Sub

    <Fact>
    Public Sub SistemaSemDireitoAConfiguracoesNaoAbre()
        ' strUsuarioNivelAcesso is shared module state, so its value is saved here and restored in
        ' Finally along with Licenciar("D").
        Dim nivel As Integer = strUsuarioNivelAcesso
        Tela.Mensagens.Clear()
        Try
            Licenciar("T")
            strUsuarioNivelAcesso = 4
            ' With the form never opened, AbrirSistema returns Nothing.
            Tela.Executar(Sub() Assert.Null(AbrirSistema()))
            Assert.Contains(Tela.Mensagens, Function(m) m.Contains("Entre em contato com o administrador."))
        Finally
            strUsuarioNivelAcesso = nivel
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
                              ' Licenciar("T") is called after the form has loaded and before
                              ' Salvar; the success message asserted below shows the save reads it
                              ' at click time.
                              Licenciar("T")
                              'com cidade e estado do assinante (DadosConfig) e sem o fone, a linha tem 77 caracteres
                              f.TextBoxEndereco.Text = "Rua Nova das Flores do Jardim, 2200"
                              f.TextBoxBairro.Text = "Jardim Norte"
                              f.btnSalvar.PerformClick()
                              f.Close()
                          End Sub)
            ' Only the last message is checked, since opening the form adds its own message before
            ' it.
            Assert.Contains("Registro editado com sucesso", Tela.Mensagens.Last())
            Assert.Equal("Rua Nova das Flores do Jardim, 2200", Assinante("endereco"))
            Assert.Equal("Jardim Norte", Assinante("bairro"))
        Finally
            ' Puts back the address and bairro that other tests assert as the starting data, e.g.
            ' "Rua Exemplo, 1".
            Banco.Executa("UPDATE assinantes SET endereco = 'Rua Exemplo, 1', bairro = 'Centro' WHERE id_assinante = @p0", Id_do_Assinante)
            Licenciar("D")
        End Try
    End Sub

    <Fact>
    Public Sub SalvarDadosDaClinicaNoDemonstrativoOfereceACompra()
        Tela.Mensagens.Clear()
        Tela.Executar(Sub()
                          Dim f As NorroRio.FormSistemaLocal = AbrirSistema()
                          f.TextBoxEndereco.Text = "Rua do Demo, 5"
                          ' The queued No answers the MsgBox that Salvar raises while
                          ' Licenciar("T") has not been called, the one asking "Deseja
                          ' registrar-se"; the address then stays unchanged in the database.
                          Tela.ResponderMensagem(DialogResult.No)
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
                              ' Against the 77-character line of
                              ' SalvarDadosDaClinicaPeloMenuSistema, this address is 36 characters
                              ' instead of 35 and the bairro 15 instead of 12, so the line grows
                              ' by 4 to 81, one past the 80 in the test name.
                              f.TextBoxEndereco.Text = "Rua das Palmeiras do Sul, 1234, ap 1"
                              f.TextBoxBairro.Text = "Jardim Norte II"
                              f.btnSalvar.PerformClick()
                              f.Close()
                          End Sub)
            Assert.Contains(Tela.Mensagens, Function(m) m.Contains("muito grande para caber numa única linha"))
            ' The refusal leaves the stored address untouched.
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
                              ' TabPage1 is selected so its buttons can be clicked with
                              ' PerformClick.
                              f.TabSistema.SelectedTab = f.TabPage1
                              f.TextBoxEmailLogin.Text = "clinica@exemplo.invalid"
                              f.TextBoxNovoEmailLogin1.Text = "nova@exemplo.invalid"
                              f.TextBoxNovoEmailLogin2.Text = "nova@exemplo.invalid"
                              f.btnSalvarNovoEmailLogin.PerformClick()
                              ' "demo" is the current password, the value the Finally block writes
                              ' back.
                              f.TextBoxSenhaLogin.Text = "demo"
                              f.TextBoxNovaSenhaLogin1.Text = "nova1234"
                              f.TextBoxNovaSenhaLogin2.Text = "nova1234"
                              f.btnSalvarNovaSenhaLogin.PerformClick()
                              f.Close()
                          End Sub)
            ' One success message per button: the email change and the password change.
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
                          ' Four refused attempts in a row: a current email that does not match, a
                          ' new email without @, a wrong current password, and a new password of 3
                          ' characters.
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
        ' Each expected message is looked up separately, so their order in Mensagens is not
        ' checked.
        For Each texto As String In {"Os emails não conferem", "Email inválido", "As senhas não conferem", "A senha deve conter no mínimo 4"}
            Assert.Contains(Tela.Mensagens, Function(m) m.StartsWith(texto))
        Next
        ' None of the four attempts changed the stored email or password.
        Assert.Equal("clinica@exemplo.invalid", Assinante("email"))
        Assert.Equal("demo", Assinante("senha"))
    End Sub

    <Fact>
    Public Sub CadastrarEEditarUmImpresso()
        Dim nome As String = "Declaração " & Unico()
        Tela.Mensagens.Clear()
        Try
            Tela.Executar(Sub()
                              Dim f As NorroRio.FormSistemaLocal = AbrirSistema()
                              ' Licenciar("T") comes after the form opens and before any button,
                              ' so both the insert and the edit go through.
                              Licenciar("T")
                              f.TabSistema.SelectedTab = f.TabArquivosBase
                              ' Queued before the click, the answer fills the first TextBox of the
                              ' InputBox that btnCadastrarImpresso opens and presses OK.
                              Tela.ResponderTexto(nome)
                              f.btnCadastrarImpresso.PerformClick()
                              ' IndexOf gives -1 when the name is absent, and Rows(-1) then throws
                              ' inside Executar, failing the test there.
                              Dim linha As Integer = Linhas(f.ImpressosDataGridView, 0).IndexOf(nome)
                              f.ImpressosDataGridView.CurrentCell = f.ImpressosDataGridView.Rows(linha).Cells(0)
                              f.btnEditarImp.PerformClick()
                              ' A newly registered impresso starts with this placeholder text.
                              Assert.Contains("Escreva aqui o texto do novo impresso.", f.ImpressosRichTextBox.Text)
                              f.ImpressosRichTextBox.Text = "Declaro que XNOMEANIMAL foi vacinado."
                              f.btnSalvarImp.PerformClick()
                              f.Close()
                          End Sub)
            Assert.Contains(Tela.Mensagens, Function(m) m.StartsWith("Registro cadastrado com sucesso"))
            Assert.Contains("Registro editado com sucesso", Tela.Mensagens.Last())
            Dim rtf As String = CStr(Banco.Valor("SELECT rtf FROM impressos WHERE nome = @p0 AND id_assinante = @p1", nome, Id_do_Assinante))
            ' The text is stored as RTF, so the plain sentence is found inside the RTF markup.
            Assert.StartsWith("{~rtf1", rtf)
            Assert.Contains("Declaro que XNOMEANIMAL foi vacinado.", rtf)
        Finally
            Licenciar("D")
        End Try
    End Sub

    <Fact>
    Public Sub ImpressosNoDemonstrativoNaoSeCadastramNemSeSalvam()
        Dim nome As String = "Recibo " & Unico()
        Banco.Executa("INSERT INTO impressos (id_assinante, nome, rtf) VALUES (@p0, @p1, '{~rtf1 Original~par}')", Id_do_Assinante, nome)
        Tela.Mensagens.Clear()
        Tela.Executar(Sub()
                          Dim f As NorroRio.FormSistemaLocal = AbrirSistema()
                          f.TabSistema.SelectedTab = f.TabArquivosBase
                          ' Without Licenciar("T") both the registration and the save are refused,
                          ' giving the two "Ação não permitida." messages counted below, and the
                          ' stored rtf keeps its original value.
                          f.btnCadastrarImpresso.PerformClick()
                          f.ImpressosDataGridView.CurrentCell = f.ImpressosDataGridView.Rows(Linhas(f.ImpressosDataGridView, 0).IndexOf(nome)).Cells(0)
                          f.btnEditarImp.PerformClick()
                          f.ImpressosRichTextBox.Text = "Alterado"
                          f.btnSalvarImp.PerformClick()
                          f.Close()
                      End Sub)
        Assert.Equal(2, Tela.Mensagens.Where(Function(m) m = "Ação não permitida.").Count())
        Assert.Equal("{~rtf1 Original~par}", Banco.Valor("SELECT rtf FROM impressos WHERE nome = @p0", nome))
    End Sub

    ''' <summary>Há texto desenhado no retângulo de 60 × 16 que começa em (x, y)?</summary>
    Private Shared Function Escrito(pagina As Drawing.Bitmap, x As Integer, y As Integer) As Boolean
        ' A pixel whose red channel is below 128 counts as ink; Range(x, 60) covers columns x to x
        ' + 59 and Range(y, 16) rows y to y + 15, and GetPixel throws if the box leaves the
        ' bitmap.
        Return Enumerable.Range(x, 60).Any(Function(i) Enumerable.Range(y, 16).Any(Function(j) pagina.GetPixel(i, j).R < 128))
    End Function

    <Fact>
    Public Sub PosicaoDosCamposDaCarteiraDeVacinasGravadaERelida()
        ' The original lines are kept so Finally can write them back, since the test changes this
        ' file on disk.
        Dim arquivo As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Arquivos", "SVT", "CartVacPosCampos.svt")
        Dim original() As String = IO.File.ReadAllLines(arquivo)
        Dim bidu As String = Animal(Dono("Dono Carteira"), "Bidu Carteira")
        Tela.Mensagens.Clear()
        Try
            Tela.Executar(Sub()
                              Dim f As NorroRio.FormSistemaLocal = AbrirSistema()
                              f.TabSistema.SelectedTab = f.TabArquivosBase
                              ' The button opens FormCartVacPosCampos; the Sistema form is closed
                              ' and the positions form is then found with Aberto.
                              f.btnVacPosCampos.PerformClick()
                              f.Close()
                              Dim posicoes As NorroRio.FormCartVacPosCampos = Tela.Aberto(Of NorroRio.FormCartVacPosCampos)()
                              ' Column 1 of the first three rows must hold the starting values 40,
                              ' 40 and 180.
                              Assert.Equal({"40", "40", "180"}, Linhas(posicoes.DataGridView1, 1).Take(3))
                              Assert.Equal("Raça", posicoes.DataGridView1.Rows(2).Cells(0).Value)
                              ' Row 2 is Raça, and column 2 holds its Y, changed here from 108 to
                              ' 400.
                              posicoes.DataGridView1.Rows(2).Cells(2).Value = "400"
                              posicoes.btnSalvar.PerformClick()
                              posicoes.btnSair.PerformClick()
                              ' A new instance reads the file again, which proves the 400 was
                              ' written and not just kept in the grid.
                              Dim relida As New NorroRio.FormCartVacPosCampos
                              relida.Show()
                              Assert.Equal("400", relida.DataGridView1.Rows(2).Cells(2).Value)
                              relida.Close()
                              'A carteira da ficha (como a listagem a abre), desenhada numa imagem: a raça sai em (180, 400), não em (180, 108)
                              Dim ficha As New NorroRio.FormAnimaisCadastro(bidu, "0", "EDITAR")
                              ficha.Show()
                              Dim pagina As Drawing.Bitmap = Carteira(ficha)
                              ficha.Close()
                              Assert.True(Escrito(pagina, 180, 400))
                              Assert.False(Escrito(pagina, 180, 108))
                              ' Ink at (40, 73) shows the page was drawn at all, so the empty box
                              ' at (180, 108) comes from the moved field and not from a blank
                              ' page.
                              Assert.True(Escrito(pagina, 40, 73))
                          End Sub)
            Assert.Contains("Posições gravadas.", Tela.Mensagens)
            'PosicaoCampos (FormAnimaisCadastro) lê os onze X e depois os onze Y: o Y da raça é a 14ª linha
            Dim gravado() As String = IO.File.ReadAllLines(arquivo)
            ' 22 lines are eleven X values followed by eleven Y values; Raça is row 2, so its Y
            ' sits at index 11 + 2 = 13.
            Assert.Equal(22, gravado.Length)
            Assert.Equal("400", gravado(13))
            ' Filtering by index compares every other line with the original, so only the Raça Y
            ' may have changed.
            Assert.Equal(original.Where(Function(l, i) i <> 13), gravado.Where(Function(l, i) i <> 13))
        Finally
            ' The file is restored even when an assertion fails, so later runs start from the same
            ' positions.
            IO.File.WriteAllLines(arquivo, original)
        End Try
    End Sub

    <Fact>
    Public Sub BackupGravaOsRegistrosDoAssinante()
        Dim nome As String = "Cliente do Backup " & Unico()
        Dono(nome, "Cidade", "Cidade Exemplo")
        ' The schedule row reuses the unique name so the backup script can be searched for this
        ' run's data.
        Banco.Executa("INSERT INTO clin_horarios (id_assinante, Data, Horario, Procedimento) VALUES (@p0, '20240105', '10:00', @p1)", Id_do_Assinante, nome)
        ' Year, month and day are concatenated without padding, so 5 January 2024 gives
        ' backup_assinante_<id>_em_2024_1_5_.sql.
        Dim arquivo As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Backup", "backup_assinante_" & Id_do_Assinante & "_em_" &
                                                Today.Year & "_" & Today.Month & "_" & Today.Day & "_.sql")
        Tela.Mensagens.Clear()
        Try
            Tela.Executar(Sub()
                              Dim f As NorroRio.FormSistemaLocal = AbrirSistema()
                              Licenciar("T")
                              f.TabSistema.SelectedTab = f.TabPageBackup
                              f.btnBackup.PerformClick()
                              f.Close()
                          End Sub)
            Assert.Contains("Backup - banco de dados - Ok", Tela.Mensagens)
            Dim script As String = IO.File.ReadAllText(arquivo)
            ' The unique name must appear in the script, quoted and followed by ,'B'.
            Assert.Contains("'" & nome & "','B'", script)
            ' The race row created at startup, code 876, must also be written to the script.
            Assert.Contains("INSERT INTO racas (Codigo_Raca,Especie,Raca) VALUES (876,'OUTRA','SEM RAÇA DEFINIDA')", script)
        Finally
            Licenciar("D")
        End Try
    End Sub

    <Fact>
    Public Sub BackupNoDemonstrativoNaoEPermitido()
        Tela.Mensagens.Clear()
        Tela.Executar(Sub()
                          Dim f As NorroRio.FormSistemaLocal = AbrirSistema()
                          f.TabSistema.SelectedTab = f.TabPageBackup
                          f.btnBackup.PerformClick()
                          f.Close()
                      End Sub)
        ' Without Licenciar("T") the backup is refused, and the refusal is the last message.
        Assert.Equal("Procedimento não permitido", Tela.Mensagens.Last())
    End Sub

    <Fact>
    Public Sub ImportarDaVersaoAnteriorEOsAcertosNosDadosImportados()
        Dim mdb As String = IO.Path.Combine(IO.Path.GetTempPath(), "antigo_" & Unico() & ".mdb")
        ' An empty file passes the existence check, but it is not a database, so every copy from
        ' it fails and the import follows its error path.
        IO.File.WriteAllText(mdb, "")
        'Registros como a importação os deixa: sem assinante (0), código antigo do proprietário no animal, datas dd/mm/aaaa
        Dim cliente As String = "Proprietário Antigo " & Unico(), animal As String = "Rex " & Unico(), fornecedor As String = "Fornecedor Antigo " & Unico()
        ' The first client has a balance of 150,00 and dd/mm/yyyy dates; the second has 0,00 and
        ' NULL dates and must not be marked as a debtor.
        Banco.Executa("INSERT INTO clientes (id_assinante, Antigo_Codigo_Proprietario, NomeCompleto, SaldoDevedor, DataAlteracao, DataDivida) VALUES " &
                      "(0, 7001, @p0, '150,00', '25/12/2009', '10/01/2010'), (0, 7002, CONCAT(@p0, ' 2'), '0,00', NULL, NULL)", cliente)
        Banco.Executa("INSERT INTO animais (id_assinante, Codigo_Proprietario, NomeAnimal, Especie, Raca, Obito, DataRetorno) VALUES (0, 7001, @p0, 'CANINA', 'POODLE', '', '05/03/2010')", animal)
        Banco.Executa("INSERT INTO fornecedores (id_assinante, Antigo_Codigo_Fornecedor, Fornecedor) VALUES (0, 8001, @p0)", fornecedor)
        ' The first product refers to the supplier by name and carries a two-digit-year date,
        ' '05/03/10'; the second refers to it by the old code '8001' and has an empty date.
        Banco.Executa("INSERT INTO petshop (id_assinante, Produto, Fornecedor, Data) VALUES (0, CONCAT(@p0, ' ração'), @p0, '05/03/10'), (0, CONCAT(@p0, ' coleira'), '8001', '')", fornecedor)
        Tela.Mensagens.Clear()
        Try
            Tela.Executar(Sub()
                              Dim f As NorroRio.FormSistemaLocal = AbrirSistema()
                              Licenciar("T")
                              f.TabSistema.SelectedTab = f.TabPage2
                              EscolherArquivo(mdb)
                              ' btnLocalizarBcoDados puts the chosen path in RalsanexMDBTextBox,
                              ' as the next assertion checks.
                              f.btnLocalizarBcoDados.PerformClick()
                              Assert.Equal(mdb, f.RalsanexMDBTextBox.Text)
                              ' The import runs to the end despite the failed copies, and the
                              ' label shows its closing text.
                              f.btnRecBcoDadosVerAnt.PerformClick()
                              Assert.Equal("Término das operações.", f.lblMensagem.Text)
                              f.Close()
                          End Sub)
            'Sem Jet, a cópia de cada pasta falha e o tratamento de erro do programa segue
            Assert.Contains(Tela.Mensagens, Function(m) m.StartsWith("Importar os registros de " & mdb))
            Assert.Contains(Tela.Mensagens, Function(m) m.StartsWith("Erro ao recuperar registros da animais") AndAlso m.Contains("OleDbException"))
            Assert.Contains(Tela.Mensagens, Function(m) m.StartsWith("Falha na recuperação da convenios"))
            Assert.Equal("Término da recuperação do banco de dados.", Tela.Mensagens.Last())
            ' Rows(0) throws if the cleanup removed or renamed the row, which also fails the test.
            Dim c As DataRow = Banco.Consulta("SELECT * FROM clientes WHERE NomeCompleto = @p0", cliente).Rows(0)
            Dim a As DataRow = Banco.Consulta("SELECT * FROM animais WHERE NomeAnimal = @p0", animal).Rows(0)
            'AcertaClientesEAnimais
            Assert.Equal(CLng(Id_do_Assinante), CLng(c("id_assinante")))
            Assert.Equal(CLng(Id_do_Assinante), CLng(a("id_assinante")))
            ' The animal's old owner code 7001 is replaced by the client's new code.
            Assert.Equal(CLng(c("Codigo_Proprietario")), CLng(a("Codigo_Proprietario")))
            'ObitoIgualNao, InativoIgualNao, AcertaRaca (CANINA POODLE = 2)
            Assert.Equal({"N", "N", "2"}, {a("Obito"), a("Inativo"), a("Codigo_Raca").ToString()})
            'AcertaDatasVersaoAnterior
            Assert.Equal({"20091225", "20100110", "20100305"}, {c("DataAlteracao"), c("DataDivida"), a("DataRetorno")})
            'MarcarDevedores
            Assert.Equal("S", c("Devedor"))
            Assert.Equal("N", Banco.Valor("SELECT Devedor FROM clientes WHERE NomeCompleto = CONCAT(@p0, ' 2')", cliente))
            'AcertaFornecedoresEProdutos: pelo nome ou pelo código antigo do fornecedor
            Dim codigo As Object = Banco.Valor("SELECT Codigo_Fornecedor FROM fornecedores WHERE Fornecedor = @p0 AND id_assinante = @p1", fornecedor, Id_do_Assinante)
            Dim produtos As DataTable = Banco.Consulta("SELECT Codigo_Fornecedor, id_assinante, Data FROM petshop WHERE Produto LIKE CONCAT(@p0, '%') ORDER BY Produto DESC", fornecedor)
            ' Both products point to the supplier's new code: one is matched by name, the other by
            ' the old code 8001.
            Assert.Equal({codigo, codigo}, produtos.Rows.Cast(Of DataRow)().Select(Function(r) r("Codigo_Fornecedor")))
            Assert.All(produtos.Rows.Cast(Of DataRow)(), Sub(r) Assert.Equal(CLng(Id_do_Assinante), CLng(r("id_assinante"))))
            ' Sorting by Produto DESC puts the ração product, with the dated row, before coleira,
            ' since r comes after c; 05/03/10 becomes 20100305.
            Assert.Equal("20100305", produtos.Rows(0)("Data"))
        Finally
            Licenciar("D")
            IO.File.Delete(mdb)
        End Try
    End Sub

    <Fact>
    Public Sub ImportarRecusaDemonstrativoArquivoInexistenteESemConfirmacao()
        ' The file is not created yet, so the licensed click can report it as missing.
        Dim mdb As String = IO.Path.Combine(IO.Path.GetTempPath(), "recusa_" & Unico() & ".mdb")
        Tela.Mensagens.Clear()
        Try
            Tela.Executar(Sub()
                              Dim f As NorroRio.FormSistemaLocal = AbrirSistema()
                              f.TabSistema.SelectedTab = f.TabPage2
                              f.RalsanexMDBTextBox.Text = mdb
                              ' Three clicks: the first, before Licenciar("T"), is refused; the
                              ' second finds no file; the third, once the file exists, asks for
                              ' confirmation, and the queued No leaves the label at "informações".
                              f.btnRecBcoDadosVerAnt.PerformClick()
                              Licenciar("T")
                              f.btnRecBcoDadosVerAnt.PerformClick()
                              IO.File.WriteAllText(mdb, "")
                              Tela.ResponderMensagem(DialogResult.No)
                              f.btnRecBcoDadosVerAnt.PerformClick()
                              Assert.Equal("informações", f.lblMensagem.Text)
                              f.Close()
                          End Sub)
            ' Skip(1) drops the "Acesso liberado." message that opening the form produces.
            Assert.Equal({"Ação não permitida.", "Arquivo não localizado: " & mdb, "Importar os registros de " & mdb & " para o banco de dados atual?"}, Tela.Mensagens.Skip(1))
        Finally
            Licenciar("D")
            IO.File.Delete(mdb)
        End Try
    End Sub

    <Fact>
    Public Sub SobreLicenciadoMostraADataEOLicenciado()
        Try
            ' The stored date 2020-01-15 is shown in the label as 15/01/2020.
            Banco.Executa("UPDATE assinantes SET data_assinatura = '2020-01-15' WHERE id_assinante = @p0", Id_do_Assinante)
            Licenciar("T")
            Tela.Executar(Sub()
                              Tela.Principal.ToolStripMenuItem1.PerformClick()
                              Dim sobre As NorroRio.FormSobre = Tela.Aberto(Of NorroRio.FormSobre)()
                              Assert.Equal("Licenciado em 15/01/2020 para:" & vbCrLf & "Clínica Exemplo" & vbCrLf & "Proprietário Exemplo", sobre.LabelLicenca.Text)
                              ' Here the Sair button is hidden and btnOk closes the form.
                              Assert.False(sobre.BtnSair.Visible)
                              sobre.btnOk.PerformClick()
                              Assert.False(sobre.Visible)
                          End Sub)
        Finally
            ' Clearing the subscription date again restores the starting data for the other tests.
            Banco.Executa("UPDATE assinantes SET data_assinatura = '' WHERE id_assinante = @p0", Id_do_Assinante)
            Licenciar("D")
        End Try
    End Sub

End Class
