Option Explicit On
Option Strict On
Public Class FormfornecedoresCadastro
    ''' <summary>
    ''' Helper used to clear the form's fields on load and to pass every text box value through
    ''' SanitizaCampo before it is placed inside quotes in the SQL.
    ''' </summary>
    Dim rotinas As New ClasseRotinasDiversas

    Dim strValorCodRegistro As String = ""
    ''' <summary>
    ''' Mode of the form, copied from the listing form on load: "EDITAR" loads and updates an
    ''' existing supplier, "ADICIONAR" inserts a new one.
    ''' </summary>
    Dim acao As String = ""

    Private Sub FormfornecedoresCadastro_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Both values are read from the listing form's default instance, so that form must set
            ' them before this form is opened.
            strValorCodRegistro = FormfornecedoresListagem.StrCodigoRegistro
            acao = FormfornecedoresListagem.acao


        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Critical, _
            "Erro ao pegar código do registro ou ação")
            Me.Close()

        End Try

        ' Any mode other than "EDITAR" starts with empty fields.
        If acao = "EDITAR" Then
            PreencherCampos()
        Else
            rotinas.LimparCampos(Me)
        End If


    End Sub

    Private Sub PreencherCampos()
        Dim strSQL As String
        Dim bd As ClasseOleDb = Nothing

        ' With no record code, nothing is queried and the fields keep their current values.
        If strValorCodRegistro <> "" Then
            Try
                ' Val reads the leading number of the code text ("12abc" gives 12, text with no
                ' number gives 0), and filtering by id_assinante limits the lookup to the current
                ' subscriber's rows.
                strSQL = "SELECT * " & _
                "FROM fornecedores " & _
                "WHERE id_assinante = " & Id_do_Assinante & _
                " AND Codigo_Fornecedor = " & CLng(Val(strValorCodRegistro))

                bd = New ClasseOleDb

                bd.Abrir()
                bd.AtivaRdrRegistro(strSQL)
                ' Only the first matching row is read, and each column is copied into its text box
                ' by name.
                bd.rdrRegistro.Read()

                Me.BairroTextBox.Text = bd.rdrRegistro("Bairro").ToString

                Me.cepTextBox.Text = bd.rdrRegistro("cep").ToString

                Me.CidadeTextBox.Text = bd.rdrRegistro("Cidade").ToString

                Me.EmailTextBox.Text = bd.rdrRegistro("Email").ToString

                Me.EnderecoTextBox.Text = bd.rdrRegistro("Endereco").ToString

                Me.FornecedorTextBox.Text = bd.rdrRegistro("Fornecedor").ToString

                Me.ObservacoesTextBox.Text = bd.rdrRegistro("Observacoes").ToString

                Me.TelefoneTextBox.Text = bd.rdrRegistro("Telefone").ToString


            Catch ex As Exception
                MsgBox(ex.ToString, , _
                "Erro ao carregar campos")

            Finally
                ' bd stays Nothing if creating or opening the connection threw, so the Finally
                ' block closes it only when it exists.
                If bd IsNot Nothing Then
                    bd.Fechar()
                End If
            End Try
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim strSQL As String
        Dim bd As ClasseOleDb
        Dim OkParaFechar As Boolean = False

        ' The connection is opened before the Try block, so an error while opening is not handled
        ' by this method's Catch.
        bd = New ClasseOleDb
        bd.Abrir()
        Try
            If acao = "ADICIONAR" Then
                strSQL = "INSERT INTO fornecedores ("
                ' The column list and the value list below must stay in the same order, because
                ' values are matched to columns by position.
                strSQL = strSQL & "id_assinante, " & _
"Bairro, " & _
"cep, " & _
"Cidade, " & _
"Email, " & _
"Endereco, " & _
"Fornecedor, " & _
"Observacoes, " & _
"Telefone" & _
") VALUES ("

                ' The subscriber id goes in as an unquoted number, while every text field is
                ' sanitized and wrapped in single quotes.
                strSQL = strSQL & Id_do_Assinante.ToString & ", "

                strSQL = strSQL & "'" & rotinas.SanitizaCampo(Me.BairroTextBox.Text) & "', "
                strSQL = strSQL & "'" & rotinas.SanitizaCampo(Me.cepTextBox.Text) & "', "
                strSQL = strSQL & "'" & rotinas.SanitizaCampo(Me.CidadeTextBox.Text) & "', "
                strSQL = strSQL & "'" & rotinas.SanitizaCampo(Me.EmailTextBox.Text) & "', "
                strSQL = strSQL & "'" & rotinas.SanitizaCampo(Me.EnderecoTextBox.Text) & "', "
                strSQL = strSQL & "'" & rotinas.SanitizaCampo(Me.FornecedorTextBox.Text) & "', "
                strSQL = strSQL & "'" & rotinas.SanitizaCampo(Me.ObservacoesTextBox.Text) & "', "

                strSQL = strSQL & "'" & rotinas.SanitizaCampo(Me.TelefoneTextBox.Text) & "' "
                strSQL = strSQL & ")"

                bd.ComandoSQL = strSQL

            ElseIf acao = "EDITAR" Then

                ' id_assinante and Codigo_Fornecedor are not in the SET list, so editing never
                ' moves a record to another subscriber or code.
                strSQL = "UPDATE fornecedores SET "

                strSQL = strSQL & _
                "Bairro = '" & rotinas.SanitizaCampo(Me.BairroTextBox.Text) & "', " & _
                    "cep = '" & rotinas.SanitizaCampo(Me.cepTextBox.Text) & "', " & _
                    "Cidade = '" & rotinas.SanitizaCampo(Me.CidadeTextBox.Text) & "', " & _
                    "Email = '" & rotinas.SanitizaCampo(Me.EmailTextBox.Text) & "', " & _
                    "Endereco = '" & rotinas.SanitizaCampo(Me.EnderecoTextBox.Text) & "', " & _
                    "Fornecedor = '" & rotinas.SanitizaCampo(Me.FornecedorTextBox.Text) & "', " & _
                    "Observacoes = '" & rotinas.SanitizaCampo(Me.ObservacoesTextBox.Text) & "', " & _
                    "Telefone = '" & rotinas.SanitizaCampo(Me.TelefoneTextBox.Text) & "' "

                strSQL = strSQL & _
                " WHERE id_assinante = " & Id_do_Assinante & _
                " AND Codigo_Fornecedor = " & CLng(Val(strValorCodRegistro))

                bd.ComandoSQL = strSQL

            End If

            bd.CriaComandoSQL()

            ' Success shows a message for the current mode and allows the form to close; failure
            ' leaves the form open with the typed data so the user can retry.
            If bd.ExecutaSQL = True Then
                If acao = "ADICIONAR" Then
                    MsgBox("Registro adicionado com sucesso", , "Fornecedor - Cadastro")

                ElseIf acao = "EDITAR" Then
                    MsgBox("Registro editado com sucesso", , "Fornecedor - Cadastro")

                End If
                OkParaFechar = True
            Else
                MsgBox("Falha ao executar comando.")
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        ' The connection is closed whether the command succeeded or failed, before the form is
        ' closed.
        bd.Fechar()
        If OkParaFechar = True Then
            Me.Close()
        End If
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' Closes without saving anything.
        Me.Close()
    End Sub
End Class
