''' <summary>
''' Adds or edits a fee record in the honorarios table for the current subscriber. On load it copies
''' the record code and the action from the default instance of FormHonorariosListagem, so it
''' depends on the listing having set acao before showing it. In "EDITAR" mode it then reads
''' Categoria, Procedimento and Valor for that code into the text boxes. OK builds an INSERT or an
''' UPDATE from the action and binds the same five parameters for either statement. It closes the
''' window only when the command succeeds, so after a failure the typed values stay on screen.
''' Categoria goes through Val, so "3a" is stored as 3 and non-numeric text as 0. For "ADICIONAR",
''' PodeCadastrar must allow the table before anything is written.
''' </summary>
Public Class FormHonorariosCadastro
    Dim rotinas As New ClasseRotinasDiversas
    Dim strValorCodRegistro As String = ""
    Dim acao As String = ""

    Private Sub FormHonorariosCadastro_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' O código do registro e a ação vêm da listagem, pela sua instância padrão.
        strValorCodRegistro = FormHonorariosListagem.StrCodigoRegistro
        acao = FormHonorariosListagem.acao
        If acao = "EDITAR" Then
            Dim conexao As New ClasseOleDb
            conexao.Abrir()
            conexao.ComandoSQL = "SELECT Categoria, Procedimento, Valor FROM honorarios WHERE id_assinante = @id_assinante AND Código = @CodigoRegistro"
            conexao.CriaComandoSQL()
            conexao.AdicionaParametros("@id_assinante", Id_do_Assinante)
            conexao.AdicionaParametros("@CodigoRegistro", strValorCodRegistro)
            conexao.rdrRegistro = conexao.Comandos.ExecuteReader()
            If conexao.rdrRegistro.Read() Then
                CategoriaTextBox.Text = conexao.rdrRegistro("Categoria").ToString
                ProcedimentoTextBox.Text = conexao.rdrRegistro("Procedimento").ToString
                ValorTextBox.Text = conexao.rdrRegistro("Valor").ToString
            End If
            conexao.Fechar()
        End If
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Dim blnFechar As Boolean = False
        Dim conexao As New ClasseOleDb
        If acao = "ADICIONAR" Then
            If Not rotinas.PodeCadastrar("honorarios") Then Exit Sub
            conexao.ComandoSQL = "INSERT INTO honorarios (id_assinante, Categoria, Procedimento, Valor) VALUES (@id_assinante, @Categoria, @Procedimento, @Valor)"
        ElseIf acao = "EDITAR" Then
            conexao.ComandoSQL = "UPDATE honorarios SET Categoria = @Categoria, Procedimento = @Procedimento, Valor = @Valor WHERE id_assinante = @id_assinante AND Código = @CodigoRegistro"
        End If
        conexao.Abrir()
        conexao.CriaComandoSQL()
        conexao.AdicionaParametros("@id_assinante", Id_do_Assinante)
        conexao.AdicionaParametros("@Categoria", Val(CategoriaTextBox.Text))
        conexao.AdicionaParametros("@Procedimento", ProcedimentoTextBox.Text)
        conexao.AdicionaParametros("@Valor", ValorTextBox.Text)
        conexao.AdicionaParametros("@CodigoRegistro", strValorCodRegistro)
        If conexao.ExecutaSQL Then
            If acao = "ADICIONAR" Then
                MsgBox("Registro adicionado com sucesso", , "Honorários - Cadastro")
            Else
                MsgBox("Registro editado com sucesso", , "Honorários - Cadastro")
            End If
            blnFechar = True
        Else
            MsgBox("Falha ao executar comando.")
        End If
        conexao.Fechar()
        If blnFechar Then Me.Close()
    End Sub

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        Me.Close()
    End Sub
End Class
