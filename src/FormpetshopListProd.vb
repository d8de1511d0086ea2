''' <summary>
''' Lists the subscriber's pet shop products, joined to their suppliers, in a grid that can be
''' filtered by product name, barcode or supplier text, and lets the user add, edit, delete or
''' export rows and open related screens. Load opens the ClasseOleDb connection that Filtrar, the
''' delete handler and FormClosing all reuse, so Load must run before any of them. Filtrar rebuilds
''' the grid and then calls AcertarDatas to rewrite date cells. Editar and the delete handler read
''' the product code from column 7 of the current row. The three search boxes share
''' limpandoPesquisa, so typing in one clears the other two without their TextChanged handlers
''' clearing each other in turn.
''' </summary>
Public Class FormpetshopListProd
    ''' <summary>
    ''' strValorCodProduto holds the Codigo_Item of the row last taken for editing or deletion, and
    ''' acao carries "ADICIONAR" or "EDITAR" into FormpetshopCadastro2.
    ''' </summary>
    Public strValorCodProduto As String = "", acao As String = ""
    Dim Rotinas As New ClasseRotinasDiversas
    Private bancodados As ClasseOleDb
    ''' <summary>
    ''' True only while one search box is clearing the others, so the TextChanged events raised by
    ''' that clearing return at once.
    ''' </summary>
    Private limpandoPesquisa As Boolean = False

    Private Sub FillToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FillToolStripButton.Click
        Filtrar()
    End Sub
    Private Sub Filtrar()
        ' Each filter is a LIKE '%text%' match, so an empty box matches any value and three empty
        ' boxes list every product of this subscriber; the inner join leaves out products whose
        ' supplier code has no row in fornecedores, and the column order fixes the indexes used
        ' elsewhere: 4 is the purchase date and 7 is Codigo_Item.
        Dim fill As String = "SELECT p.Produto, p.Preco_Venda AS 'Preço de Venda R$', p.Preco_Compra AS 'Preço de Compra R$', p.Estoque, p.Data AS 'Data da Compra', f.Fornecedor, f.Codigo_Fornecedor, p.Codigo_Item FROM petshop AS p INNER JOIN fornecedores AS f ON (p.Codigo_Fornecedor = f.Codigo_Fornecedor) WHERE p.id_assinante = " & Id_do_Assinante & " AND p.Produto LIKE '%" & Rotinas.SanitizaCampo(ProdutoToolStripTextBox.Text.Trim) & "%' AND  p.CodigoDeBarra LIKE '%" & Rotinas.SanitizaCampo(CodigoDeBarraToolStripTextBox.Text.Trim) & "%' AND f.Fornecedor LIKE '%" & Rotinas.SanitizaCampo(FornecedorToolStripTextBox.Text.Trim) & "%' ORDER BY p.Produto"
        '*** MONTA GRADE DE PRODUTOS ***
        DataGridView1.DataSource = bancodados.RetornaTable(fill)
        ' If the table has fewer columns than expected, the first missing index throws, the
        ' exception is swallowed and the remaining widths stay unset.
        Try
            DataGridView1.Columns(0).Width = 250
            DataGridView1.Columns(1).Width = 90
            DataGridView1.Columns(2).Width = 90
            DataGridView1.Columns(3).Width = 70
            DataGridView1.Columns(4).Width = 80
            DataGridView1.Columns(5).Width = 130
            DataGridView1.Columns(6).Width = 100
        Catch ex As Exception
        End Try
        '*** CASO HAJA ALGUMA CELULAR COM ERRO DE DATA, CORRIGI ***
        AcertarDatas()
    End Sub
    Private Sub FormpetshopListProd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        bancodados = New ClasseOleDb
        bancodados.Abrir()
        Filtrar()
    End Sub
    Private Sub AcertarDatas()
        Dim cel As String = ""
        Try
            ' Column 4 of each row is made current and read, and a value IsDate rejects is
            ' replaced by the result of Rotinas.DesinverteData; a failure on one row skips only
            ' that row.
            For i As Integer = 0 To DataGridView1.RowCount - 1
                Try
                    DataGridView1.CurrentCell = DataGridView1(4, i)
                    cel = DataGridView1.CurrentCell.Value
                    If Not IsDate(cel) Then DataGridView1.CurrentCell.Value = Rotinas.DesinverteData(cel)
                Catch ex As Exception
                End Try
            Next
            ' Puts the current cell back on the first cell after the loop; with an empty grid this
            ' throws and is ignored.
            Try
                DataGridView1.CurrentCell = DataGridView1(0, 0)
            Catch ex As Exception
            End Try
        Catch ex As Exception

        End Try
    End Sub
    Private Sub btnAdicionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdicionar.Click
        ' A new product is opened with code 0, and only after Rotinas.PodeCadastrar allows it.
        If Not Rotinas.PodeCadastrar("petshop") Then Exit Sub
        acao = "ADICIONAR"
        Dim Tela As New FormpetshopCadastro2(0, acao)
        Tela.Show()
    End Sub
    Private Sub btnEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditar.Click
        Editar()
    End Sub
    Private Sub Editar()
        Dim Tela As FormpetshopCadastro2
        ' Called from both the button and a right mouse press; if reading column 7 or the CInt
        ' conversion fails, for example with no current row, the user is told to search first.
        If DataGridView1.Rows.Count = 0 Then
            MsgBox("É necessário selecionar um registro")
            Exit Sub
        End If
        Try
            strValorCodProduto = DataGridView1.CurrentRow.Cells(7).Value.ToString
            acao = "EDITAR"
            Tela = New FormpetshopCadastro2(CInt(strValorCodProduto), acao)
            Tela.Show()
        Catch ex As Exception
            MsgBox("Preencha um campo de pesquisa e clique no botão à direita da barra de ferramentas")
        End Try
    End Sub
    Private Sub btnVendas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVendas.Click
        Dim Tela As New FormPetShopVendas("", "", "", "")
        Tela.Show()
    End Sub
    Private Sub btnfornecedores_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnfornecedores.Click
        FormfornecedoresListagem.Show()
    End Sub

    Private Sub btnManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnManual.Click
        Rotinas.ExecutarArquivo("http://manual.example/tutorial/index.html")
    End Sub
    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click

        Dim resposta As MsgBoxResult
        Try
            ' With no current row or an empty cell the code stays "", which skips both the
            ' confirmation and the delete.
            strValorCodProduto = DataGridView1.CurrentRow.Cells(7).Value.ToString
        Catch ex As Exception
            strValorCodProduto = ""
        End Try
        If strValorCodProduto <> "" Then
            'CRIA COMANDO SQL E EXECUTA
            resposta = MsgBox("Confirma a exclusão desse registro?", MsgBoxStyle.YesNo, DataGridView1.CurrentRow.Cells(0).Value.ToString)
            If resposta = MsgBoxResult.Yes Then
                ' The delete is limited to the current subscriber, and the code goes in as a
                ' parameter added after CriaComandoSQL and before ExecutaSQL; on success the code
                ' is cleared and the grid reloaded.
                bancodados.ComandoSQL = "DELETE FROM petshop WHERE id_assinante = " & Id_do_Assinante & " AND Codigo_Item = @CodigoProduto"
                bancodados.CriaComandoSQL()
                bancodados.AdicionaParametros("@CodigoProduto", strValorCodProduto)
                Dim executouSQL = bancodados.ExecutaSQL
                If executouSQL Then
                    strValorCodProduto = ""
                    Filtrar()
                Else
                    MsgBox("Falha ao executar comando.")
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Enter (character 13) in any of the three search boxes runs the same filter as the toolbar
    ''' button.
    ''' </summary>
    Private Sub ProdutoToolStripTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ProdutoToolStripTextBox.KeyPress, CodigoDeBarraToolStripTextBox.KeyPress, FornecedorToolStripTextBox.KeyPress
        If e.KeyChar = Chr(13) Then
            Filtrar()
        End If
    End Sub

    Private Sub CodigoDeBarraToolStripTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodigoDeBarraToolStripTextBox.TextChanged
        ' Example: typing a barcode sets the flag, the two TextChanged events raised by clearing
        ' product and supplier return early, and the flag is reset, so only one criterion stays
        ' active.
        If limpandoPesquisa Then Exit Sub
        limpandoPesquisa = True
        ProdutoToolStripTextBox.Text = ""
        FornecedorToolStripTextBox.Text = ""
        limpandoPesquisa = False
    End Sub
    Private Sub ProdutoToolStripTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProdutoToolStripTextBox.TextChanged
        If limpandoPesquisa Then Exit Sub
        limpandoPesquisa = True
        FornecedorToolStripTextBox.Text = ""
        CodigoDeBarraToolStripTextBox.Text = ""
        limpandoPesquisa = False
    End Sub
    Private Sub FornecedorToolStripTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FornecedorToolStripTextBox.TextChanged
        If limpandoPesquisa Then Exit Sub
        limpandoPesquisa = True
        CodigoDeBarraToolStripTextBox.Text = ""
        ProdutoToolStripTextBox.Text = ""
        limpandoPesquisa = False
    End Sub

    Private Sub FormpetshopListProd_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Closes the connection opened in Load.
        bancodados.Fechar()
    End Sub

    Private Sub DataGridView1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseDown
        Try
            ' A right press edits whatever row is current, through the same path as the Edit
            ' button.
            If e.Button = Windows.Forms.MouseButtons.Right Then
                Editar()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        Try
            ' Shows a hint on the clicked cell that the right mouse button opens editing.
            DataGridView1(e.ColumnIndex, e.RowIndex).ToolTipText = "Use o botão direito do mouse para editar"
        Catch ex As Exception
        End Try
    End Sub
    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        Rotinas.DataGridParaExcel(DataGridView1)
    End Sub
End Class
