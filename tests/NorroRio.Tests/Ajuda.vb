Imports System.IO
Imports System.Reflection
Imports NorroRio

''' <summary>Ajudas dos testes: cliques como o usuário, dados de partida no banco, arquivos gerados.</summary>
Friend Module Ajuda
    Public ReadOnly PastaImpressos As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Arquivos", "Impressos")

    ''' <summary>
    ''' Roda na tela e confere: nenhuma exceção mostrada em MsgBox, nenhuma janela modal sem resposta.
    ''' A janela principal volta à aba em que estava.
    ''' </summary>
    Public Sub NaTela(acao As Action)
        Dim vistas As Integer = Tela.Mensagens.Count, erros As Integer = Tela.Erros.Count
        Tela.Executar(Sub()
                          Dim aba As TabPage = Tela.Principal.PgArquivo.SelectedTab
                          Try
                              acao()
                          Catch ex As Exception
                              Throw New Exception(ex.Message & " Mensagens: " & String.Join(" | ", Tela.Mensagens.Skip(vistas)), ex)
                          Finally
                              Tela.Principal.PgArquivo.SelectedTab = aba
                          End Try
                      End Sub)
        Assert.DoesNotContain(Tela.Mensagens.Skip(vistas), Function(m) m.Contains("Exception"))
        Dim falhas As String = String.Join(vbLf, Tela.Erros.Skip(erros).Select(Function(e) e.ToString))
        Assert.True(falhas = "", falhas)
    End Sub

    ''' <summary>Controle pelo nome (alguns botões dos formulários são Protected).</summary>
    Public Function Achar(Of T As Control)(f As Control, nome As String) As T
        Return CType(f.Controls.Find(nome, True)(0), T)
    End Function

    ''' <summary>Clica o botão como o usuário: antes seleciona a aba em que ele está.</summary>
    Public Sub Clicar(f As Control, nome As String)
        Dim botao As Button = Achar(Of Button)(f, nome)
        Dim pai As Control = botao.Parent
        Do While pai IsNot Nothing
            If TypeOf pai Is TabPage Then CType(pai.Parent, TabControl).SelectedTab = CType(pai, TabPage)
            pai = pai.Parent
        Loop
        botao.PerformClick()
    End Sub

    ''' <summary>O usuário clica na primeira linha da grade.</summary>
    Public Sub Clicar(grade As DataGridView)
        grade.CurrentCell = grade.Rows(0).Cells(0)
    End Sub

    ''' <summary>Chama um método protegido ou privado como o evento o chamaria (OnLeave, OnValidating, um handler...).</summary>
    Public Sub Disparar(c As Object, metodo As String, ParamArray argumentos() As Object)
        c.GetType().GetMethod(metodo, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, argumentos)
    End Sub

    Public Function Unico() As String
        Return Guid.NewGuid.ToString("N").Substring(0, 6).ToUpper
    End Function

    ''' <summary>Os valores de uma coluna da grade, sem a linha nova.</summary>
    Public Function Linhas(grade As DataGridView, coluna As Integer) As List(Of String)
        Return grade.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) Convert.ToString(r.Cells(coluna).Value)).ToList
    End Function

    ''' <summary>O texto de um arquivo gerado em Arquivos\Impressos.</summary>
    Public Function Impresso(nome As String) As String
        Return File.ReadAllText(Path.Combine(PastaImpressos, nome), Text.Encoding.Default)
    End Function

    ''' <summary>As planilhas exportadas (Excel_aaaaMMddHHmmssfff.csv), a mais nova por último.</summary>
    Public Function Planilhas() As String()
        Return Directory.GetFiles(PastaImpressos, "Excel_*.csv").OrderBy(Function(a) a).ToArray
    End Function

    ''' <summary>Clientes > Listar, como o usuário abre a listagem, com a pesquisa limpa.</summary>
    Public Function Listagem() As FormAnimaisListagemGeral
        Tela.Principal.PgArquivo.SelectedTab = Tela.Principal.TabPageClientes
        Tela.Principal.btnAnimais.PerformClick()
        Dim lista As FormAnimaisListagemGeral = Tela.Aberto(Of FormAnimaisListagemGeral)()
        lista.ToolStripTextBox1.Text = "" : lista.ToolStripTextBox2.Text = "" : lista.ToolStripTextBox3.Text = ""
        lista.ObitoToolStripTextBox.Text = "N"
        Return lista
    End Function

    ''' <summary>A ficha do animal, aberta como o usuário: Clientes > Listar, pesquisa pelo nome, Editar.</summary>
    Public Function AbrirFicha(animal As String) As FormAnimaisCadastro
        Dim lista As FormAnimaisListagemGeral = Listagem()
        lista.ToolStripComboBox1.SelectedIndex = 8
        lista.ToolStripTextBox1.Text = animal
        lista.ObitoToolStripTextBox.Text = ""
        lista.FillToolStripButton.PerformClick()
        Clicar(lista.DataGridView1)
        Clicar(lista, "btnEditar")
        lista.Close()
        Return Tela.Aberto(Of FormAnimaisCadastro)()
    End Function

    ''' <summary>Um proprietário gravado no banco, com mais colunas em pares ("Cidade", "X", ...); devolve o código.</summary>
    Public Function Dono(nome As String, ParamArray colunas() As Object) As String
        Gravar("clientes", New Object() {"NomeCompleto", nome}.Concat(colunas).ToArray)
        Return Banco.Valor("SELECT MAX(Codigo_Proprietario) FROM clientes").ToString
    End Function

    ''' <summary>Um animal vivo, CANINA SRD, do proprietário, gravado no banco; colunas a mais ou no lugar destas em pares. Devolve o código.</summary>
    Public Function Animal(proprietario As String, nome As String, ParamArray colunas() As Object) As String
        Dim nomeDoDono As Object = Banco.Valor("SELECT NomeCompleto FROM clientes WHERE Codigo_Proprietario = @p0", proprietario)
        Gravar("animais", New Object() {"Codigo_Proprietario", proprietario, "NomeCompleto", nomeDoDono, "NomeAnimal", nome,
                                        "Especie", "CANINA", "Raca", "SRD", "Codigo_Raca", 1, "Obito", "N"}.Concat(colunas).ToArray)
        Return Banco.Valor("SELECT MAX(Codigo_Animal) FROM animais").ToString
    End Function

    ''' <summary>Uma linha do assinante de teste com estas colunas (pares coluna, valor; vale o último valor de cada coluna).</summary>
    Private Sub Gravar(tabela As String, pares() As Object)
        Dim linha As New Dictionary(Of String, Object) From {{"id_assinante", ModuleVG.Id_do_Assinante}}
        For i As Integer = 0 To pares.Length - 2 Step 2
            linha(CStr(pares(i))) = pares(i + 1)
        Next
        Banco.Executa("INSERT INTO " & tabela & " (" & String.Join(", ", linha.Keys) & ") VALUES (" &
                      String.Join(", ", linha.Keys.Select(Function(c, i) "@p" & i)) & ")", linha.Values.ToArray)
    End Sub

    ''' <summary>
    ''' Enche a tabela do assinante até o limite do demonstrativo com linhas destas colunas (pares coluna, valor), roda o
    ''' teste, confere que a tabela ficou no limite e apaga as linhas acrescentadas.
    ''' </summary>
    Public Sub NoLimiteDoDemo(tabela As String, limite As Integer, colunas() As Object, teste As Action)
        Dim contar As String = "SELECT COUNT(*) FROM " & tabela & " WHERE id_assinante = @p0"
        For i As Long = CLng(Banco.Valor(contar, ModuleVG.Id_do_Assinante)) + 1 To limite
            Gravar(tabela, colunas)
        Next
        Try
            teste()
            Assert.Equal(CLng(limite), CLng(Banco.Valor(contar, ModuleVG.Id_do_Assinante)))
        Finally
            Dim pares As Integer() = Enumerable.Range(0, colunas.Length \ 2).ToArray
            Banco.Executa("DELETE FROM " & tabela & " WHERE " & String.Join(" AND ", pares.Select(Function(i) colunas(2 * i) & " = @p" & i)),
                          pares.Select(Function(i) colunas(2 * i + 1)).ToArray)
        End Try
    End Sub

    ''' <summary>O teste simula um assinante licenciado ("T", "A"...) ou volta ao demonstrativo ("D", fora de Tela.Executar).</summary>
    Public Sub Licenciar(direitos As String)
        Banco.Executa("UPDATE assinantes SET direitos = @p0 WHERE id_assinante = @p1", direitos, ModuleVG.Id_do_Assinante)
        ModuleVG.vdados(15) = direitos
        'de volta ao demonstrativo, relê o assinante como na partida
        If direitos = "D" Then ModuleVG.vdados(15) = "" : Tela.Executar(Sub() Call New ClasseRotinasDiversas().Personalizar())
    End Sub

    ''' <summary>Responde o diálogo de arquivo do Mono com este arquivo (na caixa do nome do arquivo) e Open.</summary>
    Public Sub EscolherArquivo(arquivo As String)
        Tela.Responder(Sub(f)
                           Dim todos As New List(Of Control) From {f}
                           For i As Integer = 0 To Integer.MaxValue
                               If i >= todos.Count Then Exit For
                               todos.AddRange(todos(i).Controls.Cast(Of Control))
                           Next
                           todos.OfType(Of ComboBox).First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = arquivo
                           todos.OfType(Of Button).First(Function(b) b.Text = "Open").PerformClick()
                       End Sub)
    End Sub

    ''' <summary>A carteira de vacinas da ficha desenhada numa imagem (sem impressora nesta máquina).</summary>
    Public Function Carteira(ficha As FormAnimaisCadastro) As Drawing.Bitmap
        Dim pagina As New Drawing.Bitmap(1169, 827)
        Dim g As Drawing.Graphics = Drawing.Graphics.FromImage(pagina)
        g.Clear(Drawing.Color.White)
        Dim area As New Drawing.Rectangle(0, 0, 1169, 827)
        Disparar(ficha, "PrintDocument1_PrintPage", ficha.PrintDocument1, New Drawing.Printing.PrintPageEventArgs(g, area, area, New Drawing.Printing.PageSettings))
        Return pagina
    End Function
End Module
