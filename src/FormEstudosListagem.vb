''' <summary>
''' Lists the current subscriber's studies in a grid, filtered by topic and title text, and lets the
''' user add, edit or delete them. One database connection is opened on Load and closed on
''' FormClosing, and every query here uses it. Selecionar rebuilds the grid and runs again after a
''' filter, a refresh, an add or a delete. Adding and editing open FormEstudosCadastro, and the
''' public acao and StrCodigoRegistro fields are set before that form opens.
''' </summary>
Public Class FormEstudosListagem


    Private bancodados As ClasseOleDb 'classe que realiza as principais ações com o banco de dados
    Dim rotinas As New ClasseRotinasDiversas

    ''' <summary>
    ''' Takes "ADICIONAR" or "EDITAR" while FormEstudosCadastro is open, and is reset to "" once an
    ''' add dialog returns.
    ''' </summary>
    Public acao As String = "" ' define o que está sendo executado, cadastrar, update ou nada
    ''' <summary>
    ''' Holds the Codigo_Estudo of the row chosen for editing, read from grid column 2.
    ''' </summary>
    Public StrCodigoRegistro As String = ""

    Private Sub FormEstudosListagem_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        bancodados.Fechar()
    End Sub

    Private Sub FormEstudosListagem_Load(sender As Object, e As EventArgs) Handles Me.Load
        bancodados = New ClasseOleDb
        bancodados.Abrir()
        Selecionar()
    End Sub

    Private Sub FillToolStripButton_Click(sender As Object, e As EventArgs) Handles FillToolStripButton.Click
        Selecionar()
    End Sub

    Private Sub Selecionar()
        'Selciona os estudos cadastrados
        Dim QtdTopico, QtdEstudo As String
        ' An empty box gives "%", which matches any topic, while "abc" gives "%abc%", a substring
        ' match.
        QtdTopico = IIf(ToolStripTextBox1.Text.Length > 0, "%" & ToolStripTextBox1.Text & "%", "%")
        QtdEstudo = IIf(ToolStripTextBox2.Text.Length > 0, "%" & ToolStripTextBox2.Text & "%", "%")

        ' Column order matters, because index 1 (Título) and index 2 (Codigo_Estudo) are read by
        ' Editar and the delete handler.
        Dim sql As String = "SELECT e.Especialidade AS Tópico, e.Titulo AS Título, e.Codigo_Estudo FROM estudos AS e " & _
                            "WHERE id_assinante = " & Id_do_Assinante & " AND e.Especialidade like '" & rotinas.SanitizaCampo(QtdTopico) & "' " & _
                            "AND e.Titulo like '" & rotinas.SanitizaCampo(QtdEstudo) & "'  " & _
                            "ORDER BY e.Especialidade, e.Titulo"

        With DataGridView1
            .DataSource = bancodados.RetornaTable(sql)
            .Columns(1).Width = 250
        End With

    End Sub


    ''' <summary>
    ''' Acts on the grid's CurrentRow as it stands when the right button goes down.
    ''' </summary>
    Private Sub DataGridView1_MouseDown(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseDown
        If e.Button = MouseButtons.Right Then
            Editar() 'se o botão direito do Mouse for clicado, executa o procedimento de Edição 
        End If
    End Sub

    Private Sub btnAdicionar_Click(sender As Object, e As EventArgs) Handles btnAdicionar.Click

        acao = "ADICIONAR"

        Try
            ' ShowDialog blocks until the form closes, so acao stays "ADICIONAR" for its whole
            ' lifetime.
            FormEstudosCadastro.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        acao = ""
        rotinas.DaUmTempo(2)
        Selecionar() 'atualiza os dados do DataGridView

    End Sub

    Private Sub btnEditar_Click(sender As Object, e As EventArgs) Handles btnEditar.Click
        Editar()
    End Sub

    Private Sub Editar()
        If DataGridView1.Rows.Count = 0 Then
            MsgBox("É necessário selecionar um registro")
            Exit Sub
        End If

        Try
            ' If reading the cell throws, acao is left unchanged and the form is not opened;
            ' unlike adding, no reload follows the edit.
            StrCodigoRegistro = DataGridView1.CurrentRow.Cells(2).Value.ToString ' pega o código do registro selcionado no campo oculto.
            acao = "EDITAR"
            rotinas.AbrirFormulario(FormEstudosCadastro, True)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub


    Private Sub btnExcluir_Click(sender As Object, e As EventArgs) Handles btnExcluir.Click
        'Exclui o registro que estiver selecionado no DataGridView
        Try
            ' An empty code ends the handler without asking the user anything.
            If DataGridView1.CurrentRow.Cells(2).Value.ToString = "" Then
                Exit Sub
            End If

            ' The confirmation box shows the study's title as its caption.
            If MsgBox("Confirma a exclusão desse registro?", MsgBoxStyle.YesNo, DataGridView1.CurrentRow.Cells(1).Value.ToString) = MsgBoxResult.Yes Then

                ' The subscriber filter limits the delete to that subscriber's own rows, while the
                ' study code is passed as a parameter. The steps run in this order: set the text,
                ' create the command, add the parameter, then execute.
                bancodados.ComandoSQL = "DELETE FROM estudos " & _
                                        "WHERE id_assinante = " & Id_do_Assinante & " AND Codigo_Estudo = @CodigoRegistro"

                bancodados.CriaComandoSQL()
                bancodados.AdicionaParametros("@CodigoRegistro", DataGridView1.CurrentRow.Cells(2).Value.ToString)

                If bancodados.ExecutaSQL() Then
                    rotinas.DaUmTempo(2)
                    Selecionar() 'realiza a seleção e preencha o DataGridView novamente.

                Else
                    MsgBox("Falha ao executar comando.")
                End If

            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnManual_Click(sender As Object, e As EventArgs) Handles btnManual.Click
        rotinas.ExecutarArquivo("http://manual.example/tutorial/index.html")
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Close()
    End Sub

    ''' <summary>
    ''' One handler serves both filter boxes, so Enter in either box reruns the query with both
    ''' filters.
    ''' </summary>
    Private Sub ToolStripTextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress, ToolStripTextBox2.KeyPress
        Select Case e.KeyChar
            Case ChrW(13) 'verifica se a tecla enter foi pressionada
                Selecionar()
            Case Else

        End Select
    End Sub


End Class
