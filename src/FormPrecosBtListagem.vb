''' <summary>
''' Lists the subscriber's grooming prices by breed and procedure, filtered by the two toolbar text
''' boxes, and lets the user add, edit, delete, bulk-adjust or export them. Load opens the database
''' connection, which stays open until the form closes, reads a promotional discount percentage from
''' a settings file, then runs the query. Each query is followed by a pass that rounds the normal
''' price and derives the promotion column from it. The public fields acao and CodigoPreco hold the
''' mode and selected price code when the registration form is opened, and StrValorRetorno receives
''' the chosen price when OK is pressed.
''' </summary>
Public Class FormPrecosBtListagem
    Public acao As String = ""
    Public CodigoPreco As String = ""
    Public StrValorRetorno As String = "" 'É PRECISO NFORMAR NO RETORNO UMA STRING...

    ''' <summary>
    ''' Kept as a string and converted implicitly in the discount arithmetic; stays "0" unless the
    ''' settings file supplies a positive value.
    ''' </summary>
    Dim DescontoPromocao As String = 0

    Dim rotinas As New ClasseRotinasDiversas
    Dim bancodados As ClasseOleDb 'VARIÁVEL DE ACESSO A CLASSE

    ''' <summary>
    ''' Closes the connection opened in Load, so every query and command in this form relies on the
    ''' form still being open.
    ''' </summary>
    Private Sub FormBtTabelaDePrecos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        'FECHA O BANCO    
        bancodados.Fechar() 'FECHA CONEXÃO COM O BANCO
    End Sub

    Private Sub btTabelaDePrecos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'CRIA CONEXÃO COM O BANCO DE DADOS        
        bancodados = New ClasseOleDb 'CRIA NOVA INSTÂNCIA COM OS OBJETOS DE ACESSO
        bancodados.Abrir()
        VerDescontoPromocao()
        selecionar()
    End Sub

    Private Sub AcertarColunaPrecoDesconto()
        'PARA QUE OS PREÇOS FIQUEM SEM CASAS DECIMAIS
        Dim Valr As Double = 0
        Dim Vald As Double = 0

        For Index As Integer = 0 To DataTable5DataGridView.RowCount - 1
            Try
                ' The dot is swapped for a comma before conversion, so on a comma-decimal culture
                ' "45.5" reads as 45.5. CInt then rounds it to 46, displayed as "46,00" there.
                Valr = CInt(Replace(DataTable5DataGridView.Rows(Index).Cells(2).Value.ToString, ".", ","))
                DataTable5DataGridView.Rows(Index).Cells(2).Value = Format(CInt(Valr), "###.00")

                ' Promotion price comes from the already rounded normal price: with 46 and a 10%
                ' discount, 46 * 0.9 = 41.4, and CInt gives 41. A row whose cell is empty throws
                ' and is left unchanged.
                Vald = CInt(DataTable5DataGridView.Rows(Index).Cells(2).Value.ToString) * (1 - DescontoPromocao / 100)
                DataTable5DataGridView.Rows(Index).Cells(3).Value = Format(CInt(Vald), "###.00")
            Catch ex As Exception
                'nada
            End Try
        Next
    End Sub

    Private Sub selecionar()
        ' Breed and procedure filters. Each is trimmed, sanitized and escaped, then wrapped in %
        ' for LIKE; an empty filter becomes a lone "%" that matches every row.
        Dim Filtros() As String = {RacaToolStripTextBox.Text, ProcedimentoToolStripTextBox.Text}

        For I As Integer = 0 To 1
            Filtros(I) = rotinas.SanitizaCampo(Filtros(I).Trim)
            Filtros(I) = Global.MySql.Data.MySqlClient.MySqlHelper.EscapeString(Filtros(I) & "") 'SanitizaCampo("") devolve Nothing
            Try
                ' If the value is still Nothing, reading Length throws and the Catch falls back to
                ' "%".
                Filtros(I) = IIf(Filtros(I).Length > 0, "%" & Filtros(I) & "%", "%")
            Catch ex As Exception
                Filtros(I) = "%"
            End Try
        Next

        ' Column order matters elsewhere: 0 breed, 1 procedure, 2 normal price, 3 promotion (the
        ' same value, recomputed later), 5 Codigo_Precos, which is used by edit and delete. Only
        ' rows of the current subscriber are returned.
        Dim sql As String = "SELECT  r.Raca AS Raça, " & _
        "pro.Procedimento, pre.Valor AS 'Preço Normal R$', " & _
        "pre.valor AS 'Promoção R$', r.Codigo_Raca, pre.Codigo_Precos, " & _
        "pro.Codigo_Procedimento " & _
        "FROM racas AS r, btprecos AS pre, btprocedimentos AS pro  WHERE r.Codigo_Raca = pre.Codigo_Raca" & _
        " AND pre.Codigo_Procedimento = pro.Codigo_Procedimento AND pre.id_assinante = " & Id_do_Assinante & " AND (r.Raca LIKE '" & _
         Filtros(0) & "') AND (pro.Procedimento LIKE '" & Filtros(1) & _
         "') ORDER BY r.Raca, pro.Procedimento"
        Try            
            With DataTable5DataGridView
                ' On a query failure the message is shown, but the rounding pass below still runs
                ' over whatever the grid holds.
                .DataSource = bancodados.RetornaTable(sql) 
                .Columns(0).Width = 200
                .Columns(1).Width = 150
                .Columns(2).Width = 120
                .Columns(3).Width = 100
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        'PARA QUE OS PREÇOS FIQUEM SEM CASAS DECIMAIS
        AcertarColunaPrecoDesconto()
    End Sub

    Private Sub FillToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles FillToolStripButton.Click
       selecionar()
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        If DataTable5DataGridView.CurrentRow Is Nothing OrElse DataTable5DataGridView.CurrentRow.Cells(2).Value Is Nothing Then Exit Sub
        ' Returns the normal price exactly as the grid now shows it, after rounding and
        ' formatting.
        StrValorRetorno = DataTable5DataGridView.CurrentRow.Cells(2).Value.ToString
        Me.Close()
    End Sub

    Private Sub VerDescontoPromocao()
        Dim Tex As String = ""

        ' Seven lines are skipped, and the eighth line of the file is taken as the discount
        ' percentage. If the file is missing, Tex stays empty and Val gives 0.
        If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\Arquivos\SVT\PromocaoComissao.svt") = True Then
            Dim Arquivo As System.IO.StreamReader
            Arquivo = New System.IO.StreamReader(My.Application.Info.DirectoryPath & "\Arquivos\SVT\PromocaoComissao.svt", System.Text.Encoding.Default)
            Try
                Dim I As Integer = 0
                Do While I <= 6
                    Tex = Arquivo.ReadLine.Trim()
                    I = I + 1
                Loop
            Catch ex As Exception
            End Try
            Try
                ' Preset so that a file too short to have an eighth line, where ReadLine gives
                ' Nothing and Trim throws, leaves the discount at "0".
                Tex = "0"
                Tex = Arquivo.ReadLine.Trim()
            Catch ex As Exception
            End Try
            Arquivo.Close()
        End If
        ' Only positive values replace the default; for example, a line "15" makes the promotion
        ' column 85% of the normal price.
        If Val(Tex) > 0 Then
            DescontoPromocao = Tex
        End If
    End Sub

    Private Sub RacaToolStripTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
    Handles RacaToolStripTextBox.KeyPress, _
            ProcedimentoToolStripTextBox.KeyPress
        'INICIA A LISTAGEM DE DADOS 
        If e.KeyChar = ChrW(System.Windows.Forms.Keys.Return) Then
            ' Enter in either filter box reruns the query with both filters.
            selecionar()
        End If
    End Sub

    Private Sub btnAdicionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdicionar.Click
        ' The mode is set only while the modal dialog is open and cleared after it returns, before
        ' the list is reloaded.
        acao = "ADICIONAR"
        FormPrecosBtCadastro.ShowDialog()
        acao = ""

        rotinas.DaUmTempo(2)

        selecionar() 'ATUALIZA A LISTAGEM APÓS A INCLUSÃO DE UM NOVO REGISTRO                
    End Sub

    Private Sub btnEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditar.Click
        Editar()
    End Sub
    Private Sub Editar()
        ' A grid with exactly one row is treated as having no record to pick.
        If Me.DataTable5DataGridView.Rows.Count = 1 Then
            MsgBox("É necessário selecionar um registro")
        Else
            Try
                ' Column 5 is Codigo_Precos. Any failure, such as no current row, is swallowed and
                ' the form is not opened.
                CodigoPreco = DataTable5DataGridView.CurrentRow.Cells(5).Value.ToString
                acao = "EDITAR"
                rotinas.AbrirFormulario(FormPrecosBtCadastro, True)
            Catch ex As Exception
                'nada
            End Try
        End If
    End Sub
    
    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click
        Try
            CodigoPreco = DataTable5DataGridView.CurrentRow.Cells(5).Value.ToString
        Catch ex As Exception
            CodigoPreco = ""
        End Try

        ' The confirmation caption reads "procedure em breed". The delete uses a parameter for the
        ' price code and is also limited to the subscriber.
        If Not CodigoPreco = "" Then
            If MsgBox("Confirma a exclusão desse registro?", _
            MsgBoxStyle.YesNo, DataTable5DataGridView.CurrentRow.Cells(1).Value.ToString & " em " & _
            DataTable5DataGridView.CurrentRow.Cells(0).Value.ToString) = MsgBoxResult.Yes Then

                bancodados.ComandoSQL = "DELETE FROM btprecos WHERE id_assinante = " & Id_do_Assinante & _
                 " AND Codigo_Precos = @CodigoPreco"

                bancodados.CriaComandoSQL()         
                bancodados.AdicionaParametros("@CodigoPreco", CodigoPreco)                
                Dim retorno As Boolean = bancodados.ExecutaSQL()
                ' On success the selection is cleared and the list reloaded; otherwise the row
                ' stays and a message is shown.
                If retorno Then
                    CodigoPreco = ""
                    selecionar()
                Else
                    MsgBox("Falha ao executar comando.")
                End If
            End If
        End If
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub btnManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnManual.Click
        rotinas.ExecutarArquivo("http://manual.example/tutorial/index.html")
    End Sub

    Private Sub DataTable5DataGridView_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataTable5DataGridView.MouseDown
        ' A right-click edits whichever row is current in the grid.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Editar()
        End If
    End Sub
    Private Sub DataTable5DataGridView_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataTable5DataGridView.CellContentClick
        Try
            DataTable5DataGridView.Item(e.ColumnIndex, e.RowIndex).ToolTipText = "Use o botão direito do mouse para editar"
        Catch ex As Exception
        End Try
    End Sub

    Private Sub AtualizarPrecos()
        Dim valor As Double = 0
        Const Tabela As String = "btprecos"
        Dim sqli As String = "UPDATE " & Tabela & " SET "
        Dim Mensagem As String = ""

        Try
            'PEGA O VALOR DO USUÁRIO
            valor = InputBox("Porcentagem:", "Atualização dos valores (%)", "10")
            'APRESENTA A MENSAGEM
            Mensagem = "Corrigidos valores em " & valor.ToString & "%."
            'ACERTA O SQL PARA ATUALIZAR OS VALORES EM PORCENTAGEM
            valor = valor / 100
            ' The ratio's comma is replaced with a dot for SQL, so "10" becomes 0.1 and each price
            ' becomes valor * 1.1. The update covers every price row of the subscriber, not just
            ' the filtered rows.
            sqli &= "valor =  valor + (valor * " & Replace(valor.ToString, ",", ".") & ") WHERE id_assinante = " & Id_do_Assinante

            'EXECUTA O SQL
            bancodados.ComandoSQL = sqli
            bancodados.CriaComandoSQL()

            If bancodados.ExecutaSQL = True Then
                MsgBox(Mensagem, MsgBoxStyle.OkOnly, "Tabela de banho e tosa")

                selecionar()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnAtPrecos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAtPrecos.Click
        If MsgBoxResult.Yes = MsgBox("Atualizar todos os preços?", MsgBoxStyle.YesNo, "Tabela de banho e tosa") Then
            AtualizarPrecos()
        End If
    End Sub

    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        ' Exports the grid as displayed, including the rounded and discounted columns.
        rotinas.DataGridParaExcel(DataTable5DataGridView)
    End Sub

End Class
