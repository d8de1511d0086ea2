''' <summary>
''' Lets the user add or edit one phone-book entry for the current subscriber in the
''' agendatelefonica table. On load it reads the record code and the action from
''' FormTelefonesListagem. For EDITAR it fills the text boxes from the matching row; for any other
''' action it clears them. btnOK writes the text boxes back with an INSERT or UPDATE, depending on
''' the same action, and closes the form only when the statement succeeds.
''' </summary>
Public Class FormTelefonesCadastro
    Dim rotinas As New ClasseRotinasDiversas
    ''' <summary>
    ''' Record code kept as text and concatenated straight into the WHERE clauses; an empty value
    ''' means there is no record to load.
    ''' </summary>
    Dim strValorCodRegistro As String = ""
    ''' <summary>
    ''' Set to "ADICIONAR" or "EDITAR"; both the load logic and btnOK branch on this exact text.
    ''' </summary>
    Dim acao As String = ""


    Private Sub FormTelefonesCadastro_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            ' Both values are read from FormTelefonesListagem when the form loads, so the listing
            ' form must set them before this form opens.
            strValorCodRegistro = FormTelefonesListagem.StrCodigoRegistro
            acao = FormTelefonesListagem.acao
        Catch Excecao As Exception
            MsgBox(Excecao.ToString, MsgBoxStyle.OkOnly, "Erro ao pegar código do registro ou ação")
            Me.Close()
        End Try


        If acao = "EDITAR" Then
            PreencherCampos()
        Else
            rotinas.LimparCampos(Me)
        End If

    End Sub

    Private Sub PreencherCampos()
        ' With an empty code the query is skipped, so the text boxes keep whatever they already
        ' held.
        If strValorCodRegistro <> "" Then
            Try
                'Lista os dados do registro a ser alterado
                Dim Comando As String = _
                    "SELECT * FROM agendatelefonica " & _
                    "WHERE id_assinante = " & Id_do_Assinante & " " & _
                    "AND Codigo_Nome = " & strValorCodRegistro
                Dim BancoDados As New ClasseOleDb
                BancoDados.Abrir()
                Try
                BancoDados.AtivaRdrRegistro(Comando)
                ' Only the first row is used; id_assinante together with Codigo_Nome is expected
                ' to select a single entry.
                BancoDados.rdrRegistro.Read()

                ' ToString turns a DBNull column into an empty string, so null fields show as
                ' blank boxes.
                BairroTextBox.Text = BancoDados.rdrRegistro("Bairro").ToString
                cepTextBox.Text = BancoDados.rdrRegistro("cep").ToString
                CidadeTextBox.Text = BancoDados.rdrRegistro("Cidade").ToString
                EmailTextBox.Text = BancoDados.rdrRegistro("Email").ToString
                EnderecoTextBox.Text = BancoDados.rdrRegistro("Endereco").ToString
                EstadoTextBox.Text = BancoDados.rdrRegistro("Estado").ToString
                FoneTextBox.Text = BancoDados.rdrRegistro("Fone").ToString
                NomeTextBox.Text = BancoDados.rdrRegistro("Nome").ToString

                Finally
                    ' Finally closes the connection even when a column read throws; the outer
                    ' Catch then reports the error.
                    BancoDados.Fechar()
                End Try
            Catch Excecao As Exception
                MsgBox(Excecao.ToString, MsgBoxStyle.OkOnly, "Erro ao carregar campos")
            End Try
        End If

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' Stays False unless ExecutaSQL returns True, so after a failure the form stays open with
        ' the user's input intact.
        Dim fechaForm As Boolean = False

        Dim BancoDados As New ClasseOleDb
        BancoDados.Abrir()

        Try
            Dim Comando As String

            If acao = "ADICIONAR" Then
                Comando = "INSERT INTO agendatelefonica ("
                ' The order of this column list must match the order of the values appended below.
                Comando = Comando & "id_assinante, Bairro, cep, Cidade, Email, Endereco, Estado, Fone, Nome"
                Comando = Comando & ") VALUES ("
                Comando = Comando & Id_do_Assinante.ToString & ", "
                Comando = Comando & "'" & rotinas.SanitizaCampo(BairroTextBox.Text) & "', "
                Comando = Comando & "'" & rotinas.SanitizaCampo(cepTextBox.Text) & "', "
                Comando = Comando & "'" & rotinas.SanitizaCampo(CidadeTextBox.Text) & "', "
                Comando = Comando & "'" & rotinas.SanitizaCampo(EmailTextBox.Text) & "', "
                Comando = Comando & "'" & rotinas.SanitizaCampo(EnderecoTextBox.Text) & "', "
                Comando = Comando & "'" & rotinas.SanitizaCampo(EstadoTextBox.Text) & "', "
                Comando = Comando & "'" & rotinas.SanitizaCampo(FoneTextBox.Text) & "', "
                Comando = Comando & "'" & rotinas.SanitizaCampo(NomeTextBox.Text) & "' "
                Comando = Comando & ")"
                BancoDados.ComandoSQL = Comando

            ElseIf acao = "EDITAR" Then
                Comando = "UPDATE agendatelefonica SET "
                Comando = Comando & "Bairro = '" & rotinas.SanitizaCampo(BairroTextBox.Text) & "', "
                Comando = Comando & "cep = '" & rotinas.SanitizaCampo(cepTextBox.Text) & "', "
                Comando = Comando & "Cidade = '" & rotinas.SanitizaCampo(CidadeTextBox.Text) & "', "
                Comando = Comando & "Email = '" & rotinas.SanitizaCampo(EmailTextBox.Text) & "', "
                Comando = Comando & "Endereco = '" & rotinas.SanitizaCampo(EnderecoTextBox.Text) & "', "
                Comando = Comando & "Estado = '" & rotinas.SanitizaCampo(EstadoTextBox.Text) & "', "
                Comando = Comando & "Fone = '" & rotinas.SanitizaCampo(FoneTextBox.Text) & "', "
                Comando = Comando & "Nome = '" & rotinas.SanitizaCampo(NomeTextBox.Text) & "' "
                ' Limits the update to the entry that was loaded, for the same subscriber.
                Comando = Comando & " WHERE id_assinante = " & Id_do_Assinante & " AND Codigo_Nome = " & strValorCodRegistro
                BancoDados.ComandoSQL = Comando
            End If
            ' Called only after ComandoSQL has been assigned in one of the branches above.
            BancoDados.CriaComandoSQL()
            If BancoDados.ExecutaSQL = True Then
                fechaForm = True
                If acao = "ADICIONAR" Then
                    MsgBox("Registro adicionado com sucesso", MsgBoxStyle.OkOnly, "Telefones - Cadastro")
                ElseIf acao = "EDITAR" Then
                    MsgBox("Registro editado com sucesso", MsgBoxStyle.OkOnly, "Telefones - Cadastro")
                End If
            Else
                MsgBox("Falha ao executar comando.")
            End If
        Catch Excecao As Exception
            MsgBox(Excecao.ToString)
        End Try
        ' Runs after the Catch as well, so the connection is closed whatever the outcome and
        ' before the form closes.
        BancoDados.Fechar()

        'Fecha Form Cadastro
        If fechaForm Then
            Me.Close()
        End If

    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' Closes without writing anything to the database.
        Me.Close()
    End Sub
End Class
