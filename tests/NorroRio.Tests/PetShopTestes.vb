Imports NorroRio

''' <summary>Pet shop (estoque, vendas), fornecedores, vendedores, agenda telefônica e livro caixa.</summary>
Public Class PetShopTestes

    ''' <summary>
    ''' Selects the given tab on the main window and returns that window. A caller can then chain
    ''' straight to a button on the tab, as in Aba(Tela.Principal.TabPetShop).btnEstoque.
    ''' </summary>
    Private Shared Function Aba(pagina As TabPage) As frmPrincipal
        Tela.Principal.PgArquivo.SelectedTab = pagina
        Return Tela.Principal
    End Function

    ''' <summary>
    ''' Formats today plus an offset in days as yyyyMMdd. The tests compare this text with the Data
    ''' columns of relat_vendas and livrocaixa; Hoje(-3), for example, is three days before today.
    ''' </summary>
    Private Shared Function Hoje(Optional dias As Integer = 0) As String
        Return Today.AddDays(dias).ToString("yyyyMMdd")
    End Function

    ''' <summary>O fornecedor dos produtos dos testes (um só, pelo limite do demonstrativo).</summary>
    Private Shared Function Fornecedor() As Long
        ' Looks the supplier up by name and inserts it only when the lookup comes back Nothing.
        ' Repeated calls from every test and helper therefore reuse one row instead of adding
        ' more.
        Dim codigo As Object = Banco.Valor("SELECT Codigo_Fornecedor FROM fornecedores WHERE Fornecedor = 'Fornecedor Testes'")
        If codigo Is Nothing Then
            Banco.Executa("INSERT INTO fornecedores (id_assinante, Fornecedor) VALUES (@p0, 'Fornecedor Testes')", ModuleVG.Id_do_Assinante)
            ' The code is read back by name after the insert, not taken from Executa, so the same
            ' query serves both the found case and the newly created case.
            codigo = Banco.Valor("SELECT Codigo_Fornecedor FROM fornecedores WHERE Fornecedor = 'Fornecedor Testes'")
        End If
        Return CLng(codigo)
    End Function

    Private Shared Function Produto(nome As String, barra As String, venda As String, estoque As Integer) As Long
        ' Inserts a product with a fixed purchase price of '1' and the sale price as comma-decimal
        ' text such as "12,50". Fornecedor() is evaluated among the arguments, so the supplier row
        ' exists before the product refers to its code.
        Banco.Executa("INSERT INTO petshop (id_assinante, Produto, CodigoDeBarra, Preco_Compra, Preco_Venda, Estoque, Codigo_Fornecedor, Fornecedor) " &
                      "VALUES (@p0, @p1, @p2, '1', @p3, @p4, @p5, 'Fornecedor Testes')", ModuleVG.Id_do_Assinante, nome, barra, venda, estoque, Fornecedor())
        ' The new Codigo_Item is found by product name, so each test gives its products names of
        ' their own for this lookup to land on the row just inserted.
        Return CLng(Banco.Valor("SELECT Codigo_Item FROM petshop WHERE Produto = @p0", nome))
    End Function

    Private Shared Function Estoque(codigo As Long) As String
        ' Reads the stock back as a string, which is how the assertions compare it, e.g. "8" after
        ' two of ten units are sold.
        Return CStr(Banco.Valor("SELECT Estoque FROM petshop WHERE Codigo_Item = @p0", codigo))
    End Function

    ''' <summary>Escolhe o produto pelo nome e põe a linha na lista de venda.</summary>
    Private Shared Sub Item(venda As FormPetShopVendas, nome As String, unidades As String)
        ' IndexOf gives -1 when the name is not in the combo, which leaves no product selected
        ' before the add button is pressed.
        venda.ComboBoxITEM.SelectedIndex = venda.ComboBoxITEM.Items.IndexOf(nome)
        venda.TextBoxUNIDADE.Text = unidades
        ' Units are set before the add click, since the click is what turns the selected product
        ' and quantity into a line of the sale.
        venda.ToolStripButtonADICIONAR.PerformClick()
    End Sub

    ' ---- Trabalhos, da janela principal ----

    <Fact>
    Public Sub EstoqueDaJanelaPrincipalAdicionaComPrecoPelaMargemPesquisaEditaEExclui()
        ' Called before the form opens so the supplier row already exists when the cadastro form
        ' is asked to select "Fornecedor Testes".
        Fornecedor()
        NaTela(Sub()
                        Aba(Tela.Principal.TabPetShop).btnEstoque.PerformClick()
                        Dim lista As FormpetshopListProd = Tela.Aberto(Of FormpetshopListProd)()
                        Clicar(lista, "btnAdicionar")
                        Dim cad As FormpetshopCadastro2 = Tela.Aberto(Of FormpetshopCadastro2)()
                        cad.ProdutoTextBox.Text = "Coleira Estoque"
                        cad.CodigoDeBarraTextBox.Text = "7001"
                        cad.FORNECEDORComboBox.SelectedItem = "Fornecedor Testes"
                        ' VENDA with a 20 margin and a purchase price of 8 must show 10,00: 8 / (1
                        ' - 0,20) = 10, the margin being a share of the sale price. In the COMPRA
                        ' case further down, 10 with 50 gives 15,00 instead.
                        cad.CALCULOComboBox.Text = "VENDA"
                        cad.LucroTextBox.Text = "20"
                        cad.Preco_CompraTextBox.Text = "8"
                        Assert.Equal("10,00", cad.Preco_VendaTextBox.Text)
                        cad.EstoqueTextBox.Text = "12"
                        cad.btnOk2.PerformClick()
                        ' The saved row is read straight from the table, so the check covers what
                        ' the form wrote, not only what it shows.
                        Dim linha As DataRow = Banco.Consulta("SELECT * FROM petshop WHERE Produto = 'Coleira Estoque'").Rows(0)
                        Assert.Equal({"10,00", "12", Fornecedor().ToString}, {linha("Preco_Venda"), linha("Estoque"), linha("Codigo_Fornecedor").ToString})

                        ' Filtering by the barcode typed on the form must return exactly this one
                        ' product, with the product name in the first grid column.
                        lista.CodigoDeBarraToolStripTextBox.Text = "7001"
                        lista.FillToolStripButton.PerformClick()
                        Assert.Equal(1, lista.DataGridView1.Rows.Count)
                        Assert.Equal("Coleira Estoque", lista.DataGridView1.Rows(0).Cells(0).Value)
                        Clicar(lista, "btnEditar")
                        cad = Tela.Aberto(Of FormpetshopCadastro2)()
                        ' The edit form reopens with the purchase price exactly as typed, "8", not
                        ' reformatted the way the sale price is.
                        Assert.Equal("8", cad.Preco_CompraTextBox.Text)
                        cad.EstoqueTextBox.Text = "7"
                        cad.btnOk2.PerformClick()
                        ' linha was read before the edit and its Codigo_Item still keys the same
                        ' row, so the stock read back shows the change from 12 to 7.
                        Assert.Equal("7", Estoque(CLng(linha("Codigo_Item"))))
                        Clicar(lista, "btnExcluir")
                        Assert.Equal(0, lista.DataGridView1.Rows.Count)
                        lista.Close()
                    End Sub)
        ' Outside NaTela, the database check confirms the delete reached the table; a lookup that
        ' finds no row gives Nothing.
        Assert.Null(Banco.Valor("SELECT Codigo_Item FROM petshop WHERE Produto = 'Coleira Estoque'"))
    End Sub

    <Fact>
    Public Sub VendaDaJanelaPrincipalPeloNomeEPeloCodigoDeBarrasBaixaEstoqueEGravaRelatorioELivroCaixa()
        ' Ten bones at 12,50 and five balls at 3,00; the stock, total and cash-book checks below
        ' all depend on these starting values.
        Dim osso As Long = Produto("Osso Venda", "8001", "12,50", 10)
        Dim bola As Long = Produto("Bola Venda", "8002", "3,00", 5)
        NaTela(Sub()
                        Aba(Tela.Principal.TabPetShop).btnVendas.PerformClick()
                        Dim venda As FormPetShopVendas = Tela.Aberto(Of FormPetShopVendas)()
                        ' The first line is added by name through the combo; the second goes
                        ' through the barcode path below.
                        Item(venda, "Osso Venda", "2")
                        ' Clearing the selection before typing "8002" leaves the barcode alone as
                        ' the combo text, which the Enter key handler then has to resolve to the
                        ' ball.
                        venda.ComboBoxITEM.SelectedIndex = -1
                        venda.TextBoxUNIDADE.Text = "3"
                        venda.ComboBoxITEM.Text = "8002"
                        ' Disparar calls the form's KeyPress handler with ChrW(13), the Enter key,
                        ' in place of a real key press in the combo.
                        Disparar(venda, "ComboBoxITEM_KeyPress", venda.ComboBoxITEM, New KeyPressEventArgs(ChrW(13)))
                        ' 2 × 12,50 + 3 × 3,00 = 25,00 + 9,00 = 34,00. With 50 received, the
                        ' change is 50 - 34 = 16,00.
                        Assert.Equal("34,00", venda.TextBoxTOTAL.Text)
                        venda.TextBoxRECEBIDO.Text = "50"
                        Assert.Equal("16,00", venda.TextBoxTROCO.Text)
                        venda.BtnVender.PerformClick()
                        venda.Close()
                    End Sub)
        ' Stock drops by the units sold: 10 - 2 = 8 for the bone and 5 - 3 = 2 for the ball.
        Assert.Equal({"8", "2"}, {Estoque(osso), Estoque(bola)})
        ' The ball's units for today are summed from the sales report, which must equal the 3
        ' entered through the barcode path.
        Assert.Equal(3L, CLng(Banco.Valor("SELECT SUM(Unidades) FROM relat_vendas WHERE Codigo_Item = @p0 AND Data = @p1", bola, Hoje())))
        ' One cash-book row is expected per sale line. Both products end in VENDA, so the filter
        ' catches them, and the sort puts "2    OSSO VENDA" before "3    BOLA VENDA".
        Dim caixa As DataTable = Banco.Consulta("SELECT Referente, Cliente, Entrada, Saida FROM livrocaixa WHERE Referente LIKE '%VENDA' ORDER BY Referente")
        ' Referente is the quantity, four spaces and the product name in capitals. With no
        ' customer, Cliente is "NÃO IDENTIFICADO", and Entrada is the line total, 2 × 12,50 =
        ' 25,00, with Saida at zero.
        Assert.Equal({"2    OSSO VENDA", "NÃO IDENTIFICADO", "25,00", "0,00"}, caixa.Rows(0).ItemArray.Select(Function(v) v.ToString))
        ' The second line's Entrada is 3 × 3,00 = 9,00.
        Assert.Equal({"3    BOLA VENDA", "9,00"}, {caixa.Rows(1)("Referente"), caixa.Rows(1)("Entrada")})
    End Sub

    <Fact>
    Public Sub VendaAoClienteDoCadastroGravaOClienteNoRelatorioENoLivroCaixa()
        Dim racao As Long = Produto("Racao Cliente", "8101", "40,00", 6)
        ' Creates an owner in Santos and an animal for them; the returned code is later matched
        ' against Codigo_Proprietario in both the sales report and the cash book.
        Dim codigo As String = Dono("Maria Venda", "Cidade", "Santos", "Endereco", "Rua A, 1")
        Animal(codigo, "Toby Venda")
        NaTela(Sub()
                        Dim ficha As FormAnimaisCadastro = AbrirFicha("Toby Venda")
                        ' The reply is registered before the btnpetshop click below, so it deals
                        ' with the sale form that click opens. That form must already show the
                        ' owner's name.
                        Tela.Responder(Sub(f)
                                           Dim venda As FormPetShopVendas = CType(f, FormPetShopVendas)
                                           Assert.Equal("Maria Venda", venda.LabelCliente.Text)
                                           Item(venda, "Racao Cliente", "1")
                                           venda.BtnVender.PerformClick()
                                           venda.Close()
                                       End Sub)
                        ' Opening the sale from the animal's record is what carries the owner into
                        ' the sale.
                        Clicar(ficha, "btnpetshop")
                        'A venda aparece na aba Contabilidade da ficha
                        Assert.Equal("1    RACAO CLIENTE", ficha.DataGridViewRelatFinanc.Rows(0).Cells("Referente").Value)
                        ficha.Close()
                    End Sub)
        ' One of the six units was sold, so 6 - 1 = 5.
        Assert.Equal("5", Estoque(racao))
        Assert.Equal(codigo, Banco.Valor("SELECT Codigo_Proprietario FROM relat_vendas WHERE Codigo_Item = @p0", racao).ToString)
        Dim caixa As DataRow = Banco.Consulta("SELECT * FROM livrocaixa WHERE Referente = '1    RACAO CLIENTE'").Rows(0)
        ' The cash-book row takes the client name and city from the owner's record, with Entrada
        ' equal to 1 × 40,00.
        Assert.Equal({codigo, "Maria Venda", "Santos", "40,00"}, {caixa("Codigo_Proprietario").ToString, caixa("Cliente"), caixa("Cidade"), caixa("Entrada")})
    End Sub

    <Fact>
    Public Sub FornecedoresDaJanelaPrincipalAdicionaPesquisaEditaEExclui()
        NaTela(Sub()
                        Aba(Tela.Principal.TabPetShop).btnFornecedores.PerformClick()
                        Dim lista As FormfornecedoresListagem = Tela.Aberto(Of FormfornecedoresListagem)()
                        ' Each Responder is set before the click that opens the cadastro form; it
                        ' fills that form and confirms with OK.
                        Tela.Responder(Sub(f)
                                           CType(f, FormfornecedoresCadastro).FornecedorTextBox.Text = "Distribuidora Cadastro"
                                           CType(f, FormfornecedoresCadastro).btnOK.PerformClick()
                                       End Sub)
                        lista.btnAdicionar.PerformClick()
                        lista.ToolStripTextBox1.Text = "Cadastro"
                        lista.FillToolStripButton.PerformClick()
                        ' Single() fails the test unless the "Cadastro" search finds exactly one
                        ' supplier.
                        Assert.Equal("Distribuidora Cadastro", lista.DataGridView1.Rows.Cast(Of DataGridViewRow).Single().Cells(0).Value)
                        Tela.Responder(Sub(f)
                                           ' The edit form must open with the stored name, showing
                                           ' that the grid's row is the one passed to it.
                                           Assert.Equal("Distribuidora Cadastro", CType(f, FormfornecedoresCadastro).FornecedorTextBox.Text)
                                           CType(f, FormfornecedoresCadastro).TelefoneTextBox.Text = "1234-5678"
                                           CType(f, FormfornecedoresCadastro).btnOK.PerformClick()
                                       End Sub)
                        lista.btnEditar.PerformClick()
                        ' The grid shows the new phone right after the edit, with no new search.
                        Assert.Equal("1234-5678", lista.DataGridView1.Rows(0).Cells("Telefone").Value)
                        lista.btnExcluir.PerformClick()
                        Assert.Equal(0, lista.DataGridView1.Rows.Count)
                        lista.Close()
                    End Sub)
        ' Confirms the delete removed the row from the table, not only from the grid.
        Assert.Null(Banco.Valor("SELECT Codigo_Fornecedor FROM fornecedores WHERE Fornecedor = 'Distribuidora Cadastro'"))
    End Sub

    <Fact>
    Public Sub VendedoresDaJanelaPrincipalAdicionaPesquisaEditaEExclui()
        NaTela(Sub()
                        Aba(Tela.Principal.TabPetShop).btnVendedores.PerformClick()
                        Dim lista As FormvendedoresListagem = Tela.Aberto(Of FormvendedoresListagem)()
                        Tela.Responder(Sub(f)
                                           CType(f, FormvendedoresCadastro).VendedorTextBox.Text = "Joana Vendedora"
                                           CType(f, FormvendedoresCadastro).btnOK.PerformClick()
                                       End Sub)
                        lista.btnAdicionar.PerformClick()
                        lista.ToolStripTextBox1.Text = "Joana"
                        lista.FillToolStripButton.PerformClick()
                        Assert.Equal(1, lista.DataGridView1.Rows.Count)
                        Tela.Responder(Sub(f)
                                           CType(f, FormvendedoresCadastro).VendedorTextBox.Text = "Joana Silva"
                                           CType(f, FormvendedoresCadastro).btnOK.PerformClick()
                                       End Sub)
                        ' The edit renames the seller, which is why the final check uses LIKE
                        ' 'Joana%' to catch a row under either name.
                        lista.btnEditar.PerformClick()
                        Assert.Equal("Joana Silva", lista.DataGridView1.Rows(0).Cells(0).Value)
                        lista.btnExcluir.PerformClick()
                        lista.Close()
                    End Sub)
        Assert.Null(Banco.Valor("SELECT Codigo_Vendedor FROM vendedores WHERE Vendedor LIKE 'Joana%'"))
    End Sub

    <Fact>
    Public Sub TelefonesDaAbaAgendasAdicionaPesquisaEditaEExclui()
        NaTela(Sub()
                        ' The phone book is reached from the Agendas tab, not the pet shop one.
                        Aba(Tela.Principal.TabAgendas).btnTelefones.PerformClick()
                        Dim lista As FormTelefonesListagem = Tela.Aberto(Of FormTelefonesListagem)()
                        Tela.Responder(Sub(f)
                                           CType(f, FormTelefonesCadastro).NomeTextBox.Text = "Pedro Agenda"
                                           CType(f, FormTelefonesCadastro).FoneTextBox.Text = "5555-0000"
                                           CType(f, FormTelefonesCadastro).btnOK.PerformClick()
                                       End Sub)
                        lista.btnAdicionar.PerformClick()
                        lista.ToolStripTextBox1.Text = "Pedro"
                        lista.FillToolStripButton.PerformClick()
                        ' Single() requires the "Pedro" search to return exactly one entry, whose
                        ' Fone column holds the number typed.
                        Assert.Equal("5555-0000", lista.DataGridView1.Rows.Cast(Of DataGridViewRow).Single().Cells("Fone").Value)
                        Tela.Responder(Sub(f)
                                           ' Only the city is changed; the name and phone stay as
                                           ' stored.
                                           CType(f, FormTelefonesCadastro).CidadeTextBox.Text = "Niterói"
                                           CType(f, FormTelefonesCadastro).btnOK.PerformClick()
                                       End Sub)
                        lista.btnEditar.PerformClick()
                        Assert.Equal("Niterói", lista.DataGridView1.Rows(0).Cells("Cidade").Value)
                        lista.btnExcluir.PerformClick()
                        Assert.Equal(0, lista.DataGridView1.Rows.Count)
                        lista.Close()
                    End Sub)
    End Sub

    <Fact>
    Public Sub LivroCaixaDaJanelaPrincipalAdicionaListaEditaExportaEExclui()
        NaTela(Sub()
                        Aba(Tela.Principal.TabPageContab).btnContabilidade.PerformClick()
                        Dim lista As FormlivrocaixaListagem = Tela.Aberto(Of FormlivrocaixaListagem)()
                        ' The form is given client, reference and amounts but no date.
                        Tela.Responder(Sub(f)
                                           Dim cad As FormlivrocaixaCadastro = CType(f, FormlivrocaixaCadastro)
                                           cad.ClienteTextBox.Text = "Cliente LC"
                                           cad.ReferenteTextBox.Text = "Consulta LC"
                                           cad.EntradaTextBox.Text = "80,00"
                                           cad.SaidaTextBox.Text = "0,00"
                                           cad.btnOK.PerformClick()
                                       End Sub)
                        Clicar(lista, "btnAdicionar")
                        ' The saved Data is today's yyyyMMdd, even though no date was typed.
                        Assert.Equal(Hoje(), Banco.Valor("SELECT Data FROM livrocaixa WHERE Referente = 'Consulta LC'"))
                        ' Index 0 is the period the test below shows to hold only today's entries;
                        ' together with the reference filter, only the new entry is listed.
                        lista.ToolStripComboBoxSELECIONARPOR.SelectedIndex = 0
                        lista.ToolStripTextBoxREFERENTE.Text = "Consulta LC"
                        lista.ToolStripButtonOK.PerformClick()
                        Assert.Equal("Cliente LC", lista.livrocaixaDataGridView.Rows(0).Cells("Cliente").Value)
                        ' The report text ends with the record count and the sums of Entrada and
                        ' Saida in R$ with two decimals.
                        Assert.EndsWith("Selecionados 1 registros." & vbNewLine & "Crédito = R$ 80,00 : Débito: R$ 0,00", lista.TextBoxRELATORIO.Text)

                        Tela.Responder(Sub(f)
                                           Assert.Equal("Consulta LC", CType(f, FormlivrocaixaCadastro).ReferenteTextBox.Text)
                                           CType(f, FormlivrocaixaCadastro).EntradaTextBox.Text = "95,50"
                                           CType(f, FormlivrocaixaCadastro).btnOK.PerformClick()
                                       End Sub)
                        Clicar(lista, "btnEditar")
                        ' After Entrada is edited to 95,50, the totals are already recomputed
                        ' without pressing OK again.
                        Assert.EndsWith("Crédito = R$ 95,50 : Débito: R$ 0,00", lista.TextBoxRELATORIO.Text)
                        ' Planilhas is counted before and after, so the check sees exactly one new
                        ' exported file.
                        Dim antes As Integer = Planilhas.Length
                        Clicar(lista, "btnExcel")
                        Assert.Equal(antes + 1, Planilhas.Length)
                        ' The export quotes each field and separates them with semicolons, with
                        ' Entrada, Saida and Referente next to each other in that order.
                        Assert.Contains("""95,50"";""0,00"";""Consulta LC""", Impresso(Planilhas.Last))
                        Clicar(lista, "btnExcluir")
                        lista.Close()
                    End Sub)
        Assert.Null(Banco.Valor("SELECT Codigo_Referente FROM livrocaixa WHERE Referente = 'Consulta LC'"))
    End Sub

    <Fact>
    Public Sub LivroCaixaDoClienteNoCadastroAdicionaComNomeECidadeEEdita()
        ' An owner in Petrópolis, whose name and city the cash-book form must copy.
        Dim codigo As String = Dono("Carlos Caixa", "Cidade", "Petrópolis", "Endereco", "Rua A, 1")
        Animal(codigo, "Rex Caixa")
        NaTela(Sub()
                        Dim ficha As FormAnimaisCadastro = AbrirFicha("Rex Caixa")
                        ' The cash-book buttons are used with TabPage5 selected on the animal's
                        ' record.
                        ficha.TabControlanimais.SelectedTab = ficha.TabPage5
                        Tela.Responder(Sub(f)
                                           Dim cad As FormlivrocaixaCadastro = CType(f, FormlivrocaixaCadastro)
                                           Assert.Equal({"Carlos Caixa", "Petrópolis"}, {cad.ClienteTextBox.Text, cad.CidadeTextBox.Text})
                                           cad.ReferenteTextBox.Text = "Vacina Carlos"
                                           cad.EntradaTextBox.Text = "60,00"
                                           ' A payment form is set so the edit form can later be
                                           ' checked to reload it.
                                           cad.FormaDePgtoComboBox.Text = "BOLETO"
                                           cad.btnOK.PerformClick()
                                       End Sub)
                        Clicar(ficha, "ButtonCadastraLivroCaixa")
                        Assert.Equal("Vacina Carlos", ficha.DataGridViewRelatFinanc.Rows(0).Cells("Referente").Value)
                        ' The grid is clicked before the edit button, so the entry just added is
                        ' the one opened for editing.
                        Clicar(ficha.DataGridViewRelatFinanc)
                        Tela.Responder(Sub(f)
                                           Dim cad As FormlivrocaixaCadastro = CType(f, FormlivrocaixaCadastro)
                                           Assert.Equal({"Vacina Carlos", "60,00", "BOLETO"}, {cad.ReferenteTextBox.Text, cad.EntradaTextBox.Text, cad.FormaDePgtoComboBox.Text})
                                           ' Only Haver is changed, to 20,00; the other fields
                                           ' must come back as stored.
                                           cad.HaverTextBox.Text = "20,00"
                                           cad.btnOK.PerformClick()
                                       End Sub)
                        Clicar(ficha, "ButtonEditaLivroCaixa")
                        Assert.Equal("20,00", ficha.DataGridViewRelatFinanc.Rows(0).Cells("Haver").Value)
                        ficha.Close()
                    End Sub)
        ' Read by owner code, the stored row must hold the original values, the Haver from the
        ' edit and today's date.
        Dim linha As DataRow = Banco.Consulta("SELECT * FROM livrocaixa WHERE Codigo_Proprietario = @p0", codigo).Rows(0)
        Assert.Equal({"Carlos Caixa", "Petrópolis", "Vacina Carlos", "60,00", "20,00", Hoje()},
                     {linha("Cliente"), linha("Cidade"), linha("Referente"), linha("Entrada"), linha("Haver"), linha("Data")})
    End Sub

    ' ---- Regras ----

    <Fact>
    Public Sub RemoverUmaLinhaRepetirUmProdutoERecusarAntesDeVenderBaixaOEstoqueCerto()
        ' Three products with ten units each; the final stock shows which lines were sold.
        Dim a As Long = Produto("Areia Linha", "8201", "10,00", 10)
        Dim b As Long = Produto("Bebedouro Linha", "8202", "20,00", 10)
        Dim c As Long = Produto("Comedouro Linha", "8203", "5,00", 10)
        NaTela(Sub()
                        ' Built directly with four empty arguments, so the sale has no customer.
                        Dim venda As New FormPetShopVendas("", "", "", "")
                        venda.Show()
                        Item(venda, "Areia Linha", "1")
                        Item(venda, "Bebedouro Linha", "2")
                        Item(venda, "Comedouro Linha", "3")
                        ' Adding Areia again gives a fourth line instead of merging with the
                        ' first.
                        Item(venda, "Areia Linha", "4")
                        ' Index 1 is the Bebedouro line. Removing it leaves 3 lines and a total of
                        ' 1 × 10 + 3 × 5 + 4 × 10 = 65.
                        venda.ListBox1.SelectedIndex = 1
                        venda.ToolStripButtonEXCLUIR.PerformClick()
                        Assert.Equal(3, venda.ListBox1.Items.Count)
                        Assert.Equal(65.0, CDbl(venda.TextBoxTOTAL.Text))
                        'Recusada a primeira vez, a lista fica e a venda seguinte baixa os mesmos itens
                        Tela.ResponderMensagem(DialogResult.No)
                        venda.BtnVender.PerformClick()
                        venda.BtnVender.PerformClick()
                        venda.Close()
                    End Sub)
        ' Only the remaining lines are sold, and only once: Areia 10 - 1 - 4 = 5, Bebedouro
        ' untouched at 10, and Comedouro 10 - 3 = 7.
        Assert.Equal({"5", "10", "7"}, {Estoque(a), Estoque(b), Estoque(c)})
    End Sub

    <Fact>
    Public Sub MargemPadraoSalvaVoltaNoProdutoNovo()
        ' The saved default margin is kept in this file under the application's directory, so it
        ' outlives the form and the test.
        Dim arquivo As String = NorroRio.My.MyProject.Application.Info.DirectoryPath & "\Arquivos\SVT\MargemLucro.SVT"
        Try
            NaTela(Sub()
                            Dim cad As New FormpetshopCadastro2(0, "ADICIONAR")
                            cad.Show()
                            cad.CALCULOComboBox.Text = "COMPRA"
                            cad.LucroTextBox.Text = "50"
                            cad.TabControl1.SelectedTab = cad.TabPage1
                            ' Saves COMPRA and 50 as the default for new products.
                            cad.btnSalvarPadrao.PerformClick()
                            cad.Close()
                            ' A second new-product form must start from the saved default instead
                            ' of the usual one.
                            cad = New FormpetshopCadastro2(0, "ADICIONAR")
                            cad.Show()
                            Assert.Equal({"COMPRA", "50"}, {cad.CALCULOComboBox.Text, cad.LucroTextBox.Text})
                            cad.Preco_CompraTextBox.Text = "10"
                            ' COMPRA adds the margin to the purchase price: 10 + 50% = 15,00.
                            Assert.Equal("15,00", cad.Preco_VendaTextBox.Text)
                            cad.Close()
                        End Sub)
        Finally
            ' Deleted in Finally, even when an assertion fails, so later new-product forms do not
            ' start from COMPRA and 50. File.Delete does not throw when the file is missing.
            IO.File.Delete(arquivo)
        End Try
    End Sub

    <Fact>
    Public Sub LivroCaixaListaPorDiaSemanaMesEAnoEPorFuncionarioEClienteComTotais()
        ' Four entries, dated today and 3, 20 and 200 days ago, each 10,00 in and 1,50 out. Only
        ' today's is for Ana, and only the one from three days ago is for "Dra Periodo".
        Dim datas As Integer() = {0, -3, -20, -200}
        For Each d As Integer In datas
            Banco.Executa("INSERT INTO livrocaixa (id_assinante, Data, Cliente, Referente, Veterinario, Entrada, Saida) VALUES (@p0, @p1, @p2, 'Periodo LC', @p3, '10,00', '1,50')",
                          ModuleVG.Id_do_Assinante, Hoje(d), If(d = 0, "Ana Periodo", "Rui Periodo"), If(d = -3, "Dra Periodo", "Dr Periodo"))
        Next
        ' Expected counts for select-by indexes 0 to 3: today alone, then today plus three days
        ' ago, then however many of the four dates fall in this calendar month and this calendar
        ' year. These last two are counted rather than fixed because -3 and -20 can cross into the
        ' previous month or year.
        Dim esperado As Integer() = {1, 2, datas.Count(Function(d) Today.AddDays(d).Month = Today.Month AndAlso Today.AddDays(d).Year = Today.Year),
                                     datas.Count(Function(d) Today.AddDays(d).Year = Today.Year)}
        NaTela(Sub()
                        Dim lista As FormlivrocaixaListagem = NorroRio.My.MyProject.Forms.FormlivrocaixaListagem
                        lista.Show()
                        lista.ToolStripTextBoxREFERENTE.Text = "Periodo LC"
                        For por As Integer = 0 To 3
                            lista.ToolStripComboBoxSELECIONARPOR.SelectedIndex = por
                            lista.ToolStripButtonOK.PerformClick()
                            ' The totals scale with the count: with 2 records, credit is 20,00 and
                            ' debit 3,00, both formatted as #,##0.00 under the current culture.
                            Assert.EndsWith("Selecionados " & esperado(por) & " registros." & vbNewLine & "Crédito = R$ " & (10 * esperado(por)).ToString("#,##0.00") &
                                            " : Débito: R$ " & (1.5 * esperado(por)).ToString("#,##0.00"), lista.TextBoxRELATORIO.Text)
                        Next
                        lista.ToolStripComboBoxSELECIONARPOR.SelectedIndex = 1
                        ' With index 1 and the Dra filter, only the entry from three days ago
                        ' remains, and the grid's first column shows its date as dd/MM/yyyy.
                        lista.ToolStripComboBoxVETERINARIO.Text = "Dra Periodo"
                        lista.ToolStripButtonOK.PerformClick()
                        Assert.Equal(Today.AddDays(-3).ToString("dd/MM/yyyy"), lista.livrocaixaDataGridView.Rows(0).Cells(0).Value)
                        lista.ToolStripComboBoxVETERINARIO.Text = ""
                        ' The vet filter is cleared and the client filter set to "Ana" within the
                        ' same period, leaving only today's entry.
                        lista.ToolStripTextBoxCLIENTE.Text = "Ana"
                        lista.ToolStripButtonOK.PerformClick()
                        Assert.Contains("Selecionados 1 registros.", lista.TextBoxRELATORIO.Text)
                        lista.Close()
                    End Sub)
    End Sub

    <Fact>
    Public Sub FornecedorComProdutosNaoEExcluido()
        ' The product is tied to Fornecedor Testes, which gives that supplier a linked record.
        Produto("Petisco Vinculo", "8301", "2,00", 1)
        ' Messages are cleared so Single() below sees only the message raised by the delete
        ' attempt.
        Tela.Mensagens.Clear()
        NaTela(Sub()
                        Dim lista As FormfornecedoresListagem = NorroRio.My.MyProject.Forms.FormfornecedoresListagem
                        lista.Show()
                        lista.ToolStripTextBox1.Text = "Fornecedor Testes"
                        lista.FillToolStripButton.PerformClick()
                        lista.btnExcluir.PerformClick()
                        lista.Close()
                    End Sub)
        ' The delete is refused with the vínculo message, and the supplier row is still in the
        ' table.
        Assert.StartsWith("Existência de vínculo", Tela.Mensagens.Single())
        Assert.NotNull(Banco.Valor("SELECT Codigo_Fornecedor FROM fornecedores WHERE Fornecedor = 'Fornecedor Testes'"))
    End Sub

    <Fact>
    Public Sub DemoNaoAdicionaOQuartoFornecedor()
        ' Runs the body through NoLimiteDoDemo with the fornecedores table, 3 and the Fornecedor
        ' value "Limite Demo". Adding from the list must then show only the maximum-records
        ' message.
        NoLimiteDoDemo("fornecedores", 3, {"Fornecedor", "Limite Demo"}, Sub()
            Tela.Mensagens.Clear()
            NaTela(Sub()
                       Dim lista As FormfornecedoresListagem = NorroRio.My.MyProject.Forms.FormfornecedoresListagem
                       lista.Show()
                       lista.btnAdicionar.PerformClick()
                       lista.Close()
                   End Sub)
            Assert.StartsWith("Atingido número máximo de registros permitidos", Tela.Mensagens.Single())
        End Sub)
    End Sub
End Class
