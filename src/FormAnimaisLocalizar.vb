''' <summary>
''' Localiza um animal pelo nome dele ou do proprietário e devolve o código em xId_Animal ("" ao
''' cancelar). Com um proprietário (id_Prop diferente de "0") lista só os animais dele, já na
''' abertura. Como FormClientesLocalizar.
''' </summary>
Public Class FormAnimaisLocalizar

    ''' <summary>
    ''' The caller reads this after the window closes. It stays empty when the user cancels or never
    ''' picks a valid row.
    ''' </summary>
    Public xId_Animal As String = ""
    ''' <summary>
    ''' "0" means no owner filter. Any other value limits Localizar to that owner's animals and
    ''' makes the load run the search at once.
    ''' </summary>
    Private strId_Prop As String = "0"

    Public Sub New(ByVal id_Animal As String, ByVal id_Prop As String)
        ' Esta chamada é necessária para o designer.
        InitializeComponent()
        strId_Prop = id_Prop
    End Sub

    Private Sub FormAnimaisLocalizar_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.xId_Animal = ""
        Me.txtInformacao.Text = ""
        ' With an owner set, the search runs with an empty term. The term becomes "%%", which
        ' matches every name, so all of that owner's animals show on opening.
        If strId_Prop <> "0" Then
            Localizar()
        End If
        Me.txtInformacao.Focus()
    End Sub

    Private Sub txtInformacao_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtInformacao.KeyPress
        If e.KeyChar = Chr(13) Then
            Localizar()
        End If
    End Sub

    Private Sub Localizar()
        ' Only one of two fixed column names is placed into the SQL text, chosen by the combo
        ' text. Any text other than Proprietário searches by animal name.
        Dim campoBD As String = IIf(ComboBoxCamposPesq.Text = "Proprietário", "c.NomeCompleto", "a.NomeAnimal")
        Dim Tabela As New DataTable
        Dim bd As New ClasseOleDb
        bd.Abrir()
        ' The LEFT JOIN keeps animals without a breed, leaving Raça empty. The owner condition is
        ' added only when strId_Prop is not "0".
        bd.ComandoSQL = "SELECT a.NomeAnimal AS Animal, r.Raca AS Raça, c.NomeCompleto AS Proprietário, a.Codigo_Animal " &
            "FROM animais AS a INNER JOIN clientes AS c ON a.Codigo_Proprietario = c.Codigo_Proprietario " &
            "LEFT JOIN racas AS r ON r.Codigo_Raca = a.Codigo_Raca " &
            "WHERE a.id_assinante = @id_assinante AND " & campoBD & " LIKE @termo " &
            IIf(strId_Prop <> "0", "AND a.Codigo_Proprietario = @id_Prop ", "") &
            "ORDER BY a.NomeAnimal"
        bd.CriaComandoSQL()
        bd.AdicionaParametros("@id_assinante", Id_do_Assinante)
        ' The trimmed text is wrapped in wildcards, so typing rex matches any name that contains
        ' it.
        bd.AdicionaParametros("@termo", "%" & txtInformacao.Text.Trim & "%")
        bd.AdicionaParametros("@id_Prop", strId_Prop)
        bd.CriaDataAdapter()
        bd.DataAdapterComando()
        bd.PreencherDataSet(Tabela)
        bd.Fechar()
        With Me.DataGridView1
            .DataSource = Tabela
            .Columns("Codigo_Animal").Visible = False
            .Focus()
        End With
    End Sub

    Private Sub btnLocalizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLocalizar.Click
        Localizar()
    End Sub

    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOk.Click
        SairComValor()
    End Sub

    Private Sub SairComValor()
        xId_Animal = ""
        Try
            ' With no current row, the cell access throws and the catch shows the message. An
            ' empty code leaves the window open.
            xId_Animal = DataGridView1.CurrentRow.Cells("Codigo_Animal").Value.ToString
            If Len(xId_Animal) > 0 Then Me.Close()
        Catch ex As Exception
            MsgBox("Selecione um registro")
        End Try
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancelar.Click
        xId_Animal = ""
        Me.Close()
    End Sub

    Private Sub DataGridView1_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles DataGridView1.MouseDown
        ' A right-click on the grid returns the current row, just like the OK button.
        If e.Button = MouseButtons.Right Then
            SairComValor()
        End If
    End Sub

End Class
