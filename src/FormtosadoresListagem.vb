''' <summary>
''' Tosadores do banho e tosa: pesquisa pelo nome, adiciona, edita e exclui. FormtosadoresCadastro lê
''' acao e StrCodigoRegistro desta listagem pela instância padrão.
''' </summary>
Public Class FormtosadoresListagem
    Dim rotinas As New ClasseRotinasDiversas
    ''' <summary>
    ''' Holds "ADICIONAR" or "EDITAR" only while the cadastro dialog is open. It is reset to "" when
    ''' ShowDialog returns.
    ''' </summary>
    Public acao As String = ""
    ''' <summary>
    ''' Hidden Codigo_Tosador of the row being edited. Only Editar sets it.
    ''' </summary>
    Public StrCodigoRegistro As String = ""

    Private Sub FormtosadoresListagem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Selecionar()
    End Sub

    Private Sub FillToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FillToolStripButton.Click
        Selecionar()
    End Sub

    ''' <summary>
    ''' Reloads the grid for this subscriber, filtered by the search text and sorted by name. It
    ''' runs on load, on the toolbar button, on Enter, after each add or edit, and after a
    ''' successful delete.
    ''' </summary>
    Private Sub Selecionar()
        Dim bancodados As New ClasseOleDb
        Dim Tabela As New DataTable
        bancodados.Abrir()
        bancodados.ComandoSQL = "SELECT Tosador, Codigo_Tosador FROM tosadores " & _
            "WHERE id_assinante = @id_assinante AND Tosador LIKE @termo ORDER BY Tosador"
        bancodados.CriaComandoSQL()
        bancodados.AdicionaParametros("@id_assinante", Id_do_Assinante)
        ' The % on both sides matches the text anywhere in the name. An empty box gives "%%" and
        ' lists everyone.
        bancodados.AdicionaParametros("@termo", "%" & ToolStripTextBox1.Text & "%")
        bancodados.CriaDataAdapter()
        bancodados.DataAdapterComando()
        bancodados.PreencherDataSet(Tabela)
        bancodados.Fechar()
        With Me.DataGridView1
            .DataSource = Tabela
            ' Column 0 is Tosador, widened to 300. The code column stays in the table for Editar
            ' and Excluir, but it is hidden.
            .Columns(0).Width = 300
            .Columns("Codigo_Tosador").Visible = False
        End With
    End Sub

    Private Sub DataGridView1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseDown
        ' A right-click edits the row that is already current, like btnEditar.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Editar()
        End If
    End Sub

    Private Sub btnAdicionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdicionar.Click
        ' Set before the dialog is created, because FormtosadoresCadastro copies it in its Load.
        acao = "ADICIONAR"
        Try
            Dim cadastro As New FormtosadoresCadastro
            cadastro.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' Reset even after an exception, then the grid is reloaded to show the new record.
        acao = ""
        Selecionar()
    End Sub

    Private Sub btnEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditar.Click
        Editar()
    End Sub

    Private Sub Editar()
        ' This check covers an empty grid. Any other failure to read the code lands in the Catch,
        ' which shows the search hint.
        If Me.DataGridView1.Rows.Count = 0 Then
            MsgBox("É necessário selecionar um registro")
            Exit Sub
        End If
        Try
            ' The code must be in place before ShowDialog, since the cadastro reads it at Load.
            StrCodigoRegistro = Me.DataGridView1.CurrentRow.Cells("Codigo_Tosador").Value.ToString
            acao = "EDITAR"
            Dim cadastro As New FormtosadoresCadastro
            cadastro.ShowDialog()
        Catch ex As Exception
            MsgBox("Preencha um campo de pesquisa e clique no botão à direita da barra de ferramentas")
        End Try
        acao = ""
        Selecionar()
    End Sub

    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click
        ' Nothing is current, so there is nothing to delete.
        If Me.DataGridView1.CurrentRow Is Nothing Then Exit Sub
        'Como FormProcedBtListagem: um tosador com horários marcados não é excluído
        Dim Horarios As New DataTable
        ' Every matching Codigo_Horarios row is loaded only to be counted. One booking is enough
        ' to block the delete.
        Dim vinculo As New ClasseOleDb
        vinculo.Abrir()
        vinculo.ComandoSQL = "SELECT Codigo_Horarios FROM bthorarios WHERE id_assinante = @id_assinante AND Codigo_Tosador = @CodigoRegistro"
        vinculo.CriaComandoSQL()
        vinculo.AdicionaParametros("@id_assinante", Id_do_Assinante)
        vinculo.AdicionaParametros("@CodigoRegistro", Me.DataGridView1.CurrentRow.Cells("Codigo_Tosador").Value.ToString)
        vinculo.CriaDataAdapter()
        vinculo.DataAdapterComando()
        vinculo.PreencherDataSet(Horarios)
        ' Closed before the check, so the early exit leaves nothing open.
        vinculo.Fechar()
        If Horarios.Rows.Count > 0 Then
            MsgBox("Existência de vínculo", MsgBoxStyle.OkOnly, "Exclusão não permitida")
            Exit Sub
        End If
        ' The dialog title is the name in column 0.
        If MsgBox("Confirma a exclusão desse registro?", MsgBoxStyle.YesNo, Me.DataGridView1.CurrentRow.Cells(0).Value.ToString) = MsgBoxResult.Yes Then
            ' A second connection is opened only after the user confirms.
            Dim bancodados As New ClasseOleDb
            bancodados.Abrir()
            bancodados.ComandoSQL = "DELETE FROM tosadores WHERE id_assinante = @id_assinante AND Codigo_Tosador = @CodigoRegistro"
            bancodados.CriaComandoSQL()
            bancodados.AdicionaParametros("@id_assinante", Id_do_Assinante)
            bancodados.AdicionaParametros("@CodigoRegistro", Me.DataGridView1.CurrentRow.Cells("Codigo_Tosador").Value.ToString)
            ' The grid is reloaded only on success.
            If bancodados.ExecutaSQL Then
                Selecionar()
            Else
                MsgBox("Falha ao executar comando.")
            End If
            bancodados.Fechar()
        End If
    End Sub

    Private Sub btnManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnManual.Click
        rotinas.ExecutarArquivo("http://manual.example/tutorial/index.html")
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub ToolStripTextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        ' Chr(13) is Enter, which runs the same search as FillToolStripButton.
        If e.KeyChar = Chr(13) Then
            Selecionar()
        End If
    End Sub
End Class
