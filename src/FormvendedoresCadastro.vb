''' <summary>
''' Adds or edits one row of the vendedores table, scoped to Id_do_Assinante. On load it copies the
''' record code and the action ("ADICIONAR" or "EDITAR") from FormvendedoresListagem into two
''' fields. In edit mode it then fills VendedorTextBox from the database; otherwise it clears the
''' form. The OK button builds an INSERT or UPDATE from that same action and code, runs it through
''' ClasseOleDb, and closes the form only if execution reports success.
''' </summary>
Public Class FormvendedoresCadastro
    Dim rotinas As New ClasseRotinasDiversas
    Dim strValorCodRegistro As String = ""
    Dim acao As String = ""

    Private Sub Formvendedores_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            strValorCodRegistro = FormvendedoresListagem.StrCodigoRegistro
            acao = FormvendedoresListagem.acao
        Catch ex As Exception

            ' After this catch, execution still reaches the check below with acao possibly empty,
            ' so the fields get cleared.
            MsgBox(ex.ToString, MsgBoxStyle.Critical, "Erro ao pegar código do registro ou ação")
            Me.Close()

        End Try

        ' Any action other than "EDITAR", including an empty one, takes the clear-fields branch.
        If acao = "EDITAR" Then
            PreencherCampos()
        Else
            rotinas.LimparCampos(Me)
        End If
    End Sub

    Private Sub PreencherCampos()
        ' An empty code skips the query and leaves the text box unchanged.
        If strValorCodRegistro <> "" Then
            Dim acessoSQL As ClasseOleDb = Nothing
            Try
                Dim sql As String = "SELECT * FROM vendedores WHERE id_assinante = " & Id_do_Assinante & " AND Codigo_Vendedor = " & strValorCodRegistro
                acessoSQL = New ClasseOleDb

                acessoSQL.Abrir()
                acessoSQL.AtivaRdrRegistro(sql)
                ' Only the first matching row is used; if none matches, reading Item raises an
                ' exception that the Catch reports.
                acessoSQL.rdrRegistro.Read()
                VendedorTextBox.Text = acessoSQL.rdrRegistro.Item("Vendedor").ToString
            Catch ex As Exception
                MsgBox(ex.ToString, , "Erro ao carregar campos")
            Finally
                ' acessoSQL is still Nothing if construction failed, so closing is guarded.
                If acessoSQL IsNot Nothing Then
                    acessoSQL.Fechar()
                End If
            End Try

        End If

    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Dim sql As String
        ' Deferring the close lets the connection be closed first.
        Dim bolSaiDoFormulario As Boolean = False
        Dim acessoSQL As New ClasseOleDb
        acessoSQL.Abrir()


        Try

            If acao = "ADICIONAR" Then

                sql = "INSERT INTO vendedores ("
                sql &= "id_assinante, Vendedor"
                sql &= ") VALUES ("
                sql &= Id_do_Assinante.ToString & ", "
                sql &= "'" & rotinas.SanitizaCampo(VendedorTextBox.Text) & "' "
                sql &= ")"
                acessoSQL.ComandoSQL = sql

            ElseIf acao = "EDITAR" Then

                sql = "UPDATE vendedores SET "
                sql &= "Vendedor = '" & rotinas.SanitizaCampo(VendedorTextBox.Text) & "' "
                sql &= " WHERE id_assinante = " & Id_do_Assinante & " AND Codigo_Vendedor = " & strValorCodRegistro
                acessoSQL.ComandoSQL = sql

            End If

            acessoSQL.CriaComandoSQL()

            If acessoSQL.ExecutaSQL = True Then
                If acao = "ADICIONAR" Then
                    MsgBox("Registro adicionado com sucesso", , "Vendedor - Cadastro")
                ElseIf acao = "EDITAR" Then
                    MsgBox("Registro editado com sucesso", , "Vendedor - Cadastro")
                End If
                bolSaiDoFormulario = True

            Else
                MsgBox("Falha ao executar comando.")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        ' This runs after both success and a caught error.
        acessoSQL.Fechar()
        If bolSaiDoFormulario = True Then
            Me.Close()
        End If
    End Sub

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        Me.Close()
    End Sub
End Class
