''' <summary>
''' Form that adds or edits one row of the convenios table for the current Id_do_Assinante. On load
''' it reads the record code and the action from FormConveniosListagem, so that form must set
''' StrCodigoRegistro and acao before this one opens. "EDITAR" loads the row's Convenio and
''' Beneficio into the two text boxes, and any other action clears the fields. OK builds an INSERT
''' or UPDATE from the action and runs it through ClasseOleDb, and the form closes only after the
''' command succeeds.
''' </summary>
Public Class FormConveniosCadastro
    Dim rotinas As New ClasseRotinasDiversas
    Dim strValorCodRegistro As String = ""
    Dim acao As String = ""




    Private Sub FormConveniosCadastro_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Pegar o código do registro e a ação para saber se estou editando ou criando um cadastro novo.
        Try
            strValorCodRegistro = My.Forms.FormConveniosListagem.StrCodigoRegistro
            acao = My.Forms.FormConveniosListagem.acao
        Catch ex As Exception
            MsgBox(ex.ToString(), vbOKOnly, "Erro ao pegar código do registro ou ação")
            ' Load keeps running after Close, so the action check below still runs with whatever
            ' values were read before the error.
            Me.Close()
        End Try



        ' Verificar se é pra mostrar registro ou cadastrar novo registro
        If acao = "EDITAR" Then
            PreencherCampos()
        Else
            ' Any action other than "EDITAR", including "ADICIONAR" or an empty value, starts from
            ' blank controls.
            rotinas.LimparCampos(Me)
        End If


    End Sub


    Private Sub FormConveniosCadastro_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
    End Sub

    Private Sub PreencherCampos()
        Dim conexao As New ClasseOleDb
        conexao.Abrir()
        ' With an empty code no query runs, but the connection is still opened and closed.
        If strValorCodRegistro <> "" Then
            Try
                Dim strSQL As String = "SELECT * FROM convenios WHERE id_assinante = " & Id_do_Assinante & " AND Codigo_Convenio = " + strValorCodRegistro
                conexao.AtivaRdrRegistro(strSQL)
                ' If no row matches, Read returns False and the column read below throws, which
                ' the Catch reports.
                conexao.rdrRegistro.Read()

                Me.ConvenioTextBox.Text = conexao.rdrRegistro("Convenio").ToString
                Me.TextBoxBeneficio.Text = conexao.rdrRegistro("Beneficio").ToString


                conexao.rdrRegistro.Close()
            Catch ex As Exception
                MsgBox(ex.ToString(), vbOKOnly, "Erro ao carregar campos")
            End Try


        End If
        conexao.Fechar()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Dim blnFechar As Boolean = False
        Dim conexao As New ClasseOleDb  ' cria objeto da classe OleDb

        conexao.Abrir()
        Try
            If acao = "ADICIONAR" Then
                Dim strSQL As String
                strSQL = "INSERT INTO convenios ("
                strSQL = strSQL & "id_assinante,Convenio,Beneficio"
                strSQL = strSQL & ") VALUES ("
                strSQL = strSQL & Id_do_Assinante.ToString + ", "

                ' Text values are passed through SanitizaCampo and wrapped in single quotes, while
                ' the subscriber id goes in unquoted as a number.
                strSQL = strSQL & "'" + rotinas.SanitizaCampo(Me.ConvenioTextBox.Text) + "', "
                strSQL = strSQL & "'" + rotinas.SanitizaCampo(Me.TextBoxBeneficio.Text) + "' "

                strSQL = strSQL & ")"
                conexao.ComandoSQL = strSQL

            ElseIf acao = "EDITAR" Then
                Dim strSQL As String
                strSQL = "UPDATE convenios SET "
                strSQL = strSQL & "Convenio = '" + rotinas.SanitizaCampo(Me.ConvenioTextBox.Text) + "', "
                strSQL = strSQL & "Beneficio = '" + rotinas.SanitizaCampo(Me.TextBoxBeneficio.Text) + "' "
                ' The update touches only the row with the code read at load time, for this
                ' subscriber.
                strSQL = strSQL & " WHERE id_assinante = " & Id_do_Assinante & " AND Codigo_Convenio = " + strValorCodRegistro
                conexao.ComandoSQL = strSQL
            End If

            conexao.CriaComandoSQL()
            If conexao.ExecutaSQL Then
                If acao = "ADICIONAR" Then
                    MsgBox("Registro adicionado com sucesso", Title:="Convênios - Cadastro")
                ElseIf acao = "EDITAR" Then
                    MsgBox("Registro editado com sucesso", Title:="Convênios - Cadastro")
                End If
                ' Closing waits until after conexao.Fechar, so the connection is released first,
                ' and a failed command leaves the form open for another try.
                blnFechar = True
            Else
                MsgBox("Falha ao executar comando.")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try

        conexao.Fechar()
        If blnFechar Then
            Me.Close()
        End If
    End Sub

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        Me.Close()
    End Sub
End Class
