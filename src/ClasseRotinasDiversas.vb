' Gathers general helper routines: fetching the current time from a public NTP server, tidying
' strings, testing for and creating database tables through ClasseOleDb, and filling a ComboBox
' from a query. GetNetworkTime sends one UDP request and decodes the reply through SwapEndianness,
' since the server sends its timestamp with the most significant byte first. The table routines
' each open a ClasseOleDb connection, run their SQL through ComandoSQL, CriaComandoSQL and
' ExecutaSQL in that order, and close it with Fechar. CriarTabelaHotel asks isCloud first and does
' nothing when the assembly name marks a cloud build.
Imports System.Net.Sockets
Imports System.Net
Partial Public Class ClasseRotinasDiversas
    'Estes comandos fazem ligação da classe com internet
   
    Function GetNetworkTime() As DateTime
        'NTP default port is 123
        'Setup Ipendpoint
        'Connect to time server
        'Stops code hang if NTP is blocked
        'Send time request
        'Receive data
        'Close connection to socket
        Dim S As Socket = Nothing
        ' Any failure in lookup, connect, send, receive or decoding lands in the Catch, so callers
        ' get DateTime.MinValue instead of an exception and must compare against it.
        Try

            'NTP has tick every second and starts at midnihgt on the 1st jan 1900.
            Dim IPList() As IPAddress

            'define message
            Dim ntpData(47) As Byte

            'first byte of the message contains the Leap Indicater, Vession and Mode.
            'leap indicater = 0, no warning, version 3, client mode
            ntpData(0) = 27

            'assign value to second array of IP adresses 
            IPList = Dns.GetHostEntry("a.ntp.br").AddressList

            'Dns.GetHostEntry look up ip address associated with host name, "a.ntp.br".
            'AddressList method returns IP addresses associated with "a.ntp.br". 

            Dim Ep As New IPEndPoint(IPList(0), 123)


            'IPEndpoint represents a network endpoint as an IP address and a port number.
            'Socket comprised of a address and port.

            S = New Socket(AddressFamily.InterNetwork, SocketType.Dgram, ProtocolType.Udp)

            'Socket - Used to connect a querry to an address, in this case our first value in the IPList array
            'and port 123. 
            'Socket connect to the server
            S.Connect(Ep)

            ' Without this limit Receive would block forever if no reply comes back, for example
            ' when UDP port 123 is blocked; after 3000 ms Receive throws and the Catch returns
            ' MinValue.
            S.ReceiveTimeout = 3000

            'send message
            S.Send(ntpData)

            'wait for feedback
            S.Receive(ntpData)

            'close connection
            S.Close()


            'get the correct byte order 
            Dim IntSwapEndian1 As ULong = BitConverter.ToUInt32(ntpData, 40)

            ' Per the NTP packet layout, bytes 40 to 43 hold the whole seconds of the transmit
            ' timestamp and bytes 44 to 47 its fraction of a second; ToUInt32 reads them in the
            ' machine's order, which is why both are swapped next.
            Dim IntSwapEndian2 As ULong = BitConverter.ToUInt32(ntpData, 44)

            ' Example: if the wire bytes 11 22 33 44 were read as &H44332211 on a little-endian
            ' machine, swapping gives &H11223344, the value the server meant.
            IntSwapEndian1 = SwapEndianness(IntSwapEndian1)
            IntSwapEndian2 = SwapEndianness(IntSwapEndian2)

            ' Decimal keeps the fraction's division exact until the final rounding to whole
            ' milliseconds.
            Dim IntNetTime As Decimal

            ' Milliseconds since 1900 are seconds times 1000 plus the fraction scaled from units
            ' of 1/2^32 second; for example seconds 1 and fraction 2147483648 give 1000 + 500 =
            ' 1500 ms.
            IntNetTime = (CDec(IntSwapEndian1) * 1000) + ((CDec(IntSwapEndian2) * 1000) / 4294967296)

            Dim GetDate As Date

            ' The count is added to midnight 1 Jan 1900 in UTC, so the result is correct before
            ' ToLocalTime converts it to the machine's time zone.
            GetDate = New Date(1900, 1, 1, 0, 0, 0, DateTimeKind.Utc).AddMilliseconds(CType(IntNetTime, Int64)).ToLocalTime

            Return GetDate


        Catch MyEx As Exception
            ' S is still Nothing if the failure happened before the socket was created, hence the
            ' check before closing.
            If S IsNot Nothing Then S.Close()
            Return DateTime.MinValue
        End Try

    End Function
    'Deixa com o formato que os windows entende.
    Private Function SwapEndianness(ByVal x As ULong) As UInt32
        ' Each mask isolates one byte and the shifts move it to the mirror position, reversing the
        ' four low bytes; bits above 32 are dropped by the masks, and the sum always fits in
        ' UInt32.
        Return CType(((x And &HFF) << 24) + _
                       ((x And &HFF00) << 8) + _
                       ((x And &HFF0000) >> 8) + _
                       ((x And &HFF000000UL) >> 24), UInt32)
    End Function
    ''' <summary>
    ''' Collapses runs of spaces into single spaces; a null str would fail on str.Length.
    ''' </summary>
    Public Function LimpasEspacos(ByVal str As String) As String
        Dim contador As Integer
        ' The bound is fixed once, before the loop starts, so it runs Length + 1 passes. Each pass
        ' roughly halves every run, so this is always enough: "a    b" becomes "a  b" after one
        ' pass and "a b" after the second, and later passes change nothing.
        For contador = 0 To str.Length
            str = Replace(str, "  ", " ")
        Next
        Return str
    End Function

    ''' <summary>
    ''' The result is a Boolean in an Object. The table counts as existing if a SELECT on it can be
    ''' opened and read. Any exception, including a failed connection, reports False.
    ''' </summary>
    Function ExisteTabela(ByVal tabela As String) As Object
        Dim Achou As Boolean = True
        Dim cnx As ClasseOleDb = Nothing
        Try
            cnx = New ClasseOleDb
            cnx.Abrir()
            ' The tabela argument is placed directly into the statement as the table name.
            Dim ComandoSql As String = "SELECT * FROM " & tabela
            cnx.AtivaRdrRegistro(ComandoSql)
            cnx.rdrRegistro.Read()
        Catch ex As Exception
            Achou = False
        Finally
            ' Errors from closing are swallowed so they cannot replace the result already decided
            ' above.
            Try
                If cnx IsNot Nothing Then cnx.Fechar()
            Catch
            End Try
        End Try
        Return Achou
    End Function
    ''' <summary>
    ''' The three statements depend on one another in order: the column must exist before the
    ''' primary key can name it. A failed step only shows a message and the next step still runs on
    ''' the same open connection.
    ''' </summary>
    Sub CriarTabelaHotel()
        If isCloud() = True Then
            'Não executa nada!
        Else
            Dim cnx As ClasseOleDb
            Dim Sql As String

            Sql = "CREATE TABLE hotel ("
            Sql &= "Codigo_Animal INTEGER NOT NULL,"
            Sql &= "id_assinante INTEGER NOT NULL,"
            Sql &= "Entrada varchar(10),"
            Sql &= "Saida varchar(10),"
            Sql &= "Valor varchar(10),"
            Sql &= "Pago varchar(1));"
            cnx = New ClasseOleDb
            cnx.Abrir()
            cnx.ComandoSQL = Sql
            cnx.CriaComandoSQL()
            If cnx.ExecutaSQL() = False Then
                MsgBox("Falha ao criar tabela hotel")
            End If

            'Cria o Campo Codigo_Hotel
            Sql = "Alter Table hotel Add Column "
            ' AutoIncrement makes the database number Codigo_Hotel itself, so inserts into hotel
            ' need not supply it.
            Sql &= "Codigo_Hotel AutoIncrement"
            cnx.ComandoSQL = Sql
            cnx.CriaComandoSQL()
            If cnx.ExecutaSQL() = False Then
                MsgBox("Falha ao criar o campo Codigo_Hotel")
            End If

            'Estabelece Codigo_Hotel como chave primária
            Sql = "Alter Table hotel Add Constraint "
            Sql &= "Codigo_Hotel Primary Key(Codigo_Hotel)"
            cnx.ComandoSQL = Sql
            cnx.CriaComandoSQL()
            If cnx.ExecutaSQL() = False Then
                MsgBox("Falha ao criar chave primária")
            End If
            cnx.Fechar()
        End If
    End Sub
    ''' <summary>
    ''' Matches when the running assembly's name contains "Cloud" anywhere, using the wildcards of
    ''' the Like operator.
    ''' </summary>
    Public Function isCloud() As Boolean
        Dim Valor As Boolean = False
        If My.Application.Info.AssemblyName.ToString() Like "*Cloud*" Then
            Valor = True
        End If
        Return Valor
    End Function
    ''' <summary>
    ''' Keeps only characters that parse as an integer on their own, in their original order; for
    ''' example "(11) 98-7" gives "11987", and a string with no digits gives an empty string.
    ''' </summary>
    Function SoNumero(ByVal S As String) As String
        Dim num As Integer
        Dim Numeros As String = String.Empty
        Dim Valor As Char
        For Each Valor In S
            ' The Char is converted to a one-character string for TryParse, so signs such as "-"
            ' or "+" alone fail and are dropped.
            If Integer.TryParse(Valor, num) Then
                Numeros &= Valor
            End If
        Next
        Return Numeros
    End Function

    ''' <summary>
    ''' Sql must return the display text in column 0 and a value that converts to Integer in column
    ''' 1; any further columns are ignored.
    ''' </summary>
    Sub CarregaCombo(ByVal combo As ComboBox, ByVal Sql As String)
        ' The member names match the DataTable columns built below, so the combo shows Text and
        ' reports Value as SelectedValue.
        combo.DisplayMember = "Text"
        combo.ValueMember = "Value"
        Dim items As New DataTable
        items.Columns.Add("Text", GetType(String))
        items.Columns.Add("Value", GetType(Integer))
        Dim MinhaConexao As New ClasseOleDb
        MinhaConexao.Abrir()
        MinhaConexao.AtivaRdrRegistro(Sql)
        With MinhaConexao.rdrRegistro
            While .Read
                ' Rows are added in the order the reader returns them, so any ORDER BY in Sql sets
                ' the order in the list.
                items.Rows.Add(New Object() {.Item(0), .Item(1)})
            End While
        End With
        MinhaConexao.Fechar()
        ' The table is bound only after it is filled and the connection closed, so the combo
        ' receives the complete list at once.
        combo.DataSource = items
    End Sub


    ''' <summary>
    ''' Issues one CREATE TABLE statement per entry of s on a single connection. Each table is tried
    ''' on its own, so a failure or exception shows a message and the loop moves to the next table.
    ''' Every table, successful or not, produces a message box.
    ''' </summary>
    Public Sub CriarTabelasOleDB()
        'Di-Cadastro de animais
        'Di-Cadastro de clientes (Proprietário)
        'Di-Registro dos veterinários ou da clínica, (com login e senha).
        Dim CnxOleDb As New ClasseOleDb
        CnxOleDb.Abrir()
        ' The array has 37 slots but only indexes 0 to 34 are filled, matching the loop bounds
        ' below.
        Dim s(36) As String
        s(0) = "CREATE TABLE acessos (Codigo_Acesso  int IDENTITY NOT NULL PRIMARY KEY,id_assinante int,Codigo_Formulario int,data_hora varchar(30),Cod_Usuario int,acao varchar(1),CodigoDoRegistro int)"
        s(1) = "CREATE TABLE agendadecompromissos (Codigo_Compromisso int IDENTITY NOT NULL PRIMARY KEY,id_assinante int,Data varchar(10),Compromissos text);"
        s(2) = "CREATE TABLE agendatelefonica (Codigo_Nome  int IDENTITY NOT NULL PRIMARY KEY,id_assinante int,Nome varchar(50),Fone varchar(50),Endereco varchar(50),Bairro varchar(40),Cidade varchar(40),Estado varchar(2),CEP varchar(10),Email varchar(60));"
        s(3) = "CREATE TABLE alimentos (Cod_Alimento int IDENTITY NOT NULL PRIMARY KEY,Alimento varchar(20),MatSeca varchar(16),ProtBruta varchar(16),ProtDigest varchar(16),Fibra varchar(16),NDT varchar(16),Tipo varchar(10),LMax varchar(4),PMax varchar(4));"
        s(4) = "CREATE TABLE animais (Codigo_Animal int IDENTITY NOT NULL PRIMARY KEY,id_assinante int,Codigo_Proprietario int,Codigo_Raca int,NomeCompleto varchar(50),NomeAnimal varchar(25),Sexo varchar(1),NascDia varchar(2),NascMes varchar(2),NascAno varchar(4),Especie varchar(10),Raca varchar(25),Peso varchar(10),Pelagem varchar(25),Identificacao varchar(15),DataAlteracao varchar(10),RelatorioClinico text,DataRetorno varchar(10),RetornoPara varchar(75),UltimaVacina1 varchar(50),ProximaVacina1 varchar(50),DataDaUltimaVacina1 varchar(10),DataDaProximaVacina1 varchar(10),UltimaVacina2 varchar(50),ProximaVacina2 varchar(50),DataDaUltimaVacina2 varchar(10),DataDaProximaVacina2 varchar(10),RelatorioDeVacinas text,RelatorioBanhoTosa text,RelatorioHospedagem text,HospedagemEntrada varchar(10),HospedagemSaida varchar(10),VacinaAplicadaDomicilio varchar(1),Obito varchar(1),FotoAnimal varchar(50),Inativo varchar(1));"
        s(5) = "CREATE TABLE assinantes (id_assinante int IDENTITY NOT NULL PRIMARY KEY,vet1 varchar(50),vet2 varchar(50),vet3 varchar(50),crmv1 varchar(13),crmv2 varchar(13),crmv3 varchar(13),endereco varchar(36),bairro varchar(15),cidade varchar(18),id_cidade int,estado varchar(2),cep varchar(10),fone varchar(15),clinica varchar(35),cpf varchar(14),cnpj varchar(14),proprietario varchar(50),data_assinatura varchar(12),email varchar(60),observacoes text,senha varchar(8),aviso varchar(60),gmail_email varchar(60),gmail_senha varchar(15),direitos varchar(1),data_venc_assinatura varchar(12));"
        s(6) = "CREATE TABLE bthorarios (Codigo_Horarios IDENTITY NOT NULL PRIMARY KEY,id_assinante int,Data varchar(10),Hora varchar(5),Codigo_Tosador int,Promocao varchar(1),Codigo_Animal int,Procedimento varchar(25),Codigo_Proprietario VARCHAR(10),Credito varchar(15),Pago varchar(1),Transporte varchar(1),Status varchar(1),Codigo_Procedimento VARCHAR(10));"
        s(7) = "CREATE TABLE btlembretes (Codigo_Lembrete IDENTITY NOT NULL PRIMARY KEY,id_assinante int,LEMBRETE text,Data varchar(10),Despesa varchar(15));"
        s(8) = "CREATE TABLE btprecos (Codigo_Precos IDENTITY NOT NULL PRIMARY KEY,id_assinante int,Codigo_Raca int,Codigo_Procedimento int,Valor varchar(15));"
        s(9) = "CREATE TABLE btprocedimentos (Codigo_Procedimento IDENTITY NOT NULL PRIMARY KEY,Antigo_Codigo_Procedimento int,id_assinante int,Procedimento varchar(25));"
        s(10) = "CREATE TABLE clientes (Codigo_Proprietario IDENTITY NOT NULL PRIMARY KEY,Antigo_Codigo_Proprietario int,id_assinante int,NomeCompleto varchar(50),Categoria varchar(1) DEFAULT 'B',DataAlteracao varchar(10),CPF varchar(14),Cidade varchar(30),Estado varchar(2),Endereco varchar(50),EndComercial varchar(50),Bairro varchar(40),CEP varchar(10),Fone varchar(50),Email varchar(60),Veterinario varchar(30),Credito varchar(15),RelatFinanceiro text,Devedor varchar(1),ClienteBanhoTosa varchar(1),DataDivida varchar(10),SaldoDevedor varchar(15),Lembrete varchar(100),Convenio varchar(50),FormaPag varchar(30));"
        s(11) = "CREATE TABLE clin_horarios (Codigo_Horarios IDENTITY NOT NULL PRIMARY KEY,id_assinante int,Data varchar(10),Horario varchar(5),Veterinario varchar(30),Codigo_Animal int,Procedimento varchar(50),Codigo_Proprietario int,Valor varchar(15),Pago varchar(1),Domic varchar(1));"
        s(12) = "CREATE TABLE contaspagar (Codigo_ContasPagar IDENTITY NOT NULL PRIMARY KEY,id_assinante int,DtParaPgto varchar(8),ValorCompra varchar(11),RelCompra text,ValorDespesas varchar(11),RelDespesas text,PagoCompra varchar(1),PagoDespesas varchar(1),Referente text);"
        s(13) = "CREATE TABLE convenios (Codigo_Convenio IDENTITY NOT NULL PRIMARY KEY,id_assinante int,Convenio varchar(30),Beneficio varchar(50));"
        s(14) = "CREATE TABLE espfarm (Codigo_EspFarm IDENTITY NOT NULL PRIMARY KEY,Descritivo varchar(50),id_assinante int);"
        s(15) = "CREATE TABLE estudos (Codigo_Estudo IDENTITY NOT NULL PRIMARY KEY,id_assinante int,Especialidade varchar(15),Titulo varchar(20),Estudo text);"
        s(16) = "CREATE TABLE ex_laboratorio (Codigo_exame IDENTITY NOT NULL PRIMARY KEY,id_assinante int,Especie varchar(10),Tipo varchar(50),Nome varchar(50),Minimo double,Maximo double);"
        s(17) = "CREATE TABLE formularios (Codigo_Formulario IDENTITY NOT NULL PRIMARY KEY,Formulario varchar(25));"
        s(18) = "CREATE TABLE fornecedores (Codigo_Fornecedor IDENTITY NOT NULL PRIMARY KEY,Antigo_Codigo_Fornecedor int,id_assinante int,Fornecedor varchar(50),Endereco varchar(50),Bairro varchar(50),CEP varchar(10),Cidade varchar(50),Telefone varchar(50),Email varchar(50),Observacoes text);"
        s(19) = "CREATE TABLE honorarios (Código IDENTITY NOT NULL PRIMARY KEY,id_assinante int,Categoria int,Procedimento varchar(50),Valor varchar(10));"
        s(20) = "CREATE TABLE impressos (id_impresso IDENTITY NOT NULL PRIMARY KEY,id_assinante int,nome varchar(50),rtf text);"
        s(21) = "CREATE TABLE linksinternet (Codigo_Link IDENTITY NOT NULL PRIMARY KEY,id_assinante int,Titulo varchar(50),Link varchar(150));"
        s(22) = "CREATE TABLE livrocaixa (Codigo_Referente IDENTITY NOT NULL PRIMARY KEY,id_assinante int,Codigo_Proprietario int,Data varchar(10),Cliente varchar(50),Cidade varchar(40),Referente varchar(50),Veterinario varchar(25),Entrada varchar(12),Saida varchar(12),Haver varchar(12),FormaDePgto varchar(30));"
        s(23) = "CREATE TABLE medicamentos (Codigo_Medicamento IDENTITY NOT NULL PRIMARY KEY,id_assinante int,ESPFARM varchar(50),NOME varchar(100),PRINCATIVO varchar(100),DOSEVALOR varchar(7),DOSEEM varchar(15),APRESENTAC varchar(50),UNIDADE_CONTEM varchar(7),UNIDADE_EM varchar(15),ADMINISTRAR_CADA varchar(5),MEDIDA_TEMPO varchar(15),PERIODO varchar(100),DOSEPRINC varchar(50),DOSEAPRES varchar(200),USO varchar(35),INDICACAO varchar(150),OBSERVACAO varchar(150),LABORATORI varchar(35),LINHA varchar(15),Codigo_EspFarm int);"
        s(24) = "CREATE TABLE petshop (Codigo_Item IDENTITY NOT NULL PRIMARY KEY,id_assinante int,Produto varchar(30),CodigoDeBarra varchar(20),Data varchar(8),Preco_Compra varchar(11),Codigo_Fornecedor VARCHAR(10),Preco_Venda varchar(11),Estoque varchar(11),Lucro varchar(10),Calculo varchar(6),Fornecedor varchar(50));"
        s(25) = "CREATE TABLE racas (Codigo_Raca IDENTITY NOT NULL PRIMARY KEY,id_assinante int,Especie varchar(15),Raca varchar(50));"
        s(26) = "CREATE TABLE receitas (Codigo_Receita IDENTITY NOT NULL PRIMARY KEY,id_assinante int,Nome varchar(50),Receita text);"
        s(27) = "CREATE TABLE relat_receitas (Codigo_Relat_Rec IDENTITY NOT NULL PRIMARY KEY,Codigo_Medicamento int,Codigo_Animal int,id_assinante int,Data varchar(10));"
        s(28) = "CREATE TABLE relat_vendas (Codigo_Relat_Venda IDENTITY NOT NULL PRIMARY KEY,id_assinante int,Codigo_Proprietario int,Codigo_Item int,Unidades int,Data varchar(10));"
        s(29) = "CREATE TABLE tosadores (Codigo_Tosador IDENTITY NOT NULL PRIMARY KEY,id_assinante int,Tosador varchar(30));"
        s(30) = "CREATE TABLE usuarios (Cod_Usuario IDENTITY NOT NULL PRIMARY KEY,id_assinante int,Usuario varchar(50),NivelAcesso varchar(1),Profissao varchar(25),Senha varchar(6));"
        s(31) = "CREATE TABLE vacinas (Codigo_Vacina IDENTITY NOT NULL PRIMARY KEY,id_assinante int,Vacina varchar(50));"
        s(32) = "CREATE TABLE vacinasaplicadas (Codigo_VacinaAplicada IDENTITY NOT NULL PRIMARY KEY,id_assinante int,Codigo_Animal int,VacinaAplicada varchar(50),Data varchar(10));"
        s(33) = "CREATE TABLE vendedores (Codigo_Vendedor IDENTITY NOT NULL PRIMARY KEY,id_assinante int,Vendedor varchar(25));"
        s(34) = "CREATE TABLE castracoes (Codigo_Castracao IDENTITY NOT NULL PRIMARY KEY,id_assinante int,DataCastracao varchar(10),DataPrevista varchar(10),DataCadastro varchar(10),Obs varchar(255));"
        ' CnxOleDb.Pastas is indexed with the same x as s, so it is expected to list the table
        ' names in the same order for the messages.
        For x = 0 To 34
            Try
                Dim Pasta As String = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = " + CnxOleDb.Pastas(x) + ") " + "BEGIN " + s(x) + " END"

                ' The statement run is s(x) itself, sent through CriaComandoSQL before ExecutaSQL.
                CnxOleDb.ComandoSQL = s(x) : CnxOleDb.CriaComandoSQL()

                If CnxOleDb.ExecutaSQL() = False Then
                    MsgBox("Falha ao criar tabela " + CnxOleDb.Pastas(x))
                Else : MsgBox("Criada a tabela " + CnxOleDb.Pastas(x))
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Next
        ' The connection is closed once, after all the tables have been tried.
        CnxOleDb.Fechar()
    End Sub
End Class
