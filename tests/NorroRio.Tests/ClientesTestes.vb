Imports NorroRio

''' <summary>
''' Proprietários e animais: a listagem geral, o cadastro (FormAnimaisCadastro) e os seus diálogos,
''' abertos da janela principal.
''' </summary>
Public Class ClientesTestes

    ''' <summary>Novo proprietário pela listagem, com um animal CANINA/POODLE, gravado.</summary>
    Private Shared Function NovoProprietario(dono As String, animal As String) As FormAnimaisCadastro
        ' The form is fetched only after the listing's add button has opened it. Species is typed
        ' before race because changing the species refills the race list with that species' races,
        ' as the species-then-race test shows.
        Clicar(Listagem(), "btnAdicionarProprietario")
        Dim f As FormAnimaisCadastro = Tela.Aberto(Of FormAnimaisCadastro)()
        f.NomeCompletoTextBox.Text = dono
        f.NomeAnimalTextBox.Text = animal
        f.EspecieComboBox.Text = "CANINA"
        f.RacaComboBox.Text = "POODLE"
        Clicar(f, "btnGravar")
        Return f
    End Function

    ''' <summary>
    ''' Both lookups match on the animal name alone. Each test therefore gives its animals names
    ''' carrying a word of its own, so the match finds one row.
    ''' </summary>
    Private Shared Function CodigoAnimal(animal As String) As String
        Return Banco.Valor("SELECT Codigo_Animal FROM animais WHERE NomeAnimal = @p0", animal).ToString
    End Function

    ''' <summary>
    ''' Owner codes are compared between animals to prove they share an owner or not. They are also
    ''' joined back to clientes to read the owner's name.
    ''' </summary>
    Private Shared Function DonoDe(animal As String) As String
        Return Banco.Valor("SELECT Codigo_Proprietario FROM animais WHERE NomeAnimal = @p0", animal).ToString
    End Function

    ''' <summary>Responde FormClientesLocalizar escolhendo o proprietário pelo nome.</summary>
    Private Shared Sub EscolherProprietario(nome As String)
        ' The handler answers the owner search dialog, so it has to be registered before the click
        ' or menu item that shows that dialog. It searches on the "Proprietário" field, then
        ' confirms the selection with OK.
        Tela.Responder(Sub(f)
                           Dim loc As FormClientesLocalizar = CType(f, FormClientesLocalizar)
                           loc.ComboBoxCamposPesq.Text = "Proprietário"
                           Achar(Of TextBox)(loc, "txtInformacao").Text = nome
                           Clicar(loc, "btnLocalizar")
                           Clicar(loc, "btnOk")
                       End Sub)
    End Sub

    <Fact>
    Public Sub ListagemPesquisaPorTresCamposEObitoEExcluiAnimal()
        ' The data is seeded straight into the database: one owner with two animals. The second
        ' animal is then marked dead with Obito 'S', so the death filter has a row to exclude.
        Dim bia As String = Dono("BIA BUSCA")
        Animal(bia, "TOTO BUSCA") : Animal(bia, "MIMI BUSCA")
        Banco.Executa("UPDATE animais SET Obito = 'S' WHERE NomeAnimal = 'MIMI BUSCA'")
        NaTela(Sub()
                        Tela.Principal.PgArquivo.SelectedTab = Tela.Principal.TabClinica
                        Tela.Principal.BtnClinClientes.PerformClick()
                        Dim lista As FormAnimaisListagemGeral = Tela.Aberto(Of FormAnimaisListagemGeral)()
                        ' The three field selectors are chosen by position (0, 8 and 9). Combined
                        ' with the death filter "N", the four conditions leave only the live dog,
                        ' so the first run expects a single row.
                        lista.ToolStripComboBox1.SelectedIndex = 0
                        lista.ToolStripTextBox1.Text = "BIA BUSCA"
                        lista.ToolStripComboBox2.SelectedIndex = 8
                        lista.ToolStripTextBox2.Text = "BUSCA"
                        lista.ToolStripComboBox3.SelectedIndex = 9
                        lista.ToolStripTextBox3.Text = "CANINA"
                        lista.ObitoToolStripTextBox.Text = "N"
                        lista.FillToolStripButton.PerformClick()
                        Assert.Equal(1, lista.DataGridView1.RowCount)
                        Assert.Equal("TOTO BUSCA", lista.DataGridView1.Rows(0).Cells(1).Value)
                        ' Clearing the death filter drops that condition, so both animals come
                        ' back.
                        lista.ObitoToolStripTextBox.Text = ""
                        lista.FillToolStripButton.PerformClick()
                        Assert.Equal(2, lista.DataGridView1.RowCount)
                        ' Row 1 is deleted after a queued Yes. The database checks at the end show
                        ' that the deleted animal is the live one and that the dead one is kept,
                        ' so in this listing the live animal is the second row.
                        lista.DataGridView1.CurrentCell = lista.DataGridView1.Rows(1).Cells(0)
                        Tela.ResponderMensagem(DialogResult.Yes)
                        Clicar(lista, "btnExcluir")
                        Assert.Equal(1, lista.DataGridView1.RowCount)
                        lista.Close()
                        'O menu Clínica > Proprietários / Animais também abre a listagem
                        Dim vistas As Integer = Tela.Mensagens.Count
                        Tela.Principal.ListagemToolStripMenuItem.PerformClick()
                        Assert.Equal({"Acesso liberado."}, Tela.Mensagens.Skip(vistas))
                        Tela.Aberto(Of FormAnimaisListagemGeral)().Close()
                    End Sub)
        ' These checks run after NaTela and read the database directly. They confirm that the
        ' delete reached the animals table.
        Assert.Equal(0L, CLng(Banco.Valor("SELECT COUNT(*) FROM animais WHERE NomeAnimal = 'TOTO BUSCA'")))
        Assert.Equal(1L, CLng(Banco.Valor("SELECT COUNT(*) FROM animais WHERE NomeAnimal = 'MIMI BUSCA'")))
    End Sub

    <Fact>
    Public Sub NovoProprietarioComAnimalGravaEReabreTodosOsCampos()
        NaTela(Sub()
                        Dim f As FormAnimaisCadastro = NovoProprietario("ANA NOVA", "REX NOVO")
                        ' These fields are changed on the same window after the first save in
                        ' NovoProprietario, so the second btnGravar works on the record the first
                        ' save created. The reopened ficha must show FELINA/PERSA, not the
                        ' CANINA/POODLE of the first save.
                        f.CPFTextBox.Text = "529.982.247-25"
                        f.CidadeTextBox.Text = "CIDADE EXEMPLO"
                        f.FoneTextBox.Text = "(00) 1234-5678"
                        f.ClienteBanhoTosaCheckBox.Checked = True
                        f.EspecieComboBox.Text = "FELINA"
                        f.RacaComboBox.Text = "PERSA"
                        f.SexoTextBox.Text = "F"
                        f.PesoTextBox.Text = "4"
                        f.NascDiaTextBox.Text = "1" : f.NascMesTextBox.Text = "1" : f.NascAnoTextBox.Text = "2020"
                        f.PelagemComboBox.Text = "BRANCA"
                        f.RelatorioClinicoTextBox.Text = "SAUDAVEL"
                        f.UltimaVacina1ComboBox.Text = "V4 FELINA"
                        ' The date is typed as dd/MM/yyyy and stored as yyyyMMdd: "05/03/2024"
                        ' becomes "20240305", as the database check confirms, and the reopened
                        ' ficha shows it again as "05/03/2024".
                        f.DataDaUltimaVacina1TextBox.Text = "05/03/2024"
                        Clicar(f, "btnGravar")
                        f.Close()
                    End Sub)
        Dim codigo As String = CodigoAnimal("REX NOVO")
        Assert.Equal("ANA NOVA", Banco.Valor("SELECT NomeCompleto FROM clientes WHERE Codigo_Proprietario = @p0", DonoDe("REX NOVO")))
        Assert.Equal("20240305", Banco.Valor("SELECT DataDaUltimaVacina1 FROM animais WHERE Codigo_Animal = @p0", codigo))
        ' Saving also writes rows to acessos keyed by the animal code. The test only requires that
        ' their count is positive.
        Assert.True(CLng(Banco.Valor("SELECT COUNT(*) FROM acessos WHERE CodigoDoRegistro = @p0", codigo)) > 0)
        NaTela(Sub()
                        Dim f As FormAnimaisCadastro = AbrirFicha("REX NOVO")
                        Assert.Equal("ANA NOVA", f.NomeCompletoTextBox.Text)
                        Assert.Equal("529.982.247-25", f.CPFTextBox.Text)
                        Assert.Equal("CIDADE EXEMPLO", f.CidadeTextBox.Text)
                        Assert.Equal("(00) 1234-5678", f.FoneTextBox.Text)
                        Assert.True(f.ClienteBanhoTosaCheckBox.Checked)
                        Assert.Equal("FELINA", f.EspecieComboBox.Text)
                        Assert.Equal("PERSA", f.RacaComboBox.Text)
                        ' Besides the text, the race combo's bound value is checked. Reopening
                        ' must therefore select the race item itself, not merely show its name.
                        Assert.Equal(8, CInt(f.RacaComboBox.SelectedValue))
                        Assert.Equal("F", f.SexoTextBox.Text)
                        Assert.Equal("4", f.PesoTextBox.Text)
                        Assert.Equal("2020", f.NascAnoTextBox.Text)
                        Assert.Equal("BRANCA", f.PelagemComboBox.Text)
                        Assert.Equal("SAUDAVEL", f.RelatorioClinicoTextBox.Text)
                        Assert.Equal("V4 FELINA", f.UltimaVacina1ComboBox.Text)
                        Assert.Equal("05/03/2024", f.DataDaUltimaVacina1TextBox.Text)
                        ' The header label joins the owner and animal names with " - ".
                        Assert.Equal("ANA NOVA - REX NOVO", f.LabelNomeProp0.Text)
                        f.Close()
                    End Sub)
    End Sub

    <Fact>
    Public Sub OutroAnimalDoMesmoDonoEDeOutroDonoEscolhido()
        ' The second owner exists only in the database, so the test can pick it later through the
        ' owner search dialog.
        Dono("CAIO OUTRO")
        NaTela(Sub()
                        Dim f As FormAnimaisCadastro = NovoProprietario("DIVA MESMA", "LUNA MESMA")
                        ' Both answers are queued before "add more". Afterwards the animal name is
                        ' empty while the owner name is kept, so the new animal starts under the
                        ' same owner.
                        Tela.ResponderMensagem(DialogResult.Yes) 'Salvar alterações
                        Tela.ResponderMensagem(DialogResult.Yes) 'do mesmo proprietário
                        Clicar(f, "btnAdicionarMais")
                        Assert.Equal("", f.NomeAnimalTextBox.Text)
                        Assert.Equal("DIVA MESMA", f.NomeCompletoTextBox.Text)
                        f.NomeAnimalTextBox.Text = "SOL MESMA"
                        f.EspecieComboBox.Text = "CANINA" : f.RacaComboBox.Text = "SRD"
                        Clicar(f, "btnGravar")
                        ' This time the second question is answered No, which leads to the owner
                        ' search. Its response is queued next, before the click, and the new
                        ' animal then carries the chosen owner.
                        Tela.ResponderMensagem(DialogResult.Yes)
                        Tela.ResponderMensagem(DialogResult.No)
                        EscolherProprietario("CAIO OUTRO")
                        Clicar(f, "btnAdicionarMais")
                        Assert.Equal("CAIO OUTRO", f.NomeCompletoTextBox.Text)
                        f.NomeAnimalTextBox.Text = "ZECA OUTRO"
                        f.EspecieComboBox.Text = "CANINA" : f.RacaComboBox.Text = "SRD"
                        Clicar(f, "btnGravar")
                        f.Close()
                    End Sub)
        ' Owner codes rather than names are compared, to prove the second animal went under the
        ' same client row and not under a new client with the same name.
        Assert.Equal(DonoDe("LUNA MESMA"), DonoDe("SOL MESMA"))
        Assert.Equal("CAIO OUTRO", Banco.Valor("SELECT NomeCompleto FROM clientes WHERE Codigo_Proprietario = @p0", DonoDe("ZECA OUTRO")))
    End Sub

    <Fact>
    Public Sub EditaGravaNavegaEntreOsAnimaisETrocaODono()
        ' Three animals of one owner let navigation go forward twice and back once. The extra
        ' owner is the target of the owner change at the end.
        Dim eva As String = Dono("EVA EDITA")
        Animal(eva, "ALFA EDITA") : Animal(eva, "BETA EDITA") : Animal(eva, "GAMA EDITA")
        Dono("FABIO NOVODONO")
        NaTela(Sub()
                        Dim f As FormAnimaisCadastro = AbrirFicha("ALFA EDITA")
                        f.PesoTextBox.Text = "12"
                        Clicar(f, "btnGravar")
                        ' The suffix "(1:3)" marks position 1 of the owner's 3 animals. Navigation
                        ' then walks them in the order ALFA, BETA, GAMA.
                        Assert.Equal("ALFA EDITA (1:3)", f.AnimaisTextBox.Text)
                        Clicar(f, "btnProximo")
                        Assert.Equal("BETA EDITA", f.NomeAnimalTextBox.Text)
                        Clicar(f, "btnProximo")
                        Assert.Equal("GAMA EDITA", f.NomeAnimalTextBox.Text)
                        Clicar(f, "btnAnterior")
                        Assert.Equal("BETA EDITA", f.NomeAnimalTextBox.Text)
                        ' The grid is clicked, then a right mouse-down is raised at (5, 5), and
                        ' the first animal is loaded again. Its weight of 12 shows that the
                        ' earlier save is read back.
                        Clicar(f.DataGridView1)
                        Disparar(f.DataGridView1, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
                        Assert.Equal("ALFA EDITA", f.NomeAnimalTextBox.Text)
                        Assert.Equal("12", f.PesoTextBox.Text)
                        ' The Yes for the question raised by the owner-change menu is queued
                        ' first, then the search response, both before the menu click.
                        Tela.ResponderMensagem(DialogResult.Yes)
                        EscolherProprietario("FABIO NOVODONO")
                        f.AlterarProprietárioToolStripMenuItem.PerformClick()
                        Assert.Equal("FABIO NOVODONO", f.NomeCompletoTextBox.Text)
                        f.Close()
                    End Sub)
        ' After the owner change, the animal's owner code leads to the new client's name. The
        ' weight typed at the start is still the stored one.
        Assert.Equal("12", Banco.Valor("SELECT Peso FROM animais WHERE NomeAnimal = 'ALFA EDITA'"))
        Assert.Equal("FABIO NOVODONO", Banco.Valor("SELECT NomeCompleto FROM clientes WHERE Codigo_Proprietario = @p0", DonoDe("ALFA EDITA")))
    End Sub

    <Fact>
    Public Sub IdadeEDataDeNascimentoSuperficieCorporalEspecieEntaoRaca()
        Animal(Dono("GIL IDADE"), "NINA IDADE")
        NaTela(Sub()
                        Dim f As FormAnimaisCadastro = AbrirFicha("NINA IDADE")
                        ' The unit is set before the age is typed. OnLeave is raised by hand
                        ' because setting Text does not move the focus. Leaving the box turns the
                        ' age into a birth date.
                        f.cmbAnos.Text = "anos"
                        f.txtIdade.Text = "2"
                        Disparar(f.txtIdade, "OnLeave", EventArgs.Empty)
                        ' Two years count as 730 days here. The birth date is today minus 730
                        ' days, and the age box is rewritten with one decimal as "2,0".
                        Dim nascimento As Date = Today.AddDays(-730)
                        Assert.Equal(nascimento.Day.ToString, f.NascDiaTextBox.Text)
                        Assert.Equal(nascimento.Month.ToString, f.NascMesTextBox.Text)
                        Assert.Equal(nascimento.Year.ToString, f.NascAnoTextBox.Text)
                        Assert.Equal("2,0", f.txtIdade.Text)
                        f.cmbAnos.Text = "meses"
                        ' Changing only the unit recomputes the age from the same birth date, with
                        ' no Leave event. 730 days give "24,3", which matches 730 / 30 ≈ 24.33 at
                        ' one decimal.
                        Assert.Equal("24,3", f.txtIdade.Text)
                        f.EspecieComboBox.Text = "FELINA"
                        ' After the species changes, the race list holds only that species' races.
                        ' They are read from the "Text" column of the bound rows, in list order.
                        Assert.Equal({"PERSA", "SIAMÊS", "SRD"}, f.RacaComboBox.Items.Cast(Of DataRowView).Select(Function(r) r("Text").ToString).ToArray())
                        f.PesoTextBox.Text = "4"
                        ' Typing the weight updates the body-surface box by itself. Only the
                        ' leading "0,25" is checked, so further decimals do not affect the result.
                        Assert.StartsWith("0,25", f.SuperficieCorporeaTextBox.Text)
                        f.Close()
                    End Sub)
    End Sub

    <Fact>
    Public Sub AnamneseComOAuxiliarERegistroDoAtendimentoDoDia()
        Animal(Dono("HELO ANAMNESE"), "PITOCO ANAMNESE")
        NaTela(Sub()
                        Dim f As FormAnimaisCadastro = AbrirFicha("PITOCO ANAMNESE")
                        ' The helper's output goes into the clinical report as today's short date,
                        ' the complaint, a line break and "Temperatura:" with the fever value.
                        Tela.Responder(Sub(x)
                                           Dim aux As FormAuxAnamnese = CType(x, FormAuxAnamnese)
                                           aux.QueixaTextBox.Text = "TOSSE"
                                           aux.FebreCheckBox.Checked = True
                                           aux.FebreTextBox.Text = "39,5"
                                           aux.btnOk.PerformClick()
                                       End Sub)
                        Clicar(f, "btnAuxAnam")
                        Assert.Contains(Today.ToShortDateString & ". TOSSE" & vbNewLine & "Temperatura:39,5", f.RelatorioClinicoTextBox.Text)
                        ' Leaving the report records the day's visit. The later note and Leave
                        ' must not add a second row, which the count of 1 below confirms.
                        Disparar(f.RelatorioClinicoTextBox, "OnLeave", EventArgs.Empty)
                        'Um atendimento por dia: a nota seguinte, com a data da ficha, não grava outro
                        Disparar(f.RelatorioClinicoTextBox, "OnDoubleClick", EventArgs.Empty)
                        f.RelatorioClinicoTextBox.AppendText(" CONSULTA DE ROTINA")
                        Disparar(f.RelatorioClinicoTextBox, "OnLeave", EventArgs.Empty)
                        f.Close()
                    End Sub)
        Dim visitas As DataTable = Banco.Consulta("SELECT Data, Atendimento FROM atendimentos WHERE Codigo_Animal = @p0", CodigoAnimal("PITOCO ANAMNESE"))
        Assert.Equal(1, visitas.Rows.Count)
        ' The visit is stored under today's date as yyyyMMdd. Its text starts after the date
        ' prefix and keeps the space before "TOSSE".
        Assert.Equal(Today.ToString("yyyyMMdd"), visitas.Rows(0)("Data"))
        Assert.StartsWith(" TOSSE" & vbNewLine & "Temperatura:39,5", visitas.Rows(0)("Atendimento"))
    End Sub

    <Fact>
    Public Sub VacinasCalendarioHistoricoCarteiraEPartidaDaAntirrabica()
        Animal(Dono("IRIS VACINA"), "BOLT VACINA")
        NaTela(Sub()
                        Dim f As FormAnimaisCadastro = AbrirFicha("BOLT VACINA")
                        Tela.Responder(Sub(x)
                                           ' The calendar dialog's date returns to the
                                           ' next-vaccine box as dd/MM/yyyy, so 12 March 2031
                                           ' shows as "12/03/2031".
                                           CType(x, FormRetornaData).MonthCalendar1.SetDate(New Date(2031, 3, 12))
                                           Clicar(x, "btnOk")
                                       End Sub)
                        Clicar(f, "btnCalendario1")
                        Assert.Equal("12/03/2031", f.DataDaProximaVacina1TextBox.Text)
                        Tela.Responder(Sub(x)
                                           CType(x, FormVacAplic).TextBoxVacinaAplicada.Text = "V10"
                                           Clicar(x, "ButtonOk")
                                       End Sub)
                        ' Adding an applied vaccine fills the grid's first row with its name and
                        ' today's short date. Editing that same row then replaces V10 with V8.
                        Clicar(f, "ButtonVacAdicionar")
                        Assert.Equal("V10", f.DataGridViewRelatVac.Rows(0).Cells("VacinaAplicada").Value)
                        Assert.Equal(Today.ToShortDateString, f.DataGridViewRelatVac.Rows(0).Cells("Data").Value)
                        Tela.Responder(Sub(x)
                                           CType(x, FormVacAplic).TextBoxVacinaAplicada.Text = "V8"
                                           Clicar(x, "ButtonOk")
                                       End Sub)
                        Clicar(f, "ButtonVacAplicEditar")
                        Assert.Equal("V8", f.DataGridViewRelatVac.Rows(0).Cells("VacinaAplicada").Value)
                        ' Deletion goes through the edit dialog's own button plus a Yes
                        ' confirmation. Afterwards the animal has no rows in vacinasaplicadas.
                        Tela.Responder(Sub(x) Clicar(x, "ButtonExcluir"))
                        Tela.ResponderMensagem(DialogResult.Yes)
                        Clicar(f, "ButtonVacAplicEditar")
                        Assert.Equal(0L, CLng(Banco.Valor("SELECT COUNT(*) FROM vacinasaplicadas WHERE Codigo_Animal = @p0", CodigoAnimal("BOLT VACINA"))))
                        'As janelas da impressão do Mono variam com a máquina; a página é desenhada numa imagem
                        Tela.FecharModais(Sub() f.PreencherToolStripMenuItem.PerformClick())
                        ' The card page is checked pixel by pixel. At least one pixel in columns
                        ' 40 to 139 of row 80 must have red below 128, meaning dark ink where the
                        ' animal's name is drawn.
                        Dim imagem As Drawing.Bitmap = Carteira(f)
                        Assert.True(Enumerable.Range(40, 100).Any(Function(x) imagem.GetPixel(x, 80).R < 128), "nome do animal em 40, 73")
                        ' Two text prompts are answered in order, the laboratory first and then
                        ' the lot, before the rabies menu item is clicked.
                        Tela.ResponderTexto("LAB EXEMPLO")
                        Tela.ResponderTexto("123/24")
                        f.PartidaVacRaivaToolStripMenuItem.PerformClick()
                        f.Close()
                    End Sub)
        Dim arquivo As String = IO.Path.Combine(NorroRio.My.MyProject.Application.Info.DirectoryPath, "Arquivos", "SVT", "Lab_Part.svt")
        ' The file holds the two answers joined by CRLF, in the order they were asked.
        Assert.Equal("LAB EXEMPLO" & vbCrLf & "123/24", IO.File.ReadAllText(arquivo))
    End Sub

    <Fact>
    Public Sub FinanceiroCreditoDividaELivroCaixaDoProprietario()
        Animal(Dono("JOAO CAIXA"), "DUDA CAIXA")
        NaTela(Sub()
                        Dim f As FormAnimaisCadastro = AbrirFicha("DUDA CAIXA")
                        ' The finance tab is selected first. Checking Devedor must then make the
                        ' debt box visible.
                        f.TabControlanimais.SelectedTab = f.TabPage5
                        f.DevedorCheckBox.Checked = True
                        Assert.True(f.SaldoDevedorTextBox.Visible)
                        f.SaldoDevedorTextBox.Text = "50,00"
                        f.DataDividaTextBox.Text = Today.ToShortDateString
                        f.CreditoTextBox.Text = "100,00"
                        f.FormaPagComboBox.Text = "DINHEIRO"
                        f.DataAlteracaoTextBox.Text = Today.ToShortDateString
                        ' Saving with a credit asks for a description, answered "CONSULTA". It
                        ' must appear once in the Referente column, with a positive Id.
                        Tela.ResponderTexto("CONSULTA")
                        Clicar(f, "btnGravar")
                        Assert.Equal(1, f.DataGridViewRelatFinanc.Rows.Cast(Of DataGridViewRow).Count(Function(r) "CONSULTA".Equals(r.Cells("Referente").Value)))
                        Assert.True(CInt(f.DataGridViewRelatFinanc.Rows(0).Cells("Id").Value) > 0)
                        ' A second save on the same data must not book the credit again. The
                        ' reopened grid holds one entry (RowCount minus the grid's blank new row),
                        ' and livrocaixa has one row.
                        Clicar(f, "btnGravar")
                        f.Close()
                        f = AbrirFicha("DUDA CAIXA")
                        Assert.True(f.DevedorCheckBox.Checked)
                        Assert.Equal("50,00", f.SaldoDevedorTextBox.Text)
                        Assert.Equal("100,00", f.CreditoTextBox.Text)
                        Assert.Equal(1, f.DataGridViewRelatFinanc.RowCount - 1)
                        ' Unchecking Devedor asks for confirmation, answered Yes in advance, and
                        ' resets the balance text to "0,00".
                        Tela.ResponderMensagem(DialogResult.Yes)
                        f.DevedorCheckBox.Checked = False
                        Assert.Equal("0,00", f.SaldoDevedorTextBox.Text)
                        f.Close()
                    End Sub)
        Dim caixa As DataTable = Banco.Consulta("SELECT Entrada, Haver, FormaDePgto FROM livrocaixa WHERE Codigo_Proprietario = @p0", DonoDe("DUDA CAIXA"))
        Assert.Equal(1, caixa.Rows.Count)
        ' The cash-book row carries the credit as Entrada and the debt as Haver, both kept as the
        ' comma-decimal text typed in the form.
        Assert.Equal("100,00", caixa.Rows(0)("Entrada"))
        Assert.Equal("50,00", caixa.Rows(0)("Haver"))
    End Sub

    <Fact>
    Public Sub CpfErradoRecusadoCertoAceitoECepPreencheOEndereco()
        Animal(Dono("KIKA CEP"), "FOFO CEP")
        NaTela(Sub()
                        Dim f As FormAnimaisCadastro = AbrirFicha("FOFO CEP")
                        Dim vistas As Integer = Tela.Mensagens.Count
                        ' The two CPFs differ only in the last check digit. Validating is raised
                        ' by hand: the wrong number must add exactly "CPF Inválido", and the right
                        ' one must add no message.
                        f.CPFTextBox.Text = "529.982.247-24"
                        Disparar(f.CPFTextBox, "OnValidating", New ComponentModel.CancelEventArgs)
                        Assert.Equal({"CPF Inválido"}, Tela.Mensagens.Skip(vistas))
                        f.CPFTextBox.Text = "529.982.247-25"
                        Disparar(f.CPFTextBox, "OnValidating", New ComponentModel.CancelEventArgs)
                        Assert.Equal(vistas + 1, Tela.Mensagens.Count)
                        Tela.Responder(Sub(x)
                                           ' The postal-code dialog is answered by typing a code,
                                           ' searching and confirming. The form then fills street
                                           ' and district and rewrites the code as "00.001-000".
                                           Achar(Of TextBox)(x, "txtCep").Text = "00001-000"
                                           Clicar(x, "btnLocalizar")
                                           Clicar(x, "btnOk")
                                       End Sub)
                        Clicar(f, "btncep")
                        Assert.Equal("RUA DAS FLORES", f.EnderecoTextBox.Text)
                        Assert.Equal("JARDIM PRIMAVERA", f.BairroTextBox.Text)
                        Assert.Equal("00.001-000", f.cepTextBox.Text)
                        f.Close()
                    End Sub)
    End Sub

    <Fact>
    Public Sub DemonstrativoRecusaO51oProprietarioEO101oAnimal()
        Dim donoCheio As String = Dono("LUCA LIMITE")
        Animal(donoCheio, "PRIMEIRO LIMITE")
        ' NoLimiteDoDemo is nested so the form actions run inside both: 100 animals for an owner
        ' already present and 50 clients. These match the 101st animal and 51st owner that the
        ' test name says are refused.
        NoLimiteDoDemo("animais", 100, {"Codigo_Proprietario", donoCheio, "NomeAnimal", "ENCHE LIMITE"}, Sub()
            NoLimiteDoDemo("clientes", 50, {"NomeCompleto", "ENCHE LIMITE"}, Sub()
                NaTela(Sub()
                           Dim vistas As Integer = Tela.Mensagens.Count
                           Dim lista As FormAnimaisListagemGeral = Listagem()
                           Clicar(lista, "btnAdicionarProprietario")
                           Assert.Contains("Atingido número máximo de registros permitidos", Tela.Mensagens.Skip(vistas))
                           ' After the refusal no cadastro opens, and the listing is still the
                           ' form found open.
                           Assert.Same(lista, Tela.Aberto(Of Form)())
                           Dim f As FormAnimaisCadastro = AbrirFicha("PRIMEIRO LIMITE")
                           vistas = Tela.Mensagens.Count
                           Clicar(f, "btnAdicionarMais")
                           Assert.Contains("Atingido número máximo de registros permitidos", Tela.Mensagens.Skip(vistas))
                           ' The refused "add more" keeps the current animal loaded.
                           Assert.Equal("PRIMEIRO LIMITE", f.NomeAnimalTextBox.Text)
                           vistas = Tela.Mensagens.Count
                           f.AdicionarToolStripMenuItem.PerformClick()
                           Assert.Contains("Atingido número máximo de registros permitidos", Tela.Mensagens.Skip(vistas))
                           f.Close()
                       End Sub)
            End Sub)
        End Sub)
    End Sub

    <Fact>
    Public Sub AdicionarMaisDaListagemGravaAVacinaNoNovoAnimalENaoNoListado()
        Animal(Dono("MARA MAIS"), "VELHO MAIS")
        NaTela(Sub()
                        Dim lista As FormAnimaisListagemGeral = Listagem()
                        ' The listing is filtered on field index 8 with the animal's name, and the
                        ' row is selected. "Add more" then opens the cadastro with that row's
                        ' owner already filled in.
                        lista.ToolStripComboBox1.SelectedIndex = 8
                        lista.ToolStripTextBox1.Text = "VELHO MAIS"
                        lista.FillToolStripButton.PerformClick()
                        Clicar(lista.DataGridView1)
                        Clicar(lista, "btnAdicionarMais")
                        Dim f As FormAnimaisCadastro = Tela.Aberto(Of FormAnimaisCadastro)()
                        Assert.Equal("MARA MAIS", f.NomeCompletoTextBox.Text)
                        f.NomeAnimalTextBox.Text = "NOVO MAIS"
                        f.EspecieComboBox.Text = "CANINA" : f.RacaComboBox.Text = "SRD"
                        ' The vaccine dialog is confirmed as it opens, before any btnGravar. The
                        ' checks below show that the vaccine went to the new animal, not to the
                        ' one selected in the listing, which has the same owner.
                        Tela.Responder(Sub(x) Clicar(x, "ButtonOk"))
                        Clicar(f, "ButtonVacAdicionar")
                        f.Close()
                    End Sub)
        ' Equal owner codes show that "add more" kept the listed animal's owner for the new one.
        Assert.Equal(DonoDe("VELHO MAIS"), DonoDe("NOVO MAIS"))
        Assert.Equal(0L, CLng(Banco.Valor("SELECT COUNT(*) FROM vacinasaplicadas WHERE Codigo_Animal = @p0", CodigoAnimal("VELHO MAIS"))))
        Assert.Equal(1L, CLng(Banco.Valor("SELECT COUNT(*) FROM vacinasaplicadas WHERE Codigo_Animal = @p0", CodigoAnimal("NOVO MAIS"))))
    End Sub
End Class
