''' <summary>
''' Adiciona ou edita um tosador. acao e StrCodigoRegistro vêm de FormtosadoresListagem, pela
''' instância padrão, como em FormProcedBtCadastro.
''' </summary>
Public Class FormtosadoresCadastro
    Dim rotinas As New ClasseRotinasDiversas
    ''' <summary>
    ''' Codigo_Tosador copied from the listing. PreencherCampos and the UPDATE use it.
    ''' </summary>
    Dim strValorCodRegistro As String = ""
    Dim acao As String = ""

    Private Sub FormtosadoresCadastro_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Copied once at Load, because the listing resets acao to "" as soon as ShowDialog
        ' returns.
        strValorCodRegistro = FormtosadoresListagem.StrCodigoRegistro
        acao = FormtosadoresListagem.acao
        If acao = "EDITAR" Then
            PreencherCampos()
        Else
            rotinas.LimparCampos(Me)
        End If
    End Sub

    ''' <summary>
    ''' Uses a DataTable instead of a reader. If no row matches, the text box keeps what it had.
    ''' </summary>
    Private Sub PreencherCampos()
        Dim Tabela As New DataTable
        Dim acessoSQL As New ClasseOleDb
        acessoSQL.Abrir()
        acessoSQL.ComandoSQL = "SELECT Tosador FROM tosadores WHERE id_assinante = @id_assinante AND Codigo_Tosador = @Codigo_Tosador"
        acessoSQL.CriaComandoSQL()
        acessoSQL.AdicionaParametros("@id_assinante", Id_do_Assinante)
        acessoSQL.AdicionaParametros("@Codigo_Tosador", strValorCodRegistro)
        acessoSQL.CriaDataAdapter()
        acessoSQL.DataAdapterComando()
        acessoSQL.PreencherDataSet(Tabela)
        acessoSQL.Fechar()
        If Tabela.Rows.Count > 0 Then TosadorTextBox.Text = Tabela.Rows(0)("Tosador").ToString
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Dim bolSaiDoFormulario As Boolean = False
        Dim acessoSQL As New ClasseOleDb
        If acao = "ADICIONAR" Then
            ' Only new records go through PodeCadastrar. When it refuses, the form stays open and
            ' no connection is opened.
            If Not rotinas.PodeCadastrar("tosadores") Then Exit Sub
            acessoSQL.ComandoSQL = "INSERT INTO tosadores (id_assinante, Tosador) VALUES (@id_assinante, @Tosador)"
        Else
            acessoSQL.ComandoSQL = "UPDATE tosadores SET Tosador = @Tosador WHERE id_assinante = @id_assinante AND Codigo_Tosador = @Codigo_Tosador"
        End If
        acessoSQL.Abrir()
        acessoSQL.CriaComandoSQL()
        acessoSQL.AdicionaParametros("@id_assinante", Id_do_Assinante)
        ' Trim drops leading and trailing spaces before the name is saved.
        acessoSQL.AdicionaParametros("@Tosador", TosadorTextBox.Text.Trim)
        acessoSQL.AdicionaParametros("@Codigo_Tosador", strValorCodRegistro)
        If acessoSQL.ExecutaSQL = True Then
            If acao = "ADICIONAR" Then
                MsgBox("Registro adicionado com sucesso", , "Tosador - Cadastro")
            Else
                MsgBox("Registro editado com sucesso", , "Tosador - Cadastro")
            End If
            bolSaiDoFormulario = True
        Else
            MsgBox("Falha ao executar comando.")
        End If
        acessoSQL.Fechar()
        ' The form closes only after a successful save, and only after Fechar.
        If bolSaiDoFormulario = True Then
            Me.Close()
        End If
    End Sub

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        Me.Close()
    End Sub
End Class
