' Wraps one MySqlConnection built from a connection string and runs statements against it. A
' caller sets ComandoSQL, calls CriaComandoSQL to bind it to the current connection, adds
' parameters, then runs ExecutaSQL, which opens the connection and tries twice. RetornaTable runs
' that whole sequence in one call and returns a filled DataTable. AbrirCEP swaps the held
' connection for one built from strCEPConexao. Most failures are shown with MsgBox instead of
' thrown, so callers must check the returned Boolean or the row count.
Imports MySql.Data
Imports MySql.Data.MySqlClient


Public Class ClasseMSQL

    ''' <summary>
    ''' Every command is created against this one connection; after AbrirCEP replaces it, new
    ''' commands target the other database.
    ''' </summary>
    Dim ConexaoBD As MySqlConnection

    ''' <summary>
    ''' Holds only the latest command: CriaComandoSQL, RetornaTable and AtivaRdrRegistro each
    ''' replace it, so parameters must be added after it is created and before it is executed.
    ''' </summary>
    Public Comandos As MySqlCommand
    Public DataAdapter As MySqlDataAdapter
    Public rdrRegistro As MySqlDataReader
    Private strComandoSQL As String
    Private strChavePesquisa As String

    Public Pastas() As String = {"acessos", "agendadecompromissos",
    "agendatelefonica",
    "alimentos",
    "animais",
    "assinantes",
    "bthorarios",
    "btlembretes",
    "btprecos",
    "btprocedimentos",
    "clientes",
    "clin_horarios",
    "contaspagar",
    "convenios",
    "espfarm",
    "estudos",
    "ex_laboratorio",
    "formularios",
    "fornecedores",
    "honorarios",
    "impressos",
    "linksinternet",
    "livrocaixa",
    "medicamentos",
    "petshop",
    "racas",
    "receitas",
    "relat_receitas",
    "relat_vendas",
    "tosadores",
    "usuarios",
    "vacinas",
    "vacinasaplicadas",
    "vendedores"}

    ''' <summary>
    ''' Column-name lists, each starting with its code column; casing and the accented "Código" are
    ''' kept as they stand.
    ''' </summary>
    Public Campos0() As String = {"codigo_compromisso", "data", "compromissos"}
    Public Campos1() As String = {"codigo_nome", "nome", "fone", "endereco", "bairro", "cidade", "estado", "cep", "email"}
    Public Campos2() As String = {"codigo_animal", "codigo_proprietario", "nomecompleto", "nomeanimal", "sexo", "nascdia", "nascmes", "nascano", "especie", "raca", "peso", "pelagem", "identificacao", "dataalteracao", "relatorioclinico", "dataretorno", "retornopara", "ultimavacina1", "proximavacina1", "datadaultimavacina1", "datadaproximavacina1", "ultimavacina2", "proximavacina2", "datadaultimavacina2", "datadaproximavacina2", "relatoriodevacinas", "relatoriobanhotosa", "relatoriohospedagem", "hospedagementrada", "hospedagemsaida", "vacinaaplicadadomicilio", "obito", "fotoanimal"}
    Public Campos3() As String = {"codigo_horarios", "data", "hora", "codigo_tosador", "promocao", "codigo_animal", "procedimento", "codigo_proprietario", "credito", "pago", "transporte", "status"}
    Public Campos4() As String = {"codigo_lembrete", "lembrete", "data", "despesa"}
    Public Campos5() As String = {"codigo_precos", "codigo_raca", "codigo_procedimento", "valor"}
    Public Campos6() As String = {"codigo_procedimento", "procedimento"}
    Public Campos7() As String = {"codigo_cep", "endereco", "bairro", "cidade", "estado", "cep", "tipo"}
    Public Campos8() As String = {"codigo_proprietario", "nomecompleto", "categoria", "dataalteracao", "cpf", "cidade", "estado", "endereco", "endcomercial", "bairro", "cep", "fone", "email", "veterinario", "credito", "relatfinanceiro", "devedor", "clientebanhotosa", "datadivida", "saldodevedor", "lembrete", "convenio", "formapag"}
    Public Campos9() As String = {"codigo_horarios", "data", "horario", "veterinario", "codigo_animal", "procedimento", "codigo_proprietario", "valor", "pago", "domic"}
    Public Campos10() As String = {"codigo_convenio", "convenio", "beneficio"}
    Public Campos11() As String = {"codigo_estudo", "especialidade", "titulo", "estudo"}
    Public Campos12() As String = {"codigo_exame", "especie", "tipo", "nome", "minimo", "maximo"}
    Public Campos13() As String = {"Codigo_Fornecedor", "Fornecedor", "Endereco", "Bairro", "CEP", "Cidade", "Telefone", "Email", "Observacoes"}
    Public Campos14() As String = {"Codigo_Hemograma", "Especie", "EritrocitosMinimo", "HemoglobinaMinimo", "HematocritoMinimo", "VGMMinimo", "HGMMinimo", "EritrocitosMaximo", "HematocritoMaximo", "HemoglobinaMaximo", "VGMMaximo", "HGMMaximo", "CHGMMinimo", "CHGMMaximo", "LeucocitosMinimo", "LeucocitosMaximo", "NeutrofilosMinimo", "NeutrofilosMaximo", "BastonetesMinimo", "BastonetesMaximo", "SegmentadosMinimo", "SegmentadosMaximo", "EosinofilosMinimo", "EosinofilosMaximo", "BasofilosMinimo", "BasofilosMaximo", "LinfocitosMinimo", "LinfocitosMaximo", "MonocitosMinimo", "MonocitosMaximo", "UreiaMinimo", "UreiaMaximo", "GlicoseMinimo", "GlicoseMaximo", "TGPMinimo", "TGPMaximo", "PlaquetasMinimo", "PlaquetasMaximo"}
    Public Campos15() As String = {"Código", "Categoria", "Procedimento", "Valor"}
    Public Campos16() As String = {"codigo_link", "titulo", "link"}
    Public Campos17() As String = {"codigo_referente", "data", "cliente", "cidade", "referente", "veterinario", "entrada", "saida", "formadepgto"}
    Public Campos18() As String = {"Codigo_Medicamento", "ESPFARM", "NOME", "PRINCATIVO", "DOSEVALOR", "DOSEEM", "APRESENTAC", "UNIDADE_CONTEM", "UNIDADE_EM", "ADMINISTRAR_CADA", "MEDIDA_TEMPO", "PERIODO", "DOSEPRINC", "DOSEAPRES", "USO", "INDICACAO", "OBSERVACAO", "LABORATORI", "LINHA"}
    Public Campos19() As String = {"codigo_item", "produto", "codigodebarra", "data", "preco_compra",
                                 "codigo_fornecedor", "preco_venda", "estoque", "lucro", "calculo",
                                 "fornecedor"}
    Public Campos20() As String = {"codigo_raca", "especie", "raca"}
    Public Campos21() As String = {"codigo_receita", "nome", "receita"}
    Public Campos22() As String = {"codigo_tosador", "tosador"}
    Public Campos23() As String = {"cod_usuario", "usuario", "nivelacesso", "profissao", "senha"}
    Public Campos24() As String = {"codigo_vacina", "vacina"}
    Public Campos25() As String = {"codigo_vendedor", "vendedor"}

    ''' <summary>
    ''' Builds the connection without opening it; AtivaRdrRegistro needs Abrir or ExecutaSQL to have
    ''' opened it first.
    ''' </summary>
    Public Sub New(strCn As String)
        Dim strVar As String
        strVar = strConexao


        ConexaoBD = New MySqlConnection(strCn)
    End Sub
    Function Abrir() As Boolean
        ' Returns False and shows the message only for MySqlException; other exceptions from Open,
        ' such as on a connection that is already open, propagate to the caller.
        Abrir = False
        Try
            ConexaoBD.Open()
            Abrir = True
        Catch ex As MySqlException
            MsgBox("Erro em tempo de execução: " & ex.Message)
        End Try
    End Function

    Function AbrirCEP() As Boolean

        ' The new connection is built before the old one is closed. If building it fails, the
        ' message is shown and the second Try opens the existing ConexaoBD instead, so True does
        ' not prove the switch happened.
        AbrirCEP = False
        Dim dCS As String
        Try
            dCS = strCEPConexao
            Dim novaConexao As New MySqlConnection(dCS)
            ConexaoBD.Close()
            ConexaoBD = novaConexao

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Try
            ConexaoBD.Open()
            AbrirCEP = True
        Catch ex As MySqlException
            MsgBox("Erro em tempo de execução: " & ex.Message)
        End Try

    End Function

    Sub Fechar()
        ConexaoBD.Close()
    End Sub

    Public Property ComandoSQL() As String
        Get
            Return strComandoSQL
        End Get
        Set(value As String)
            strComandoSQL = value
        End Set
    End Property

    ''' <summary>
    ''' The command captures ConexaoBD at creation; a later AbrirCEP does not retarget it.
    ''' </summary>
    Sub CriaComandoSQL()
        Comandos = New MySqlCommand(strComandoSQL, ConexaoBD)
    End Sub

    ''' <summary>
    ''' The empty Catch turns this into a no-op when Comandos is still Nothing.
    ''' </summary>
    Sub LimparParametros()
        Try
            Comandos.Parameters.Clear()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Every value is passed as a String. A Nothing Comandos raises an exception that is not a
    ''' MySqlException, so it propagates.
    ''' </summary>
    Sub AdicionaParametros(ByVal strNomeParametro As String, ByVal strValor As String)
        Try

            Comandos.Parameters.AddWithValue(strNomeParametro, strValor)


        Catch ex As MySqlException
            MsgBox("Erro em tempo de execução: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Executes once on the connection as it stands, silently drops MySqlException and disposes the
    ''' command, so it needs CriaComandoSQL again before reuse.
    ''' </summary>
    Sub ExecutaSQLRecupVersaoAnt()

        Try
            Comandos.ExecuteNonQuery()
        Catch ex As MySqlException

        End Try

        Comandos.Dispose()

    End Sub

    Function ExecutaSQL() As Boolean
        Dim i As Int32
        Dim xgrava As Boolean = False

        ' Example: on attempt 1 ExecuteNonQuery throws MySqlException, so a box shows and xgrava
        ' stays False. Attempt 2 calls Abrir again, whose error on the open connection is
        ' swallowed, and re-executes. A second failure shows another box and the function returns
        ' False. Exceptions of other types propagate and skip Dispose.
        For i = 1 To 2

            Try
                ' This Catch absorbs what Abrir lets through, mainly the error from opening a
                ' connection that is already open on the second attempt.
                Abrir()
            Catch ex As Exception

            End Try

            Try
                Comandos.ExecuteNonQuery()
                xgrava = True
            Catch ex As MySql.Data.MySqlClient.MySqlException
                ' The statement text is appended so the failing SQL is visible in the message.
                MsgBox(ex.Message & vbNewLine & Comandos.CommandText, , "Erro em tempo de execução")
            End Try

            If xgrava = True Then
                Exit For
            End If

        Next

        ' This runs once after the attempts, whether the statement succeeded or not.
        Comandos.Dispose()

        ' The connection is left open; callers close it with Fechar.
        Return xgrava

    End Function

    ''' <summary>
    ''' Has no As clause, so it returns Object; AtivaRdrRegistro hands it to MySqlCommand through
    ''' implicit conversion.
    ''' </summary>
    Function ConexaoAtiva()

        Return ConexaoBD
    End Function
    Sub CriaDataAdapter()
        DataAdapter = New MySqlDataAdapter
    End Sub

    ''' <summary>
    ''' Must follow CriaDataAdapter and CriaComandoSQL, otherwise DataAdapter or Comandos is
    ''' Nothing.
    ''' </summary>
    Sub DataAdapterComando()
        DataAdapter.SelectCommand = Comandos
    End Sub

    ''' <summary>
    ''' DataAdapter.Fill opens a closed connection and closes it afterwards, but leaves an already
    ''' open one open.
    ''' </summary>
    Sub PreencherDataSet(MeuDataSet As DataTable)
        Try
            DataAdapter.Fill(MeuDataSet)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The untyped sql is stored into ComandoSQL, replacing any earlier statement and command. On
    ''' any error the exception is shown and the table is returned as far as it was filled, usually
    ''' empty.
    ''' </summary>
    Public Function RetornaTable(ByVal sql) As DataTable



        Dim dTB0 As New DataTable

        Try


            dTB0.Clear()
            CriaDataAdapter()
            strComandoSQL = sql
            CriaComandoSQL()

            DataAdapter.SelectCommand = Comandos

            DataAdapter.Fill(dTB0)


        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Return dTB0
    End Function

    ''' <summary>
    ''' ExecuteReader needs an open connection. While rdrRegistro stays open the connection cannot
    ''' run other commands, so the caller must close the reader.
    ''' </summary>
    Public Sub AtivaRdrRegistro(ByVal str As String)
        Comandos = New MySqlCommand(str, ConexaoAtiva)
        rdrRegistro = Comandos.ExecuteReader
    End Sub

    ''' <summary>
    ''' Uses a separate ClasseOleDb rather than this class's connection and counts the rows of the
    ''' table it returns. All matching rows are fetched just to be counted, and the result is 0 when
    ''' the query throws.
    ''' </summary>
    Public Function NumeroDeRegistros(ByVal sql As String) As Int32


        Dim dTB1 As New DataTable
        Dim totalReg As Int32 = 0
        Dim clOLD0 As New ClasseOleDb
        clOLD0.Abrir()

        Try

            dTB1 = clOLD0.RetornaTable(sql)
            totalReg = dTB1.Rows.Count

        Catch ex As Exception
            MsgBox(ex.ToString, , "Total de Registros")
        End Try

        ' Placed after the Try so the ClasseOleDb connection is closed whether the count succeeded
        ' or not.
        clOLD0.Fechar()

        Return totalReg


    End Function


End Class
