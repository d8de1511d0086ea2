Imports System.IO
Imports System.Data.OleDb
Imports System.Windows.Forms


Partial Public Class ClasseRotinasDiversas


#Region "METODOS FINAIS"
    '=====================================================================================================================================================================================================
    '=====================================================================================================================================================================================================
    '                                                                                METODOS FINAIS DAQUI PARA BAIXO
    '=====================================================================================================================================================================================================
    '=====================================================================================================================================================================================================
    Public Function PodeEntrar(ByVal Formulario As String, Aviso As Boolean) As Boolean
        ' Starts as denied. Each access level below grants only the form names it lists, compared
        ' after ToUpper, so "vendas" and "Vendas" match alike.
        PodeEntrar = False
        ' A demo installation skips the level table and grants every form, with a notice only when
        ' Aviso is set.
        If EDemo() Then
            PodeEntrar = True
            If Aviso Then
                MsgBox("Acesso liberado.", 0, "Aplicativo demonstrativo")
            End If
            Exit Function
        End If
        ' Levels 1 to 3 build on each other: 1 reaches BANHOTOSA, 2 adds VENDAS, 3 adds ESTOQUE.
        ' Level 4 reaches everything except CONTABILIDADE and CONFIGURACOES, level 5 everything
        ' except CONFIGURACOES, and level 6 everything. Level 0 and any other value keep the
        ' initial False.
        Select Case strUsuarioNivelAcesso '0 não cadastrado 
            Case 0
                PodeEntrar = False
            Case 1 'Banho e Tosa
                If Formulario.ToUpper = "BANHOTOSA" Then
                    PodeEntrar = True
                End If
            Case 2
                If Formulario.ToUpper = "BANHOTOSA" Or Formulario.ToUpper = "VENDAS" Then
                    PodeEntrar = True
                End If
            Case 3
                If Formulario.ToUpper = "BANHOTOSA" Or Formulario.ToUpper = "VENDAS" Or Formulario.ToUpper = "ESTOQUE" Then
                    PodeEntrar = True
                End If
            Case 4
                If Formulario.ToUpper = "CONTABILIDADE" Or Formulario.ToUpper = "CONFIGURACOES" Then
                    PodeEntrar = False
                Else
                    PodeEntrar = True
                End If
            Case 5 'so acessa as configuracoes
                PodeEntrar = IIf(Formulario.ToUpper = "CONFIGURACOES", False, True)
            Case 6
                PodeEntrar = True
        End Select
        ' The warning appears only for a denial when the caller asked for notices. Silent checks,
        ' such as the one in ListagemDevacinas, rely on the return value alone.
        If Not PodeEntrar And Aviso Then
            MsgBox("Entre em contato com o administrador.", MsgBoxStyle.ApplicationModal + MsgBoxStyle.Exclamation, "Acesso não permitido.")
        End If
    End Function
    ''' <summary>
    ''' Replaces every occurrence of Localizar with Substituta using a case-sensitive binary search,
    ''' splicing the text around each 1-based match position.
    ''' </summary>
    Public Function LocalizarSubstituir(ByVal Texto As String, ByVal Localizar As String, ByVal Substituta As String) As String
        Dim Ind As Integer
        ' Identical search and replacement text would leave the string unchanged, so it is
        ' returned at once.
        If Localizar = Substituta Then Return Texto
        ' Any exception ends the loop, and the text built up to that point is returned.
        Try
            Ind = InStr(1, Texto, Localizar, vbBinaryCompare)
            Do While Ind > 0
                ' Each branch rebuilds Texto as the part before the match, then Substituta, then
                ' the part after it. Example: "a-b-c" with "-" to "+" finds 2 and gives "a" & "+"
                ' & "b-c". The next search finds 4 and gives "a+b+c".
                Select Case Ind
                    Case 1
                        Texto = Substituta & Microsoft.VisualBasic.Right(Texto, Microsoft.VisualBasic.Len(Texto) - Len(Localizar))
                    Case Len(Texto)
                        Texto = Microsoft.VisualBasic.Left(Texto, Microsoft.VisualBasic.Len(Texto) - Len(Localizar)) & Substituta
                    Case Else
                        Texto = Microsoft.VisualBasic.Left(Texto, (Ind - 1)) & Substituta & Microsoft.VisualBasic.Right(Texto, Len(Texto) - ((Ind + Len(Localizar)) - 1))
                End Select
                ' The search resumes after the inserted text, so a Substituta that contains
                ' Localizar is not matched again and the loop keeps moving forward through the
                ' string.
                Ind = InStr(Ind + Len(Substituta), Texto, Localizar, vbBinaryCompare)
            Loop
        Catch Ex As Exception
        End Try
        Return Texto
    End Function
    ''' <summary>
    ''' Returns the character code when the key is Backspace (8) or a digit 0 to 9 (codes 48 to 57).
    ''' A result of 0 marks any other key.
    ''' </summary>
    Public Function SoNumero(ByVal e As KeyPressEventArgs) As Integer
        Dim i As Integer
        Dim ValorConvertido, ValorDigitado(11) As Integer

        SoNumero = 0
        ValorDigitado = {8, 48, 49, 50, 51, 52, 53, 54, 55, 56, 57}
        For i = 0 To 10
            If e.KeyChar = Chr(ValorDigitado(i)) Then
                SoNumero = ValorDigitado(i)
            End If

        Next
    End Function
    ''' <summary>
    ''' Looks up the breed code for an exact, trimmed species and breed pair. When no row matches,
    ''' the preset value in Pesquisa is returned unchanged. Single quotes are doubled so that names
    ''' containing apostrophes stay inside the SQL literals.
    ''' </summary>
    Public Function RetornaId_Raca(ByVal especie As String, ByVal raca As String) As String
        Dim Pesquisa As String = "876"
        Dim conexao As New ClasseOleDb
        conexao.Abrir()
        Dim strCmdSql As String = "SELECT Codigo_Raca FROM racas WHERE especie = '" + especie.Trim.Replace("'", "''") + "' AND RACA = '" + raca.Trim.Replace("'", "''") + "'"
        conexao.AtivaRdrRegistro(strCmdSql)
        If conexao.rdrRegistro.Read Then
            Pesquisa = conexao.rdrRegistro.Item(0).ToString
        End If
        conexao.Fechar()
        Return Pesquisa
    End Function
    ''' <summary>
    ''' Unlike RetornaId_Raca, this uses LIKE and does not trim, so the caller may pass SQL
    ''' wildcards and get back one code per matching row.
    ''' </summary>
    Public Function RetornaVetorId_Raca(ByVal especie As String, ByVal raca As String) As String()
        Dim i As Integer
        Dim conexao As New ClasseOleDb
        conexao.Abrir()
        Dim strCmdSql As String = "SELECT Codigo_Raca FROM racas WHERE especie like '" + especie.Replace("'", "''") + "' AND raca like '" + raca.Replace("'", "''") + "'"
        Dim NumReg As Integer = conexao.NumeroDeRegistros(strCmdSql)
        ' VB sizes an array by its upper bound, so the array holds NumReg + 1 slots and the last
        ' one stays Nothing. Example: 3 matches give 4 slots, with slots 0 to 2 filled.
        Dim Retorno(NumReg) As String

        Try
            i = 0
            ' The same SQL runs twice, once to count and once to read. If reading fails, the
            ' message is shown and the partly filled array is still returned.
            conexao.AtivaRdrRegistro(strCmdSql)
            Do While conexao.rdrRegistro.Read
                Retorno(i) = conexao.rdrRegistro.Item(0).ToString
                i += 1
            Loop
        Catch ex As Exception
            MsgBox(Err.Description)
        End Try
        conexao.Fechar()
        Return Retorno
    End Function
    ''' <summary>
    ''' Lists the current subscriber's animals whose first or second next-vaccine date falls between
    ''' Data1 and Data2. It writes them with owner contacts to Listagemvacinas.txt and opens the
    ''' file. When Impresso is False, it opens the listing form instead.
    ''' </summary>
    Public Sub ListagemDevacinas(ByVal Data1 As String, ByVal Data2 As String, ByVal Impresso As Boolean, ByVal Mensagem As Boolean)
        Dim i As Integer
        Dim strLine As String
        Dim arquivo As String

        Dim Msg As String = "LISTA DE animais A SEREM VACINADOS NO PERÍODO DE " + Data1 + " ATÉ " + Data2 + vbCrLf + vbCrLf
        Dim strCmdSql As String = "SELECT  Codigo_Proprietario, NomeAnimal, DataDaUltimaVacina1, DataDaProximaVacina1, DataDaUltimaVacina2, DataDaProximaVacina2, UltimaVacina1, ProximaVacina1, UltimaVacina2, ProximaVacina2 " + _
                    "FROM animais WHERE (id_assinante = " + Id_do_Assinante.ToString + " AND  DataDaProximaVacina1 >= '" + DataInvertida(CDate(CDate(Data1).ToShortDateString), False) + "'  AND  DataDaProximaVacina1 <= '" + DataInvertida(CDate(CDate(Data2).ToShortDateString), False) + "') OR " + _
                    "(id_assinante = " + Id_do_Assinante.ToString + " AND DataDaProximaVacina2 >= '" + DataInvertida(CDate(CDate(Data1).ToShortDateString), False) + "'  AND  DataDaProximaVacina2 <= '" + DataInvertida(CDate(CDate(Data2).ToShortDateString), False) + "') "
        strCmdSql += "ORDER BY NomeCompleto"
        Dim CamposAnimais As Array = CriaMatrizCampos("animais", strCmdSql)
        ' Opening the StreamWriter creates or empties the file before any check runs, so an early
        ' exit still leaves an empty Listagemvacinas.txt behind.
        Dim escrever As New StreamWriter(My.Application.Info.DirectoryPath + "\Arquivos\Impressos\Listagemvacinas.txt") 'Nome do arquivo
        Dim EmailGeral As String = ""
        ' CriaMatrizCampos returns one more row than there are records, so subtracting 1 gives the
        ' record count. A count below 1 means nothing is due in the period.
        Dim NumeroAnimais As Integer = CamposAnimais.GetLength(0)
        NumeroAnimais -= 1
        If NumeroAnimais < 1 Then '0 registros
            If Mensagem Then
                MsgBox("Não há vacinas marcadas para o período", 1, "Período de " + Data1 + " até " + Data2 + ".")
            End If
            escrever.Close()
            Exit Sub
        End If

        If Not Impresso Then
            escrever.Close()
            ' The form opens only if PodeEntrar allows CLINICA, checked silently. That holds in
            ' demo mode and for levels 4 to 6.
            If PodeEntrar("CLINICA", False) Then FormAnimaisListagemVacinas.Show()
            Exit Sub
        End If
        Dim CodProp As String, Nome As String, Telefone As String, DataUltimaVac1 As String, Vacina1Marcada As String, DataUltimaVac2 As String, Vacina2Marcada As String, Email As String
        Dim VacinaAplicada1 As String, VacinaAplicada2 As String, DataProximaVac1 As String, DataProximaVac2 As String, ProximaVacina1 As String
        For i = 0 To NumeroAnimais - 1
            Try
                ' Columns are taken by position in the SELECT list: 0 is Codigo_Proprietario and 1
                ' is NomeAnimal. Positions 2 to 5 are the last and next dates for vaccines 1 and
                ' 2. Positions 6 to 9 are UltimaVacina1, ProximaVacina1, UltimaVacina2 and
                ' ProximaVacina2.
                CodProp = CamposAnimais(i, 0) : Vacina1Marcada = CamposAnimais(i, 1) : DataUltimaVac1 = CamposAnimais(i, 2) : DataProximaVac1 = CamposAnimais(i, 3) : DataUltimaVac2 = CamposAnimais(i, 4) : DataProximaVac2 = CamposAnimais(i, 5)
                VacinaAplicada1 = CamposAnimais(i, 6) : ProximaVacina1 = CamposAnimais(i, 7) : VacinaAplicada2 = CamposAnimais(i, 8) : Vacina2Marcada = CamposAnimais(i, 9)

                ' One lookup per animal fetches the owner's name, phone and e-mail. If the lookup
                ' or the formatting throws, that row is skipped without a message.
                Dim Prop As Array = CriaMatrizCampos("clientes", "SELECT NomeCompleto, Fone, Email FROM clientes WHERE id_assinante = " + Id_do_Assinante.ToString + " AND Codigo_Proprietario = " + CodProp)
                Nome = Prop(0, 0) : Telefone = Prop(0, 1) : Email = Prop(0, 2)

                If Vacina1Marcada.Length > 0 Then
                    Msg += "" + Vacina1Marcada + ": " + Nome + " Fone: " + Telefone + " E-mail: " + Email + vbCrLf
                End If

                ' Only values containing @ are collected, each one prefixed with a semicolon.
                If Email Like "*@*" Then
                    EmailGeral += ";" + Email 'acumula os email limpos
                End If

                If ProximaVacina1.Trim.Length > 0 Then
                    Msg += "" + VacinaAplicada1 + " em " + DesinverteData(DataUltimaVac1) + ". Ret. " + DesinverteData(DataProximaVac1) + " para aplicar " + ProximaVacina1 + vbCrLf
                End If
                If Vacina2Marcada.Trim.Length > 0 Then
                    Msg += "" + VacinaAplicada2 + " em " + DesinverteData(DataUltimaVac2) + ". Ret. " + DesinverteData(DataProximaVac2) + " para aplicar " + Vacina2Marcada + vbCrLf
                End If
                Msg += "********************************************************************************" + vbCrLf
            Catch ex As Exception
            End Try
        Next
        Msg += vbCrLf + vbCrLf + "Abaixo linha com lista de e-mail para copiar e colar." + vbCrLf + vbCrLf
        Try
            ' Drops the leading semicolon, so ";a@x;b@y" becomes "a@x;b@y".
            If EmailGeral.Length > 0 Then EmailGeral = Strings.Mid(EmailGeral, 2, EmailGeral.Length - 1)
        Catch ex As Exception
        End Try

        Msg += EmailGeral
        escrever.Write(Msg)
        escrever.Close()
        ExecutarArquivo(My.Application.Info.DirectoryPath + "\Arquivos\Impressos\Listagemvacinas.txt")
    End Sub
    ''' <summary>
    ''' Same filter as SoNumero, with comma (44) also allowed.
    ''' </summary>
    Public Function NumeroEVirgula(ByVal e As KeyPressEventArgs) As Integer
        Dim i As Integer
        Dim ValorConvertido, ValorDigitado(12) As Integer

        NumeroEVirgula = 0
        Try
            ValorDigitado = {8, 44, 48, 49, 50, 51, 52, 53, 54, 55, 56, 57}
            For i = 0 To 11
                If e.KeyChar = Chr(ValorDigitado(i)) Then
                    NumeroEVirgula = ValorDigitado(i)
                End If
            Next
        Catch ex As Exception
        End Try

    End Function
    ''' <summary>
    ''' Same filter as SoNumero, with slash (47) also allowed.
    ''' </summary>
    Public Function NumeroEBarra(ByVal e As KeyPressEventArgs) As Integer
        Dim i As Integer
        Dim ValorConvertido, ValorDigitado(12) As Integer

        NumeroEBarra = 0
        ValorDigitado = {8, 47, 48, 49, 50, 51, 52, 53, 54, 55, 56, 57}
        For i = 0 To 11
            If e.KeyChar = Chr(ValorDigitado(i)) Then
                NumeroEBarra = ValorDigitado(i)
            End If
        Next
    End Function
    ''' <summary>
    ''' Returns the sorted values of one column of Pasta for the current subscriber. RACA and
    ''' ESPECIE are read without the subscriber filter.
    ''' </summary>
    Public Function CriaVetorCampo(ByVal Pasta As String, ByVal Campo As String, ByVal Unico As Boolean) As Array
        Dim i, q As Integer
        Dim PlacaAtual As String = ""
        Dim PlacaLida As String = ""

        Dim strCmdSql As String = "SELECT " + Campo + " FROM " + Pasta + " WHERE id_assinante = " & Id_do_Assinante & " ORDER BY " + Campo
        If Campo.ToUpper = "RACA" Or Campo.ToUpper = "ESPECIE" Then
            strCmdSql = "SELECT " + Campo + " FROM " + Pasta + " ORDER BY " + Campo
        End If
        Dim conexao As New ClasseOleDb
        conexao.Abrir()

        Dim NumReg As Integer = conexao.NumeroDeRegistros(strCmdSql)
        ' The array is sized by the row count plus one, so unused trailing slots stay Nothing.
        ' There are more of them when Unico drops duplicates.
        Dim Retorno(NumReg) As String

        conexao.AtivaRdrRegistro(strCmdSql)
        Do While conexao.rdrRegistro.Read
            PlacaLida = conexao.rdrRegistro.Item(Campo).ToString
            ' Rows are sorted by Campo, so equal values sit next to each other and comparing with
            ' the previous value removes duplicates. Example: A, A, B gives A, B, Nothing,
            ' Nothing. An empty first value is also dropped, because it equals the initial empty
            ' PlacaAtual.
            If Unico Then
                If PlacaLida <> PlacaAtual Then
                    Retorno(q) = PlacaLida
                    q += 1
                End If
            Else
                Retorno(q) = PlacaLida
                q += 1
            End If
            PlacaAtual = PlacaLida
        Loop
        conexao.Fechar()
        Return Retorno
    End Function
    ''' <summary>
    ''' Formats the date as day/month/year. If Format throws, the culture-dependent ToString text
    ''' assigned first is returned.
    ''' </summary>
    Public Function DataUSparaBr(ByVal xData As Date) As String
        DataUSparaBr = xData.ToString
        Try
            DataUSparaBr = Format(xData, "dd/MM/yyyy")
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Runs strCmdSql and returns a two-dimensional array indexed by row and by selected column,
    ''' with each cell holding the value's ToString text.
    ''' </summary>
    Public Function CriaMatrizCampos(ByVal Pasta As String, ByVal strCmdSql As String) As Array
        Dim i, q As Integer
        Dim pos2 As Integer = InStr(1, strCmdSql.ToUpper, " FROM ", vbBinaryCompare)
        Dim ArrayCampos() As String
        ' The column list is read from position 7, just after "SELECT ", up to " FROM ". Example:
        ' "SELECT a, b FROM t" gives " a, b", which is split on commas and trimmed to a and b.
        ' Columns are then read by those names, so each name must match a reader column.
        Dim CampoTemp As String = Mid(strCmdSql, 7, pos2 - 7)
        If InStr(1, CampoTemp, ",", vbBinaryCompare) > 0 Then '=0 campo unico
            ArrayCampos = Split(CampoTemp, ",")
        Else
            Dim AC(0) As String 'array de um campo
            AC(0) = CampoTemp
            ArrayCampos = AC
        End If
        Dim QtdCampos As Integer = ArrayCampos.Count 'è 0 based, cada seleção de campos deve ser menor

        Dim conexao As New ClasseOleDb
        conexao.Abrir()

        Dim NumReg As Integer = conexao.NumeroDeRegistros(strCmdSql)
        ' Declared with upper bounds NumReg and QtdCampos, the matrix has one row and one column
        ' more than the data. ListagemDevacinas relies on the extra row when it subtracts 1 from
        ' GetLength(0).
        Dim matriz(NumReg, QtdCampos) As Object
        For i = 0 To QtdCampos - 1
            ArrayCampos(i) = ArrayCampos(i).Trim
        Next
        Try
            conexao.AtivaRdrRegistro(strCmdSql)
            i = 0
            Do While conexao.rdrRegistro.Read
                For V = 0 To QtdCampos - 1 '0 based, se 3 campos serao 0 a 2
                    Try
                        ' A cell that cannot be read stays Nothing and the row continues. A
                        ' failure of the reader itself stops filling, and the rows read so far are
                        ' returned.
                        matriz(i, V) = conexao.rdrRegistro.Item(ArrayCampos(V)).ToString
                    Catch ex As Exception
                    End Try
                Next
                i += 1
            Loop
            conexao.rdrRegistro.Close()
        Catch ex As Exception
        End Try

        conexao.Fechar()
        Return matriz
    End Function
    ''' <summary>
    ''' Maps the shared vdados slots to named fields by fixed index. DecodificarConfig and
    ''' DadosDaPersanilizacao work on the same array, so slot numbers must agree across them.
    ''' </summary>
    Public Function CarregaConfig() As DadosConfig
        CarregaConfig.Vet1 = vdados(1)
        CarregaConfig.Endereco = vdados(2)
        CarregaConfig.Bairro = vdados(3)
        CarregaConfig.Cidade = vdados(4)
        CarregaConfig.UF = vdados(5)
        CarregaConfig.cep = vdados(6)
        CarregaConfig.Fone = vdados(7)
        CarregaConfig.NomeDaClinica = vdados(8)
        CarregaConfig.CRMV1 = vdados(9)
        CarregaConfig.CPF = vdados(10)
        CarregaConfig.CNPJ = vdados(11)
        CarregaConfig.id_cidade = vdados(12)
        CarregaConfig.Vet2 = vdados(13)
        CarregaConfig.CRMV2 = vdados(14)
        CarregaConfig.EDemo = vdados(15)
        CarregaConfig.AvisoCabecalho = vdados(16)
        CarregaConfig.Vet3 = vdados(17)
        CarregaConfig.CRMV3 = vdados(18)
        CarregaConfig.Direitos = vdados(15)
        CarregaConfig.DataLicenca = 20
        CarregaConfig.SenhaAdmin = vdados(21)
        CarregaConfig.Proprietario = vdados(22)

        ' The mail fields default to empty and stay empty if reading slot 23 or 24 throws.
        CarregaConfig.Gmail = "" : CarregaConfig.SenhaGmail = ""
        Try
            CarregaConfig.Gmail = vdados(23)
            CarregaConfig.SenhaGmail = vdados(24)
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Walks the control tree recursively. A control that has children is descended into but not
    ''' cleared itself. Only childless TextBox, MaskedTextBox and ComboBox controls have their Text
    ''' set to empty.
    ''' </summary>
    Public Sub LimparCampos(ByVal Controle As Control)
        For Each Campo As Control In Controle.Controls
            If Campo.Controls.Count > 0 Then
                LimparCampos(Campo)
            Else
                If TypeOf Campo Is TextBox Or TypeOf Campo Is MaskedTextBox Or TypeOf Campo Is ComboBox Then
                    Campo.Text = ""
                End If
            End If
        Next
    End Sub
    Public Function LocalizarDiretorioArquivo(ByRef Titulo As String, ByRef xPadrao As Object) As String
        Dim IncludeDir As String = ""
        Dim ResultMsgBox As MsgBoxResult
        Try
            ' Keeps asking until Dir finds a normal file matching the entered path, or the user
            ' cancels the retry prompt. On cancel, the last entry is returned even though it was
            ' not found.
            While True
                IncludeDir = InputBox("Informe a localização do arquivo", Titulo, _
                 xPadrao)
                If Len(Dir(IncludeDir, FileAttribute.Normal)) = 0 Then
                    ResultMsgBox = MsgBox("O diretório " & IncludeDir & _
                     " não é válido. Tentar novamente?", MsgBoxStyle.Critical _
                     Or MsgBoxStyle.RetryCancel, "Mudança de Diretório")
                    If ResultMsgBox = MsgBoxResult.Cancel Then
                        Exit While
                    End If
                Else
                    Exit While
                End If
            End While
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Critical, "Rotina LocalizarDiretorioArquivo")
        End Try
        Return IncludeDir
    End Function
    Public Function DadosDaPersanilizacao() As Array
        ' Personalizar runs first, so the returned array reflects its result. The shared vdados
        ' array itself is returned, so any change the caller makes reaches it.
        Personalizar()
        Return vdados
    End Function
    Public Function SenhaAdministrador() As String
        ' Slot 21 is the same value that CarregaConfig exposes as SenhaAdmin.
        Return vdados(21)
    End Function
#End Region


End Class
