''' <summary>
''' Shows the current subscriber's procedures in a grid, filtered by a LIKE pattern typed in the
''' toolbar box. It opens FormProcedBtCadastro modally to add or edit a procedure, and deletes one
''' only if no btprecos row refers to it. The public fields acao and StrCodigoRegistro pass the
''' chosen action and the selected code to that form. After a successful add or delete, the grid is
''' reloaded through Selecionar following rotinas.DaUmTempo(2).
''' </summary>
Public Class FormProcedBtListagem

    Dim rotinas As New ClasseRotinasDiversas
    Public acao As String = ""
    Public StrCodigoRegistro As String = ""

    Private Sub FormProcedimentosListagem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Selecionar()
    End Sub

    Private Sub FillToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FillToolStripButton.Click
        Call Selecionar()
    End Sub

    Private Sub Selecionar()
        Dim consulta As String
        ' An empty box becomes the bare pattern "%", which matches every procedure, while typing
        ' "gesso" gives "%gesso%", a substring match. The pattern goes through SanitizaCampo
        ' before being joined into the query text.
        Dim ToolTextBox As String = rotinas.SanitizaCampo(IIf(ToolStripTextBox1.Text.Length > 0, "%" & ToolStripTextBox1.Text & "%", "%"))
        Dim SQLSelect As String = "SELECT p.Procedimento, p.Codigo_Procedimento " & "FROM btprocedimentos AS p " & "WHERE id_assinante = " & Id_do_Assinante & " AND p.Procedimento like '" & ToolTextBox & "' " & "ORDER BY p.Procedimento"
        Dim objDB As New ClasseOleDb

        'Carrega os Procedimentos

        objDB.Abrir()

        With Me.DataGridView1
            .DataSource = objDB.RetornaTable(SQLSelect)
            ' Column 0 is Procedimento, and column 1 holds Codigo_Procedimento, which Editar and
            ' btnExcluir read as the record key.
            .Columns.Item(0).Width = 500
        End With

        objDB.Fechar()

    End Sub

    Private Sub DataGridView1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseDown

        ' A right-click anywhere on the grid acts like the Editar button and uses whichever row is
        ' current.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call Editar()
        End If

    End Sub

    Private Sub btnAdicionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdicionar.Click

        acao = "ADICIONAR"
        Try
            FormProcedBtCadastro.ShowDialog()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' acao is cleared only after the modal dialog has closed, so the form can read "ADICIONAR"
        ' for its whole lifetime.
        acao = ""

        rotinas.DaUmTempo(2)
        Call Selecionar()

    End Sub

    Private Sub btnEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditar.Click
        Call Editar()
    End Sub

    Private Sub Editar()

        If DataGridView1.Rows.Count = 0 Then
            MsgBox("É necessário selecionar um registro")
        Else
            Try
                ' If there is no current row, this access throws, and the catch below tells the
                ' user to search first.
                StrCodigoRegistro = DataGridView1.CurrentRow.Cells(1).Value.ToString
                acao = "EDITAR"
                rotinas.AbrirFormulario(FormProcedBtCadastro, True)
            Catch ex As Exception
                MsgBox("Preencha um campo de pesquisa e clique no botão à direita da barra de ferramentas")
            End Try
        End If
    End Sub

    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click
        Dim objDB As New ClasseOleDb

        objDB.Abrir()

        Try

            ' The code in column 1 decides everything that follows. Any exception in this block,
            ' such as a missing current row, is swallowed silently.
            If DataGridView1.CurrentRow.Cells(1).Value.ToString <> "" Then
                'Verifica existência de vínculo
                If objDB.NumeroDeRegistros("SELECT Codigo_Procedimento FROM btprecos WHERE id_assinante = " & Id_do_Assinante & " AND Codigo_Procedimento = " & DataGridView1.CurrentRow.Cells(1).Value.ToString()) > 0 Then
                    ' Exit Sub skips the Fechar at the end of the method, so the connection is
                    ' closed here first.
                    objDB.Fechar()
                    MsgBox("Existência de vínculo", MsgBoxStyle.OkOnly, "Exclusão não permitida")
                    Exit Sub
                End If

                'exclui no banco de dados
                If MsgBox("Confirma a exclusão desse registro?", MsgBoxStyle.YesNo, DataGridView1.CurrentRow.Cells(0).Value.ToString) = MsgBoxResult.Yes Then
                    objDB.ComandoSQL = "DELETE FROM btprocedimentos WHERE id_assinante = " & Id_do_Assinante & " AND Codigo_Procedimento = @CodigoRegistro"
                    objDB.CriaComandoSQL()
                    ' Only the procedure code is sent as a parameter, while the subscriber id is
                    ' already part of the command text.
                    objDB.AdicionaParametros("@CodigoRegistro", DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    If objDB.ExecutaSQL() Then
                        rotinas.DaUmTempo(2)
                        Call Selecionar()
                    Else
                        MsgBox("Falha ao executar comando.")
                    End If
                End If
            End If

        Catch ex As Exception
            'Não faz nada
        End Try

        ' Reached on every path except the linked-record exit, including after a swallowed
        ' exception or a declined confirmation.
        objDB.Fechar()

    End Sub

    Private Sub btnManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnManual.Click
        rotinas.ExecutarArquivo("http://ralsanex.example/tutorial/index.html")
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub ToolStripTextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        Select Case e.KeyChar
            ' Chr(13) is Enter, so pressing it in the search box runs the same query as the fill
            ' button.
            Case Chr(13)
                Call selecionar()
        End Select
    End Sub

End Class
