' Changes the subscriber's login email and password, edits and saves stored print templates as
' RTF, and copies records from an older Access .mdb file into the current tables. Each database
' action creates its own ClasseOleDb and calls Abrir before use and Fechar when done. Writes set
' ComandoSQL, then call CriaComandoSQL, then ExecutaSQL. Template text passes between the
' RichTextBox and the impressos table through a character swap that is applied on save and undone
' on load. The two template buttons share xId_Impresso, so a row must be loaded before it is
' saved. Recovery tries one bulk INSERT ... SELECT per table and, for animals only, falls back to
' a row-by-row copy.
Imports System
Imports System.Data.OleDb
Imports System.Drawing.Imaging
Imports System.Math
Imports MySql.Data.MySqlClient

Partial Public Class FormSistemaLocal
    Inherits System.Windows.Forms.Form

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub
'________________________________________________________________________________
'                   CONFIGURAÇÃO DE EMAIL

    Private Sub btnSalvarNovoEmailLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvarNovoEmailLogin.Click
        Dim sSQL As String
        ' Two checks must both hold: the typed current email must equal xEmailLogin, and the two
        ' new-email boxes must match. If either fails, nothing is written and the user is asked to
        ' retype.
        If xEmailLogin = TextBoxEmailLogin.Text And TextBoxNovoEmailLogin1.Text = TextBoxNovoEmailLogin2.Text Then
            '   vou passar uma rotina para testar a validade de um email
            If InStr(TextBoxNovoEmailLogin1.Text, "@") = 0 Or InStr(TextBoxNovoEmailLogin1.Text, ".") = 0 Then
                MsgBox("Email inválido", MsgBoxStyle.Information, TextBoxNovoEmailLogin1.Text)
                Exit Sub
            End If
            Dim ClasseOleDb As New ClasseOleDb
            ClasseOleDb.Abrir()
            Try
                sSQL = "UPDATE assinantes SET "
                ' Single quotes are doubled so the value stays inside the SQL string literal. For
                ' example, O'Neil becomes O''Neil and is stored back as O'Neil.
                sSQL += "email = '" + Replace(TextBoxNovoEmailLogin1.Text, "'", "''") + "' "
                sSQL += " WHERE id_assinante = " & Id_do_Assinante
                ClasseOleDb.ComandoSQL = sSQL
                ClasseOleDb.CriaComandoSQL()
                If Not ClasseOleDb.ExecutaSQL() Then
                    MsgBox("Falha ao editar registro")
                Else
                    MsgBox("Registro editado com sucesso", , "Assinante - Cadastro")

                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
            ' Fechar comes after the Try block, so it runs whether ExecutaSQL failed, succeeded or
            ' threw, because the Catch swallows the exception.
            ClasseOleDb.Fechar()
        Else
            MsgBox("Os emails não conferem. Digite-os novamente.")

        End If
    End Sub
'________________________________________________________________________________
'                   CONFIGURAÇÃO DE SENHA

    Private Sub btnSalvarNovaSenhaLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvarNovaSenhaLogin.Click
        Dim sSQL As String
        ' Uses the same two-part check as the email change, comparing against xSenhaLogin, so the
        ' old password is needed to set a new one.
        If xSenhaLogin = TextBoxSenhaLogin.Text And TextBoxNovaSenhaLogin1.Text = TextBoxNovaSenhaLogin2.Text Then
            ' The minimum is four characters of any kind: "abc" is rejected and "abcd" is
            ' accepted.
            If TextBoxNovaSenhaLogin1.Text.Length < 4 Then
                MsgBox("A senha deve conter no mínimo 4 caracteres (letras ou números)", MsgBoxStyle.Information, "Nova senha")
                Exit Sub
            End If
            Dim ClasseOleDb As New ClasseOleDb
            ClasseOleDb.Abrir()
            Try
                sSQL = "UPDATE assinantes SET "
                sSQL += "senha = '" + Replace(TextBoxNovaSenhaLogin1.Text, "'", "''") + "' "
                sSQL += " WHERE id_assinante = " & Id_do_Assinante
                ClasseOleDb.ComandoSQL = sSQL
                ClasseOleDb.CriaComandoSQL()
                If Not ClasseOleDb.ExecutaSQL() Then
                    MsgBox("Falha ao editar registro")
                Else
                    MsgBox("Registro editado com sucesso", , "Assinante - Cadastro")

                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
            ClasseOleDb.Fechar()
        Else
            MsgBox("As senhas não conferem. Digite-as novamente.")

        End If
    End Sub
'________________________________________________________________________________
'                   CONFIGURAÇÃO SAIR

    Private Sub btnSairLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSairLogin.Click
        Me.Close()
    End Sub
'________________________________________________________________________________
'                       CONFIGURAÇÃO DE IMPRESSOS
    Private Sub btnEditarImp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditarImp.Click
        ' This row id feeds the SELECT below. It is then taken again through Val, and that value
        ' is what btnSalvarImp later uses in its WHERE clause.
        xId_Impresso = ImpressosDataGridView.CurrentRow.Cells(1).Value.ToString

        Dim pesquisa As String
        Dim SQL As String
        Dim rtfTexto As String
        pesquisa = "SELECT rtf FROM impressos WHERE id_assinante = " & Id_do_Assinante & " AND id_impresso = " + xId_Impresso.ToString

        rtfTexto = ""

        ' Val reads the leading numeric part of the cell text, so "12" gives 12.
        xId_Impresso = Val(ImpressosDataGridView.CurrentRow.Cells(1).Value.ToString)
        Dim ClasseOleDb As New ClasseOleDb
        ClasseOleDb.Abrir()
        ClasseOleDb.AtivaRdrRegistro(pesquisa)
        Try
            ClasseOleDb.rdrRegistro.Read()
            rtfTexto = ClasseOleDb.rdrRegistro("rtf").ToString
            ' Undoes the encoding applied in btnSalvarImp: stored ¨ becomes ' again and ~ becomes
            ' \. For example, a stored "{~rtf1" returns to "{\rtf1", so the RichTextBox receives
            ' valid RTF.
            rtfTexto = Replace(rtfTexto, "¨", "'")
            rtfTexto = Replace(rtfTexto, "~", "\")

            ImpressosRichTextBox.Rtf = rtfTexto

        Catch ex As Exception
            ' Any failure while reading the row or assigning the RTF is reported here, and the
            ' connection is still closed below.
            MsgBox(ex.ToString, , "Erro ao carregar texto")

        End Try
        ClasseOleDb.Fechar()

    End Sub
    Private Sub btnSalvarImp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvarImp.Click
        ' In demo mode the save is refused before any check or database work.
        If rotinas.EDemo Then
            MsgBox("Ação não permitida.", vbInformation, "Ralsanex Demonstrativo")
            Exit Sub
        End If
        ' A template labelled "Cabeçalho" in the first grid column is only saved if its plain
        ' text, not the RTF, still contains the three values taken from vdados. Each missing value
        ' aborts the save and names the value searched for.
        If ImpressosDataGridView.CurrentRow.Cells(0).Value.ToString() = "Cabeçalho" Then
            '   *****************************************************************
            '   verificando item a item para de repente nâo sair sem cabeçalho
            Dim texto As String = ImpressosRichTextBox.Text
            Dim sClinica As String = vdados(8)
            Dim sProprietario As String = vdados(1)
            Dim sCidade As String = vdados(4)
            ' IndexOf here is case-sensitive. A value present only in different case counts as
            ' missing, while an empty value is always found, because IndexOf("") returns 0.
            If texto.IndexOf(sClinica) = -1 Then
                MsgBox("Operação abortada." + vbNewLine + "Não localizado o nome da Clínica", vbCritical, "Pesquisando " + sClinica)
                Exit Sub
            End If
            If texto.IndexOf(sProprietario) = -1 Then
                MsgBox("Operação abortada." + vbNewLine + "Não localizado o nome do primeiro veterinário", vbCritical, "Pesquisando " + sProprietario)
                Exit Sub
            End If
            If texto.IndexOf(sCidade) = -1 Then
                MsgBox("Operação abortada." + vbNewLine + "Não localizado o nome da cidade", vbCritical, "Pesquisando " + sCidade)
                Exit Sub
            End If
        End If
        Dim rtfTexto As String = ImpressosRichTextBox.Rtf
        ' Swaps every ' for ¨ and every \ for ~ before the text is embedded in the SQL literal.
        ' This means the literal contains no single quotes; btnEditarImp reverses both swaps when
        ' loading.
        rtfTexto = Replace(rtfTexto, "'", "¨")
        rtfTexto = Replace(rtfTexto, "\", "~")
        If ImpressosDataGridView.CurrentRow.Cells(0).Value.ToString() = "Cabeçalho" Then
            ' After encoding, "\rtf1" has become "~rtf1". This step inserts paper-size and margin
            ' control words right after it, in their encoded form. RTF measures these in twips,
            ' 1440 to the inch, so margl1701 is about 1.18 inches.
            rtfTexto = Replace(rtfTexto, "~rtf1", "~rtf1~paperw11906~paperh16838~margl1701~margr1701~margt1417~margb1417")
        End If
        Dim sSQL As String
        sSQL = "UPDATE impressos SET "
        sSQL += "rtf = '" + rtfTexto + "' "
        ' The row is chosen only by xId_Impresso, which btnEditarImp sets. Saving without loading
        ' first targets whatever id that field already holds.
        sSQL += " WHERE id_impresso = " + xId_Impresso.ToString
        Dim ClasseOleDb As New ClasseOleDb
        ClasseOleDb.Abrir()
        ClasseOleDb.ComandoSQL = sSQL
        ClasseOleDb.CriaComandoSQL()
        If Not ClasseOleDb.ExecutaSQL() Then
            MsgBox("Falha ao editar registro.")
        Else
            MsgBox("Registro editado com sucesso", , "Assinante - Cadastro")
        End If
        ClasseOleDb.Fechar()
    End Sub

    ''' <summary>
    ''' Row-by-row copy of the old animais table, used by RecuperaRalsanexMDB when the bulk INSERT
    ''' for animais fails. Only index 0 of the mapping arrays is read below. Columns are matched by
    ''' position: the n-th name in aPara(0) fills the n-th name in aCampos(0), 26 of each.
    ''' </summary>
    Private Sub RecuperaAnimaisMetodoAntigo()
        Dim aTabelas(2), aDe(2), aPara(2), aCampos(2) As String
        Dim ClasseOleDb As New ClasseOleDb
        aTabelas(0) = "animais"
        aDe(0) = "animais"
        aPara(0) = "CODPROP,NOMECOMPLETO,NOMEANIMAL,SEXO,NASCDIA,NASCMES,NASCANO,ESPECIE,RACA,PESO,PELAGEM,IDENTIFICACAO,ULTALT,RETORNODATA,RETORNOPARA,ULTIMAVACI,PROXVACINA,DATAULTVAC,DATAPROXVA,ULTIMAVACI2,PROXVACINA2,DATAULTVAC2,DATAPROXVA2,RELVACINAS,CLINICA,FOTO"
        aCampos(0) = "Codigo_Proprietario,NOMECOMPLETO,NOMEANIMAL,SEXO,NASCDIA,NASCMES,NASCANO,ESPECIE,RACA,PESO,PELAGEM,IDENTIFICACAO,DataAlteracao,DataRetorno,RETORNOPARA,UltimaVacina1,ProximaVacina1,DataDaUltimaVacina1,DataDaProximaVacina1,UltimaVacina2,ProximaVacina2,DataDaUltimaVacina2,DataDaProximaVacina2,RelatorioDeVacinas,RelatorioClinico,FotoAnimal"
        aTabelas(1) = "clientes"
        aDe(1) = "clientes"
        aPara(1) = "CONTADOR,NOMECOMPLETO,CATEGORIA,ULTALT,CPF,CIDADE,ESTADO,ENDERECO,BAIRRO,CEP,FONE,RESP,VETERINARIO,CREDITO,OBSDIVIDA,DATADIVIDA,VALORDIVID,LEMBRETE,CONVENIO"
        aCampos(1) = "Antigo_Codigo_Proprietario,NOMECOMPLETO,CATEGORIA,DataAlteracao,CPF,CIDADE,ESTADO,ENDERECO,BAIRRO,CEP,FONE,Email,VETERINARIO,CREDITO,RelatFinanceiro,DATADIVIDA,SaldoDevedor,LEMBRETE,CONVENIO"
        ClasseOleDb.Abrir()

        Dim ComandoSQLInsercao As String = ""
        Dim pathBancoMDB As String
        pathBancoMDB = RalsanexMDBTextBox.Text
        ' Opens the old file through Jet 4.0 at the path typed in RalsanexMDBTextBox.
        Dim strConnectionMDB As String = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" + pathBancoMDB + "; Jet OLEDB:Database Password=SENHA_DO_BANCO;"
        Dim connMDB As New OleDbConnection(strConnectionMDB)
        Try
        connMDB.Open()
        ' Selecting the columns in aPara(0) order makes dr(i) line up with the i-th target column
        ' in aCampos(0).
        Dim ComandoMDB As String = "SELECT " + aPara(0) + " FROM animais"
        Dim command As New OleDbCommand(ComandoMDB, connMDB)
        Dim dr As OleDbDataReader = command.ExecuteReader
        While dr.Read()
            Try
                ComandoSQLInsercao = "INSERT INTO " + aTabelas(0) + "(" + aCampos(0) + _
                ") VALUES ("
                ' The first value is written unquoted and the other 25 as quoted text. Appending
                ' "" turns each value into text before its quotes are doubled, so every column
                ' except the first is stored as a string literal.
                ComandoSQLInsercao &= dr(0) & ",'" & Replace(dr(1) & "", "'", "''") & "','" & Replace(dr(2) & "", "'", "''") & "','" & Replace(dr(3) & "", "'", "''") & "','" & Replace(dr(4) & "", "'", "''") & "','" & Replace(dr(5) & "", "'", "''") & "','" & Replace(dr(6) & "", "'", "''") & "','" & Replace(dr(7) & "", "'", "''") & "','" & Replace(dr(8) & "", "'", "''") & "','" & Replace(dr(9) & "", "'", "''") & "','" & Replace(dr(10) & "", "'", "''") & "','" & Replace(dr(11) & "", "'", "''") & "','" & Replace(dr(12) & "", "'", "''") & "','" & Replace(dr(13) & "", "'", "''") & "','" & Replace(dr(14) & "", "'", "''") & "','" & Replace(dr(15) & "", "'", "''") & "','" & Replace(dr(16) & "", "'", "''") & "','" & Replace(dr(17) & "", "'", "''") & "','" & Replace(dr(18) & "", "'", "''") & "','" & Replace(dr(19) & "", "'", "''") & "','" & Replace(dr(20) & "", "'", "''") & "','" & Replace(dr(21) & "", "'", "''") & "','" & Replace(dr(22) & "", "'", "''") & "','" & Replace(dr(23) & "", "'", "''") & "','" & Replace(dr(24) & "", "'", "''") & "','" & Replace(dr(25) & "", "'", "''") & "')"
                ClasseOleDb.ComandoSQL = ComandoSQLInsercao
                ClasseOleDb.CriaComandoSQL()
                ' A false result is reported by ExecutaSQL and an exception below; either way the
                ' copy goes on to the next row.
                If Not ClasseOleDb.ExecutaSQL() Then GoTo NaoExecutou

NaoExecutou:
            Catch w As Exception
                MsgBox("Erro ao recuperar animal" + vbCrLf + w.ToString)
            End Try
        End While
        Finally
        ' The outer Try has no Catch. If Open or ExecuteReader throws, both connections are closed
        ' here and the exception reaches RecuperaRalsanexMDB, whose Catch reports it.
        connMDB.Close()
        ClasseOleDb.Fechar()
        End Try
        MsgBox("Término da recuperação de clientes")

    End Sub
    Private Sub RecuperaRalsanexMDB()
        lblMensagem.Text = "Aguarde as finalizações dos processos. Click em OK solicitado."

        ' Each index describes one table copy: aDe is the old table, aPara the old columns,
        ' aTabelas the new table and aCampos the new columns, matched by position. The loop below
        ' covers indices 0 to 13.
        Dim aTabelas(18), aDe(18), aPara(18), aCampos(18) As String
        aTabelas(0) = "animais"
        aDe(0) = "animais"
        aPara(0) = "CODPROP,NOMECOMPLETO,NOMEANIMAL,SEXO,NASCDIA,NASCMES,NASCANO,ESPECIE,RACA,PESO,PELAGEM,IDENTIFICACAO,ULTALT,RETORNODATA,RETORNOPARA,ULTIMAVACI,PROXVACINA,DATAULTVAC,DATAPROXVA,ULTIMAVACI2,PROXVACINA2,DATAULTVAC2,DATAPROXVA2,RELVACINAS,CLINICA,FOTO"
        aCampos(0) = "Codigo_Proprietario,NOMECOMPLETO,NOMEANIMAL,SEXO,NASCDIA,NASCMES,NASCANO,ESPECIE,RACA,PESO,PELAGEM,IDENTIFICACAO,DataAlteracao,DataRetorno,RETORNOPARA,UltimaVacina1,ProximaVacina1,DataDaUltimaVacina1,DataDaProximaVacina1,UltimaVacina2,ProximaVacina2,DataDaUltimaVacina2,DataDaProximaVacina2,RelatorioDeVacinas,RelatorioClinico,FotoAnimal"

        aTabelas(1) = "clientes"
        aDe(1) = "clientes"
        aPara(1) = "CONTADOR,NOMECOMPLETO,CATEGORIA,ULTALT,CPF,CIDADE,ESTADO,ENDERECO,BAIRRO,CEP,FONE,RESP,VETERINARIO,CREDITO,OBSDIVIDA,DATADIVIDA,VALORDIVID,LEMBRETE,CONVENIO"
        aCampos(1) = "Antigo_Codigo_Proprietario,NOMECOMPLETO,CATEGORIA,DataAlteracao,CPF,CIDADE,ESTADO,ENDERECO,BAIRRO,CEP,FONE,Email,VETERINARIO,CREDITO,RelatFinanceiro,DATADIVIDA,SaldoDevedor,LEMBRETE,CONVENIO"

        aTabelas(2) = "fornecedores"
        aDe(2) = "fornecedores"
        aPara(2) = "CONTADOR,FORNECEDOR,ENDERECO,BAIRRO,CEP,CIDADE,TELEFONE,EMAIL"
        aCampos(2) = "Antigo_Codigo_Fornecedor,FORNECEDOR,ENDERECO,BAIRRO,CEP,CIDADE,TELEFONE,EMAIL"

        aTabelas(3) = "petshop"
        aDe(3) = "petshop"
        aPara(3) = "ITEM,FORNECEDOR,CODIGO,DATA,PRECO,PVENDA,ESTOQUE,LUCRO"
        aCampos(3) = "PRODUTO,FORNECEDOR,CodigoDeBarra,DATA,Preco_Compra,Preco_Venda,ESTOQUE,LUCRO"

        aTabelas(4) = "livrocaixa"
        aDe(4) = "livrocaixa"
        aPara(4) = "ULTALT,NOMECOMPLETO,CIDADE,OBSDIVIDA,VETERINARIO,CREDITO,DEB1"
        aCampos(4) = "DATA,CLIENTE,CIDADE,REFERENTE,VETERINARIO,ENTRADA,SAIDA"

        aTabelas(5) = "linksinternet"
        aDe(5) = "linksinternet"
        aPara(5) = "DESCRICAO,ENDERECO"
        aCampos(5) = "Titulo,Link"

        aTabelas(6) = "agendatelefonica"
        aDe(6) = "telefones"
        aPara(6) = "NOME,FONE,ENDERECO,BAIRRO,CIDADE,ESTADO,CEP,EMAIL"
        aCampos(6) = "NOME,FONE,ENDERECO,BAIRRO,CIDADE,ESTADO,CEP,EMAIL"

        aTabelas(7) = "cep"
        aDe(7) = "cep"
        aPara(7) = "ENDERECO,BAIRRO,CIDADE,ESTADO,CEP,TIPO"
        aCampos(7) = "ENDERECO,BAIRRO,CIDADE,ESTADO,CEP,TIPO"

        aTabelas(8) = "tosadores"
        aDe(8) = "tosadores"
        aPara(8) = "TOSADOR"
        aCampos(8) = "TOSADOR"

        aTabelas(9) = "vendedores"
        aDe(9) = "vendedores"
        aPara(9) = "VENDEDOR"
        aCampos(9) = "VENDEDOR"

        aTabelas(10) = "agendadecompromissos"
        aDe(10) = "agenda"
        aPara(10) = "DATA,COMPROMISSOS"
        aCampos(10) = "DATA,COMPROMISSOS"

        aTabelas(11) = "estudos"
        aDe(11) = "terapeuticas"
        aPara(11) = "ESPMEDICA,DOENCA,TRATAMENTO"
        aCampos(11) = "Especialidade,Titulo,Estudo"

        aTabelas(12) = "vacinas"
        aDe(12) = "vacinas"
        aPara(12) = "VACINA"
        aCampos(12) = "VACINA"

        aTabelas(13) = "convenios"
        aDe(13) = "convenios"
        aPara(13) = "CONVENIO"
        aCampos(13) = "CONVENIO"

        aTabelas(14) = "receitas"
        aDe(14) = "receitas"
        aPara(14) = "RECNOME,RECTEXTO"
        aCampos(14) = "Nome,Receita"

        aTabelas(15) = "medicamentos"
        aDe(15) = "medicamentos"
        aPara(15) = "ESPFARM,NOME,PRINCATIVO,APRESENTAC,DOSEPRINC,DOSEAPRES,DOSEVALOR,DOSEAEM,UNIDADE_CONTEM,UNIDADE_EM,ADMINISTRAR_CADA,MEDIDA_TEMPO,PERIODO,USO,INDICACAO,OBSERVACAO,LABORATORI,LINHA"
        aCampos(15) = "ESPFARM,NOME,PRINCATIVO,APRESENTAC,DOSEPRINC,DOSEAPRES,DOSEVALOR,DOSEAEM,UNIDADE_CONTEM,UNIDADE_EM,ADMINISTRAR_CADA,MEDIDA_TEMPO,PERIODO,USO,INDICACAO,OBSERVACAO,LABORATORI,LINHA"

        aTabelas(16) = "contaspagar"
        aDe(16) = "contaspagar"
        aPara(16) = "DtParaPgto,ValorCompra,RelCompra,ValorDespesas,RelDespesas,PagoCompra,PagoDespesas"
        aCampos(16) = "DtParaPgto,ValorCompra,RelCompra,ValorDespesas,RelDespesas,PagoCompra,PagoDespesas"

        aTabelas(17) = "racas"
        aDe(17) = "racas"

        aPara(18) = "ESPECIE,RACA"
        aCampos(18) = "ESPECIE,RACA"
        Dim ClasseOleDb As New ClasseOleDb
        ClasseOleDb.Abrir()
        Dim ComandoSQL As String = ""
        Dim c As Integer = 0
NovoComando:
        Try
            ' The bracketed "[MS Access;DATABASE=path].[table]" source makes the current
            ' connection read straight from the .mdb file. For example, c = 5 gives "INSERT INTO
            ' [linksinternet](Titulo,Link) SELECT DESCRICAO,ENDERECO FROM [MS
            ' Access;DATABASE=...].[linksinternet]".
            ComandoSQL = "INSERT INTO [" + aTabelas(c) + "](" + aCampos(c) + _
            ") SELECT " + aPara(c) + " FROM [MS Access;DATABASE=" + RalsanexMDBTextBox.Text + "].[" + aDe(c) + "]"

            ClasseOleDb.ComandoSQL = ComandoSQL
            ClasseOleDb.CriaComandoSQL()
            If Not ClasseOleDb.ExecutaSQL() Then
                ' Only animais has a fallback: the slower row-by-row copy. For any other table,
                ' the failing command is put on the clipboard so it can be inspected or rerun.
                If aTabelas(c) = "animais" Then
                    RecuperaAnimaisMetodoAntigo()
                Else
                    System.Windows.Forms.Clipboard.SetText(ComandoSQL)
                    MsgBox("Falha na recuperação da " + aTabelas(c) + vbCrLf + "Copiado comando para a memória")
                End If

            Else
                MsgBox("Copiado registros da antiga pasta " + aDe(c) + " para a pasta atual " + aTabelas(c) + ".")
            End If
        Catch ex As Exception
            ' An exception is shown for this table only; control still reaches c += 1, so the
            ' remaining tables are attempted.
            MsgBox("Erro ao recuperar registros da " + aDe(c) + vbCrLf + ex.ToString)
        End Try
        c += 1
        ' Loops back with the next index until c passes 13, so fourteen copies are attempted in
        ' array order.
        If c <= 13 Then GoTo NovoComando
NaoExecutou:
        ' The connection is closed before the follow-up routines run. Those routines are called
        ' once, in this order, after every table copy has been attempted, whether or not the
        ' copies succeeded.
        ClasseOleDb.Fechar()
        AcertaClientesEAnimais()
        ObitoIgualNao()
        InativoIgualNao()
        AcertaDatasVersaoAnterior()
        MarcarDevedores()
        AcertaFornecedoresEProdutos()
        AcertaRaca()
        MsgBox("Término da recuperação do banco de dados.")
        lblMensagem.Text = "Término das operações."
    End Sub
End Class
