Imports System.IO
Imports NorroRio

''' <summary>
''' A ficha (FormAnimaisCadastro) aberta da janela principal: anexos e imagens, hotel, tosa,
''' impressos dos modelos, aviso de vacinas na memória e e-mail.
''' </summary>
Public Class FichaTestes

    ''' <summary>Proprietário (CPF, endereço, saldo devedor) e animal (12 kg, V10 em 05/03/2031) gravados no banco; devolve o código do animal.</summary>
    Private Shared Function Paciente(proprietario As String, nome As String) As String
        ' Dono and Animal take their columns as alternating name and value arguments, and the
        ' Animal result is returned as the code. The dates are yyyyMMdd text: 20310305 is the
        ' 05/03/2031 that the vaccine notices assert later, and SaldoDevedor 120,00 is the R$
        ' 120,00 expected on the promissory note.
        Return Animal(Dono(proprietario, "CPF", "529.982.247-25", "Endereco", "RUA DAS FLORES, 10", "Cidade", "CIDADE EXEMPLO", "Estado", "UF", "SaldoDevedor", "120,00"),
                      nome, "Sexo", "M", "Peso", "12", "ProximaVacina1", "V10", "DataDaProximaVacina1", "20310305")
    End Function

    ''' <summary>Responde o calendário (FormRetornaData) com esta data, ou Cancelar.</summary>
    Private Shared Sub EscolherData(Optional data As Date = Nothing)
        ' The answer is registered before the click that opens the calendar. Tests that need an
        ' entry date and then an exit date call this twice, in that order.
        Tela.Responder(Sub(f)
                           ' An omitted argument leaves data at Date's default value (01/01/0001),
                           ' so that one date can never be picked. It always means Cancelar.
                           If data <> Nothing Then CType(f, FormRetornaData).MonthCalendar1.SetDate(data)
                           Clicar(f, If(data = Nothing, "btnCancelar", "btnOk"))
                       End Sub)
    End Sub

    ''' <summary>
    ''' Returns only the messages recorded after the count captured in antes. Each test takes that
    ''' count right before the action it checks, so earlier messages from opening the ficha are
    ''' ignored.
    ''' </summary>
    Private Shared Function Novas(antes As Integer) As List(Of String)
        Return Tela.Mensagens.Skip(antes).ToList
    End Function

    ''' <summary>
    ''' Runs one attachment and one image through insert, view and delete on the same ficha, then
    ''' checks that files of another animal whose code only starts with this one's stay out of both
    ''' lists.
    ''' </summary>
    <Fact>
    Public Sub AnexoEImagemInseridosVistosEExcluidos()
        Dim codigo As String = Paciente("LIA ANEXO", "FIFI ANEXO")
        ' Both temporary files carry the animal code in their names, so parallel or repeated runs
        ' with other animals do not collide.
        Dim origem As String = Path.Combine(Path.GetTempPath(), "exame" & codigo & ".pdf")
        Dim foto As String = Path.Combine(Path.GetTempPath(), "foto" & codigo & ".png")
        File.WriteAllText(origem, "%PDF-1.4")
        File.WriteAllText(foto, "png")
        ' This folder under the test binaries is where inserted attachments and images are
        ' expected to land, and it is scanned again after the form closes.
        Dim fotos As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Arquivos", "BMP", "fotos")
        NaTela(Sub()
                          Dim f As FormAnimaisCadastro = AbrirFicha("FIFI ANEXO")
                          ' The file choice and the Yes confirmation are set up before
                          ' btnInserirAnexo is clicked, in the order the form asks for them.
                          EscolherArquivo(origem)
                          Tela.ResponderMensagem(DialogResult.Yes)
                          Clicar(f, "btnInserirAnexo")
                          ' The stored name is the animal code, an underscore, then the original
                          ' file name, so exame123.pdf for code 123 becomes 123_exame123.pdf.
                          Assert.Equal(codigo & "_exame" & codigo & ".pdf", f.ComboBoxAnexos.Text)
                          Dim antes As Integer = Tela.Mensagens.Count
                          Clicar(f, "BtnVisualizarAnexo")
                          ' Single fails unless viewing produced exactly one new message.
                          Assert.StartsWith("Arquivo já aberto", Novas(antes).Single)
                          ' Deleting also asks for a file. The test points it at the copy inside
                          ' the fotos folder, named by the combo's current text.
                          EscolherArquivo(Path.Combine(fotos, f.ComboBoxAnexos.Text))
                          Tela.ResponderMensagem(DialogResult.Yes)
                          Clicar(f, "btnExcluirAnexo")
                          Assert.Equal(0, f.ComboBoxAnexos.Items.Count)

                          EscolherArquivo(foto)
                          Tela.ResponderMensagem(DialogResult.Yes)
                          Clicar(f, "btnInserirImagem")
                          Assert.Equal(codigo & "_foto" & codigo & ".png", f.ComboBoxImagens.Text)
                          ' Unlike the attachment check, this also confirms the image copy exists
                          ' on disk under the combo's name.
                          Assert.True(File.Exists(Path.Combine(fotos, f.ComboBoxImagens.Text)))
                          antes = Tela.Mensagens.Count
                          Clicar(f, "btnVisualizarImagem")
                          Assert.StartsWith("Arquivo já aberto", Novas(antes).Single)
                          Tela.ResponderMensagem(DialogResult.Yes)
                          Clicar(f, "btnExcluirImagem")
                          Assert.Equal(0, f.ComboBoxImagens.Items.Count)
                          f.Close()
                      End Sub)
        ' After both deletions, no file with this code and an underscore prefix may remain in the
        ' folder.
        Assert.Empty(Directory.GetFiles(fotos, codigo & "_*"))
        'Os arquivos de outro animal cujo código começa com o deste não entram nas listas
        Dim alheios As String() = {Path.Combine(fotos, codigo & "1_alheio.pdf"), Path.Combine(fotos, codigo & "1_alheio.png")}
        Array.ForEach(alheios, Sub(a) File.WriteAllText(a, "x"))
        Try
            NaTela(Sub()
                       Dim f As FormAnimaisCadastro = AbrirFicha("FIFI ANEXO")
                       ' The two counts are summed, so a foreign file showing up in either list
                       ' fails the check.
                       Assert.Equal(0, f.ComboBoxAnexos.Items.Count + f.ComboBoxImagens.Items.Count)
                       f.Close()
                   End Sub)
        Finally
            ' Cleanup runs in Finally, so a failed assertion does not leave the foreign files to
            ' disturb other tests.
            Array.ForEach(alheios, AddressOf File.Delete)
        End Try
    End Sub

    <Fact>
    Public Sub HospedagemRegistradaEditadaExportadaEExcluida()
        ' Walks one stay through add, edit, spreadsheet export and delete, checking both the grid
        ' and the hotel table.
        Dim codigo As String = Paciente("RUI HOTEL", "BIBO HOTEL")
        NaTela(Sub()
                          Dim f As FormAnimaisCadastro = AbrirFicha("BIBO HOTEL")
                          ' Adding asks for the entry date, the exit date, the value text and then
                          ' a Yes/No question. Yes shows up as "S" in the Pago column.
                          EscolherData(New Date(2031, 1, 10))
                          EscolherData(New Date(2031, 1, 12))
                          Tela.ResponderTexto("150,00")
                          Tela.ResponderMensagem(DialogResult.Yes)
                          Clicar(f, "btnHotelAdicionar")
                          Dim linha As DataGridViewRow = f.DataGridViewHotel.Rows(0)
                          Assert.Equal({"10/01/2031", "12/01/2031", "150,00", "S"}, {linha.Cells("Entrada").Value, linha.Cells("Saida").Value, linha.Cells("Valor").Value, linha.Cells("Pago").Value})
                          ' On edit the entry calendar is cancelled. The assertion at 97 shows the
                          ' entry stays 10/01/2031 while only the exit moves to 13/01/2031.
                          EscolherData()
                          EscolherData(New Date(2031, 1, 13))
                          Tela.ResponderTexto("180,00")
                          ' Answering No turns Pago into "N", as asserted below.
                          Tela.ResponderMensagem(DialogResult.No)
                          Clicar(f, "btnHotelEditar")
                          linha = f.DataGridViewHotel.Rows(0)
                          Assert.Equal({"10/01/2031", "13/01/2031", "180,00", "N"}, {linha.Cells("Entrada").Value, linha.Cells("Saida").Value, linha.Cells("Valor").Value, linha.Cells("Pago").Value})
                          ' The table keeps the exit as yyyyMMdd text, so 13/01/2031 is stored as
                          ' 20310113.
                          Assert.Equal("20310113", Banco.Valor("SELECT Saida FROM hotel WHERE Codigo_Animal = @p0", codigo))
                          Clicar(f, "btnHotelExcel")
                          ' Planilhas.Last picks the most recently produced spreadsheet, which
                          ' should be the one from the click just before.
                          Dim planilha As String = Impresso(Planilhas.Last)
                          Assert.Contains("10/01/2031", planilha)
                          Assert.Contains("180,00", planilha)
                          Tela.ResponderMensagem(DialogResult.Yes)
                          Clicar(f, "btnHotelExcluir")
                          ' The grid still reports one row after the delete. The count check at
                          ' 108, made after the form closes, is what shows the record left the
                          ' table.
                          Assert.Equal(1, f.DataGridViewHotel.Rows.Count)
                          f.Close()
                      End Sub)
        Assert.Equal(0L, CLng(Banco.Valor("SELECT COUNT(*) FROM hotel WHERE Codigo_Animal = @p0", codigo)))
    End Sub

    <Fact>
    Public Sub TosaAgendadaEditadaExportadaEExcluidaPelaFicha()
        Dim codigo As String = Paciente("TEO TOSA", "MEL TOSA")
        ' A groomer and a procedure are inserted for the current subscriber so the form's combos
        ' have entries to pick.
        Banco.Executa("INSERT INTO tosadores (id_assinante, Tosador) VALUES (@p0, 'TOSADOR DA MEL')", ModuleVG.Id_do_Assinante)
        ' The highest code is taken as the groomer just inserted, and it is used as the combo's
        ' SelectedValue.
        Dim tosador As Integer = CInt(Banco.Valor("SELECT MAX(Codigo_Tosador) FROM tosadores"))
        Banco.Executa("INSERT INTO btprocedimentos (id_assinante, Procedimento) VALUES (@p0, 'BANHO DA MEL')", ModuleVG.Id_do_Assinante)
        'Uma segunda-feira, sem promoção
        Dim dia As Date = Today.AddDays(400 + (8 - CInt(Today.AddDays(400).DayOfWeek)) Mod 7)
        NaTela(Sub()
                   Dim f As FormAnimaisCadastro = AbrirFicha("MEL TOSA")
                   ' The callback first checks that the dialog arrived prefilled with the animal
                   ' and owner names. It then fills date, time, procedure, groomer and value, and
                   ' confirms.
                   Tela.Responder(Sub(x)
                                      Dim c As FormBtCadastro = CType(x, FormBtCadastro)
                                      Assert.Equal({"MEL TOSA", "TEO TOSA"}, {c.NomeAnimalTextBox.Text, c.NomeCompletoTextBox.Text})
                                      c.DateTimePicker1.Value = dia
                                      c.HorarioComboBox.SelectedItem = "10:00"
                                      c.ProcedimentoComboBox.SelectedItem = "BANHO DA MEL"
                                      c.TosadorComboBox.SelectedValue = tosador
                                      c.ValorTextBox.Text = "40"
                                      c.btnOk3.PerformClick()
                                      ' Closes the dialog if the OK click left it open, so control
                                      ' returns to the ficha.
                                      If c.Visible Then c.Close()
                                  End Sub)
                   Clicar(f, "btnTosaCadastrar")
                   Dim linha As DataGridViewRow = f.DataGridViewTosa.Rows(0)
                   Assert.Equal({dia.ToShortDateString, "10:00", "BANHO DA MEL", "40", "TOSADOR DA MEL"},
                                {linha.Cells("Data").Value, linha.Cells("Hora").Value, linha.Cells("Procedimento").Value, linha.Cells("R$").Value, linha.Cells("Tosador").Value})
                   Tela.Responder(Sub(x)
                                      ' On edit the dialog must come back with the saved groomer
                                      ' selected. Only the value is changed, from 40 to 45.
                                      Assert.Equal("TOSADOR DA MEL", CType(x, FormBtCadastro).TosadorComboBox.Text)
                                      CType(x, FormBtCadastro).ValorTextBox.Text = "45"
                                      CType(x, FormBtCadastro).btnOk3.PerformClick()
                                      If x.Visible Then x.Close()
                                  End Sub)
                   Clicar(f, "btnTosaEditar")
                   Assert.Equal("45", f.DataGridViewTosa.Rows(0).Cells("R$").Value)
                   Clicar(f, "btnTosaExcel")
                   Assert.Contains("TOSADOR DA MEL", Impresso(Planilhas.Last))
                   Tela.ResponderMensagem(DialogResult.Yes)
                   Clicar(f, "btnTosaExcluir")
                   Assert.Equal(1, f.DataGridViewTosa.Rows.Count)
                   f.Close()
               End Sub)
        ' Grooming appointments live in bthorarios, and none may remain for this animal after the
        ' delete.
        Assert.Equal(0L, CLng(Banco.Valor("SELECT COUNT(*) FROM bthorarios WHERE Codigo_Animal = @p0", codigo)))
    End Sub

    <Fact>
    Public Sub CadaImpressoDosMenusSaiDoModeloComOsDadosDoDonoEDoAnimal()
        Paciente("JOSÉ IMPRESSO", "TICO IMPRESSO")
        ' The plain text of each print is collected here and asserted after the form is closed.
        Dim impressos As New Dictionary(Of String, String)
        NaTela(Sub()
                          Dim f As FormAnimaisCadastro = AbrirFicha("TICO IMPRESSO")
                          Dim menus As New Dictionary(Of String, ToolStripMenuItem) From {
                              {"Aviso de Vencimento de Vacinas", f.VencimentoToolStripMenuItem1}, {"Recibo", f.ReciboToolStripMenuItem},
                              {"Nota Promissória", f.NotaPromissóriaToolStripMenuItem}, {"Aviso de Honorários", f.HonoráriosToolStripMenuItem},
                              {"Carta de Cobrança", f.CartaToolStripMenuItem}, {"Cobrança com Nota", f.ComNotaPromissóriaToolStripMenuItem},
                              {"Cobrança sem Nota", f.SemNotaPromissóriaToolStripMenuItem}, {"Termo de Responsabilidade", f.CirurgiasToolStripMenuItem},
                              {"Eutanásia", f.EutanásiaToolStripMenuItem}, {"Endereçamento", f.EnderecementoToolStripMenuItem1},
                              {"Remetente", f.RemetenteToolStripMenuItem}, {"Ficha", f.FichaToolStripMenuItem1},
                              {"Atestado de Saúde", f.AtestadoDeSaúdeToolStripMenuItem}, {"Atestado Vacinação Antirrábica", f.AtestadoVacRaivaToolStripMenuItem},
                              {"Carteira de Vacina Descartável", f.DescartávelToolStripMenuItem}}
                          ' Assigning Rtf and reading Text strips the RTF markup, so the
                          ' assertions see only the filled-in text.
                          Dim rtb As New RichTextBox
                          For Each menu As KeyValuePair(Of String, ToolStripMenuItem) In menus
                              Dim antes As Integer = Tela.Mensagens.Count
                              menu.Value.PerformClick()
                              'Sob o Mono o arquivo não abre: só a mensagem do programa
                              Assert.StartsWith("Arquivo já aberto", Novas(antes).Single)
                              ' Each menu is expected to write a file named after its dictionary
                              ' key plus .rtf, and Impresso reads it back.
                              rtb.Rtf = Impresso(menu.Key & ".rtf")
                              impressos(menu.Key) = rtb.Text
                          Next
                          'Os modelos de Arquivos\RTF: o hemograma preenchido com o dono e o animal; a carteira em branco
                          f.HemogramaCaesToolStripMenuItem.PerformClick()
                          ' The hemogram's output file name does not follow the menu-key rule, so
                          ' it is read separately.
                          rtb.Rtf = Impresso("HemogramaCao.rtf")
                          impressos("Hemograma") = rtb.Text
                          For Each carteira As String In {"CartVacFrente.rtf", "CartVacVerso.rtf"}
                              ' The vaccine card templates are read straight from the RTF folder
                              ' with the system default encoding, only to check they contain
                              ' VACINA.
                              rtb.Rtf = File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Arquivos", "RTF", carteira), Text.Encoding.Default)
                              Assert.Contains("VACINA", rtb.Text)
                          Next
                          f.ComboBoxImpressos.Text = "Recibo"
                          ' Deleting the file first proves that btnVisualizarImpresso regenerates
                          ' Recibo.rtf rather than finding an old copy.
                          File.Delete(Path.Combine(PastaImpressos, "Recibo.rtf"))
                          Clicar(f, "btnVisualizarImpresso")
                          Assert.True(File.Exists(Path.Combine(PastaImpressos, "Recibo.rtf")))
                          f.Close()
                      End Sub)
        For Each impresso As KeyValuePair(Of String, String) In impressos
            'Sob o cabeçalho da clínica, nenhuma variável do modelo ficou sem dado
            Assert.StartsWith("Clínica Exemplo", impresso.Value)
            ' The pattern catches template placeholders left unfilled: any Vdados, XVARIAVEL, or a
            ' word made of X followed by four or more capital letters.
            Assert.DoesNotMatch("Vdados|XVARIAVEL|\bX[A-Z]{4,}", impresso.Value)
            ' Remetente carries only the clinic's sender address, so it is the one print not
            ' required to name the owner.
            If impresso.Key <> "Remetente" Then Assert.Contains("JOSÉ IMPRESSO", impresso.Value)
        Next
        Assert.Contains("Rua Exemplo, 1", impressos("Remetente"))
        Assert.Contains("RUA DAS FLORES, 10", impressos("Endereçamento"))
        Assert.Contains("R$ 120,00", impressos("Nota Promissória"))
        ' The vaccine notice pairs the stored next-vaccine date with its name, here 20310305 and
        ' V10.
        Assert.Contains("05/03/2031 - V10", impressos("Aviso de Vencimento de Vacinas"))
        For Each nome As String In {"Recibo", "Ficha", "Atestado de Saúde", "Termo de Responsabilidade", "Carteira de Vacina Descartável"}
            Assert.Contains("TICO IMPRESSO", impressos(nome))
        Next
        ' The receipt is dated with the current day in the short date format of the running
        ' culture.
        Assert.Contains(Today.ToShortDateString, impressos("Recibo"))
        Assert.Contains("Cidade: CIDADE EXEMPLO", impressos("Hemograma"))
        Assert.Contains("Animal: TICO IMPRESSO", impressos("Hemograma"))
        Assert.Contains("Peso: 12 kg", impressos("Hemograma"))
    End Sub

    <Fact>
    Public Sub AvisoDeVencimentoCopiadoParaAMemoria()
        Paciente("ANA MEMORIA", "PIPA MEMORIA")
        NaTela(Sub()
                          Dim f As FormAnimaisCadastro = AbrirFicha("PIPA MEMORIA")
                          Dim antes As Integer = Tela.Mensagens.Count
                          f.VencimentoCopiarToolStripMenuItem.PerformClick()
                          Assert.StartsWith("Utilize Ctrl/V para colar.", Novas(antes).Single)
                          Dim texto As String = Clipboard.GetText()
                          Assert.Contains("ANA MEMORIA", texto)
                          Assert.Contains("PIPA MEMORIA", texto)
                          Assert.Contains("05/03/2031 - V10", texto)
                          f.Close()
                      End Sub)
    End Sub

    <Fact>
    Public Sub EmailGeralEAvisoDeVacinasChegamAoEnvio()
        Paciente("GIL EMAIL", "NINA EMAIL")
        ' The owner needs an e-mail address so the general e-mail form opens with txtPara filled.
        Banco.Executa("UPDATE clientes SET Email = 'gil@exemplo.invalid' WHERE NomeCompleto = 'GIL EMAIL'")
        NaTela(Sub()
                          'A conta de envio do assinante (o servidor smtp.exemplo.invalid não existe)
                          ModuleVG.vdados(23) = "clinica@exemplo.invalid" : ModuleVG.vdados(24) = "senha"
                          Try
                              Dim f As FormAnimaisCadastro = AbrirFicha("NINA EMAIL")
                              f.GeralToolStripMenuItem.PerformClick()
                              ' The general menu item is expected to leave a FormGmail open, and
                              ' Tela.Aberto fetches it.
                              Dim email As FormGmail = Tela.Aberto(Of FormGmail)()
                              Assert.Equal("gil@exemplo.invalid", email.txtPara.Text)
                              email.txtMensagem.Text = "Bom dia"
                              Dim antes As Integer = Tela.Mensagens.Count
                              email.btnEnviar.PerformClick()
                              ' Sending cannot reach the server, so exactly one message starting
                              ' with "Verifique: " is expected.
                              Assert.StartsWith("Verifique: ", Novas(antes).Single)
                              email.Close()
                              antes = Tela.Mensagens.Count
                              ' Yes answers the "Enviar e-mail para ..." confirmation that the
                              ' vaccine item shows before attempting to send.
                              Tela.ResponderMensagem(DialogResult.Yes)
                              f.vacinasToolStripMenuItem.PerformClick()
                              ' Two messages in order: the confirmation naming the owner, then the
                              ' send failure.
                              Assert.StartsWith("Enviar e-mail para GIL EMAIL", Novas(antes)(0))
                              Assert.StartsWith("Verifique: ", Novas(antes)(1))
                              ' The body written to email.html must mention the animal even though
                              ' the send failed.
                              Assert.Contains("NINA EMAIL", Impresso("email.html"))
                              f.Close()
                          Finally
                              ' The account values are cleared in Finally so later tests start
                              ' without a sending account.
                              ModuleVG.vdados(23) = "" : ModuleVG.vdados(24) = ""
                          End Try
                      End Sub)
    End Sub

    <Fact>
    Public Sub HotelCanceladoNaEntradaNaoGravaESemLinhaPedeUmRegistro()
        Dim codigo As String = Paciente("ENZO SEMHOTEL", "DINO SEMHOTEL")
        NaTela(Sub()
                   Dim f As FormAnimaisCadastro = AbrirFicha("DINO SEMHOTEL")
                   ' Cancelling the entry date must end the add with nothing saved. The check at
                   ' 270 confirms no hotel row exists for the animal.
                   EscolherData()
                   Clicar(f, "btnHotelAdicionar")
                   Dim antes As Integer = Tela.Mensagens.Count
                   Clicar(f, "btnHotelEditar")
                   Clicar(f, "btnHotelExcluir")
                   ' With no stay in the grid, edit and delete each answer with the same one
                   ' message, giving exactly two in order.
                   Assert.Equal({"Selecione um registro", "Selecione um registro"}, Novas(antes))
                   f.Close()
               End Sub)
        Assert.Equal(0L, CLng(Banco.Valor("SELECT COUNT(*) FROM hotel WHERE Codigo_Animal = @p0", codigo)))
    End Sub

    <Fact>
    Public Sub DemonstrativoRecusaA21aHospedagem()
        Dim codigo As String = Paciente("EDU LIMITE", "BOB LIMITE")
        ' NoLimiteDoDemo gets the hotel table, the count 20 and this animal's column values, and
        ' runs the check inside its callback. The add must then produce only the limit message.
        NoLimiteDoDemo("hotel", 20, {"Codigo_Animal", codigo, "Entrada", "20310101"}, Sub()
            NaTela(Sub()
                       Dim f As FormAnimaisCadastro = AbrirFicha("BOB LIMITE")
                       Dim antes As Integer = Tela.Mensagens.Count
                       Clicar(f, "btnHotelAdicionar")
                       ' Equality against a one-element array means no confirmation or date prompt
                       ' may come before the refusal.
                       Assert.Equal({"Atingido número máximo de registros permitidos"}, Novas(antes))
                       f.Close()
                   End Sub)
        End Sub)
    End Sub

    <Fact>
    Public Sub ImpressoSemModeloAvisaQueNaoLocalizou()
        Paciente("RITA SEMMODELO", "LOLA SEMMODELO")
        NaTela(Sub()
                   Dim f As FormAnimaisCadastro = AbrirFicha("LOLA SEMMODELO")
                   f.ComboBoxImpressos.Text = "Modelo Inexistente"
                   Dim antes As Integer = Tela.Mensagens.Count
                   Clicar(f, "btnVisualizarImpresso")
                   ' Exact equality, so the two spaces after the colon in the message are part of
                   ' what is checked.
                   Assert.Equal("Não localizado o registro:  Modelo Inexistente", Novas(antes)(0))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub EmailSemDestinatarioOuSemContaDoGmailNaoEnvia()
        NaTela(Sub()
                   ' Built directly with an empty recipient, without going through a ficha.
                   Dim email As New FormGmail("", "Assunto")
                   email.Show()
                   Dim antes As Integer = Tela.Mensagens.Count
                   ' The first click hits the empty Para field. After a recipient is set, the
                   ' second click stops at the missing Gmail password, giving the two messages
                   ' asserted below in that order.
                   email.btnEnviar.PerformClick()
                   email.txtPara.Text = "dono@exemplo.invalid"
                   email.btnEnviar.PerformClick()
                   Assert.Equal({"O campo Para está vazio", "Você ainda não cadastrou sua senha do Gmail"}, Novas(antes))
                   email.Close()
               End Sub)
    End Sub
End Class
