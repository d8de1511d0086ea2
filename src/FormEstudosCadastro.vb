''' <summary>
''' Provides a form for adding or editing one row of the estudos table for the current subscriber.
''' Load opens a connection kept for the form's lifetime and reads the record code and the action
''' from FormEstudosListagem. It then fills the specialty list and, when editing, loads the record's
''' fields. OK builds an INSERT or UPDATE and runs it on that connection, and closing the form
''' closes the connection. The study's RTF is stored with backslashes and apostrophes replaced by
''' "~" and "¨", and PreencherCampos reverses that swap when loading.
''' </summary>
Public Class FormEstudosCadastro
    Dim BancoDados As ClasseOleDb
    Dim rotinas As New ClasseRotinasDiversas
    ''' <summary>
    ''' Concatenated unquoted into the WHERE clauses, so it must hold numeric text. When it is
    ''' empty, PreencherCampos only resets the fields.
    ''' </summary>
    Dim strValorCodRegistro As String = ""
    ''' <summary>
    ''' Compared against "ADICIONAR" and "EDITAR" to pick between insert and update.
    ''' </summary>
    Dim acao As String = ""

    Private Sub FormEstudosCadastro_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs for every close path, including the Close calls made inside Load.
        BancoDados.Fechar()
    End Sub

    Private Sub FormEstudosCadastro_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        'Abrir banco de dados
        BancoDados = New ClasseOleDb
        Try
            BancoDados.Abrir()
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Critical, "Erro ao abrir banco de dados")
            Me.Close()
            ' Stops Load so no list filling or record loading runs on a connection that failed to
            ' open.
            Exit Sub
        End Try
        Try
            strValorCodRegistro = FormEstudosListagem.StrCodigoRegistro
            acao = FormEstudosListagem.acao
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Critical, "Erro ao pegar código do registro ou ação")
            Me.Close()
        End Try
        Dim objControle As ComboBox
        Dim vetorEspecialidades() As String = rotinas.CriaVetorCampo("estudos", "Especialidade", True)
        objControle = Me.EspecialidadeComboBox
        Try
            ' An exception here is swallowed, which leaves the specialty list empty without any
            ' message.
            objControle.Items.AddRange(vetorEspecialidades)
        Catch ex As Exception
        End Try

        ' Only "EDITAR" loads stored data. Any other action starts with blank fields.
        If acao = "EDITAR" Then
            PreencherCampos()
        Else
            EspecialidadeComboBox.Text = ""
            TituloTextBox.Text = ""
            EstudoRichTextBox.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Clears the form, rebuilds the specialty items so the ones added in Load are not duplicated,
    ''' then reads the record by subscriber and code.
    ''' </summary>
    Private Sub PreencherCampos()
        ' Preencher campos
        Dim vetorEspecialidades() As String = rotinas.CriaVetorCampo("estudos", "Especialidade", True)
        Dim strEstudo As String = ""
        Try
            rotinas.LimparCampos(Me)
            EstudoRichTextBox.Rtf = ""
            EspecialidadeComboBox.Items.Clear()
            EspecialidadeComboBox.Items.AddRange(vetorEspecialidades)
        Catch ex As Exception

        End Try
        If strValorCodRegistro <> "" Then
            ' This local variable hides the form-level connection, so the lookup opens and closes
            ' its own connection and leaves the one used by btnOK open.
            Dim BancoDados As ClasseOleDb = Nothing
            Try
                Dim strComandoSQLBusca As String = ""
                strComandoSQLBusca = 'Iniciando String
                    "SELECT * FROM estudos " &
                    "WHERE id_assinante = " & ModuleVG.Id_do_Assinante & " AND " &
                    "Codigo_Estudo = " & strValorCodRegistro
                'Abrindo banco e executando comando
                BancoDados = New ClasseOleDb
                BancoDados.Abrir()
                BancoDados.AtivaRdrRegistro(strComandoSQLBusca)
                BancoDados.rdrRegistro.Read()
                TituloTextBox.Text = BancoDados.rdrRegistro.Item("Titulo").ToString
                EspecialidadeComboBox.Text = BancoDados.rdrRegistro.Item("Especialidade").ToString
                strEstudo = BancoDados.rdrRegistro.Item("Estudo").ToString
                ' Reverses the swap in btnOK. For example, a stored "{~rtf1" becomes "{\rtf1", so
                ' the value parses as RTF again. A "~" or "¨" that was already in the text also
                ' comes back as a backslash or apostrophe.
                strEstudo = Replace(strEstudo, "¨", "'")
                strEstudo = Replace(strEstudo, "~", "\")
                EstudoRichTextBox.Rtf = strEstudo
                BancoDados.Fechar()
            Catch ex As Exception
                ' Closes the lookup connection when the failure happened after it was created.
                If BancoDados IsNot Nothing Then BancoDados.Fechar()
                MsgBox(ex.ToString, , "Erro ao carregar campos")
            End Try
        Else
        End If
    End Sub
    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        Dim bolModalRetornoSucesso As Boolean = False
        Dim strComandoSQL As String
        Dim strEstudo As String = EstudoRichTextBox.Rtf
        ' Makes the same swap on the raw Rtf text before it is passed to SanitizaCampo and placed
        ' inside quotes.
        strEstudo = Replace(strEstudo, "\", "~")
        strEstudo = Replace(strEstudo, "'", "¨")
        Try
            If acao = "ADICIONAR" Then
                strComandoSQL = "INSERT INTO estudos ("
                strComandoSQL = strComandoSQL & "id_assinante, Estudo, Titulo, Especialidade"
                strComandoSQL = strComandoSQL & ") VALUES ("
                strComandoSQL = strComandoSQL & ModuleVG.Id_do_Assinante & ", "
                strComandoSQL = strComandoSQL & "'" & rotinas.SanitizaCampo(strEstudo) & "', "
                strComandoSQL = strComandoSQL & "'" & rotinas.SanitizaCampo(TituloTextBox.Text) & "', "
                strComandoSQL = strComandoSQL & "'" & rotinas.SanitizaCampo(EspecialidadeComboBox.Text) & "' "
                strComandoSQL = strComandoSQL & ")"
                BancoDados.ComandoSQL = strComandoSQL
            ElseIf acao = "EDITAR" Then
                strComandoSQL = "UPDATE estudos SET "
                strComandoSQL = strComandoSQL & "Especialidade = '" & rotinas.SanitizaCampo(EspecialidadeComboBox.Text) & "', "
                strComandoSQL = strComandoSQL & "Titulo = '" & rotinas.SanitizaCampo(TituloTextBox.Text) & "', "
                strComandoSQL = strComandoSQL & "Estudo = '" & rotinas.SanitizaCampo(strEstudo) & "' "
                ' Filtering by subscriber as well as code means the update can only touch this
                ' subscriber's row.
                strComandoSQL = strComandoSQL & " WHERE id_assinante = " & ModuleVG.Id_do_Assinante & " AND Codigo_Estudo = " & strValorCodRegistro
                BancoDados.ComandoSQL = strComandoSQL
            End If
            ' Must run after ComandoSQL is assigned. It executes on the connection opened in Load.
            BancoDados.CriaComandoSQL()
            If BancoDados.ExecutaSQL() Then
                If acao = "ADICIONAR" Then
                    MsgBox("Registro adicionado com sucesso", , "Raças - Cadastro")
                ElseIf acao = "EDITAR" Then
                    MsgBox("Registro editado com sucesso", , "Raças - Cadastro")
                End If
                bolModalRetornoSucesso = True
            Else
                MsgBox("Falha ao executar comando.")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        ' On failure or exception the form stays open with the user's input, so the save can be
        ' retried.
        If bolModalRetornoSucesso = True Then Me.Close()
    End Sub

    Private Sub btnCancelar_Click(sender As System.Object, e As System.EventArgs) Handles btnCancelar.Click
        Me.Close()
    End Sub
End Class
