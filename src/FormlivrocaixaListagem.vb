Option Explicit On
Public Class FormlivrocaixaListagem

    Private rotinas As New ClasseRotinasDiversas

    Private Sub Pesquisar()

        'pega a data atual
        Dim ano As String = Today.Year.ToString
        Dim MES As String = Today.Month.ToString("00")
        Dim semana As String = Today.ToShortDateString
        Dim veterinario As String = ToolStripComboBoxVETERINARIO.Text
        Dim referente As String = ToolStripTextBoxREFERENTE.Text
        Dim cliente As String = ToolStripTextBoxCLIENTE.Text
        Dim datainicio As String = Today.ToShortDateString
        Dim datafim As String = Today.ToShortDateString

        ' sanitiza os campos antes de pesquisar
        veterinario = rotinas.SanitizaCampo(IIf(veterinario.Length > 0, "%" & veterinario & "%", "%"))
        referente = rotinas.SanitizaCampo(IIf(referente.Length > 0, "%" & referente & "%", "%"))
        cliente = rotinas.SanitizaCampo(IIf(cliente.Length > 0, "%" & cliente & "%", "%"))

        Try
            ' caso tenha pego uma data valida pega o mes ,ano e semana
            ano = rotinas.SanitizaCampo(CDate(ToolStripComboBoxDATA.Text).Year.ToString)
            MES = rotinas.SanitizaCampo(CDate(ToolStripComboBoxDATA.Text).Month.ToString)
            If MES.Length = 1 Then MES = "0" & MES
            semana = rotinas.SanitizaCampo(rotinas.DataInvertida(CDate(CDate(ToolStripComboBoxDATA.Text).AddDays(-6).ToShortDateString), False))
        Catch ex As Exception
        End Try

        Try

            'checa a partir de onde escolheu
            Select Case ToolStripComboBoxSELECIONARPOR.SelectedIndex
                Case 0 'data
                    datainicio = rotinas.DataInvertida(CDate(ToolStripComboBoxDATA.Text), False)
                    datafim = datainicio
                Case 1 ' semana
                    datainicio = semana
                    datafim = rotinas.DataInvertida(CDate(ToolStripComboBoxDATA.Text), False)
                Case 2 '  mes
                    datainicio = ano & MES & "01"
                    datafim = ano & MES & "31"
                Case 3 ' ano
                    datainicio = ano & "0101"
                    datafim = ano & "1231"
            End Select
        Catch xex As Exception
            MsgBox(xex.ToString)
        End Try

        ' monta a string sql para pesquisa
        Dim consulta As String = "SELECT l.Data, l.Entrada, l.Saida AS Saída, l.Referente, l.FormaDePgto AS Forma, l.Cliente, l.Veterinario, l.Cidade, l.Codigo_Referente FROM livrocaixa AS l WHERE id_assinante = " & Id_do_Assinante & " AND (l.Data BETWEEN '" & datainicio & "' AND '" & datafim & "') AND (l.Veterinario LIKE '" & veterinario & "') AND (l.Referente LIKE '" & referente & "') AND (l.Cliente LIKE '" & cliente & "') ORDER BY l.Data"

        Try
            With livrocaixaDataGridView
                .DataSource = bancodados.RetornaTable(consulta)
                'acerta a largura das colunas
                .Columns(0).Width = 70
                .Columns(1).Width = 70
                .Columns(2).Width = 70
                .Columns(3).Width = 100
                .Columns(4).Width = 70
                .Columns(5).Width = 100
                .Columns(6).Width = 100
                .Columns(7).Width = 100
            End With
        Catch ex As Exception
        End Try


        ' monto um texto para o relatório
        Dim comando As String = "Selcionar data entre " + rotinas.DesinverteData(datainicio) + " e  " + rotinas.DesinverteData(datafim) + ", funcionário = '" + veterinario + "', referente = '" + referente + "'"

        ' rotina pra cacular as somas
        Relatorio(comando)


        ' corrigi o tanho e a formata a data para enxergar o bonito!
        AcertaTabela()

    End Sub

    Private Sub AcertaTabela()
        ' corrigi o tamanho e a formata a data para enxergar bonito!
        Dim data As String
        For i As Integer = 0 To livrocaixaDataGridView.RowCount - 2
            Try
                data = livrocaixaDataGridView.Item(0, i).Value
                'aqui ele fica em modo de edição
                livrocaixaDataGridView.CurrentCell = livrocaixaDataGridView.Item(0, i)
                livrocaixaDataGridView.CurrentCell.Value = rotinas.DesinverteData(data)
            Catch exx As Exception
            End Try
        Next i
    End Sub

    Private Sub Relatorio(ByVal comando As String)
        ' rotina pra cacular as somas
        Dim somacredito As Double = 0
        Dim somadebito As Double = 0
        For i As Integer = 0 To livrocaixaDataGridView.RowCount - 2
            Try
                livrocaixaDataGridView.CurrentCell = livrocaixaDataGridView.Item(1, i)
                somacredito = somacredito + livrocaixaDataGridView.CurrentCell.Value
            Catch ex As Exception
            End Try
            Try
                livrocaixaDataGridView.CurrentCell = livrocaixaDataGridView.Item(2, i)
                somadebito = somadebito + livrocaixaDataGridView.CurrentCell.Value
            Catch ex As Exception
            End Try
        Next i

        Try
            Dim totallinhas As Integer = livrocaixaDataGridView.RowCount - 1
            ' deixa a tabela na posição inicial
            If totallinhas > 0 Then livrocaixaDataGridView.CurrentCell = livrocaixaDataGridView.Item(0, 0)
            If comando.Length > 0 Then Me.TextBoxRELATORIO.Text = comando
            Me.TextBoxRELATORIO.Text = Me.TextBoxRELATORIO.Text & " Selecionados " & totallinhas.ToString & " registros." & vbNewLine & _
            "Crédito = R$ " & Format(somacredito, "#,##0.00") & " : Débito: R$ " & Format(somadebito, "#,##0.00")
        Catch ex As Exception
        End Try

    End Sub

    Private Sub ToolStripButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonOK.Click
        'faz a pesquisa
        Pesquisar()
    End Sub

    Private Sub FormlivrocaixaTabela_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'encerra conexão aberta
        bancodados.Fechar()
    End Sub


    Private bancodados As ClasseOleDb
    Private Sub FormlivrocaixaTabela_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        bancodados = New ClasseOleDb()
        bancodados.Abrir()


        ' gera as datas para o combobox
        For i As Integer = 0 To 59
            ToolStripComboBoxDATA.Items.Add(Today.AddDays(-i).ToShortDateString)
        Next i

        'gera funcionário
        Try
            Me.ToolStripComboBoxVETERINARIO.Items.AddRange(rotinas.CriaVetorCampo("usuarios", "usuario", True))
        Catch ex As Exception
        End Try

        ' seleciona a data de hoje
        Me.ToolStripComboBoxDATA.Text = Today.ToShortDateString()
        ' seleciona semama no comboboxpara selecionar
        Me.ToolStripComboBoxSELECIONARPOR.SelectedIndex = 1

        ' rodar a rotina de pesquisa
        Pesquisar()

        ' corrigi o tamanho e a formata a data para enxergar bonito!
        AcertaTabela()

    End Sub

    Private Sub livrocaixaDataGridView_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles livrocaixaDataGridView.CellContentClick
        Try
            livrocaixaDataGridView(e.ColumnIndex, e.RowIndex).ToolTipText = "Use o botão direito do mouse para editar"
        Catch ex As Exception
        End Try
    End Sub

    Private Sub livrocaixaDataGridView_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles livrocaixaDataGridView.MouseDown
        Try
            If e.Button = Windows.Forms.MouseButtons.Right Then
                ' edita o registro
                Editar()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Editar()
        'edita o registro
        If livrocaixaDataGridView.Rows.Count = 1 Then
            MsgBox("É necessário selecionar um registro")
        Else
            Try
                Dim codigoreferente As String = livrocaixaDataGridView.CurrentRow.Cells(8).Value.ToString
                Dim funcao As String = "EDITAR"
                Dim formcadastro As New FormlivrocaixaCadastro(codigoreferente, "0", funcao)
                formcadastro.ShowDialog()
                ' rodar a rotina de pesquisa
                Pesquisar()
                ' corrigi o tamanho e a formata a data para enxergar bonito!
                AcertaTabela()
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If
    End Sub

    Private Sub btnAdicionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdicionar.Click
        'adiciona uma nova entrada
        Dim funcao As String = "ADICIONAR"
        Dim formcadastro As New FormlivrocaixaCadastro("0", "0", funcao)
        formcadastro.ShowDialog()
        rotinas.DaUmTempo(2)
        ' rodar a rotina de pesquisa
        Pesquisar()
        ' corrigi o tamanho e a formata a data para enxergar bonito!
        AcertaTabela()
    End Sub

    Private Sub btnEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditar.Click
        'edita o registro
        Editar()
    End Sub

    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click
        'excluir registro
        Dim codigoReferente As String = "0"
        Dim nome As String = ""
        Dim tipo As String = ""
        Dim refer As String = ""
        If livrocaixaDataGridView.Rows.Count = 1 OrElse livrocaixaDataGridView.CurrentRow Is Nothing OrElse Val(Convert.ToString(livrocaixaDataGridView.CurrentRow.Cells(8).Value)) < 0 Then
            MsgBox("É necessário selecionar um registro")
        Else
            Try
                'obtem o código equivalente do registro selecionado
                codigoReferente = livrocaixaDataGridView.CurrentRow.Cells(8).Value.ToString
                tipo = livrocaixaDataGridView.CurrentRow.Cells(1).Value.ToString
                refer = livrocaixaDataGridView.CurrentRow.Cells(3).Value.ToString
                nome = livrocaixaDataGridView.CurrentRow.Cells(5).Value.ToString
            Catch ex As Exception
                codigoReferente = "0"
            End Try

            If codigoReferente <> "0" Then
                If MsgBox("Confirma a exclusão desse registro?", MsgBoxStyle.YesNo, nome & " - " & refer & ": " & "R$ " & tipo) = MsgBoxResult.Yes Then
                    ' usa a conexão com o banco de dados aberta no Load
                    bancodados.ComandoSQL = "DELETE FROM livrocaixa WHERE id_assinante = " & Id_do_Assinante & " AND Codigo_Referente = @CodigoReferente"
                    bancodados.CriaComandoSQL()
                    bancodados.AdicionaParametros("@CodigoReferente", codigoReferente)
                    If bancodados.ExecutaSQL Then
                        codigoReferente = ""
                        'aguda dois segundo  para proximo comando
                        rotinas.DaUmTempo(2)
                        ' rodar a rotina de pesquisa
                        Pesquisar()
                        ' corrigi o tamanho e a formata a data para enxergar bonito!
                        AcertaTabela()
                    Else
                        MsgBox("Falha ao executar comando.")
                    End If ' else do else bancodados.executasql
                End If ' MsgBox
            End If ' codigoReferente
        End If
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        'fecha o form
        Me.Close()
    End Sub

    Private Sub btnManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnManual.Click
        'chama o manualdo usuario no browser padrão da maquina
        rotinas.ExecutarArquivo("http://vetmanual.example/tutorial/index.html")
    End Sub

    Private Sub ToolStripComboBoxSELECIONARPOR_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripComboBoxDATA.KeyPress, ToolStripTextBoxREFERENTE.KeyPress, ToolStripComboBoxSELECIONARPOR.KeyPress, ToolStripComboBoxVETERINARIO.KeyPress, ToolStripTextBoxCLIENTE.KeyPress
        Select Case e.KeyChar
            Case Chr(13)
                Pesquisar()
            Case Else
        End Select
    End Sub

    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        'manda pra excel o datagrid
        rotinas.DataGridParaExcel(livrocaixaDataGridView)
    End Sub

End Class
