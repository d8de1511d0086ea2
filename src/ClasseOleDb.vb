' Wraps one MySqlConnection per instance, built in the constructor from ModuleVG.strConexao,
' together with public state for the current command (Comandos), a data adapter and a data reader
' that the methods share. A typical write goes Abrir, then ComandoSQL, CriaComandoSQL,
' LimparParametros and AdicionaParametros, then ExecutaSQL, and finally Fechar. Reads either use
' CriaDataAdapter, DataAdapterComando and PreencherDataSet, or call RetornaTable or
' AtivaRdrRegistro, which build their own command from SQL text. UltimoId, Proximo_Maior_Id and
' Maior_Id read a single value through rdrRegistro. The constructor also fills Pastas with table
' names and Campos0 to Campos27 with column-name lists, and AbrirCEP swaps the connection for one
' built from a second connection string.
Imports MySql.Data.MySqlClient


Public Class ClasseOleDb

    'Conexão com o banco de dados
    Dim ConexaoBD As MySqlConnection

    'Comandos SQL para o banco de dados
    Public Comandos As MySqlCommand

    'Declara uma variável do tipo MySqlDataAdapter
    Public DataAdapter As MySqlDataAdapter

    ''' <summary>
    ''' Set by AtivaRdrRegistro and left open until a caller disposes it. UltimoId and the two
    ''' max-id helpers dispose it after reading one value, because a connection cannot run another
    ''' command while a reader is open on it.
    ''' </summary>
    Public rdrRegistro As MySqlDataReader

    ''' <summary>
    ''' strComandoSQL is written both by the ComandoSQL property and by RetornaTable, so a call to
    ''' RetornaTable replaces any text set earlier.
    ''' </summary>
    Private strComandoSQL, strChavePesquisa As String

    'Declara as variáveis de Array
    Public Pastas() As String

    ''' <summary>
    ''' In VB the number in New String(n) is the upper bound, so the array holds n + 1 names. If a
    ''' column is added, the bound must be raised with it or the initializer will not compile. The
    ''' suffix N is not the position of the table in Pastas: Campos0 lists compromisso columns,
    ''' while Pastas(0) is "acessos".
    ''' </summary>
    Public Campos0(), Campos1(), Campos2(), Campos3(), Campos4(), Campos5() As String
    Public Campos6(), Campos7(), Campos8(), Campos9(), Campos10(), Campos11() As String
    Public Campos12(), Campos13(), Campos14(), Campos15(), Campos16(), Campos17() As String
    Public Campos18(), Campos19(), Campos20(), Campos21(), Campos22(), Campos23() As String
    Public Campos24(), Campos25(), Campos26(), Campos27() As String

    '-------------------------------- DECLARA AS TABELAS DO BANCO DE DADOS --------------------------------
    Sub New()
        Dim strConex As String

        ' A bound of 35 gives 36 table names at indices 0 to 35. Callers that pick a table by
        ' index depend on this order.
        Pastas = New String(35) {"acessos", "agendadecompromissos", "agendatelefonica", "alimentos", "animais", "assinantes", _
                                "bthorarios", "btlembretes", "btprecos", "btprocedimentos", "clientes", "clin_horarios", _
                                "contaspagar", "convenios", "espfarm", "estudos", "ex_laboratorio", "formularios", "fornecedores", _
                                "honorarios", "impressos", "linksinternet", "livrocaixa", "medicamentos", "petshop", "racas", "receitas", _
                                "relat_receitas", "relat_vendas", "tosadores", "usuarios", "vacinas", "vacinasaplicadas", "vendedores", "castracoes", "atendimentos"}

        Campos0 = New String(2) {"codigo_compromisso", "data", "compromissos"}

        Campos1 = New String(8) {"codigo_nome", "nome", "fone", "endereco", "bairro", "cidade", "estado", "cep", "email"}

        Campos2 = New String(33) {"codigo_animal", "codigo_proprietario", "nomecompleto", "nomeanimal", "sexo", "nascdia", "nascmes", "nascano", "especie", "raca", "peso", "pelagem", "identificacao", "dataalteracao", "relatorioclinico", "dataretorno", "retornopara", "ultimavacina1", "proximavacina1", "datadaultimavacina1", "datadaproximavacina1", "ultimavacina2", "proximavacina2", "datadaultimavacina2", "datadaproximavacina2", "relatoriodevacinas", "relatoriobanhotosa", "relatoriohospedagem", "hospedagementrada", "hospedagemsaida", "vacinaaplicadadomicilio", "obito", "fotoanimal", "inativo"}

        Campos3 = New String(11) {"codigo_horarios", "data", "hora", "codigo_tosador", "promocao", "codigo_animal", _
                                "procedimento", "codigo_proprietario", "credito", "pago", "transporte", "status"}

        Campos4 = New String(3) {"codigo_lembrete", "lembrete", "data", "despesa"}

        Campos5 = New String(3) {"codigo_precos", "codigo_raca", "codigo_procedimento", "valor"}

        Campos6 = New String(1) {"codigo_procedimento", "procedimento"}

        Campos7 = New String(6) {"codigo_cep", "endereco", "bairro", "cidade", "estado", "cep", "tipo"}

        Campos8 = New String(23) {"codigo_proprietario", "antigo_codigo_proprietario", "nomecompleto", "categoria", "dataalteracao", "cpf", "cidade", "estado", "endereco", "endcomercial", "bairro", "cep", "fone", "email", "veterinario", "credito", "relatfinanceiro", "devedor", "clientebanhotosa", "datadivida", "saldodevedor", "lembrete", "convenio", "formapag"}

        Campos9 = New String(9) {"codigo_horarios", "data", "horario", "veterinario", "codigo_animal", "procedimento", "codigo_proprietario", "valor", "pago", "domic"}

        Campos10 = New String(2) {"codigo_convenio", "convenio", "beneficio"}

        Campos11 = New String(3) {"codigo_estudo", "especialidade", "titulo", "estudo"}

        Campos12 = New String(5) {"codigo_exame", "especie", "tipo", "nome", "minimo", "maximo"}

        Campos13 = New String(9) {"Codigo_Fornecedor", "Antigo_Codigo_Fornecedor", "Fornecedor", "Endereco", "Bairro", "CEP", "Cidade", "Telefone", "Email", "Observacoes"}

        Campos14 = New String(37) {"Codigo_Hemograma", "Especie", "EritrocitosMinimo", "HemoglobinaMinimo", "HematocritoMinimo", _
                                   "VGMMinimo", "HGMMinimo", "EritrocitosMaximo", "HematocritoMaximo", "HemoglobinaMaximo", _
                                   "VGMMaximo", "HGMMaximo", "CHGMMinimo", "CHGMMaximo", "LeucocitosMinimo", "LeucocitosMaximo", "NeutrofilosMinimo", _
                                   "NeutrofilosMaximo", "BastonetesMinimo", "BastonetesMaximo", "SegmentadosMinimo", _
                                   "SegmentadosMaximo", "EosinofilosMinimo", "EosinofilosMaximo", "BasofilosMinimo", _
                                   "BasofilosMaximo", "LinfocitosMinimo", "LinfocitosMaximo", "MonocitosMinimo", _
                                   "MonocitosMaximo", "UreiaMinimo", "UreiaMaximo", "GlicoseMinimo", _
                                   "GlicoseMaximo", "TGPMinimo", "TGPMaximo", "PlaquetasMinimo", "PlaquetasMaximo"}

        Campos15 = New String(3) {"Código", "Categoria", "Procedimento", "Valor"}

        Campos16 = New String(2) {"codigo_link", "titulo", "link"}

        Campos17 = New String(10) {"codigo_referente", "Codigo_Proprietario", "data", "cliente", "cidade", "referente", "veterinario", "entrada", "saida", "haver", "formadepgto"}

        Campos18 = New String(18) {"Codigo_Medicamento", "ESPFARM", "NOME", "PRINCATIVO", "DOSEVALOR", "DOSEEM", "APRESENTAC", "UNIDADE_CONTEM", "UNIDADE_EM", "ADMINISTRAR_CADA", "MEDIDA_TEMPO", "PERIODO", "DOSEPRINC", "DOSEAPRES", "USO", "INDICACAO", "OBSERVACAO", "LABORATORI", "LINHA"}

        Campos19 = New String(10) {"codigo_item", "produto", "codigodebarra", "data", "preco_compra", "codigo_fornecedor", "preco_venda", "estoque", "lucro", "calculo", "fornecedor"}

        Campos20 = New String(2) {"codigo_raca", "especie", "raca"}

        Campos21 = New String(2) {"codigo_receita", "nome", "receita"}

        Campos22 = New String(1) {"codigo_tosador", "tosador"}

        Campos23 = New String(4) {"cod_usuario", "usuario", "nivelacesso", "profissao", "senha"}

        Campos24 = New String(1) {"codigo_vacina", "vacina"}

        Campos25 = New String(1) {"codigo_vendedor", "vendedor"}

        Campos26 = New String(6) {"Codigo_Castracao", "Codigo_Animal", "DataCastracao", "DataPrevista", "DataCadastro", "Obs", "id_assinante"}

        Campos27 = New String(4) {"Codigo_Atendimento", "id_assinante", "Codigo_Animal", "Data", "Atendimento"}

        ' The string is read once here, so later changes to ModuleVG.strConexao do not affect an
        ' existing instance.
        strConex = ModuleVG.strConexao

        Try 'Cria conexão
            ' The constructor only creates the connection; Abrir must be called before running
            ' commands. Abrir catches only MySqlException, so any other error reaches the caller.
            ConexaoBD = New MySqlConnection(strConex)
        Catch Erro As Exception

            MsgBox("Erro ao criar conexão: " & Erro.ToString)

        End Try
    End Sub

    '--------------------------------  FUNÇÕES DA CLASSE ---------------------------------
    'Funções de conexão
    Function Abrir() As Boolean
        ' Stays False when Open throws a MySqlException, after the message is shown. Calling Open
        ' on a connection that is already open raises InvalidOperationException, which is not
        ' caught here.
        Dim Retorno As Boolean = False

        Try
            ConexaoBD.Open()
            Retorno = True
        Catch Erro As MySqlException

            MsgBox("Erro ao abrir banco de dados: " & Erro.Message)

        End Try
        Return Retorno
    End Function

    Function AbrirCEP() As Boolean

        Dim Retorno As Boolean = False
        Dim strConex As String

        Try
            ' Closes the current connection first. Errors are ignored, which covers the case where
            ' ConexaoBD was never created.
            Me.Fechar()
        Catch Erro As Exception

        End Try

        Try 'Cria conexão
            strConex = ModuleVG.strCEPConexao
            ' This replaces the instance's connection. From now on Abrir, CriaComandoSQL and every
            ' other method use the CEP database, and nothing switches back.
            ConexaoBD = New MySqlConnection(strConex)
        Catch Erro As Exception

        End Try

        ' Unlike Abrir, a failure here shows no message and only returns False.
        Try
            ConexaoBD.Open()
            Retorno = True
        Catch Erro As MySqlException

        End Try
        Return Retorno

    End Function



    Sub Fechar()
        ' The connection object is kept, so Abrir can open it again afterwards.
        ConexaoBD.Close()
    End Sub


    'Função de SQL
    Public Property ComandoSQL() As String
        Set(ByVal strValue As String)
            strComandoSQL = strValue
        End Set
        Get

            Return (strComandoSQL)

        End Get
    End Property

    Public Sub CriaComandoSQL()
        ' The new command has no parameters, so LimparParametros and AdicionaParametros must run
        ' after this call. It binds to ConexaoBD as it is now, so a later AbrirCEP leaves this
        ' command pointing at the old connection.
        Comandos = New MySqlCommand(strComandoSQL, ConexaoBD)
    End Sub

    Sub LimparParametros()
        Try
            ' Errors are swallowed, for example when Comandos is still Nothing.
            Comandos.Parameters.Clear()
        Catch Erro As Exception
        End Try
    End Sub

    Sub AdicionaParametros(ByVal strNomeParametro As String, ByVal strValor As String)
        Try
            ' MySQL matches parameters by name (@nome), so the order in which they are added
            ' does not matter. Every value is passed as a string.
            Comandos.Parameters.AddWithValue(strNomeParametro, strValor)
        Catch Erro As MySqlException
            ' Only MySqlException is caught. If Comandos is Nothing, the NullReferenceException
            ' reaches the caller.
            MsgBox("Erro em tempo de execução: " & Erro.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same steps as ExecutaSQL, but failures are silent and nothing is returned. The command is
    ''' disposed whatever the outcome.
    ''' </summary>
    Public Sub ExecutaSQLRecupVersaoAnt()
        Try
            ' Executa o comando SQL usando a propriedade Comandos
            Comandos.ExecuteNonQuery()
        Catch Erro As MySqlException
        End Try
        Comandos.Dispose()
    End Sub


    ''' <summary>
    ''' Returns True only when no MySqlException occurred; otherwise the error and the SQL text are
    ''' shown. The command is disposed in both cases.
    ''' </summary>
    Public Function ExecutaSQL() As Boolean
        Dim Retorno As Boolean = False
        Try
            ' Executa o comando SQL usando a propriedade Comandos
            Comandos.ExecuteNonQuery()
            Comandos.Dispose()
            Retorno = True
        Catch Erro As MySqlException
            MsgBox(Erro.Message & vbCrLf & Comandos.CommandText, , "Erro em tempo de execução")
            Comandos.Dispose()
        End Try
        Return Retorno
    End Function

    ''' <summary>
    ''' With no As clause this returns Object, so callers get late binding. The result is this
    ''' instance's own connection, so closing it closes the class's connection too.
    ''' </summary>
    Public Function ConexaoAtiva()
        Return ConexaoBD
    End Function

    Public Sub CriaDataAdapter()
        DataAdapter = New MySqlDataAdapter()
    End Sub

    ''' <summary>
    ''' Needs CriaDataAdapter and CriaComandoSQL first; otherwise the NullReferenceException is not
    ''' caught anywhere.
    ''' </summary>
    Public Sub DataAdapterComando()
        DataAdapter.SelectCommand = Comandos
    End Sub

    ''' <summary>
    ''' Fill adds rows to the table passed in, and if the connection is closed it opens and closes
    ''' it itself. Errors are shown as a message and the table keeps whatever rows were loaded.
    ''' </summary>
    Public Sub PreencherDataSet(ByVal MeuDataSet As DataTable)
        Try
            ' Preenche o MeuDataSet com os registros da tabela
            DataAdapter.Fill(MeuDataSet)
        Catch Erro As Exception
            MsgBox(Erro.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The untyped parameter is used as SQL text. The method overwrites strComandoSQL, Comandos and
    ''' DataAdapter, so any parameters added beforehand are lost. Errors are swallowed, so a failing
    ''' query returns an empty table instead of throwing.
    ''' </summary>
    Public Function RetornaTable(ByVal sql) As DataTable

        Dim Registros As New DataTable
        Try
            Registros.Clear()
            CriaDataAdapter()
            strComandoSQL = sql
            CriaComandoSQL()
            DataAdapter.SelectCommand = Comandos
            DataAdapter.Fill(Registros)
        Catch Erro As Exception

        End Try
        Return Registros
    End Function

    'Função rdrRegistro
    Public Sub AtivaRdrRegistro(ByVal str As String)
        ' If ExecuteReader throws, rdrRegistro keeps its previous value, which may be Nothing or
        ' an already disposed reader.
        Comandos = New MySqlCommand(str, ConexaoAtiva())
        Try
            rdrRegistro = Comandos.ExecuteReader()
        Catch Erro As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs on a separate instance with its own connection, so this instance's command, adapter and
    ''' reader stay untouched. The count comes from loading every row. Abrir's result is not
    ''' checked, and because RetornaTable swallows errors, a failure gives 0.
    ''' </summary>
    Function NumeroDeRegistros(ByVal sql As String) As Integer
        Dim Registros As New DataTable
        Dim Retorno As Integer = 0
        Dim MeuBanco As New ClasseOleDb
        MeuBanco.Abrir()
        Try
            Registros = MeuBanco.RetornaTable(sql)
            Retorno = Registros.Rows.Count
        Catch Erro As Exception
            MsgBox(Erro.ToString, , "Total de Registros")
        End Try
        MeuBanco.Fechar()
        Return Retorno
    End Function

    ''' <summary>
    ''' LAST_INSERT_ID is tracked per MySQL connection. It must therefore run on the same open
    ''' instance that ran the INSERT. For example, after an insert whose generated id was 57, this
    ''' returns "57".
    ''' </summary>
    Function UltimoId() As String
        AtivaRdrRegistro("SELECT LAST_INSERT_ID()")
        rdrRegistro.Read()
        UltimoId = rdrRegistro.Item(0).ToString
        rdrRegistro.Dispose()
    End Function

    Function Proximo_Maior_Id(ByVal tabela As String, ByVal id As String) As String
        Dim IdMaior As Integer
        ' Table and column names are joined into the SQL text rather than passed as parameters.
        AtivaRdrRegistro("SELECT MAX(" & id & ") FROM " & tabela)
        rdrRegistro.Read()
        ' The text is converted to Integer. For example, a highest id of 41 returns "42", and an
        ' empty table, whose MAX is NULL, returns "1".
        IdMaior = Val(rdrRegistro.Item(0).ToString)
        rdrRegistro.Dispose()
        IdMaior = IdMaior + 1
        Proximo_Maior_Id = IdMaior.ToString
    End Function

    ''' <summary>
    ''' Same query as Proximo_Maior_Id without the increment. A highest id of 41 returns "41", and
    ''' an empty table returns "0", because Val of the empty text from NULL is 0.
    ''' </summary>
    Function Maior_Id(ByVal tabela As String, ByVal id As String) As String
        Dim IdMaior As Integer
        AtivaRdrRegistro("SELECT MAX(" & id & ") FROM " & tabela)
        rdrRegistro.Read()
        IdMaior = Val(rdrRegistro.Item(0).ToString)
        rdrRegistro.Dispose()
        Maior_Id = IdMaior.ToString
    End Function

End Class
