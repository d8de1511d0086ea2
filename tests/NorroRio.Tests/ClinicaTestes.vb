Imports System.IO
Imports NorroRio

''' <summary>As ferramentas da clínica: receitas, consultas, castrações, doses, dieta, relatórios,
''' honorários, medicamentos, convênios e estudos, a partir da aba Clínica da janela principal.</summary>
Public Class ClinicaTestes

    ''' <summary>Um proprietário e o seu animal (10 kg, V10 marcada para daqui a 5 dias), gravados no banco.</summary>
    Private Shared Function NovoAnimal(nome As String) As String
        ' The next-vaccine date is stored as yyyyMMdd five days ahead, inside the 30-day window
        ' that FichaPelaAgenda lists. Animal's return value is the code the database checks use.
        Return Animal(Dono("Dono de " & nome, "Fone", "(00) 5555-0000"), nome, "Peso", "10", "ProximaVacina1", "V10", "DataDaProximaVacina1", Today.AddDays(5).ToString("yyyyMMdd"))
    End Function

    ''' <summary>Um medicamento de 10 mg/kg, comprimido de 50, cada 12 horas durante 7 dias.</summary>
    Private Shared Function NovoMedicamento(nome As String, Optional uso As String = "Oral", Optional contem As String = "50", Optional unidadeEm As String = "mg/comprimido") As String
        ' The fixed columns give the rule that the dose tests trace: 10 mg per kg, tablets holding
        ' UNIDADE_CONTEM of UNIDADE_EM, every 12 hours. PERIODO and DOSEAPRES are the texts shown
        ' by the topical case.
        Banco.Executa("INSERT INTO medicamentos (id_assinante, NOME, USO, DOSEVALOR, DOSEEM, APRESENTAC, UNIDADE_CONTEM, UNIDADE_EM, ADMINISTRAR_CADA, MEDIDA_TEMPO, PERIODO, DOSEAPRES, LINHA) " &
                      "VALUES (@p0, @p1, @p2, '10', 'mg/kg', 'comprimido', @p3, @p4, '12', 'horas', 'durante 7 dias', 'Aplicar fina camada', 'Veter.')",
                      ModuleVG.Id_do_Assinante, nome, uso, contem, unidadeEm)
        ' The new code is read as the largest Codigo_Medicamento, so this relies on the insert
        ' just made holding the highest code.
        Return Banco.Valor("SELECT MAX(Codigo_Medicamento) FROM medicamentos").ToString
    End Function

    Private Shared Sub AbaClinica()
        Tela.Principal.PgArquivo.SelectedTab = Tela.Principal.TabClinica
    End Sub

    ''' <summary>A ficha do animal, aberta da aba Clínica pela agenda de vacinas (a V10 dele está marcada).</summary>
    Private Shared Function FichaPelaAgenda(nome As String) As FormAnimaisCadastro
        AbaClinica()
        Tela.Principal.btnAgendaVacinas.PerformClick()
        Dim agenda As FormAnimaisListagemVacinas = Tela.Aberto(Of FormAnimaisListagemVacinas)()
        'A agenda pode guardar o período de um relatório anterior
        agenda.DataInicial.Value = Today
        ' The window from today to 30 days ahead covers the vaccine date that NovoAnimal stores 5
        ' days ahead.
        agenda.DataFinal.Value = Today.AddDays(30)
        agenda.btnListar.PerformClick()
        ' The row is found by the animal name in column 2. If the name is absent, IndexOf gives
        ' -1, Rows(-1) throws, and the test fails here.
        agenda.DataGridView1.CurrentCell = agenda.DataGridView1.Rows(Linhas(agenda.DataGridView1, 2).IndexOf(nome)).Cells(0)
        agenda.btnEditar.PerformClick()
        ' The agenda is closed after Editar, and the ficha it opened stays open on its own to be
        ' returned.
        agenda.Close()
        Assert.Equal(nome, Tela.Aberto(Of FormAnimaisCadastro)().NomeAnimalTextBox.Text)
        Return Tela.Aberto(Of FormAnimaisCadastro)()
    End Function

    <Fact>
    Public Sub ReceitaRapidaDaFichaCalculaSalvaEditaImprimeELista()
        ' Unico makes each name unique, so lookups by name match one row even when earlier runs
        ' left data behind.
        Dim nome As String = "Rex" & Unico()
        Dim animal As String = NovoAnimal(nome)
        Dim remedio As String = "Amoxi" & Unico()
        NovoMedicamento(remedio)
        NaTela(Sub()
                          Dim ficha As FormAnimaisCadastro = FichaPelaAgenda(nome)
                          ficha.ToolStripMenuItem6.PerformClick()
                          Dim rapida As FormRecRapida = Tela.Aberto(Of FormRecRapida)()
                          ' The quick prescription starts from the animal's stored weight of 10
                          ' kg.
                          Assert.Equal("10", rapida.PesoTextBox.Text)
                          rapida.TextSelecMed.Text = remedio
                          rapida.btnSeleciona.PerformClick()
                          ' Taking all and finishing builds the text: 10 mg/kg × 10 kg = 100 mg,
                          ' and 100 mg / 50 mg per tablet = 2, hence "Dê 2".
                          rapida.btnTodos.PerformClick()
                          rapida.btnOkFinalizar.PerformClick()
                          Dim receita As FormreceitasCadastro = Tela.Aberto(Of FormreceitasCadastro)()
                          Assert.Contains(nome, receita.LabelAnimal.Text)
                          Assert.Contains("(Vet) " & remedio, receita.ReceitaTextBox.Text)
                          Assert.Contains("Dê 2", receita.ReceitaTextBox.Text)
                          Assert.Contains("comprimidos cada 12 horas durante 7 dias.", receita.ReceitaTextBox.Text)
                          receita.ReceitaTextBox.Text &= vbCrLf & "Retorno em 7 dias."
                          receita.btnSalvar.PerformClick()
                          ' Messages are cleared just before printing, so the "Arquivo já aberto"
                          ' check can only match what printing raised.
                          Tela.Mensagens.Clear()
                          receita.btnImprimir.PerformClick()
                          Assert.Contains(Tela.Mensagens, Function(m) m.StartsWith("Arquivo já aberto"))
                          receita.Close()
                          'As receitas gravadas, pela listagem da receita rápida
                          ficha.ToolStripMenuItem6.PerformClick()
                          Dim outra As FormRecRapida = Tela.Aberto(Of FormRecRapida)()
                          Clicar(outra, "btnListagem")
                          Dim lista As FormReceitaListagem = Tela.Aberto(Of FormReceitaListagem)()
                          Assert.Contains("Geral", Linhas(lista.DataGridView1, 0))
                          lista.Close()
                          outra.Close()
                          ficha.Close()
                      End Sub)
        ' The saved text is read back by name "Geral" and subscriber. relat_receitas must hold
        ' exactly one row for the animal, so saving and printing do not add more.
        Assert.Contains("Retorno em 7 dias.", Banco.Valor("SELECT Receita FROM receitas WHERE Nome = 'Geral' AND id_assinante = @p0", ModuleVG.Id_do_Assinante).ToString)
        Assert.Equal(1L, CLng(Banco.Valor("SELECT COUNT(*) FROM relat_receitas WHERE Codigo_Animal = @p0", animal)))
        Dim rtf As String = Impresso("Receita.rtf")
        ' The printed file's first byte is "{", which opens an RTF document. Accented letters are
        ' written as RTF escapes, so the clinic name is matched in escaped form.
        Assert.Equal(AscW("{"), File.ReadAllBytes(Path.Combine(PastaImpressos, "Receita.rtf"))(0))
        Assert.Contains("Cl\'ednica Exemplo", rtf)
        Assert.Contains("Animal: " & nome, rtf)
        ' The text ends with the added line, an empty paragraph and today's short date, followed
        ' by the closing brace.
        Assert.Contains("\par Retorno em 7 dias.\par \par " & Today.ToShortDateString & "}", rtf)
    End Sub

    <Fact>
    Public Sub ReceitaRapidaComPesoDigitadoComPontoDaADoseDessePeso()
        Dim nome As String = "Bob" & Unico()
        NovoAnimal(nome)
        Dim remedio As String = "Cefa" & Unico()
        NovoMedicamento(remedio, contem:="25")
        NaTela(Sub()
                          Dim ficha As FormAnimaisCadastro = FichaPelaAgenda(nome)
                          ficha.ToolStripMenuItem6.PerformClick()
                          Dim rapida As FormRecRapida = Tela.Aberto(Of FormRecRapida)()
                          ' The weight is typed with a dot: 10 mg/kg × 2.5 kg = 25 mg, and 25 / 25
                          ' mg per tablet = 1. "Dê 1" therefore shows the dot was read as a
                          ' decimal point; read as 25 kg, the result would be 10.
                          rapida.PesoTextBox.Text = "2.5"
                          rapida.TextSelecMed.Text = remedio
                          rapida.btnSeleciona.PerformClick()
                          rapida.btnTodos.PerformClick()
                          rapida.btnOkFinalizar.PerformClick()
                          Dim receita As FormreceitasCadastro = Tela.Aberto(Of FormreceitasCadastro)()
                          Assert.Contains("Dê 1 comprimidos cada 12 horas", receita.ReceitaTextBox.Text)
                          receita.Close()
                          ficha.Close()
                      End Sub)
    End Sub

    <Fact>
    Public Sub ReceitaNovaDaFichaGravaUmaVezAlteraEPelaListagemEditaEExclui()
        Dim nome As String = "Mel" & Unico()
        Dim animal As String = NovoAnimal(nome)
        NaTela(Sub()
                          Dim ficha As FormAnimaisCadastro = FichaPelaAgenda(nome)
                          Clicar(ficha, "btnReceituario")
                          Dim receita As FormreceitasCadastro = Tela.Aberto(Of FormreceitasCadastro)()
                          Assert.Equal(nome, receita.NomeTextBox.Text)
                          receita.ReceitaTextBox.Text = "Uso oral: repouso."
                          ' Two saves on the same window must leave a single receitas row holding
                          ' the latest text, which Single enforces.
                          receita.btnSalvar.PerformClick()
                          receita.ReceitaTextBox.Text = "Uso oral: repouso e dieta."
                          receita.btnSalvar.PerformClick()
                          receita.Close()
                          Assert.Equal("Uso oral: repouso e dieta.", Banco.Consulta("SELECT Receita FROM receitas WHERE Nome = @p0", nome).Rows.Cast(Of DataRow).Single()(0))
                          ' The listing is built directly with the animal code. The name filter
                          ' then leaves just this prescription to select.
                          Dim lista As New FormReceitaListagem(animal)
                          lista.Show()
                          lista.ToolStripTextBox1.Text = nome
                          lista.FillToolStripButton.PerformClick()
                          Clicar(lista.DataGridView1)
                          ' The edit dialog appends text and saves, and the database then holds
                          ' the appended text.
                          Tela.Responder(Sub(f)
                                             Dim edicao As FormreceitasCadastro = CType(f, FormreceitasCadastro)
                                             Assert.Contains(nome, edicao.LabelAnimal.Text)
                                             edicao.ReceitaTextBox.Text &= " Retorno em 10 dias."
                                             edicao.btnSalvar.PerformClick()
                                             f.Close()
                                         End Sub)
                          lista.btnEditar.PerformClick()
                          Assert.Equal("Uso oral: repouso e dieta. Retorno em 10 dias.", Banco.Valor("SELECT Receita FROM receitas WHERE Nome = @p0", nome))
                          Clicar(lista.DataGridView1)
                          ' After a queued Yes, Excluir empties column 0 of the filtered listing.
                          Tela.ResponderMensagem(DialogResult.Yes)
                          lista.btnExcluir.PerformClick()
                          Assert.Empty(Linhas(lista.DataGridView1, 0))
                          lista.Close()
                          ficha.Close()
                      End Sub)
    End Sub

    <Fact>
    Public Sub ReceituarioDaJanelaPrincipalListaOPeriodoEExportaParaExcel()
        Dim nome As String = "Bob" & Unico()
        Dim animal As String = NovoAnimal(nome)
        Dim remedio As String = "Dipi" & Unico()
        Dim medicamento As String = NovoMedicamento(remedio)
        ' A relat_receitas row for today is inserted directly. The main window's period report
        ' then shows the animal in column 2 and the medicine in column 3.
        Banco.Executa("INSERT INTO relat_receitas (Codigo_Medicamento, id_assinante, Codigo_Animal, Data) VALUES (@p0, @p1, @p2, @p3)", medicamento, ModuleVG.Id_do_Assinante, animal, Today.ToString("yyyyMMdd"))
        ' The start time is taken one second early, so a file written within the same second still
        ' counts as new.
        Dim antes As DateTime = Now.AddSeconds(-1)
        NaTela(Sub()
                          AbaClinica()
                          Tela.Principal.btnReceituario.PerformClick()
                          Dim relatorio As FormReceitasRelatorio = Tela.Aberto(Of FormReceitasRelatorio)()
                          Assert.Contains(nome, Linhas(relatorio.DataGridView1, 2))
                          Assert.Contains(remedio, Linhas(relatorio.DataGridView1, 3))
                          relatorio.btnExcel.PerformClick()
                          relatorio.Close()
                      End Sub)
        ' The spreadsheet is the last of Planilhas. A write time after antes shows it came from
        ' this run, and its content must hold the medicine name.
        Dim planilha As String = Planilhas.Last
        Assert.True(File.GetLastWriteTime(planilha) >= antes)
        Assert.Contains(remedio, Impresso(planilha))
    End Sub

    <Fact>
    Public Sub MedicamentosComEspecialidadeAdicionaPesquisaEditaExclui()
        Dim especialidade As String = "Antibiótico " & Unico()
        Dim remedio As String = "Cefa" & Unico()
        NaTela(Sub()
                          AbaClinica()
                          Tela.Principal.btnMedicamentos.PerformClick()
                          Dim lista As FormmedicamentosListagem = Tela.Aberto(Of FormmedicamentosListagem)()
                          Clicar(lista, "BtnEspFarm")
                          Dim especialidades As FormEspFarmListagem = Tela.Aberto(Of FormEspFarmListagem)()
                          ' The specialty is created with a trailing "x" and then renamed through
                          ' Editar. The filtered list ends with the single corrected name, which
                          ' shows the edit took effect.
                          Tela.Responder(Sub(f)
                                             CType(f, FormEspFarmCadastro).DescritivoTextBox.Text = especialidade & "x"
                                             CType(f, FormEspFarmCadastro).btnOK.PerformClick()
                                             f.Close()
                                         End Sub)
                          especialidades.btnAdicionar.PerformClick()
                          especialidades.ToolStripTextBox1.Text = especialidade
                          especialidades.FillToolStripButton.PerformClick()
                          Tela.Responder(Sub(f)
                                             Assert.Equal(especialidade & "x", CType(f, FormEspFarmCadastro).DescritivoTextBox.Text)
                                             CType(f, FormEspFarmCadastro).DescritivoTextBox.Text = especialidade
                                             CType(f, FormEspFarmCadastro).btnOK.PerformClick()
                                             f.Close()
                                         End Sub)
                          Clicar(especialidades.DataGridView1)
                          especialidades.btnEditar.PerformClick()
                          Assert.Equal(New List(Of String) From {especialidade}, Linhas(especialidades.DataGridView1, 0))
                          especialidades.Close()

                          Tela.Responder(Sub(f)
                                             Dim cadastro As FormmedicamentosCadastro = CType(f, FormmedicamentosCadastro)
                                             cadastro.NOMETextBox.Text = remedio
                                             ' The specialty is picked by exact text, so the combo
                                             ' must already list the one just created.
                                             cadastro.ESPFARMComboBox.SelectedIndex = cadastro.ESPFARMComboBox.FindStringExact(especialidade)
                                             cadastro.USOComboBox.Text = "Oral"
                                             cadastro.DOSEVALORTextBox.Text = "10"
                                             cadastro.UNIDADE_CONTEMTextBox.Text = "50"
                                             cadastro.btnOK.PerformClick()
                                             f.Close()
                                         End Sub)
                          Clicar(lista, "btnAdicionar")
                          lista.ToolStripTextBoxNome.Text = remedio
                          lista.FillToolStripButton.PerformClick()
                          ' Column 0 of the medicines listing shows the specialty, proving that
                          ' the link to it was saved.
                          Assert.Equal(New List(Of String) From {especialidade}, Linhas(lista.DataGridView1, 0))
                          Clicar(lista.DataGridView1)
                          Clicar(lista, "btnEditar")
                          Dim edicao As FormmedicamentosCadastro = Tela.Aberto(Of FormmedicamentosCadastro)()
                          Assert.Equal(remedio, edicao.NOMETextBox.Text)
                          Assert.Equal(especialidade, edicao.ESPFARMComboBox.Text)
                          edicao.PRINCATIVOTextBox.Text = "Cefalexina"
                          edicao.btnOK.PerformClick()
                          Assert.Equal("Cefalexina", Banco.Valor("SELECT PRINCATIVO FROM medicamentos WHERE NOME = @p0", remedio))
                          'Quem desiste da exclusão não recebe aviso de falha
                          Clicar(lista.DataGridView1)
                          Tela.ResponderMensagem(DialogResult.No)
                          Tela.Mensagens.Clear()
                          Clicar(lista, "btnExcluir")
                          ' Declining produces only the confirmation itself, one message in all,
                          ' and the row stays in the listing.
                          Assert.Equal(1, Tela.Mensagens.Count)
                          Assert.Single(Linhas(lista.DataGridView1, 0))
                          Tela.ResponderMensagem(DialogResult.Yes)
                          Clicar(lista, "btnExcluir")
                          Assert.Empty(Linhas(lista.DataGridView1, 0))
                          lista.Close()
                      End Sub)
        ' After the confirmed exclusion, no medicine with that name remains in the table.
        Assert.Equal(0L, CLng(Banco.Valor("SELECT COUNT(*) FROM medicamentos WHERE NOME = @p0", remedio)))
    End Sub

    <Fact>
    Public Sub ConveniosAdicionaPesquisaEditaExclui()
        Dim convenio As String = "Plano " & Unico()
        NaTela(Sub()
                          AbaClinica()
                          Tela.Principal.btnCovenios.PerformClick()
                          Dim lista As FormConveniosListagem = Tela.Aberto(Of FormConveniosListagem)()
                          Tela.Responder(Sub(f)
                                             CType(f, FormConveniosCadastro).ConvenioTextBox.Text = convenio
                                             CType(f, FormConveniosCadastro).TextBoxBeneficio.Text = "10% nas consultas"
                                             CType(f, FormConveniosCadastro).btnOK.PerformClick()
                                             f.Close()
                                         End Sub)
                          ' The dialog saves the agreement and its benefit, and the name filter
                          ' then finds exactly that one.
                          Clicar(lista, "btnAdicionar")
                          lista.ToolStripTextBox1.Text = convenio
                          lista.FillToolStripButton.PerformClick()
                          Assert.Equal(New List(Of String) From {convenio}, Linhas(lista.DataGridView1, 0))
                          Clicar(lista.DataGridView1)
                          Clicar(lista, "btnEditar")
                          Dim edicao As FormConveniosCadastro = Tela.Aberto(Of FormConveniosCadastro)()
                          ' Editing reopens the benefit saved on creation; the changed benefit is
                          ' saved with OK before the delete.
                          Assert.Equal("10% nas consultas", edicao.TextBoxBeneficio.Text)
                          edicao.TextBoxBeneficio.Text = "20% nas consultas"
                          edicao.btnOK.PerformClick()
                          Clicar(lista.DataGridView1)
                          Tela.ResponderMensagem(DialogResult.Yes)
                          Clicar(lista, "btnExcluir")
                          Assert.Empty(Linhas(lista.DataGridView1, 0))
                          lista.Close()
                      End Sub)
        ' The confirmed exclusion removes the row from convenios, not only from the grid.
        Assert.Equal(0L, CLng(Banco.Valor("SELECT COUNT(*) FROM convenios WHERE Convenio = @p0", convenio)))
    End Sub

    <Fact>
    Public Sub EstudosAdicionaPesquisaEditaExclui()
        Dim titulo As String = "Otite " & Unico()
        NaTela(Sub()
                          AbaClinica()
                          Tela.Principal.btnEstudos.PerformClick()
                          Dim lista As FormEstudosListagem = Tela.Aberto(Of FormEstudosListagem)()
                          Tela.Responder(Sub(f)
                                             ' Specialty, title and text are filled and saved. The
                                             ' title appears in column 1 of the listing.
                                             CType(f, FormEstudosCadastro).EspecialidadeComboBox.Text = "Dermato"
                                             CType(f, FormEstudosCadastro).TituloTextBox.Text = titulo
                                             CType(f, FormEstudosCadastro).EstudoRichTextBox.Text = "Limpeza do conduto."
                                             CType(f, FormEstudosCadastro).btnOK.PerformClick()
                                             f.Close()
                                         End Sub)
                          Clicar(lista, "btnAdicionar")
                          lista.ToolStripTextBox2.Text = titulo
                          lista.FillToolStripButton.PerformClick()
                          Assert.Equal(New List(Of String) From {titulo}, Linhas(lista.DataGridView1, 1))
                          Clicar(lista.DataGridView1)
                          Clicar(lista, "btnEditar")
                          Dim edicao As FormEstudosCadastro = Tela.Aberto(Of FormEstudosCadastro)()
                          ' The rich text is compared after Trim, so surrounding whitespace in the
                          ' box does not matter.
                          Assert.Equal("Limpeza do conduto.", edicao.EstudoRichTextBox.Text.Trim)
                          edicao.EstudoRichTextBox.Text = "Limpeza e antibiótico."
                          edicao.btnOK.PerformClick()
                          Clicar(lista.DataGridView1)
                          Tela.ResponderMensagem(DialogResult.Yes)
                          Clicar(lista, "btnExcluir")
                          Assert.Empty(Linhas(lista.DataGridView1, 1))
                          lista.Close()
                      End Sub)
        ' No study with that title remains after the confirmed exclusion.
        Assert.Equal(0L, CLng(Banco.Valor("SELECT COUNT(*) FROM estudos WHERE Titulo = @p0", titulo)))
    End Sub

    <Fact>
    Public Sub DosesDaJanelaPrincipalPelaRegraDaReceita()
        Dim remedio As String = "Meloxi" & Unico()
        NovoMedicamento(remedio)
        NaTela(Sub()
                          AbaClinica()
                          Tela.Principal.btnDoses.PerformClick()
                          Dim doses As FormCalcDose = Tela.Aberto(Of FormCalcDose)()
                          ' The dose window follows the prescription rule: 10 mg/kg × 10 kg = 100
                          ' mg over 50 mg tablets gives "Dê 2".
                          doses.MedicamentoComboBox.SelectedIndex = doses.MedicamentoComboBox.FindStringExact(remedio)
                          doses.PesoTextBox.Text = "10"
                          doses.btnCalcular.PerformClick()
                          Assert.Contains("(Vet) " & remedio, doses.DoseTextBox.Text)
                          Assert.Contains("Dê 2", doses.DoseTextBox.Text)
                          doses.Close()
                      End Sub)
    End Sub

    <Fact>
    Public Sub DoseSemPesoAvisaEUsoTopicoEGramasSeguemARegra()
        Dim topico As String = "Pomada" & Unico()
        Dim gramas As String = "Comp1g" & Unico()
        NovoMedicamento(topico, "Tópico")
        NovoMedicamento(gramas, "Oral", "1", "G")
        NaTela(Sub()
                          Dim doses As New FormCalcDose
                          doses.Show()
                          doses.MedicamentoComboBox.SelectedIndex = doses.MedicamentoComboBox.FindStringExact(topico)
                          Tela.Mensagens.Clear()
                          doses.btnCalcular.PerformClick()
                          ' With no weight typed, Calcular only warns and leaves the dose text
                          ' empty.
                          Assert.Contains(Tela.Mensagens, Function(m) m.StartsWith("Escolha o medicamento e informe o peso."))
                          Assert.Equal("", doses.DoseTextBox.Text)
                          doses.PesoTextBox.Text = "10"
                          ' The expected text shows DOSEAPRES and PERIODO joined with no space
                          ' between them.
                          doses.btnCalcular.PerformClick()
                          'Uso tópico: o texto da dose da apresentação, sem cálculo
                          Assert.Contains("Aplicar fina camadadurante 7 dias.", doses.DoseTextBox.Text)
                          'Dose em mg e comprimido de 1 G: 10 mg/kg × 10 kg / 1000 mg
                          doses.MedicamentoComboBox.SelectedIndex = doses.MedicamentoComboBox.FindStringExact(gramas)
                          ' The pattern accepts either a dot or a comma before the 1, so the check
                          ' holds whichever decimal separator the number is formatted with.
                          doses.btnCalcular.PerformClick()
                          Assert.Matches("Dê 0[.,]1 comprimidos", doses.DoseTextBox.Text)
                          doses.Close()
                      End Sub)
    End Sub

    <Fact>
    Public Sub DietaDaJanelaPrincipalDaEnergiaEOAlimentoPorDia()
        NaTela(Sub()
                          AbaClinica()
                          Tela.Principal.btnDieta.PerformClick()
                          Dim dieta As FormDietaEmag = Tela.Aberto(Of FormDietaEmag)()
                          dieta.PesoTextBox.Text = "10"
                          ' The food is chosen by exact name from the combo.
                          dieta.AlimentoComboBox.SelectedIndex = dieta.AlimentoComboBox.FindStringExact("Ração light cão")
                          dieta.btnCalcular.PerformClick()
                          '70 × 10^0,75 = 394 kcal; 0,90 × 0,75 × 4,4 = 2,97 kcal/g
                          Assert.Equal("394 kcal", dieta.EnergiaTextBox.Text)
                          ' Dividing the energy by the food's density: 393.6 kcal / 2.97 kcal/g ≈
                          ' 132.5, shown as 133 g.
                          Assert.Equal("133 g de Ração light cão", dieta.QuantidadeTextBox.Text)
                          'O gato recebe 80% da energia
                          dieta.EspecieComboBox.SelectedIndex = 1
                          dieta.btnCalcular.PerformClick()
                          ' 80% of 393.6 kcal is about 314.9, shown as "315 kcal".
                          Assert.Equal("315 kcal", dieta.EnergiaTextBox.Text)
                          dieta.Close()
                      End Sub)
    End Sub

    <Fact>
    Public Sub ConsultaMarcadaPelaFichaGravaComOProprietarioDoAnimal()
        Dim nome As String = "Tom" & Unico()
        Dim animal As String = NovoAnimal(nome)
        NaTela(Sub()
                          Dim ficha As FormAnimaisCadastro = FichaPelaAgenda(nome)
                          Clicar(ficha, "btnHoraMarcada")
                          Dim consulta As FormHoraMarcadaCad = Tela.Aberto(Of FormHoraMarcadaCad)()
                          Assert.Contains(nome, consulta.LabelAnimal.Text)
                          ' The vet combo comes filled in when the appointment window opens from
                          ' the ficha.
                          Assert.Equal("Veterinário Exemplo", consulta.VeterinarioComboBox.Text)
                          consulta.DataPicker.Value = Today.AddDays(1)
                          consulta.HorarioTextBox.Text = "14:30"
                          consulta.ProcedimentoTextBox.Text = "Consulta"
                          consulta.ValorTextBox.Text = "120,00"
                          consulta.DomicCheckBox.Checked = True
                          ' OK saves the appointment and disposes the window.
                          consulta.btnOK.PerformClick()
                          Assert.True(consulta.IsDisposed)
                          ficha.Close()
                      End Sub)
        Dim linha As DataRow = Banco.Consulta("SELECT h.Data, h.Horario, h.Veterinario, h.Valor, h.Pago, h.Domic, h.Codigo_Proprietario = a.Codigo_Proprietario " &
                                              "FROM clin_horarios h JOIN animais a ON a.Codigo_Animal = h.Codigo_Animal WHERE h.Codigo_Animal = @p0", animal).Rows(0)
        ' Pago is stored as "N" and Domic as "S" from the checkbox. The last column compares the
        ' appointment's owner with the animal's owner and must be 1. Integer values are widened to
        ' Long so the comparison holds for either integer type.
        Assert.Equal(New Object() {Today.AddDays(1).ToString("yyyyMMdd"), "14:30", "Veterinário Exemplo", "120,00", "N", "S", 1L}, linha.ItemArray.Select(Function(v) If(TypeOf v Is Integer, CLng(v), v)).ToArray)
    End Sub

    ''' <summary>O formulário está aberto; fecha-o (o próximo clique tem de abri-lo de novo).</summary>
    Private Shared Sub Abriu(Of T As Form)()
        ' Null after Close shows the window is gone, so the next button or menu has to open a new
        ' one rather than find the old one.
        Assert.NotNull(Tela.Aberto(Of T)())
        Tela.Aberto(Of T)().Close()
        Assert.Null(Tela.Aberto(Of T)())
    End Sub

    <Fact>
    Public Sub CastracaoRegistradaPelaFichaQueAbreTambemAsFerramentasDaClinica()
        Dim nome As String = "Nina" & Unico()
        Dim animal As String = NovoAnimal(nome)
        NaTela(Sub()
                          Dim ficha As FormAnimaisCadastro = FichaPelaAgenda(nome)
                          Clicar(ficha, "btnCastracoes")
                          Dim castracao As FormCastracoesCadastro = Tela.Aberto(Of FormCastracoesCadastro)()
                          castracao.DataPrevistaPicker.Value = Today.AddDays(10)
                          castracao.ObsTextBox.Text = "Jejum de 12 horas"
                          castracao.btnOK.PerformClick()
                          'Doses, dieta, relatórios e honorários, pelos botões e pelos menus da ficha
                          Clicar(ficha, "btnDoses") : Abriu(Of FormCalcDose)()
                          ' Each tool opens first by button and then by menu. Abriu closes it
                          ' between the two, so the menu must open it again by itself.
                          ficha.DosesToolStripMenuItem.PerformClick() : Abriu(Of FormCalcDose)()
                          Clicar(ficha, "btnDieta") : Abriu(Of FormDietaEmag)()
                          ficha.DietaToolStripMenuItem.PerformClick() : Abriu(Of FormDietaEmag)()
                          Clicar(ficha, "btnRelatorios") : Abriu(Of FormRelatorios)()
                          ficha.RelatóriosToolStripMenuItem.PerformClick() : Abriu(Of FormRelatorios)()
                          Clicar(ficha, "btnTabHonor") : Abriu(Of FormHonorariosListagem)()
                          ficha.TabelaDeHonoráriosToolStripMenuItem.PerformClick() : Abriu(Of FormHonorariosListagem)()
                          ficha.Close()
                      End Sub)
        Dim linha As DataRow = Banco.Consulta("SELECT DataPrevista, DataCastracao, DataCadastro, Obs FROM castracoes WHERE Codigo_Animal = @p0", animal).Rows(0)
        ' DataCastracao stays empty, and DataCadastro is the day of registration.
        Assert.Equal(New Object() {Today.AddDays(10).ToString("yyyyMMdd"), "", Today.ToString("yyyyMMdd"), "Jejum de 12 horas"}, linha.ItemArray)
    End Sub

    <Fact>
    Public Sub RelatoriosDoPeriodoVacinasNaTelaNoArquivoEReceitas()
        Dim nome As String = "Luna" & Unico()
        NovoAnimal(nome)
        NaTela(Sub()
                          AbaClinica()
                          Tela.Principal.btnRelatorios.PerformClick()
                          Dim relatorios As FormRelatorios = Tela.Aberto(Of FormRelatorios)()
                          ' The final date set here carries over to the vaccine listing and to the
                          ' prescriptions report's "até" box.
                          relatorios.DataFinal.Value = Today.AddDays(7)
                          relatorios.btnVacinasTela.PerformClick()
                          Dim vacinas As FormAnimaisListagemVacinas = Tela.Aberto(Of FormAnimaisListagemVacinas)()
                          Assert.Equal(Today.AddDays(7), vacinas.DataFinal.Value.Date)
                          Assert.Contains(nome, Linhas(vacinas.DataGridView1, 2))
                          vacinas.Close()
                          Tela.Mensagens.Clear()
                          ' Writing the vaccines to file raises the "Arquivo já aberto" message.
                          ' The file's content is checked after NaTela.
                          relatorios.btnVacinasArquivo.PerformClick()
                          Assert.Contains(Tela.Mensagens, Function(m) m.StartsWith("Arquivo já aberto"))
                          relatorios.btnReceitas.PerformClick()
                          Dim receitas As FormReceitasRelatorio = Tela.Aberto(Of FormReceitasRelatorio)()
                          Assert.Equal(Today.AddDays(7).ToShortDateString, receitas.ToolStripTextBoxAte.Text)
                          receitas.Close()
                          relatorios.Close()
                          'A agenda de vacinas também abre pelo botão e pelo menu
                          Tela.Principal.btnAgendaVacinas.PerformClick()
                          Tela.Aberto(Of FormAnimaisListagemVacinas)().Close()
                          Tela.Principal.ToolStripMenuItem3.PerformClick()
                          Assert.Contains(nome, Linhas(Tela.Aberto(Of FormAnimaisListagemVacinas)().DataGridView1, 2))
                          Tela.Aberto(Of FormAnimaisListagemVacinas)().Close()
                          'e abre a ficha do animal da linha
                          FichaPelaAgenda(nome).Close()
                      End Sub)
        Dim texto As String = Impresso("Listagemvacinas.txt")
        ' Each line of the text listing joins the animal name, the owner and "Fone:" with the
        ' phone that NovoAnimal stored.
        Assert.Contains(nome & ": Dono de " & nome & " Fone: (00) 5555-0000", texto)
    End Sub

    <Fact>
    Public Sub VacinasSemAnimaisNoPeriodoAvisam()
        NaTela(Sub()
                          Dim relatorios As New FormRelatorios
                          relatorios.Show()
                          ' A period in 2090 has no vaccines marked, so the report only warns and
                          ' no listing opens.
                          relatorios.DataInicial.Value = New Date(2090, 1, 1)
                          relatorios.DataFinal.Value = New Date(2090, 1, 31)
                          Tela.Mensagens.Clear()
                          relatorios.btnVacinasTela.PerformClick()
                          Assert.Contains(Tela.Mensagens, Function(m) m.StartsWith("Não há vacinas marcadas para o período"))
                          Assert.Null(Tela.Aberto(Of FormAnimaisListagemVacinas)())
                          relatorios.Close()
                      End Sub)
    End Sub

    <Fact>
    Public Sub TabelaDeHonorariosAdicionaEditaExcluiEAbrePelaContabilidade()
        Dim procedimento As String = "Cirurgia " & Unico()
        NaTela(Sub()
                          AbaClinica()
                          Tela.Principal.btnTabHonor.PerformClick()
                          Dim lista As FormHonorariosListagem = Tela.Aberto(Of FormHonorariosListagem)()
                          Tela.Responder(Sub(f)
                                             ' The category lands in column 0 and the value in
                                             ' column 2. Editing changes the value from 350,00 to
                                             ' 400,00.
                                             CType(f, FormHonorariosCadastro).CategoriaTextBox.Text = "2"
                                             CType(f, FormHonorariosCadastro).ProcedimentoTextBox.Text = procedimento
                                             CType(f, FormHonorariosCadastro).ValorTextBox.Text = "350,00"
                                             CType(f, FormHonorariosCadastro).btnOK.PerformClick()
                                             f.Close()
                                         End Sub)
                          lista.btnAdicionar.PerformClick()
                          lista.ToolStripTextBox1.Text = procedimento
                          lista.FillToolStripButton.PerformClick()
                          Tela.Responder(Sub(f)
                                             Assert.Equal("350,00", CType(f, FormHonorariosCadastro).ValorTextBox.Text)
                                             CType(f, FormHonorariosCadastro).ValorTextBox.Text = "400,00"
                                             CType(f, FormHonorariosCadastro).btnOK.PerformClick()
                                             f.Close()
                                         End Sub)
                          Clicar(lista.DataGridView1)
                          lista.btnEditar.PerformClick()
                          Assert.Equal(New List(Of String) From {"400,00"}, Linhas(lista.DataGridView1, 2))
                          Assert.Equal("2", Linhas(lista.DataGridView1, 0)(0))
                          Clicar(lista.DataGridView1)
                          Tela.ResponderMensagem(DialogResult.Yes)
                          lista.btnExcluir.PerformClick()
                          Assert.Empty(Linhas(lista.DataGridView1, 1))
                          lista.Close()
                          ' The same fee table also opens from the accounting tab's button.
                          Tela.Principal.PgArquivo.SelectedTab = Tela.Principal.TabPageContab
                          Tela.Principal.btnHonorarios.PerformClick()
                          Assert.NotNull(Tela.Aberto(Of FormHonorariosListagem)())
                          Tela.Aberto(Of FormHonorariosListagem)().Close()
                      End Sub)
        Assert.Equal(0L, CLng(Banco.Valor("SELECT COUNT(*) FROM honorarios WHERE Procedimento = @p0", procedimento)))
    End Sub

    <Fact>
    Public Sub ExameLaboratorialAbreAPaginaDosExames()
        ' Messages are cleared before NaTela, so the check after it sees only what the exam button
        ' raised.
        Tela.Mensagens.Clear()
        NaTela(Sub()
                          AbaClinica()
                          Tela.Principal.btnExameLab.PerformClick()
                      End Sub)
        Assert.Contains(Tela.Mensagens, Function(m) m.StartsWith("Arquivo já aberto"))
    End Sub
End Class
