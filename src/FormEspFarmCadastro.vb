''' <summary>
''' Adds or edits one espfarm description for the current subscriber, as the dialog opened by
''' FormEspFarmListagem. On load it copies acao and StrCodigoRegistro from the default instance of
''' FormEspFarmListagem, so it sees whatever was set on that instance before it opened. For EDITAR
''' it loads the stored Descritivo into the text box. On OK it runs an INSERT or an UPDATE with the
''' same parameter set, and closes only when the command succeeds, leaving the listing to reload
''' afterwards.
''' </summary>
Public Class FormEspFarmCadastro
    Dim rotinas As New ClasseRotinasDiversas
    ''' <summary>
    ''' Both values are filled on load. acao then decides, in btnOK_Click, between the quota check
    ''' with an insert and a plain update.
    ''' </summary>
    Dim strValorCodRegistro As String = ""
    Dim acao As String = ""

    Private Sub FormEspFarmCadastro_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' O código do registro e a ação vêm da listagem, pela sua instância padrão.
        strValorCodRegistro = FormEspFarmListagem.StrCodigoRegistro
        acao = FormEspFarmListagem.acao
        If acao = "EDITAR" Then
            Dim conexao As New ClasseOleDb
            conexao.Abrir()
            conexao.ComandoSQL = "SELECT Descritivo FROM espfarm WHERE id_assinante = @id_assinante AND Codigo_EspFarm = @CodigoRegistro"
            conexao.CriaComandoSQL()
            conexao.AdicionaParametros("@id_assinante", Id_do_Assinante)
            conexao.AdicionaParametros("@CodigoRegistro", strValorCodRegistro)
            conexao.rdrRegistro = conexao.Comandos.ExecuteReader()
            ' If no row matches the code, the text box stays empty and OK would save whatever is
            ' typed.
            If conexao.rdrRegistro.Read() Then DescritivoTextBox.Text = conexao.rdrRegistro("Descritivo").ToString
            conexao.Fechar()
        End If
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Dim blnFechar As Boolean = False
        Dim conexao As New ClasseOleDb
        If acao = "ADICIONAR" Then
            ' Only new records pass the quota check; edits skip it.
            If Not rotinas.PodeCadastrar("espfarm") Then Exit Sub
            conexao.ComandoSQL = "INSERT INTO espfarm (id_assinante, Descritivo) VALUES (@id_assinante, @Descritivo)"
        ElseIf acao = "EDITAR" Then
            ' The update is restricted to the subscriber and the record code read on load.
            conexao.ComandoSQL = "UPDATE espfarm SET Descritivo = @Descritivo WHERE id_assinante = @id_assinante AND Codigo_EspFarm = @CodigoRegistro"
        End If
        conexao.Abrir()
        conexao.CriaComandoSQL()
        conexao.AdicionaParametros("@id_assinante", Id_do_Assinante)
        conexao.AdicionaParametros("@Descritivo", DescritivoTextBox.Text)
        ' The record code is added for both actions, although the INSERT text does not use it.
        conexao.AdicionaParametros("@CodigoRegistro", strValorCodRegistro)
        If conexao.ExecutaSQL Then
            If acao = "ADICIONAR" Then
                MsgBox("Registro adicionado com sucesso", , "Especialidades Farmacêuticas - Cadastro")
            Else
                MsgBox("Registro editado com sucesso", , "Especialidades Farmacêuticas - Cadastro")
            End If
            blnFechar = True
        Else
            MsgBox("Falha ao executar comando.")
        End If
        conexao.Fechar()
        ' Closing only on success keeps the typed text after a failure so the user can retry.
        If blnFechar Then Me.Close()
    End Sub

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        Me.Close()
    End Sub
End Class
