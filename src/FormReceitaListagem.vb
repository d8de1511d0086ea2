''' <summary>
''' As receitas gravadas do assinante (receitas: Nome, Receita): listar, adicionar, editar e
''' excluir. Cada receita abre em FormreceitasCadastro com o animal desta listagem no cabeçalho.
''' </summary>
Public Class FormReceitaListagem
    Dim bancodados As ClasseOleDb
    Dim rotinas As New ClasseRotinasDiversas
    ''' <summary>
    ''' Animal code handed to every FormreceitasCadastro this listing opens; the list itself is not
    ''' filtered by animal.
    ''' </summary>
    Dim xId_Animal As String

    Public Sub New(ByVal id_animal As String)
        InitializeComponent()
        xId_Animal = id_animal
    End Sub

    Private Sub FormReceitaListagem_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Selecionar()
    End Sub

    Private Sub FillToolStripButton_Click(sender As Object, e As EventArgs) Handles FillToolStripButton.Click
        Selecionar()
    End Sub

    Private Sub Selecionar()
        Dim Tabela As New DataTable
        bancodados = New ClasseOleDb
        bancodados.Abrir()
        ' Nome is aliased to Receita for the grid header, and Codigo_Receita follows in column 1,
        ' which Editar and the delete handler read by index.
        bancodados.ComandoSQL = "SELECT Nome AS Receita, Codigo_Receita FROM receitas " & _
            "WHERE id_assinante = @id_assinante AND Nome LIKE @termo ORDER BY Nome"
        bancodados.CriaComandoSQL()
        bancodados.AdicionaParametros("@id_assinante", Id_do_Assinante)
        ' Empty search text becomes "%%", which lists every recipe of the subscriber.
        bancodados.AdicionaParametros("@termo", "%" & ToolStripTextBox1.Text & "%")
        bancodados.CriaDataAdapter()
        bancodados.DataAdapterComando()
        bancodados.PreencherDataSet(Tabela)
        bancodados.Fechar()
        DataGridView1.DataSource = Tabela
        DataGridView1.Columns(0).Width = 250
    End Sub

    Private Sub btnAdicionar_Click(sender As Object, e As EventArgs) Handles btnAdicionar.Click
        ' Code "0" with "ADICIONAR" asks the cadastro form for a new recipe for this animal.
        Dim frmReceita As New FormreceitasCadastro("0", xId_Animal, "ADICIONAR")
        frmReceita.ShowDialog()
        ' The reload runs after the modal dialog closes, whether or not anything was saved.
        Selecionar()
    End Sub

    Private Sub DataGridView1_MouseDown(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseDown
        ' A right click on the grid edits the current row.
        If e.Button = MouseButtons.Right Then Editar()
    End Sub

    Private Sub btnEditar_Click(sender As Object, e As EventArgs) Handles btnEditar.Click
        Editar()
    End Sub

    Private Sub Editar()
        If DataGridView1.CurrentRow Is Nothing Then
            MsgBox("É necessário selecionar um registro")
            Exit Sub
        End If
        ' The recipe code, the animal and "EDITAR" go to the cadastro form through its
        ' constructor, so no shared fields need to be set first.
        Dim frmReceita As New FormreceitasCadastro(DataGridView1.CurrentRow.Cells(1).Value.ToString, xId_Animal, "EDITAR")
        frmReceita.ShowDialog()
        Selecionar()
    End Sub

    Private Sub btnExcluir_Click(sender As Object, e As EventArgs) Handles btnExcluir.Click
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        ' The recipe name in column 0 becomes the title of the confirmation box.
        If MsgBox("Confirma a exclusão desse registro?", MsgBoxStyle.YesNo, DataGridView1.CurrentRow.Cells(0).Value.ToString) = MsgBoxResult.Yes Then
            bancodados = New ClasseOleDb
            bancodados.Abrir()
            bancodados.ComandoSQL = "DELETE FROM receitas WHERE id_assinante = @id_assinante AND Codigo_Receita = @CodigoRegistro"
            bancodados.CriaComandoSQL()
            bancodados.AdicionaParametros("@id_assinante", Id_do_Assinante)
            ' Deletion is restricted to the subscriber as well as the code; a failed command is
            ' reported and the grid is still reloaded.
            bancodados.AdicionaParametros("@CodigoRegistro", DataGridView1.CurrentRow.Cells(1).Value.ToString)
            If Not bancodados.ExecutaSQL Then MsgBox("Falha ao executar comando.")
            bancodados.Fechar()
            Selecionar()
        End If
    End Sub

    Private Sub ToolStripTextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        ' Enter (character 13) runs the search, the same as the fill button.
        If e.KeyChar = Chr(13) Then Selecionar()
    End Sub

    Private Sub btnManual_Click(sender As Object, e As EventArgs) Handles btnManual.Click
        rotinas.ExecutarArquivo("http://manual.example/tutorial/index.html")
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub
End Class
