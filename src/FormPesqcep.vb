''' <summary>
''' Pesquisa de endereço pelo CEP na base de CEP (strCEPConexao, tabela cep). Ok devolve em
''' strRetorno: 0 tipo e 1 nome do logradouro, 2 bairro, 3 CEP; cancelado, strRetorno fica Nothing.
''' </summary>
Public Class FormPesqcep
    ''' <summary>
    ''' Set only by SairComValor; Nothing means the window was closed without a choice, so callers
    ''' must test for Nothing before indexing.
    ''' </summary>
    Public strRetorno As String()

    Private Sub FormPesqcep_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        strRetorno = Nothing
        txtCep.Focus()
    End Sub

    Private Sub Localizar()
        Dim rotinas As New ClasseRotinasDiversas
        Dim cnx As New ClasseOleDb
        Dim Tabela As New DataTable
        ' AbrirCEP opens the separate postal-code base; if that fails, the grid is left as it was.
        If cnx.AbrirCEP() = False Then
            MsgBox("Base de CEP não disponível.")
            Exit Sub
        End If
        ' Dots and dashes are stripped from the stored cep, so typed digits 12345678 match a
        ' stored 12.345-678.
        cnx.ComandoSQL = "SELECT tipo, endereco, bairro, cidade, estado, cep FROM cep WHERE REPLACE(REPLACE(cep, '.', ''), '-', '') LIKE @cep ORDER BY cep, endereco"
        cnx.CriaComandoSQL()
        ' Only the digits typed are used, followed by %: "123" matches every code starting with
        ' 123, and an empty box matches all rows.
        cnx.AdicionaParametros("@cep", rotinas.SoNumero(txtCep.Text) & "%")
        cnx.CriaDataAdapter()
        cnx.DataAdapterComando()
        cnx.PreencherDataSet(Tabela)
        cnx.Fechar()
        DataGridView1.DataSource = Tabela
        If Tabela.Rows.Count = 0 Then MsgBox("CEP não encontrado.")
    End Sub

    Private Sub btnLocalizar_Click(sender As Object, e As EventArgs) Handles btnLocalizar.Click
        Localizar()
    End Sub

    Private Sub txtCep_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCep.KeyPress
        If e.KeyChar = Chr(13) Then
            ' Marking the key as handled keeps the Enter from also reaching the text box.
            e.Handled = True
            Localizar()
        End If
    End Sub

    Private Sub SairComValor()
        If DataGridView1.CurrentRow Is Nothing Then
            MsgBox("Selecione um registro")
            Exit Sub
        End If
        With DataGridView1.CurrentRow
            ' Cells are read by column name, so the order of the SELECT list does not matter;
            ' cidade and estado are shown but not returned.
            strRetorno = New String() {.Cells("tipo").Value.ToString, .Cells("endereco").Value.ToString, .Cells("bairro").Value.ToString, .Cells("cep").Value.ToString}
        End With
        Me.Close()
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        SairComValor()
    End Sub

    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        SairComValor()
    End Sub

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        strRetorno = Nothing
        Me.Close()
    End Sub
End Class
