Imports NorroRio

''' <summary>
''' Banho e tosa, a partir da aba Banho e Tosa da janela principal: a agenda, os horários, o
''' agendamento automático, tosadores, procedimentos e preços, e a ficha só de banho e tosa
''' (FormBtCadAnCli). Os animais são POODLE (Codigo_Raca 2); o arquivo PromocaoComissao.svt do
''' programa dá promoção às terças e quartas, 10% de desconto, 40% de comissão e R$ 10 de transporte.
''' </summary>
Public Class BanhoTosaTestes

    ''' <summary>O dia da semana pedido, a partir de depois de amanhã (mais semanas).</summary>
    Private Shared Function Proximo(dia As DayOfWeek, Optional semanas As Integer = 0) As Date
        ' The search starts two days ahead plus the extra weeks, then steps a day at a time to the
        ' wanted weekday. With semanas at 0 the result is 2 to 8 days ahead: on a Monday, asking
        ' for Monday starts at Wednesday and ends on the next Monday, 7 days ahead.
        Dim d As Date = Today.AddDays(2 + 7 * semanas)
        While d.DayOfWeek <> dia
            d = d.AddDays(1)
        End While
        Return d
    End Function

    ''' <summary>Um animal POODLE, de um novo proprietário ou do dado; devolve {animal, proprietário}.</summary>
    Private Shared Function Poodle(nome As String, Optional proprietario As String = Nothing) As String()
        ' Without an owner, each call records a new one named after the animal, with a phone and
        ' an address.
        If proprietario Is Nothing Then proprietario = Dono("DONO " & nome, "Fone", "5555-0106", "Endereco", "Rua da Tosa, 6")
        ' The breed pair follows Animal's defaults, and the last value of a column wins. So CANINA
        ' SRD becomes POODLE with code 2, the breed that the prices below are written for.
        Return {Animal(proprietario, nome, "Codigo_Raca", 2, "Raca", "POODLE"), proprietario}
    End Function

    ''' <summary>O proprietário dos animais cujo dono o teste não olha (poupa o limite de 50 proprietários do demonstrativo).</summary>
    Private Shared Function DonoComum() As String
        ' The shared owner is found by its fixed name; on the first call there is no row and Valor
        ' gives Nothing.
        Dim codigo As Object = Banco.Valor("SELECT Codigo_Proprietario FROM clientes WHERE NomeCompleto = 'DONO BANHO E TOSA'")
        ' Nothing from the lookup stays Nothing through ?. and falls through to Dono, which
        ' records the owner once; later calls reuse its code.
        Return If(codigo?.ToString, Dono("DONO BANHO E TOSA", "Fone", "5555-0106", "Endereco", "Rua da Tosa, 6"))
    End Function

    Private Shared Function Tosador(nome As String) As String
        ' The groomer belongs to the test subscriber; its code is read back as the largest in the
        ' table.
        Banco.Executa("INSERT INTO tosadores (id_assinante, Tosador) VALUES (@p0, @p1)", ModuleVG.Id_do_Assinante, nome)
        Return Banco.Valor("SELECT MAX(Codigo_Tosador) FROM tosadores").ToString
    End Function

    ''' <summary>Um procedimento com o seu preço para POODLE.</summary>
    Private Shared Function Procedimento(nome As String, valor As String) As String
        ' Each procedure made here gets a price only for breed code 2, so the animals made by
        ' Poodle find it.
        Banco.Executa("INSERT INTO btprocedimentos (id_assinante, Procedimento) VALUES (@p0, @p1)", ModuleVG.Id_do_Assinante, nome)
        Dim codigo As String = Banco.Valor("SELECT MAX(Codigo_Procedimento) FROM btprocedimentos").ToString
        ' The value is text with a dot, such as 60.00, passed as a parameter.
        Banco.Executa("INSERT INTO btprecos (id_assinante, Codigo_Raca, Codigo_Procedimento, Valor) VALUES (@p0, 2, @p1, @p2)", ModuleVG.Id_do_Assinante, codigo, valor)
        Return codigo
    End Function

    Private Shared Function Horario(a As String(), tosador As String, data As Date, hora As String, Optional credito As String = "50,00",
                                    Optional pago As String = "N", Optional promocao As String = "N", Optional transporte As String = "N") As String
        ' Each appointment goes straight into the table with procedure BANHO and status 1. The
        ' date is stored as yyyyMMdd and the credit as text with a comma, as 50,00.
        Banco.Executa("INSERT INTO bthorarios (id_assinante, Data, Hora, Codigo_Tosador, Promocao, Codigo_Animal, Procedimento, Codigo_Proprietario, Credito, Pago, Transporte, Status) " &
                      "VALUES (@p0, @p1, @p2, @p3, @p4, @p5, 'BANHO', @p6, @p7, @p8, @p9, '1')",
                      ModuleVG.Id_do_Assinante, data.ToString("yyyyMMdd"), hora, tosador, promocao, a(0), a(1), credito, pago, transporte)
        ' The new appointment's code is taken as the largest in the table, read right after the
        ' insert.
        Return Banco.Valor("SELECT MAX(Codigo_Horarios) FROM bthorarios").ToString
    End Function

    Private Shared Function Agenda() As FormBtListagem
        ' The agenda opens as the user opens it, from the Banho e Tosa tab and then its Agenda
        ' button; Tela.Aberto then fetches the open form.
        Tela.Principal.PgArquivo.SelectedTab = Tela.Principal.TabBanhoTosa
        Tela.Principal.Agenda.PerformClick()
        Return Tela.Aberto(Of FormBtListagem)()
    End Function

    Private Shared Function Mensagem(lista As FormBtListagem) As String
        ' The label is reached by name through Achar rather than as a member of the form.
        Return Achar(Of Label)(lista, "lblMensagem").Text
    End Function

    ''' <summary>O usuário clica na linha do animal.</summary>
    Private Shared Sub Linha(lista As FormBtListagem, nome As String)
        ' Grid column 2 holds the animal name; First throws when no row carries it, and that fails
        ' the test.
        lista.DataGridView1.CurrentCell = lista.DataGridView1.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells(2).Value.ToString = nome).Cells(0)
    End Sub

    ''' <summary>Botão Selecionar: o período que contém o dia; ajustar marca as outras opções.</summary>
    Private Shared Sub Selecionar(lista As FormBtListagem, dia As Date, Optional ajustar As Action(Of FormBtSelecionar) = Nothing)
        ' The reply is registered before the click, since the Selecionar window opens as a dialog
        ' and the click returns only after it closes.
        Tela.Responder(Sub(f)
                           Dim s As FormBtSelecionar = CType(f, FormBtSelecionar)
                           ' The picker takes the day, and the period shown is the one that
                           ' contains it.
                           s.DateTimePicker1.Value = dia
                           If ajustar IsNot Nothing Then ajustar(s)
                           Clicar(s, "btnOk")
                       End Sub)
        Clicar(lista, "btnSelecionar")
    End Sub

    ''' <summary>
    ''' Responde a janela do horário depois de carregada. Sob o Mono ela já conta como modal e
    ''' visível durante o Load, em que abre a janela Localizar animal: a resposta dela vem primeiro.
    ''' </summary>
    Private Shared Sub ResponderHorario(acao As Action(Of FormBtCadastro))
        ' The reply only hooks Shown, so the action runs after Load has finished. An exception
        ' from the action is stored in Tela.Erros, which NaTela checks, and the window is closed
        ' so the dialog does not keep waiting.
        Tela.Responder(Sub(f) AddHandler f.Shown, Sub()
                                                      Try
                                                          acao(CType(f, FormBtCadastro))
                                                      Catch ex As Exception
                                                          Tela.Erros.Add(ex)
                                                          f.Close()
                                                      End Try
                                                  End Sub)
    End Sub

    ''' <summary>Na janela Localizar animal: pesquisa pelo nome e escolhe o primeiro.</summary>
    Private Shared Sub Localizar(nome As String)
        ' Searching by name and then pressing OK takes the first animal found.
        Tela.Responder(Sub(f)
                           Dim l As FormAnimaisLocalizar = CType(f, FormAnimaisLocalizar)
                           l.txtInformacao.Text = nome
                           l.btnLocalizar.PerformClick()
                           l.btnOk.PerformClick()
                       End Sub)
    End Sub

    ' ---- Trabalhos, da janela principal ----

    <Fact>
    Public Sub AgendaDoDiaDaSemanaPorTosadorEPorProprietarioComAnteriorEProximo()
        ' A Monday 23 to 29 days ahead.
        Dim segunda As Date = Proximo(DayOfWeek.Monday, 3)
        ' When the following Tuesday falls in the next month, the pair moves a week on. This keeps
        ' both days in one month, and the wider period selected later expects to see all three
        ' appointments.
        If segunda.Month <> segunda.AddDays(1).Month Then segunda = segunda.AddDays(7)
        ' The unique suffix lets the asserts pick this test's rows with Contains, since other
        ' tests share the database; it also matches OUTRO plus the name.
        Dim nome As String = "AG" & Unico()
        'Os proprietários do teste com códigos de dois algarismos
        Do While CLng(Dono("SEM ANIMAL " & nome)) < 9
        Loop
        Dim a As String() = Poodle(nome)
        Dim outro As String() = Poodle("OUTRO" & nome)
        Dim t1 As String = Tosador("Ana " & nome)
        Dim t2 As String = Tosador("Bia " & nome)
        ' Monday has one appointment of the first animal with the first groomer; Tuesday has two
        ' with the second groomer, one for each animal.
        Horario(a, t1, segunda, "09:00")
        Horario(a, t2, segunda.AddDays(1), "10:00")
        Horario(outro, t2, segunda.AddDays(1), "11:00")
        NaTela(Sub()
                          Dim lista As FormBtListagem = Agenda()
                          Assert.Equal("Agenda do dia " & Today.ToShortDateString & ".", Mensagem(lista))
                          Selecionar(lista, segunda)
                          ' On Monday only the first animal appears; the other animal, which
                          ' Contains would also match, has nothing that day.
                          Assert.Equal({nome}, Linhas(lista.DataGridView1, 2).Where(Function(x) x.Contains(nome)))
                          Clicar(lista, "btnProximo")
                          ' Próximo moves one day, and the date label shows the Tuesday.
                          Assert.Equal(segunda.AddDays(1).ToShortDateString, lista.LabelData.Text)
                          ' Tuesday lists both animals, in the order 10:00 then 11:00 that the
                          ' assert expects.
                          Assert.Equal({nome, "OUTRO" & nome}, Linhas(lista.DataGridView1, 2).Where(Function(x) x.Contains(nome)))
                          Clicar(lista, "btnAnterior")
                          Assert.Equal(segunda.ToShortDateString, lista.LabelData.Text)

                          ' The second radio option widens the period, so all three appointments
                          ' of the two days are listed.
                          Selecionar(lista, segunda, Sub(s) s.RadioButton2.Checked = True)
                          Assert.Equal(3, Linhas(lista.DataGridView1, 2).Where(Function(x) x.Contains(nome)).Count)
                          Selecionar(lista, segunda.AddDays(1), Sub(s)
                                                                    s.TosadorCheckBox.Checked = True
                                                                    s.TosadorComboBox.SelectedValue = CInt(t2)
                                                                End Sub)
                          ' Column 13 holds the groomer. Filtered by the second groomer on
                          ' Tuesday, exactly its two rows remain, so no Contains filter is needed.
                          Assert.Equal({"Bia " & nome, "Bia " & nome}, Linhas(lista.DataGridView1, 13))
                          ' The status message ends with the groomer filter.
                          Assert.EndsWith("Tosador: Bia " & nome, Mensagem(lista))

                          ' The selected row supplies the owner that the Proprietário button in
                          ' Selecionar filters by.
                          Linha(lista, "OUTRO" & nome)
                          Selecionar(lista, segunda, Sub(s) s.btnProprietario.PerformClick())
                          ' With the owner filter, only OUTRO's appointment is listed, although
                          ' the chosen day is the Monday and that appointment is on the Tuesday.
                          ' After Próximo it is still the only one.
                          Assert.Equal({"OUTRO" & nome}, Linhas(lista.DataGridView1, 2))
                          Assert.StartsWith("Selecionado: DONO OUTRO" & nome, Mensagem(lista))
                          Clicar(lista, "btnProximo")
                          Assert.Equal({"OUTRO" & nome}, Linhas(lista.DataGridView1, 2))
                          ' Hoje brings the agenda back to today's date.
                          Clicar(lista, "btnHoje")
                          Assert.Equal(Today.ToShortDateString, lista.LabelData.Text)
                          lista.Close()
                      End Sub)
    End Sub

    <Fact>
    Public Sub LembreteEDespesasDoDiaSaoGravadosEMostradosDeNovo()
        ' A day 400 days ahead, which no other test in this class uses.
        Dim dia As Date = Today.AddDays(400)
        Dim lembrete As String = "Comprar xampu " & Unico()
        NaTela(Sub()
                          Dim lista As FormBtListagem = Agenda()
                          Selecionar(lista, dia)
                          lista.TextBoxLembretes.Text = lembrete
                          lista.TextBoxDespesas.Text = "12,50"
                          ' Leave is raised by reflection because the test never moves focus. Only
                          ' the reminder box gets it, yet the expense comes back too.
                          Disparar(lista.TextBoxLembretes, "OnLeave", EventArgs.Empty)
                          Clicar(lista, "btnProximo")
                          ' The next day has no reminder, so moving to it empties the box.
                          Assert.Equal("", lista.TextBoxLembretes.Text)
                          Clicar(lista, "btnAnterior")
                          ' Going back reloads the saved reminder and expense for that day.
                          Assert.Equal(lembrete, lista.TextBoxLembretes.Text)
                          Assert.Equal("12,50", lista.TextBoxDespesas.Text)
                          lista.Close()
                      End Sub)
        ' The reminder is stored under its date as yyyyMMdd text.
        Assert.Equal(lembrete, Banco.Valor("SELECT Lembrete FROM btlembretes WHERE Data = @p0", dia.ToString("yyyyMMdd")))
    End Sub

    <Fact>
    Public Sub AgendarPeloNomeComPrecoDaTabelaEPromocaoPagoVaiAoLivroCaixaEAFichaDoCliente()
        ' A Tuesday at least five weeks ahead, a promotion day in the program's settings.
        Dim terca As Date = Proximo(DayOfWeek.Tuesday, 5)
        Dim nome As String = "PAGO" & Unico()
        Dim a As String() = Poodle(nome)
        Dim tosa As String = "Tosa " & Unico()
        ' The POODLE price is 60; with the 10% promotion the form should show 54.
        Procedimento(tosa, "60.00")
        Dim t As String = Tosador("Caio " & nome)
        ' Another animal takes 08:00 with the same groomer on that Tuesday, so the form must not
        ' offer that hour.
        Horario(Poodle("VIZINHO" & nome, DonoComum()), t, terca, "08:00")
        NaTela(Sub()
                          Dim lista As FormBtListagem = Agenda()
                          ' This reply is registered before the one for Localizar because the
                          ' horario window appears first. Its action runs on Shown, after
                          ' Localizar, which opens during Load, has been answered.
                          ResponderHorario(Sub(c)
                                             Assert.Equal({nome, "POODLE", "DONO " & nome}, {c.NomeAnimalTextBox.Text, c.RacaTextBox.Text, c.NomeCompletoTextBox.Text})
                                             c.DateTimePicker1.Value = terca
                                             ' Changing the date to a Tuesday checks the promotion
                                             ' box by itself.
                                             Assert.True(c.PromocaoCheckBox.Checked)
                                             Assert.False(c.HorarioComboBox.Items.Contains("08:00"))
                                             c.HorarioComboBox.SelectedItem = "10:00"
                                             c.ProcedimentoComboBox.SelectedItem = tosa
                                             ' 60 less 10% is 54.
                                             Assert.Equal("54", c.ValorTextBox.Text)
                                             c.TosadorComboBox.SelectedValue = CInt(t)
                                             ' Marking the appointment paid sends the amount to
                                             ' the cash book and to the client's record, both
                                             ' checked after the window closes.
                                             c.PagoCheckBox.Checked = True
                                             c.btnOk3.PerformClick()
                                         End Sub)
                          Localizar(nome)
                          ' Agendar opens the horario window, which the two replies above answer
                          ' in turn.
                          Clicar(lista, "btnAgendar")
                          lista.Close()
                      End Sub)
        Dim h As DataRow = Banco.Consulta("SELECT * FROM bthorarios WHERE Codigo_Animal = @p0", a(0)).Rows(0)
        ' The stored row holds the date as yyyyMMdd, the chosen hour, the groomer's code, the
        ' procedure name, credit 54, paid S, promotion S and the animal's owner.
        Assert.Equal({terca.ToString("yyyyMMdd"), "10:00", t, tosa, "54", "S", "S", a(1)},
                     {h("Data"), h("Hora"), h("Codigo_Tosador").ToString, h("Procedimento"), h("Credito"), h("Pago"), h("Promocao"), h("Codigo_Proprietario").ToString})
        Dim caixa As DataRow = Banco.Consulta("SELECT * FROM livrocaixa WHERE Codigo_Proprietario = @p0", a(1)).Rows(0)
        ' The cash-book entry names the owner as client, gives the animal in parentheses followed
        ' by the procedure, records 54 as income and puts the groomer in the Veterinario column.
        Assert.Equal({"DONO " & nome, "(" & nome & ")." & tosa, "54", "Caio " & nome}, {caixa("Cliente"), caixa("Referente"), caixa("Entrada"), caixa("Veterinario")})
        ' The owner's financial record ends with the same text and the value as currency.
        Assert.EndsWith("(" & nome & "). " & tosa & ". R$ 54,00", Banco.Valor("SELECT RelatFinanceiro FROM clientes WHERE Codigo_Proprietario = @p0", a(1)).ToString)
        ' The animal's grooming record gains the procedure as well.
        Assert.EndsWith("." & tosa, Banco.Valor("SELECT RelatorioBanhoTosa FROM animais WHERE Codigo_Animal = @p0", a(0)).ToString)
    End Sub

    <Fact>
    Public Sub AgendarOutroAnimalDoMesmoDonoEditarMantemOTosadorEExcluir()
        Dim nome As String = "IRMAO" & Unico()
        Dim a As String() = Poodle(nome)
        ' A second animal of the same owner, so Agendar Mais can offer both animals.
        Dim irmao As String() = Poodle("CACULA" & nome, a(1))
        Dim t As String = Tosador("Zeca " & nome)
        ' The first animal's appointment is today at 07:00, so it shows on the agenda as soon as
        ' it opens.
        Dim codigo As String = Horario(a, t, Today, "07:00")
        Dim quinta As Date = Proximo(DayOfWeek.Thursday, 1)
        NaTela(Sub()
                          Dim lista As FormBtListagem = Agenda()
                          ' Selecting this row gives the owner whose animals Agendar Mais lists.
                          Linha(lista, nome)
                          ResponderHorario(Sub(c)
                                             Assert.Equal("CACULA" & nome, c.NomeAnimalTextBox.Text)
                                             c.DateTimePicker1.Value = quinta
                                             c.HorarioComboBox.SelectedItem = "15:00"
                                             c.ValorTextBox.Text = "35"
                                             c.btnOk3.PerformClick()
                                         End Sub)
                          Tela.Responder(Sub(f)
                                             Dim l As FormAnimaisLocalizar = CType(f, FormAnimaisLocalizar)
                                             ' Localizar lists only this owner's two animals,
                                             ' CACULA first, and clicking the first row chooses
                                             ' it.
                                             Assert.Equal({"CACULA" & nome, nome}, Linhas(l.DataGridView1, 0))
                                             Clicar(l.DataGridView1)
                                             l.btnOk.PerformClick()
                                         End Sub)
                          Clicar(lista, "btnAgendarMais")
                          Linha(lista, nome)
                          Tela.Responder(Sub(f)
                                             Dim c As FormBtCadastro = CType(f, FormBtCadastro)
                                             ' This reply acts at once, without waiting for Shown.
                                             ' Editing fills the window with the stored groomer,
                                             ' hour and credit, with the credit shown as 50,00.
                                             Assert.Equal({"Zeca " & nome, "07:00", "50,00"}, {c.TosadorComboBox.Text, c.HorarioComboBox.Text, c.ValorTextBox.Text})
                                             c.ValorTextBox.Text = "70"
                                             c.btnOk3.PerformClick()
                                         End Sub)
                          Clicar(lista, "btnEditar")
                          'A edição mantém o dono do animal do horário
                          Assert.Equal(a(1), Banco.Valor("SELECT Codigo_Proprietario FROM bthorarios WHERE Codigo_Horarios = @p0", codigo).ToString)
                          Linha(lista, nome)
                          ' Column 8 shows the new credit with two decimals.
                          Assert.Equal("70,00", lista.DataGridView1.CurrentRow.Cells(8).Value)
                          lista.btnExcluir.PerformClick()
                          Assert.DoesNotContain(nome, Linhas(lista.DataGridView1, 2))
                          lista.Close()
                      End Sub)
        ' Valor gives Nothing for the deleted appointment, since no row remains.
        Assert.Null(Banco.Valor("SELECT Codigo_Horarios FROM bthorarios WHERE Codigo_Horarios = @p0", codigo))
        Dim h As DataRow = Banco.Consulta("SELECT * FROM bthorarios WHERE Codigo_Animal = @p0", irmao(0)).Rows(0)
        ' The younger animal's appointment was saved with the date, hour and credit set in the
        ' form, under the shared owner.
        Assert.Equal({quinta.ToString("yyyyMMdd"), "15:00", "35", a(1)}, {h("Data"), h("Hora"), h("Credito"), h("Codigo_Proprietario").ToString})
    End Sub

    <Fact>
    Public Sub AgendamentoAutomaticoRepeteOServicoNasDatasSeguintesEmHorarioVago()
        Dim nome As String = "AUTO" & Unico()
        Dim a As String() = Poodle(nome, DonoComum())
        Dim t As String = Tosador("Duda " & nome)
        ' 600 days ahead keeps these dates apart from those of the other tests.
        Dim dia As Date = Today.AddDays(600)
        ' The source appointment is at 09:00 for 45,00, with promotion.
        Horario(a, t, dia, "09:00", "45,00", promocao:="S")
        ' The same groomer is busy at 09:00 one week later, so automatic scheduling must choose
        ' another hour on that day.
        Horario(Poodle("OCUPA" & nome, DonoComum()), t, dia.AddDays(7), "09:00")
        NaTela(Sub()
                          Dim lista As FormBtListagem = Agenda()
                          Selecionar(lista, dia)
                          Linha(lista, nome)
                          lista.btnAgExpress.PerformClick()
                          Dim auto As FormBtAgAuto = Tela.Aberto(Of FormBtAgAuto)()
                          ' The summary starts with the animal, the procedure and the price.
                          Assert.StartsWith(nome & " - BANHO - R$ 45,00", auto.lblAgendamento.Text)
                          ' Every 7 days, twice. On dia+7 the 09:00 slot is taken, so 08:00 is
                          ' given; dia+14 is free and keeps 09:00, as the message lists.
                          auto.IntervaloNumericUpDown.Value = 7
                          auto.QuantidadeNumericUpDown.Value = 2
                          auto.btnOk.PerformClick()
                          Assert.Equal("Agendamentos gravados: 2" & vbCrLf & dia.AddDays(7).ToShortDateString & " às 08:00" & vbCrLf &
                                       dia.AddDays(14).ToShortDateString & " às 09:00", Tela.Mensagens.Last)
                          lista.Close()
                      End Sub)
        Dim novos As DataTable = Banco.Consulta("SELECT Data, Hora, Codigo_Tosador, Procedimento, Credito, Pago, Promocao, Transporte, Codigo_Proprietario FROM bthorarios WHERE Codigo_Animal = @p0 AND Data > @p1 ORDER BY Data", a(0), dia.ToString("yyyyMMdd"))
        ' The repeat copies the groomer, procedure, credit 45,00, promotion S and owner, while
        ' paid and transport are N.
        Assert.Equal({dia.AddDays(7).ToString("yyyyMMdd"), "08:00", t, "BANHO", "45,00", "N", "S", "N", a(1)}, novos.Rows(0).ItemArray.Select(Function(v) v.ToString))
        Assert.Equal({dia.AddDays(14).ToString("yyyyMMdd"), "09:00"}, {novos.Rows(1)("Data"), novos.Rows(1)("Hora")})
    End Sub

    <Fact>
    Public Sub RelatorioDoPeriodoFichaDeCreditoRendimentosEExcel()
        ' 300 days ahead. dia+1 has no appointments and dia+2 has only the one at 12,50.
        Dim dia As Date = Today.AddDays(300)
        'Acentos no nome: o relatório é gravado em Encoding.Default (Windows-1252 no locale do README)
        Dim nome As String = "JOÃ" & Unico()
        'A ficha de crédito também: o proprietário e o endereço com acentos
        Dim a As String() = Poodle(nome, Dono("ESTEVÃO MOURA", "Fone", "5555-3003", "Endereco", "Travessa São João, 7"))
        Dim t As String = Tosador("Edu " & nome)
        ' A paid appointment with transport at 50,00 and a second paid one at 30,00 make a credit
        ' of 80 for the day.
        Horario(a, t, dia, "09:00", "50,00", "S", transporte:="S")
        Horario(Poodle("SEGUNDO" & nome, DonoComum()), t, dia, "10:00", "30,00", "S")
        ' Two days later, a single paid appointment of 12,50 gives the second total.
        Horario(Poodle("CENTAVOS" & nome, DonoComum()), t, dia.AddDays(2), "10:00", "12,50", "S")
        ' A reminder and an expense of R$ 20 for the day, which the report lists.
        Banco.Executa("INSERT INTO btlembretes (id_assinante, Data, Lembrete, Despesa) VALUES (@p0, @p1, 'Luvas', '20')", ModuleVG.Id_do_Assinante, dia.ToString("yyyyMMdd"))
        ' Counted before, so that exactly one new spreadsheet can be checked.
        Dim antes As Integer = Planilhas.Length
        NaTela(Sub()
                          Dim lista As FormBtListagem = Agenda()
                          'Num dia sem horários a ficha só avisa, e não deixa arquivo aberto para a seguinte
                          Selecionar(lista, dia.AddDays(1))
                          Clicar(lista, "btnFicha")
                          Assert.Equal("Ausência de registros no período", Tela.Mensagens.Last)
                          ' The exclusive open with FileShare.None would fail if the empty-day
                          ' click had left fichatosa.rtf open. FileMode.Open also needs the file
                          ' to exist.
                          IO.File.Open(IO.Path.Combine(PastaImpressos, "fichatosa.rtf"), IO.FileMode.Open, IO.FileAccess.Write, IO.FileShare.None).Close()
                          Selecionar(lista, dia)
                          ' Relatórios writes RelatBTd plus the date as an .rtf under
                          ' Arquivos\Impressos, which is read after the window closes.
                          lista.btnRelatorios.PerformClick()
                          Linha(lista, nome)
                          ' Ficha on the selected animal rewrites fichatosa.rtf with that animal's
                          ' owner.
                          Clicar(lista, "btnFicha")
                          lista.btnFinanceiro.PerformClick()
                          ' 50 + 30 = 80 for the selected day.
                          Assert.Equal("Total: " & FormatCurrency(80, 2), Tela.Mensagens.Last)
                          ' Excel goes through the stub, which writes one Excel_*.csv when the
                          ' sheet is made visible.
                          lista.btnExcel.PerformClick()
                          Selecionar(lista, dia.AddDays(2))
                          lista.btnFinanceiro.PerformClick()
                          ' Only the 12,50 appointment falls on dia+2.
                          Assert.Equal("Total: " & FormatCurrency(12.5, 2), Tela.Mensagens.Last)
                          lista.Close()
                      End Sub)
        Dim relatorio As String = Impresso("RelatBTd" & dia.ToString("yyyyMMdd") & ".rtf")
        Assert.StartsWith("{\rtf1", relatorio)
        ' Each report line starts with the date, hour and animal name, padded with spaces.
        Assert.Contains(dia.ToShortDateString & " 09:00   " & nome & "  ", relatorio)
        Assert.Contains("\par Lembrete:Luvas\par Despesas: R$ 20", relatorio)
        ' 80 is the day's credit; the groomer's share is marked 40% and the remainder 60%.
        Assert.Contains("Crédito:               " & FormatCurrency(80, 2), relatorio)
        Assert.Contains("(40%)", relatorio)
        Assert.Contains("\par Total:                 R$ 36,00" & vbTab & "(60%)", relatorio)
        ' One appointment has transport, at R$ 10.
        Assert.Contains("Total em transporte:   " & FormatCurrency(10, 2), relatorio)
        Assert.EndsWith("}}", relatorio)
        ' The record card carries the owner's phone and accented address.
        Assert.Contains("Cliente: ESTEVÃO MOURA - Fone: 5555-3003 \par Travessa São João, 7", Impresso("fichatosa.rtf"))
        ' The Excel click added exactly one spreadsheet.
        Assert.Equal(antes + 1, Planilhas.Length)
        'Todas as linhas da agenda, a última também
        Assert.Contains(nome, Impresso(Planilhas.Last))
        Assert.Contains("SEGUNDO" & nome, Impresso(Planilhas.Last))
    End Sub

    <Fact>
    Public Sub TosadoresEProcedimentosAdicionaEditaEExclui()
        Dim nome As String = "Gil " & Unico()
        Dim proced As String = "Hidratacao " & Unico()
        NaTela(Sub()
                          Tela.Principal.PgArquivo.SelectedTab = Tela.Principal.TabBanhoTosa
                          ' Tosadores is clicked directly, since the tab has just been selected.
                          Tela.Principal.btnTosadores.PerformClick()
                          Dim tosadores As FormtosadoresListagem = Tela.Aberto(Of FormtosadoresListagem)()
                          ' Adding opens the groomer form as a dialog, and this reply answers it.
                          Tela.Responder(Sub(f)
                                             CType(f, FormtosadoresCadastro).TosadorTextBox.Text = nome
                                             CType(f, FormtosadoresCadastro).btnOK.PerformClick()
                                         End Sub)
                          tosadores.btnAdicionar.PerformClick()
                          ' Filtering by the new name leaves just that row.
                          tosadores.ToolStripTextBox1.Text = nome
                          tosadores.FillToolStripButton.PerformClick()
                          Assert.Equal({nome}, Linhas(tosadores.DataGridView1, 0))
                          Tela.Responder(Sub(f)
                                             Assert.Equal(nome, CType(f, FormtosadoresCadastro).TosadorTextBox.Text)
                                             CType(f, FormtosadoresCadastro).TosadorTextBox.Text = nome & " Jr"
                                             CType(f, FormtosadoresCadastro).btnOK.PerformClick()
                                         End Sub)
                          ' Editar opens the same form, filled from the selected row.
                          tosadores.btnEditar.PerformClick()
                          Assert.Equal({nome & " Jr"}, Linhas(tosadores.DataGridView1, 0))
                          tosadores.btnExcluir.PerformClick()
                          ' Deleting empties the filtered grid.
                          Assert.Empty(Linhas(tosadores.DataGridView1, 0))
                          tosadores.Close()

                          Tela.Principal.btnBTProcedimentos.PerformClick()
                          Dim procedimentos As FormProcedBtListagem = Tela.Aberto(Of FormProcedBtListagem)()
                          Tela.Responder(Sub(f)
                                             CType(f, FormProcedBtCadastro).ProcedimentoTextBox.Text = proced
                                             CType(f, FormProcedBtCadastro).btnOK.PerformClick()
                                         End Sub)
                          Clicar(procedimentos, "btnAdicionar")
                          procedimentos.ToolStripTextBox1.Text = proced
                          procedimentos.FillToolStripButton.PerformClick()
                          Assert.Equal({proced}, Linhas(procedimentos.DataGridView1, 0))
                          ' Editing a procedure gets no dialog reply: the test takes the form from
                          ' the open forms and presses OK itself.
                          Clicar(procedimentos, "btnEditar")
                          Dim cadastro As FormProcedBtCadastro = Tela.Aberto(Of FormProcedBtCadastro)()
                          Assert.Equal(proced, cadastro.ProcedimentoTextBox.Text)
                          cadastro.ProcedimentoTextBox.Text = proced & " Plus"
                          cadastro.btnOK.PerformClick()
                          ' The list is filtered by the edited name before deleting, so only that
                          ' procedure goes.
                          procedimentos.ToolStripTextBox1.Text = proced & " Plus"
                          procedimentos.FillToolStripButton.PerformClick()
                          Clicar(procedimentos, "btnExcluir")
                          Assert.Empty(Linhas(procedimentos.DataGridView1, 0))
                          procedimentos.Close()
                      End Sub)
        ' LIKE with % covers both the first name and the edited one.
        Assert.Null(Banco.Valor("SELECT Codigo_Tosador FROM tosadores WHERE Tosador LIKE @p0", nome & "%"))
        Assert.Null(Banco.Valor("SELECT Codigo_Procedimento FROM btprocedimentos WHERE Procedimento LIKE @p0", proced & "%"))
    End Sub

    <Fact>
    Public Sub PrecosAdicionaEditaReajustaExcluiEEscolhidoNoAgendamento()
        Dim proced As String = "Corte " & Unico()
        Dim codigo As String = Procedimento(proced, "40")
        ' The POODLE price made by Procedimento is removed, so the price screen adds it anew.
        Banco.Executa("DELETE FROM btprecos WHERE Codigo_Procedimento = @p0", codigo)
        Dim a As String() = Poodle("PRECO" & Unico(), DonoComum())
        NaTela(Sub()
                          Tela.Principal.PgArquivo.SelectedTab = Tela.Principal.TabBanhoTosa
                          Tela.Principal.btnBTPrecos.PerformClick()
                          Dim precos As FormPrecosBtListagem = Tela.Aberto(Of FormPrecosBtListagem)()
                          Tela.Responder(Sub(f)
                                             Dim c As FormPrecosBtCadastro = CType(f, FormPrecosBtCadastro)
                                             ' The species is set first, then the breed, then the
                                             ' procedure by its code.
                                             c.EspecieComboBox.SelectedItem = "CANINA"
                                             c.RacaComboBox.SelectedItem = "POODLE"
                                             c.ProcedimentoComboBox.SelectedValue = CInt(codigo)
                                             c.ValorTextBox.Text = "40"
                                             c.btnOK.PerformClick()
                                         End Sub)
                          Clicar(precos, "btnAdicionar")
                          precos.ProcedimentoToolStripTextBox.Text = proced
                          precos.FillToolStripButton.PerformClick()
                          ' The columns are breed, procedure, 40,00 and 36,00, which is 40 less
                          ' 10%.
                          Assert.Equal({"POODLE", proced, "40,00", "36,00"}, Enumerable.Range(0, 4).Select(Function(i) precos.DataTable5DataGridView.Rows(0).Cells(i).Value.ToString))
                          Clicar(precos, "btnEditar")
                          Dim c2 As FormPrecosBtCadastro = Tela.Aberto(Of FormPrecosBtCadastro)()
                          Assert.Equal({"CANINA", "POODLE", proced, "40"}, {c2.EspecieComboBox.Text, c2.RacaComboBox.Text, c2.ProcedimentoComboBox.Text, c2.ValorTextBox.Text})
                          ' The breed changed to YORKSHIRE is stored as breed code 5.
                          c2.RacaComboBox.SelectedItem = "YORKSHIRE"
                          c2.ValorTextBox.Text = "50"
                          c2.btnOK.PerformClick()
                          precos.FillToolStripButton.PerformClick()
                          Assert.Equal({"YORKSHIRE", "50,00"}, {precos.DataTable5DataGridView.Rows(0).Cells(0).Value, precos.DataTable5DataGridView.Rows(0).Cells(2).Value})
                          precos.Close()
                      End Sub)
        Dim linha As DataRow = Banco.Consulta("SELECT Codigo_Raca, Valor FROM btprecos WHERE Codigo_Procedimento = @p0", codigo).Rows(0)
        ' The edited price has breed 5 and value 50.
        Assert.Equal({"5", "50"}, {linha(0).ToString, linha(1).ToString})
        ' Back to POODLE, so the appointment form below finds this price.
        Banco.Executa("UPDATE btprecos SET Codigo_Raca = 2 WHERE Codigo_Procedimento = @p0", codigo)
        'O preço de outro assinante para o mesmo procedimento fica fora do reajuste
        Banco.Executa("INSERT INTO btprecos (id_assinante, Codigo_Raca, Codigo_Procedimento, Valor) VALUES (@p0, 2, @p1, 50)", ModuleVG.Id_do_Assinante + 1, codigo)
        ' A Monday, which is not a promotion day.
        Dim segunda As Date = Proximo(DayOfWeek.Monday)
        NaTela(Sub()
                          ' The horario window is built directly with the animal's code and shown
                          ' as a dialog at the end; every reply is registered before it opens.
                          Dim c As New FormBtCadastro(a(0), "0", segunda.ToShortDateString, "ADICIONAR", "0", "0")
                          Tela.Responder(Sub(f)
                                             'O tosador adicionado pelo botão tosadores aparece no combo
                                             Tela.Responder(Sub(l)
                                                                Tela.Responder(Sub(x)
                                                                                   CType(x, FormtosadoresCadastro).TosadorTextBox.Text = "Lia " & proced
                                                                                   CType(x, FormtosadoresCadastro).btnOK.PerformClick()
                                                                               End Sub)
                                                                CType(l, FormtosadoresListagem).btnAdicionar.PerformClick()
                                                                l.Close()
                                                            End Sub)
                                             c.btntosadores.PerformClick()
                                             ' The combo is reloaded with the new groomer; its
                                             ' items are DataRowView rows with a Text column.
                                             Assert.Contains("Lia " & proced, c.TosadorComboBox.Items.Cast(Of DataRowView).Select(Function(r) r("Text").ToString))
                                             Tela.Responder(Sub(p)

                                                                Dim precos As FormPrecosBtListagem = CType(p, FormPrecosBtListagem)
                                                                ' The price update asks for confirmation and then a
                                                                ' percentage. Yes and 10 are both queued before the
                                                                ' click, turning 50 into 55.
                                                                Tela.ResponderMensagem(DialogResult.Yes)
                                                                Tela.ResponderTexto("10")
                                                                Clicar(precos, "btnAtPrecos")
                                                                precos.ProcedimentoToolStripTextBox.Text = proced
                                                                precos.FillToolStripButton.PerformClick()
                                                                ' OK on the filtered price list takes its price back
                                                                ' into the horario window.
                                                                precos.btnOk.PerformClick()
                                                            End Sub)
                                             'O Mono não aceita a data curta no Text: a segunda-feira entra por Value
                                             c.DateTimePicker1.Value = segunda
                                             ' With the promotion off no discount applies, so the
                                             ' 55 comes in full.
                                             c.PromocaoCheckBox.Checked = False
                                             c.btnPrecos.PerformClick()
                                             ' The chosen price arrives as 55,00.
                                             Assert.Equal("55,00", c.ValorTextBox.Text)
                                             c.Close()
                                         End Sub)
                          c.ShowDialog()
                      End Sub)
        ' The other subscriber's price keeps 50, outside the update.
        Assert.Equal("50", Banco.Valor("SELECT Valor FROM btprecos WHERE id_assinante <> @p0 AND Codigo_Procedimento = @p1", ModuleVG.Id_do_Assinante, codigo))
        ' That row is removed so the next lookup by procedure finds only this subscriber's price.
        Banco.Executa("DELETE FROM btprecos WHERE id_assinante <> @p0 AND Codigo_Procedimento = @p1", ModuleVG.Id_do_Assinante, codigo)
        ' The updated price is stored as 55.
        Assert.Equal("55", Banco.Valor("SELECT Valor FROM btprecos WHERE Codigo_Procedimento = @p0", codigo))
        NaTela(Sub()
                          Tela.Principal.PgArquivo.SelectedTab = Tela.Principal.TabBanhoTosa
                          Tela.Principal.btnBTPrecos.PerformClick()
                          Dim precos As FormPrecosBtListagem = Tela.Aberto(Of FormPrecosBtListagem)()
                          precos.ProcedimentoToolStripTextBox.Text = proced
                          precos.FillToolStripButton.PerformClick()
                          Clicar(precos, "btnExcluir")
                          precos.Close()
                      End Sub)
        ' Nothing means no price remains.
        Assert.Null(Banco.Valor("SELECT Valor FROM btprecos WHERE Codigo_Procedimento = @p0", codigo))
    End Sub

    <Fact>
    Public Sub FichaDeBanhoETosaEditaAnimalEDonoAdicionaDoMesmoDonoEDeNovoDonoECep()
        Dim nome As String = "FICHA" & Unico()
        Dim a As String() = Poodle(nome)
        ' An appointment today at 07:30, so the agenda opening on today lists it.
        Horario(a, Tosador("Fabi " & nome), Today, "07:30")
        ' The access level and the licence are restored in Finally even when the test fails.
        Dim nivel As Integer = ModuleVG.strUsuarioNivelAcesso
        Try
            NaTela(Sub()
                              Dim lista As FormBtListagem = Agenda()
                              'Assinante licenciado, usuário só de banho e tosa: a ficha é FormBtCadAnCli
                              Licenciar("A")
                              ModuleVG.strUsuarioNivelAcesso = 1
                              Linha(lista, nome)
                              lista.btnanimais.PerformClick()
                              Dim ficha As FormBtCadAnCli = Tela.Aberto(Of FormBtCadAnCli)()
                              ' The card opens with the animal and its breed.
                              Assert.Equal({nome, "POODLE"}, {ficha.NomeAnimalTextBox.Text, ficha.RacaComboBox.Text})
                              ficha.NomeAnimalTextBox.Text = nome & "A"
                              ficha.RacaComboBox.Text = "YORKSHIRE"
                              ficha.FoneTextBox.Text = "5555-9999"
                              ' In the postal-code lookup window the reply types the code,
                              ' searches and confirms.
                              Tela.Responder(Sub(f)
                                                 Achar(Of TextBox)(f, "txtCep").Text = "00001-000"
                                                 Clicar(f, "btnLocalizar")
                                                 Clicar(f, "btnOk")
                                             End Sub)
                              ficha.EnderecoTextBox.Text = ""
                              Clicar(ficha, "btncep")
                              ' The code comes back formatted with a dot: 00.001-000.
                              Assert.Equal("00.001-000", ficha.cepTextBox.Text)
                              Clicar(ficha, "btnGravar")
                              ' Adicionar Mais keeps the owner and empties the animal name for a
                              ' new animal.
                              Clicar(ficha, "btnAdicionarMais")
                              Assert.Equal({"DONO " & nome, ""}, {ficha.NomeCompleto2TextBox.Text, ficha.NomeAnimalTextBox.Text})
                              ficha.NomeAnimalTextBox.Text = "NOVO" & nome
                              ficha.EspecieComboBox.Text = "CANINA"
                              ficha.RacaComboBox.Text = "LABRADOR"
                              Clicar(ficha, "btnGravar")
                              Clicar(ficha, "btnGravar")
                              ficha.Close()

                              lista.btnNovoAnimal.PerformClick()
                              Dim geral As FormAnimaisListagemGeral = Tela.Aberto(Of FormAnimaisListagemGeral)()
                              ' Adicionar Proprietário in the general list opens the same card,
                              ' for a new owner and animal.
                              Clicar(geral, "btnAdicionarProprietario")
                              ficha = Tela.Aberto(Of FormBtCadAnCli)()
                              ficha.NomeCompleto2TextBox.Text = "DONO NOVO" & nome
                              ficha.NomeCompletoTextBox.Text = "DONO NOVO" & nome
                              ficha.NomeAnimalTextBox.Text = "FILHOTE" & nome
                              ficha.EspecieComboBox.Text = "FELINA"
                              ficha.RacaComboBox.Text = "PERSA"
                              Clicar(ficha, "btnGravar")
                              ficha.Close()
                              geral.Close()
                              lista.Close()
                          End Sub)
        Finally
            ModuleVG.strUsuarioNivelAcesso = nivel
            ' Back to the demo licence.
            Licenciar("D")
        End Try
        Dim editado As DataRow = Banco.Consulta("SELECT a.NomeAnimal, a.Codigo_Raca, c.Fone, c.CEP FROM animais a, clientes c WHERE a.Codigo_Proprietario = c.Codigo_Proprietario AND a.Codigo_Animal = @p0", a(0)).Rows(0)
        ' The edit saved the new name, YORKSHIRE as breed 5, the phone, and the formatted postal
        ' code on the owner.
        Assert.Equal({nome & "A", "5", "5555-9999", "00.001-000"}, editado.ItemArray.Select(Function(v) v.ToString))
        Dim novos As DataTable = Banco.Consulta("SELECT id_assinante, Codigo_Raca, Codigo_Proprietario FROM animais WHERE NomeAnimal = @p0", "NOVO" & nome)
        ' Single requires exactly one NOVO animal, belonging to this subscriber, with LABRADOR as
        ' breed 3 and the same owner.
        Assert.Equal({ModuleVG.Id_do_Assinante.ToString, "3", a(1)}, novos.Rows.Cast(Of DataRow).Single.ItemArray.Select(Function(v) v.ToString))
        Dim filhote As DataRow = Banco.Consulta("SELECT a.id_assinante, a.Codigo_Raca, c.NomeCompleto FROM animais a, clientes c WHERE a.Codigo_Proprietario = c.Codigo_Proprietario AND a.NomeAnimal = @p0", "FILHOTE" & nome).Rows(0)
        ' The new owner's animal has PERSA as breed 8 and carries the new owner's name.
        Assert.Equal({ModuleVG.Id_do_Assinante.ToString, "8", "DONO NOVO" & nome}, filhote.ItemArray.Select(Function(v) v.ToString))
    End Sub

    ' ---- Regras em que os trabalhos se apoiam ----

    <Fact>
    Public Sub PrecoCheioForaDaPromocaoEComDescontoQuandoMarcada()
        ' Two procedures with the same price of 45.
        Dim banho As String = "Banho " & Unico()
        Dim tosa As String = "Tosa " & Unico()
        Procedimento(banho, "45.00")
        Procedimento(tosa, "45.00")
        Dim a As String() = Poodle("DESC" & Unico(), DonoComum())
        NaTela(Sub()
                          'Como FormBtListagem a abre, com o animal já escolhido
                          Dim c As New FormBtCadastro(a(0), "0", Today.ToShortDateString, "ADICIONAR", "0", "0")
                          Tela.Responder(Sub(f)
                                             ' Monday is not a promotion day, so the box is
                                             ' cleared.
                                             c.DateTimePicker1.Value = Proximo(DayOfWeek.Monday)
                                             c.PromocaoCheckBox.Checked = False
                                             'O primeiro procedimento vem escolhido, com o preço de hoje (com ou sem promoção)
                                             c.ValorTextBox.Text = ""
                                             c.ProcedimentoComboBox.SelectedItem = tosa
                                             ' On Monday the full price of 45 applies.
                                             Assert.Equal("45", c.ValorTextBox.Text)
                                             c.PromocaoCheckBox.Checked = True
                                             ' The answer No is queued before the selection that
                                             ' raises the prompt.
                                             Tela.ResponderMensagem(DialogResult.No)
                                             c.ProcedimentoComboBox.SelectedItem = banho
                                             ' Selecting banho asked whether to change the value,
                                             ' and No kept 45.
                                             Assert.Equal({"45", "Alterar o valor do procedimento"}, {c.ValorTextBox.Text, Tela.Mensagens.Last})
                                             Tela.ResponderMensagem(DialogResult.Yes)
                                             c.ProcedimentoComboBox.SelectedItem = tosa
                                             ' With Yes, the discounted price, 45 less 10% or
                                             ' 40,5, appears as 40.
                                             Assert.Equal("40", c.ValorTextBox.Text)
                                             c.Close()
                                         End Sub)
                          ' The replies registered before ShowDialog act when the window shows.
                          c.ShowDialog()
                      End Sub)

    End Sub

    <Fact>
    Public Sub DemonstrativoRecusaO101oHorarioNaAgendaENoAgendamentoAutomatico()
        Dim nome As String = "LIMITE" & Unico()
        ' The shared owner is used, so this test does not spend the demo's owner limit.
        Dim a As String() = Poodle(nome, DonoComum())
        Dim dia As Date = Today.AddDays(700)
        ' This appointment counts toward the 100.
        Horario(a, Tosador("Gabi " & nome), dia, "09:00")
        ' The table is filled to 100 with dummy rows bearing an old date, away from any agenda
        ' day. Afterwards NoLimiteDoDemo expects exactly 100 and removes the dummies.
        NoLimiteDoDemo("bthorarios", 100, {"Data", "20000101", "Procedimento", "ENCHE LIMITE"}, Sub()
            NaTela(Sub()
                              Dim lista As FormBtListagem = Agenda()
                              Dim vistas As Integer = Tela.Mensagens.Count
                              Clicar(lista, "btnAgendar")
                              ' At 100, Agendar refuses with both messages.
                              Assert.Equal({"Atingido número máximo de registros permitidos", "Acesso não permitido"}, Tela.Mensagens.Skip(vistas))
                              ' Removing one dummy row leaves room for one appointment.
                              Banco.Executa("DELETE FROM bthorarios WHERE Procedimento = 'ENCHE LIMITE' LIMIT 1")
                              Selecionar(lista, dia)
                              Linha(lista, nome)

                              lista.btnAgExpress.PerformClick()
                              Dim auto As FormBtAgAuto = Tela.Aberto(Of FormBtAgAuto)()
                              ' Three are requested with room for one, so only one is saved, which
                              ' brings the table back to 100.
                              auto.QuantidadeNumericUpDown.Value = 3
                              auto.btnOk.PerformClick()
                              Assert.StartsWith("Agendamentos gravados: 1", Tela.Mensagens.Last)
                              lista.Close()
                          End Sub)
        End Sub)
    End Sub

    <Fact>
    Public Sub SelecionarSemDatasFechadoNoXDiaVazioECancelarALocalizacaoDoAnimal()
        ' An empty day 500 days ahead.
        Dim dia As Date = Today.AddDays(500)
        NaTela(Sub()
                          Dim lista As FormBtListagem = Agenda()
                          ' With the date box unchecked, the agenda still shows that day.
                          Selecionar(lista, dia, Sub(s) s.DatasCheckBox.Checked = False)
                          Assert.Equal("Agenda do dia " & dia.ToShortDateString & ".", Mensagem(lista))
                          ' Closing Selecionar without OK leaves the agenda unchanged.
                          Tela.Responder(Sub(f) f.Close())
                          Clicar(lista, "btnSelecionar")
                          Assert.Equal("Agenda do dia " & dia.ToShortDateString & ".", Mensagem(lista))
                          'Dia sem horários: editar não faz nada, os outros pedem um registro
                          Dim vistas As Integer = Tela.Mensagens.Count
                          Clicar(lista, "btnEditar")
                          lista.btnAgExpress.PerformClick()
                          lista.btnanimais.PerformClick()
                          ' Editar says nothing on an empty grid, while the other two buttons ask
                          ' for a row, with different casing.
                          Assert.Equal({"Selecione um Registro", "Selecione um registro"}, Tela.Mensagens.Skip(vistas))
                          ' Counted before, to show that cancelling saves nothing.
                          Dim antes As Long = CLng(Banco.Valor("SELECT COUNT(*) FROM bthorarios"))
                          ResponderHorario(Sub(c) Assert.Equal("", c.NomeAnimalTextBox.Text))
                          ' Cancelling Localizar, which opens during the horario window's Load,
                          ' must leave no horario window open and no new row.
                          Tela.Responder(Sub(f) CType(f, FormAnimaisLocalizar).btnCancelar.PerformClick())
                          Clicar(lista, "btnAgendar")

                          Assert.Null(Tela.Aberto(Of FormBtCadastro)())
                          Assert.Equal(antes, CLng(Banco.Valor("SELECT COUNT(*) FROM bthorarios")))
                          lista.Close()
                      End Sub)
    End Sub
End Class
