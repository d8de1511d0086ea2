Partial Public Class FormAnimaisCadastro
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the owner row for strCodigoCliente within the current subscriber and copies each
    ''' column into its control. When strCodigoCliente is empty nothing is loaded, though the
    ''' connection is still opened and closed.
    ''' </summary>
    Private Sub PreencherDadosDoProprietario()


        Dim oClasseRotina As New ClasseRotinasDiversas(), oCnn As ClasseOleDb
        oCnn = New ClasseOleDb
        oCnn.Abrir()

        If strCodigoCliente <> "" Then

            Dim strSQL As String = "SELECT * FROM clientes WHERE id_assinante = " & Id_do_Assinante & " AND Codigo_Proprietario = " & strCodigoCliente
            oCnn.AtivaRdrRegistro(strSQL)
            oCnn.rdrRegistro.Read()

            NomeCompletoTextBox.Text = oCnn.rdrRegistro("nomecompleto").ToString
            NomeCompletoTextBox.Text = NomeCompletoTextBox.Text
            CPFTextBox.Text = oCnn.rdrRegistro("CPF").ToString
            CidadeTextBox.Text = oCnn.rdrRegistro("cidade").ToString
            EstadoTextBox.Text = oCnn.rdrRegistro("estado").ToString
            EnderecoTextBox.Text = oCnn.rdrRegistro("endereco").ToString
            EndComercialTextBox.Text = oCnn.rdrRegistro("endcomercial").ToString
            BairroTextBox.Text = oCnn.rdrRegistro("bairro").ToString
            cepTextBox.Text = oCnn.rdrRegistro("cep").ToString
            FoneTextBox.Text = oCnn.rdrRegistro("fone").ToString
            EmailTextBox.Text = oCnn.rdrRegistro("email").ToString
            LembreteTextBox.Text = oCnn.rdrRegistro("lembrete").ToString
            CategoriaTextBox.Text = oCnn.rdrRegistro("categoria").ToString
            CreditoTextBox.Text = oCnn.rdrRegistro("Credito").ToString
            ' Dates are stored in the inverted form that DataInvertida produces. DesinverteData
            ' turns them back into the display form the text boxes use.
            DataAlteracaoTextBox.Text = oClasseRotina.DesinverteData(oCnn.rdrRegistro("DataAlteracao").ToString)
            FormaPagComboBox.Text = oCnn.rdrRegistro("FormaPag").ToString
            ConvenioComboBox.Text = oCnn.rdrRegistro("Convenio").ToString
            VeterinarioComboBox.Text = oCnn.rdrRegistro("Veterinario").ToString
            ' Flags are stored as "S" or "N". Any value other than "S", including an empty one,
            ' leaves the box unchecked.
            DevedorCheckBox.Checked = IIf(oCnn.rdrRegistro("Devedor").ToString = "S", True, False)
            ClienteBanhoTosaCheckBox.Checked = (oCnn.rdrRegistro("ClienteBanhoTosa").ToString = "S")
            SaldoDevedorTextBox.Text = oCnn.rdrRegistro("SaldoDevedor").ToString
            DataDividaTextBox.Text = oClasseRotina.DesinverteData(oCnn.rdrRegistro("DataDivida").ToString)
            RelatFinanceiroTextBox.Text = oCnn.rdrRegistro("RelatFinanceiro").ToString

            ' This runs after DevedorCheckBox is set, so the animal name colour matches the loaded
            ' debtor flag.
            DevedorEmVermelho()

        End If
        oCnn.Fechar()

    End Sub

    ''' <summary>
    ''' The button and the menu item both save through SalvarAlteracoes.
    ''' </summary>
    Private Sub btnGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGravar.Click, GravarToolStripMenuItem.Click
        SalvarAlteracoes()
    End Sub

    ''' <summary>
    ''' Saves the animal first and the owner second; AndAlso skips the owner update when the animal
    ''' save fails. On success acao becomes "EDITAR", so the next save issues an UPDATE rather than
    ''' another INSERT.
    ''' </summary>
    Private Function SalvarAlteracoes() As Boolean
        Dim res As Boolean = False

        If GravarDadosAnimais() AndAlso GravarContabEProprietario() Then
            res = True
            acao = "EDITAR"
        End If
        Return res
    End Function

    ''' <summary>
    ''' Offers to save before leaving the record. The result tells the caller whether it may go on
    ''' (True) or must keep the form open (False). Declining to save, saving successfully, or
    ''' failing and choosing not to stay all return True. Only a failed save followed by "Yes" to
    ''' staying returns False.
    ''' </summary>
    Private Function SalvarAlteracoes2() As Boolean
        Dim res As Boolean = False
        '        Grava ficha  do paciente ao mudar de ficha ou sair do programa.

        If MsgBoxResult.Yes = MsgBox("Salvar alterações", MsgBoxStyle.YesNo, "Cadastro de animais") Then
            Dim ok As Boolean = SalvarAlteracoes()
            If ok Then
                res = True
            Else
                ok = (MsgBoxResult.Yes = MsgBox("Continuar no formulário?", MsgBoxStyle.YesNo, "Erro ao salvar dados"))
                If ok = True Then
                    'continua rotina de alteração
                    res = False 'sem erro
                Else
                    res = True ' tem erro mas nao continua rotina e sai
                End If
            End If
        Else
            res = True ' nao salvou mas nao continua a rotina e nao grava
        End If

        Return res

    End Function

    ''' <summary>
    ''' Validates every date field, then inserts or updates the animais row according to acao, then
    ''' logs the access and records any vaccines applied today. A date that DataInvertida rejects
    ''' aborts with a message naming that field and returns False before the database is touched. An
    ''' empty field is stored as an empty string. Only "EDITAR", "ADICIONAR" and "NOVOANIMAL" build
    ''' a command.
    ''' </summary>
    Private Function GravarDadosAnimais() As Boolean
        Dim ok As Boolean, oClasseRotina As New ClasseRotinasDiversas()
        ok = False
        Dim strComandoSQL As String, dataAgendamento As String
        Dim DataSql As String, DataSqlVacinaAplic1 As String, DataSqlVacinaAplic2 As String, DataSqlVacinaProxima1 As String, DataSqlVacinaProxima2 As String

        If DataAlteracaoTextBox.Text.Length > 0 Then
            Try
                DataSql = oClasseRotina.DataInvertida(DataAlteracaoTextBox.Text, False)
            Catch ex As Exception
                MsgBox("Corrija a data da consulta" & vbCrLf & "- dd/mm/aaaa", MsgBoxStyle.OkOnly, "Data em formato incorreto")
                Return False
            End Try
        Else
            DataSql = ""
        End If

        'data de retorno
        If DataRetornoTextBox.Text.Length > 0 Then
            Try
                dataAgendamento = oClasseRotina.DataInvertida(DataRetornoTextBox.Text, False)
            Catch ex As Exception
                MsgBox("Corrija a data de retorno" & vbCrLf & "- dd/mm/aaaa", MsgBoxStyle.OkOnly, "Data em formato incorreto")
                Return False
            End Try
        Else
            dataAgendamento = ""
        End If

        If DataDaUltimaVacina1TextBox.Text.Length > 0 Then
            Try
                DataSqlVacinaAplic1 = oClasseRotina.DataInvertida(DataDaUltimaVacina1TextBox.Text, False)
            Catch ex As Exception
                MsgBox("Corrija a data última vacina (1)" & vbCrLf & "- dd/mm/aaaa", MsgBoxStyle.OkOnly, "Data em formato incorreto")
                Return False
            End Try
        Else
            DataSqlVacinaAplic1 = ""
        End If

        If DataDaUltimaVacina2TextBox.Text.Length > 0 Then
            Try
                DataSqlVacinaAplic2 = oClasseRotina.DataInvertida(DataDaUltimaVacina2TextBox.Text, False)
            Catch ex As Exception
                MsgBox("Corrija a data da última vacina (2)" & vbCrLf & "- dd/mm/aaaa", MsgBoxStyle.OkOnly, "Data em formato incorreto")
                Return False
            End Try
        Else
            DataSqlVacinaAplic2 = ""
        End If

        ' Next-dose dates are validated even when their vaccine combo is empty. On edit their
        ' values are discarded later in that case, but a badly typed date still blocks the save
        ' here.
        If DataDaProximaVacina1TextBox.Text.Length > 0 Then
            Try
                DataSqlVacinaProxima1 = oClasseRotina.DataInvertida(DataDaProximaVacina1TextBox.Text, False)
            Catch ex As Exception
                MsgBox("Corrija a data da próxima vacina (1)" & vbCrLf & "- dd/mm/aaaa", MsgBoxStyle.OkOnly, "Data em formato incorreto")
                Return False
            End Try
        Else
            DataSqlVacinaProxima1 = ""
        End If

        If DataDaProximaVacina2TextBox.Text.Length > 0 Then
            Try
                DataSqlVacinaProxima2 = oClasseRotina.DataInvertida(DataDaProximaVacina2TextBox.Text, False)
            Catch ex As Exception
                MsgBox("Corrija a data da próxima vacina (2)" & vbCrLf & "- dd/mm/aaaa", MsgBoxStyle.OkOnly, "Data em formato incorreto")
                Return False
            End Try
        Else
            DataSqlVacinaProxima2 = ""
        End If

        ' For an edit, the WHERE clause limits the row to the current subscriber and to
        ' strCodigoAnimal, which is bound as @CodigoAnimal.
        strComandoSQL = ""
        Dim dataAlteracaoHoje As String = ""
        If acao = "EDITAR" Then
            strComandoSQL = "UPDATE animais SET "
            strComandoSQL &= "NomeCompleto = @NomeCompleto, "
            strComandoSQL &= "NomeAnimal = @NomeAnimal, "
            strComandoSQL &= "SEXO = @Sexo, "
            strComandoSQL &= "NASCDIA = @NascDia, "
            strComandoSQL &= "NASCMES = @NascMes, "
            strComandoSQL &= "NASCANO = @NascAno, "
            strComandoSQL &= "CODIGO_RACA = @CodigoRaca, "
            strComandoSQL &= "ESPECIE = @Especie, "
            strComandoSQL &= "RACA = @Raca, "
            strComandoSQL &= "PESO = @Peso, "
            strComandoSQL &= "PELAGEM = @Pelagem, "

            ' An empty identification is filled with the animal code before the parameters are
            ' read. The UPDATE then stores the code as the identification, and the form shows it.
            If IdentificacaoTextBox.Text.Length = 0 Then
                IdentificacaoTextBox.Text = strCodigoAnimal
            End If
            strComandoSQL &= "IDENTIFICACAO = @Identificacao, "
            strComandoSQL &= "RelatorioClinico = @RelatorioClinico, "
            strComandoSQL &= "RETORNOPARA = @RetornoPara, "

            'Nova vacina
            strComandoSQL &= "UltimaVacina1 = @UltimaVacina1, "
            strComandoSQL &= "ProximaVacina1 = @ProximaVacina1, "
            strComandoSQL &= "UltimaVacina2 = @UltimaVacina2, "
            strComandoSQL &= "ProximaVacina2 = @ProximaVacina2, "
            strComandoSQL &= "FotoAnimal = @FotoAnimal, "
            strComandoSQL &= "VacinaAplicadaDomicilio = @VacinaAplicadaDomicilio, "
            strComandoSQL &= "OBITO = @Obito, "
            ' On edit, the stored DataAlteracao is always today, whatever the consultation field
            ' holds; DataSql is used only on insert.
            dataAlteracaoHoje = oClasseRotina.DataInvertida(Today.ToShortDateString, False)
            strComandoSQL &= "DataAlteracao = @DataAlteracao, "
            strComandoSQL &= "DataRetorno = @DataRetorno, " 'alterado para dataretorno agendamento
            strComandoSQL &= "DataDaUltimaVacina1 = @DataDaUltimaVacina1, "
            strComandoSQL &= "DataDaUltimaVacina2 = @DataDaUltimaVacina2, "
            'se combo proxima vacina 1 preenchida (senão grava vazio)
            strComandoSQL &= "DataDaProximaVacina1 = @DataDaProximaVacina1, "
            'se combo proxima vacina 2 preenchida (senão grava vazio)
            strComandoSQL &= "DataDaProximaVacina2 = @DataDaProximaVacina2 "

            'final
            strComandoSQL &= " WHERE id_assinante = " & Id_do_Assinante & " AND Codigo_Animal = @CodigoAnimal"
        End If

        Dim strComandoSQLInsert As String = ""

        ' On insert, id_assinante is written into the SQL text, while every other value, including
        ' the owner code, is bound as a parameter.
        If acao = "ADICIONAR" Or acao = "NOVOANIMAL" Then

            strComandoSQLInsert = "INSERT INTO animais (id_assinante, Codigo_Proprietario, NOMECOMPLETO, NOMEANIMAL, SEXO, NASCDIA, NASCMES, NASCANO, ESPECIE, RACA, CODIGO_RACA, PESO, PELAGEM, IDENTIFICACAO, DataAlteracao, RelatorioClinico, DataRetorno, RETORNOPARA, UltimaVacina1,ProximaVacina1, DataDaUltimaVacina1, DataDaProximaVacina1, UltimaVacina2, ProximaVacina2, DataDaUltimaVacina2, DataDaProximaVacina2, VacinaAplicadaDomicilio, OBITO, FotoAnimal) "

            strComandoSQLInsert &= "VALUES ("
            strComandoSQLInsert &= Id_do_Assinante.ToString & ", "
            strComandoSQLInsert &= "@CodigoProprietario, "
            strComandoSQLInsert &= "@NomeCompleto, "
            strComandoSQLInsert &= "@NomeAnimal, "
            strComandoSQLInsert &= "@Sexo, "
            strComandoSQLInsert &= "@NascDia, "
            strComandoSQLInsert &= "@NascMes, "
            strComandoSQLInsert &= "@NascAno, "
            strComandoSQLInsert &= "@Especie, "
            strComandoSQLInsert &= "@Raca, "

            strComandoSQLInsert &= "@CodigoRaca, "
            strComandoSQLInsert &= "@Peso, "
            strComandoSQLInsert &= "@Pelagem, "
            'Codigo do animal
            strComandoSQLInsert &= "@Identificacao, "
            'data da consulta
            strComandoSQLInsert &= "@DataAlteracao, "
            strComandoSQLInsert &= "@RelatorioClinico, "
            strComandoSQLInsert &= "@DataRetorno, "
            strComandoSQLInsert &= "@RetornoPara, "

            strComandoSQLInsert &= "@UltimaVacina1, "
            strComandoSQLInsert &= "@ProximaVacina1, "
            strComandoSQLInsert &= "@DataDaUltimaVacina1, "
            strComandoSQLInsert &= "@DataDaProximaVacina1, "
            strComandoSQLInsert &= "@UltimaVacina2, "
            strComandoSQLInsert &= "@ProximaVacina2, "
            strComandoSQLInsert &= "@DataDaUltimaVacina2, "
            strComandoSQLInsert &= "@DataDaProximaVacina2, "
            strComandoSQLInsert &= "@VacinaAplicadaDomicilio, "
            strComandoSQLInsert &= "@Obito, "
            strComandoSQLInsert &= "@FotoAnimal)"
        End If


        ' One connection object carries the main statement and, after an insert, the
        ' identification update. Finally closes it even when an exception is thrown.
        Dim oCnn As New ClasseOleDb
        Try

            oCnn.Abrir()
            oCnn.LimparParametros()

            If acao = "ADICIONAR" Or acao = "NOVOANIMAL" Then
                oCnn.ComandoSQL = strComandoSQLInsert
            ElseIf acao = "EDITAR" Then
                oCnn.ComandoSQL = strComandoSQL
            End If

            oCnn.CriaComandoSQL()

            ' This parameter block is shared by the insert and the update. The parameters specific
            ' to each command are added after it.
            If acao = "ADICIONAR" Or acao = "NOVOANIMAL" Or acao = "EDITAR" Then
                oCnn.AdicionaParametros("@NomeCompleto", NomeCompletoTextBox.Text)
                oCnn.AdicionaParametros("@NomeAnimal", NomeAnimalTextBox.Text)
                oCnn.AdicionaParametros("@Sexo", SexoTextBox.Text)
                oCnn.AdicionaParametros("@NascDia", NascDiaTextBox.Text)
                oCnn.AdicionaParametros("@NascMes", NascMesTextBox.Text)
                oCnn.AdicionaParametros("@NascAno", NascAnoTextBox.Text)
                ' SelectedValue is Nothing when no breed is selected, and ToString then throws.
                ' The outer Catch shows the exception, ok stays False, and Finally still closes
                ' the connection.
                oCnn.AdicionaParametros("@CodigoRaca", RacaComboBox.SelectedValue.ToString)
                oCnn.AdicionaParametros("@Especie", EspecieComboBox.Text)
                oCnn.AdicionaParametros("@Raca", RacaComboBox.Text)
                oCnn.AdicionaParametros("@Peso", PesoTextBox.Text)
                oCnn.AdicionaParametros("@Pelagem", PelagemComboBox.Text)
                oCnn.AdicionaParametros("@Identificacao", IdentificacaoTextBox.Text)
                oCnn.AdicionaParametros("@RelatorioClinico", RelatorioClinicoTextBox.Text)
                oCnn.AdicionaParametros("@RetornoPara", RetornoParaTextBox.Text)
                oCnn.AdicionaParametros("@UltimaVacina1", UltimaVacina1ComboBox.Text)
                oCnn.AdicionaParametros("@ProximaVacina1", ProximaVacina1ComboBox.Text)
                oCnn.AdicionaParametros("@UltimaVacina2", UltimaVacina2ComboBox.Text)
                oCnn.AdicionaParametros("@ProximaVacina2", ProximaVacina2ComboBox.Text)
                oCnn.AdicionaParametros("@FotoAnimal", FotoAnimalComboBox.Text)
                oCnn.AdicionaParametros("@VacinaAplicadaDomicilio", If(VacinaAplicadaDomicilioCheckBox.Checked, "S", "N"))
                oCnn.AdicionaParametros("@Obito", If(ObitoCheckBox.Checked, "S", "N"))
                oCnn.AdicionaParametros("@DataRetorno", dataAgendamento)
                oCnn.AdicionaParametros("@DataDaUltimaVacina1", DataSqlVacinaAplic1)
                oCnn.AdicionaParametros("@DataDaUltimaVacina2", DataSqlVacinaAplic2)
            End If

            If acao = "ADICIONAR" Or acao = "NOVOANIMAL" Then
                oCnn.AdicionaParametros("@CodigoProprietario", strCodigoCliente)
                oCnn.AdicionaParametros("@DataAlteracao", DataSql)
                oCnn.AdicionaParametros("@DataDaProximaVacina1", DataSqlVacinaProxima1)
                oCnn.AdicionaParametros("@DataDaProximaVacina2", DataSqlVacinaProxima2)
            ElseIf acao = "EDITAR" Then
                oCnn.AdicionaParametros("@DataAlteracao", dataAlteracaoHoje)
                ' On edit, a next-dose date is stored only while its vaccine combo has text, so
                ' clearing the vaccine name also clears its date in the row. On insert the
                ' converted date is stored as typed.
                oCnn.AdicionaParametros("@DataDaProximaVacina1", If(ProximaVacina1ComboBox.Text.Length > 0, DataSqlVacinaProxima1, ""))
                oCnn.AdicionaParametros("@DataDaProximaVacina2", If(ProximaVacina2ComboBox.Text.Length > 0, DataSqlVacinaProxima2, ""))
                oCnn.AdicionaParametros("@CodigoAnimal", strCodigoAnimal)
            End If

            ok = oCnn.ExecutaSQL

            If ok Then

                If acao = "ADICIONAR" Or acao = "NOVOANIMAL" Then
                    ' After an insert, the new animal code is taken as the largest Codigo_Animal
                    ' returned by Maior_Id. It is kept in strCodigoAnimal for later saves and for
                    ' CadastraVacina.
                    strCodigoAnimal = oCnn.Maior_Id("animais", "Codigo_Animal") ' pega ultimo id inserido

                    'se o identificador ou codigo do animal estiver em branco 
                    'atualiza com o proprio id do animal
                    Try
                        ' When no identification was typed, a second UPDATE copies the new code
                        ' into IDENTIFICACAO and into the text box. Exceptions in this step are
                        ' discarded, and the success message is shown either way.
                        If IdentificacaoTextBox.Text.Length = 0 Then
                            strComandoSQL = "UPDATE animais SET IDENTIFICACAO = @Identificacao  WHERE id_assinante = " & Id_do_Assinante & " AND Codigo_Animal = @CodigoAnimal"
                            oCnn.LimparParametros()
                            oCnn.ComandoSQL = strComandoSQL
                            oCnn.CriaComandoSQL()
                            oCnn.AdicionaParametros("@Identificacao", strCodigoAnimal)
                            oCnn.AdicionaParametros("@CodigoAnimal", strCodigoAnimal)
                            ok = oCnn.ExecutaSQL
                            IdentificacaoTextBox.Text = strCodigoAnimal 'preenche no label a identificacao
                        End If
                    Catch ex As Exception

                    End Try

                    Mensagem("Registro adicionado com sucesso.")
                ElseIf acao = "EDITAR" Then
                    Mensagem("Registro salvo com sucesso.")
                End If

            Else
                Mensagem("Erro ao adicionar ou editar registro")

            End If


        Catch ex As Exception

            MsgBox(ex.ToString)

        Finally
            oCnn.Fechar()
        End Try

        ' acao is set to "EDITAR" before gravar_acesso, so the access log records "EDITAR" even
        ' for a record just inserted.
        If ok Then
            acao = "EDITAR"
            oClasseRotina.gravar_acesso("animais", acao, strCodigoAnimal)
        End If

        ' Applied vaccines are checked and recorded whether or not the animal save succeeded, as
        ' long as JaGravadaAplicVac returns False.
        If JaGravadaAplicVac() = False Then
            CadastraVacina()
        End If

        Return ok ' retorna se gravou

    End Function

    ''' <summary>
    ''' Writes the owner fields back to clientes for strCodigoCliente, then writes the cash book
    ''' entry when JaGravadoNoLivroCaixa reports it missing. The cash book step runs even if the
    ''' owner update failed. The return value tells whether the UPDATE succeeded.
    ''' </summary>
    Private Function GravarContabEProprietario() As Boolean
        Dim res As Boolean, oClasseRotina As New ClasseRotinasDiversas()
        res = False
        'alteração Somente guarda data se não estiver em branco
        Dim varDataAlteracao As String
        ' A consultation date that DataInvertida cannot convert is stored as an empty string
        ' instead of aborting. GravarDadosAnimais, by contrast, refuses to save in that case.
        Try
            varDataAlteracao = oClasseRotina.DataInvertida(DataAlteracaoTextBox.Text, False)
        Catch ex As Exception
            varDataAlteracao = ""
        End Try

        Dim varDataDivida As String   ' somente guarda data se não estiver em branco
        'data divida vazia
        Try
            ' The debt date is kept only while the debtor box is checked, so unchecking it clears
            ' the stored date. IIf evaluates both branches, so DataInvertida runs even when the
            ' box is unchecked. A bad date there lands in the Catch and gives the same empty
            ' result.
            varDataDivida = IIf(DevedorCheckBox.Checked = True, oClasseRotina.DataInvertida(DataDividaTextBox.Text, False), "")
        Catch ex As Exception
            varDataDivida = ""
        End Try

        'Grava dados do proprietario 
        Dim strComandoSQL As String
        strComandoSQL = "UPDATE clientes SET "
        strComandoSQL &= "NOMECOMPLETO = @NomeCompleto, "
        strComandoSQL &= "CATEGORIA = @Categoria, "
        strComandoSQL &= "CPF = @CPF, "
        strComandoSQL &= "CIDADE = @Cidade, "
        strComandoSQL &= "ESTADO = @Estado, "
        strComandoSQL &= "ENDERECO = @Endereco, "
        strComandoSQL &= "ENDCOMERCIAL = @EndComercial, "
        strComandoSQL &= "BAIRRO = @Bairro, "
        strComandoSQL &= "CEP = @Cep, "
        strComandoSQL &= "FONE = @Fone, "
        strComandoSQL &= "Email = @Email, "
        strComandoSQL &= "VETERINARIO = @Veterinario, "
        strComandoSQL &= "CREDITO = @Credito, "
        strComandoSQL &= "FORMAPAG = @FormaPag, "
        strComandoSQL &= "RelatFinanceiro = @RelatFinanceiro, "
        strComandoSQL &= "Devedor = @Devedor, "
        strComandoSQL &= "ClienteBanhoTosa = @ClienteBanhoTosa, "
        strComandoSQL &= "DataAlteracao = @DataAlteracao, "
        strComandoSQL &= "DATADIVIDA = @DataDivida, "
        strComandoSQL &= "SaldoDevedor = @SaldoDevedor, "
        strComandoSQL &= "LEMBRETE = @Lembrete, "
        strComandoSQL &= "CONVENIO = @Convenio "
        ' The owner row is limited to the current subscriber and to strCodigoCliente, which is
        ' bound as @CodigoProprietario.
        strComandoSQL &= " WHERE id_assinante = " & Id_do_Assinante & " AND Codigo_Proprietario = @CodigoProprietario"

        Dim oCnn As New ClasseOleDb
        oCnn.Abrir()
        oCnn.LimparParametros()
        oCnn.ComandoSQL = strComandoSQL
        oCnn.CriaComandoSQL()
        oCnn.AdicionaParametros("@NomeCompleto", NomeCompletoTextBox.Text)
        oCnn.AdicionaParametros("@Categoria", CategoriaTextBox.Text)
        oCnn.AdicionaParametros("@CPF", CPFTextBox.Text)
        oCnn.AdicionaParametros("@Cidade", CidadeTextBox.Text)
        oCnn.AdicionaParametros("@Estado", EstadoTextBox.Text)
        oCnn.AdicionaParametros("@Endereco", EnderecoTextBox.Text)
        oCnn.AdicionaParametros("@EndComercial", EndComercialTextBox.Text)
        oCnn.AdicionaParametros("@Bairro", BairroTextBox.Text)
        oCnn.AdicionaParametros("@Cep", cepTextBox.Text)
        oCnn.AdicionaParametros("@Fone", FoneTextBox.Text)
        oCnn.AdicionaParametros("@Email", EmailTextBox.Text)
        oCnn.AdicionaParametros("@Veterinario", VeterinarioComboBox.Text)
        oCnn.AdicionaParametros("@Credito", CreditoTextBox.Text)
        oCnn.AdicionaParametros("@FormaPag", FormaPagComboBox.Text)
        oCnn.AdicionaParametros("@RelatFinanceiro", RelatFinanceiroTextBox.Text)
        oCnn.AdicionaParametros("@Devedor", If(DevedorCheckBox.Checked = True, "S", "N"))
        oCnn.AdicionaParametros("@ClienteBanhoTosa", If(ClienteBanhoTosaCheckBox.Checked = True, "S", "N"))
        oCnn.AdicionaParametros("@DataAlteracao", varDataAlteracao)
        oCnn.AdicionaParametros("@DataDivida", varDataDivida)
        oCnn.AdicionaParametros("@SaldoDevedor", SaldoDevedorTextBox.Text)
        oCnn.AdicionaParametros("@Lembrete", LembreteTextBox.Text)
        oCnn.AdicionaParametros("@Convenio", ConvenioComboBox.Text)
        oCnn.AdicionaParametros("@CodigoProprietario", strCodigoCliente)
        Dim ok As Boolean = oCnn.ExecutaSQL

        If ok Then
            res = True
        Else
            Mensagem("Erro ao editar dados do proprietario.")
        End If

        oCnn.Fechar()

        If JaGravadoNoLivroCaixa() = False Then
            GravarNolivrocaixa()
        End If

        Return res
    End Function

    ''' <summary>
    ''' Updates only the financial columns of the owner row: credit, payment form, agreement,
    ''' veterinarian, the debt fields and the financial report. It then writes the cash book entry
    ''' when it is missing. Unlike GravarContabEProprietario, it sends the debt date whenever that
    ''' date converts, even with the debtor box unchecked.
    ''' </summary>
    Private Function GravarDadosContabilidade() As Boolean
        Dim resultado As Boolean, oClasseRotina As New ClasseRotinasDiversas
        resultado = False

        Dim oCnn As New ClasseOleDb()
        oCnn.Abrir()
        oCnn.LimparParametros()
        oCnn.ComandoSQL = "UPDATE clientes SET Credito = @Credito, DataAlteracao = @DataAlteracao, FormaPag = @FormaPag, Convenio = @Convenio, Veterinario = @Veterinario, Devedor = @Devedor, SaldoDevedor = @SaldoDevedor, DataDivida = @DataDivida, RelatFinanceiro = @Relatfinanceiro WHERE id_assinante = " & Id_do_Assinante & " AND Codigo_Proprietario = @CodigoProprietario"

        oCnn.CriaComandoSQL()

        oCnn.AdicionaParametros("@Credito", CreditoTextBox.Text)

        Try
            oCnn.AdicionaParametros("@DataAlteracao", oClasseRotina.DataInvertida(DataAlteracaoTextBox.Text, False))
        Catch ex As Exception
            oCnn.AdicionaParametros("@DataAlteracao", "")

        End Try

        oCnn.AdicionaParametros("@FormaPag", FormaPagComboBox.Text)

        oCnn.AdicionaParametros("@Convenio", ConvenioComboBox.Text)

        oCnn.AdicionaParametros("@Veterinario", VeterinarioComboBox.Text)

        Dim devedor As String = IIf(DevedorCheckBox.Checked, "S", "N")
        oCnn.AdicionaParametros("@Devedor", devedor)


        oCnn.AdicionaParametros("@SaldoDevedor", SaldoDevedorTextBox.Text)

        Try
            oCnn.AdicionaParametros("@DataDivida", oClasseRotina.DataInvertida(DataDividaTextBox.Text, False))

        Catch ex As Exception
            oCnn.AdicionaParametros("@DataDivida", "")

        End Try


        oCnn.AdicionaParametros("@RelatFinanceiro", RelatFinanceiroTextBox.Text)

        oCnn.AdicionaParametros("@CodigoProprietario", strCodigoCliente)

        resultado = oCnn.ExecutaSQL()

        ' A failed update is reported, but the cash book check below still runs and the method
        ' returns False.
        If resultado = False Then
            MsgBox("Erro ao salvar dados.", , "Contabilidade")
        End If

        oCnn.Fechar()

        MsgBox("VAI VER SE GRAVADO")
        If JaGravadoNoLivroCaixa() = False Then
            GravarNolivrocaixa()
        End If
        Return resultado

    End Function


    ''' <summary>
    ''' Closes the form only when SalvarAlteracoes2 allows it. When the user chose to stay after a
    ''' failed save, the form remains open and shows an error message.
    ''' </summary>
    Private Sub Sair()
        If SalvarAlteracoes2() = True Then
            Me.Close()

        Else
            MsgBox("Erro ao salvar alterações")
        End If

    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click, SairToolStripMenuItem.Click
        Sair()
    End Sub

    ''' <summary>
    ''' Deletes the current animal after confirmation, limited to the current subscriber. Once the
    ''' user confirms, strCodigoAnimal is cleared whether or not the delete succeeded, so later
    ''' actions no longer refer to that animal. The form fields are cleared only on success.
    ''' </summary>
    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim oClasseRotina As New ClasseRotinasDiversas(), oCnn As ClasseOleDb
        oCnn = New ClasseOleDb
        oCnn.Abrir()

        If strCodigoAnimal <> "" Then


            If MsgBox("Confirma a exclusão desse registro?", MsgBoxStyle.YesNo, "Confirmarção") = MsgBoxResult.Yes Then
                oCnn.ComandoSQL = "DELETE FROM animais WHERE id_assinante = " & Id_do_Assinante & " AND Codigo_Animal = @CodigoAnimal"

                oCnn.CriaComandoSQL()
                oCnn.AdicionaParametros("@CodigoAnimal", strCodigoAnimal)
                Dim ok As Boolean = oCnn.ExecutaSQL

                If ok Then
                    Mensagem("Registro excluido com sucesso.")
                    oClasseRotina.LimparCampos(Me)
                Else
                    Mensagem("Falha ao excluir registro.")
                End If

                strCodigoAnimal = ""
            End If

        End If


        oCnn.Fechar()
    End Sub

    ''' <summary>
    ''' Paints the animal name red for debtors and black otherwise.
    ''' </summary>
    Private Sub DevedorEmVermelho()
        If DevedorCheckBox.Checked = True Then
            NomeAnimalTextBox.ForeColor = Color.Red
        Else
            NomeAnimalTextBox.ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' Appends a new line stamped with today's date and a period, or starts the text with the stamp
    ''' when the field is empty. The caret then moves to the end so typing continues after the
    ''' stamp; because the start is already at the end, the one-character selection covers nothing.
    ''' </summary>
    Private Sub RelatorioClinicoTextBox_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles RelatorioClinicoTextBox.DoubleClick
        RelatorioClinicoTextBox.Text = IIf(RelatorioClinicoTextBox.Text.Length > 0, RelatorioClinicoTextBox.Text & vbCrLf & Today.ToShortDateString & ".", Today.ToShortDateString & ".")
        RelatorioClinicoTextBox.SelectionStart = RelatorioClinicoTextBox.Text.Length
        RelatorioClinicoTextBox.SelectionLength = 1
    End Sub
End Class
