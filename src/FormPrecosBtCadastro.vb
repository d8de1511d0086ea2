''' <summary>
''' Adiciona ou edita um preço de banho e tosa (btprecos): espécie e raça dão o Codigo_Raca
''' (RetornaId_Raca), o procedimento vem de btprocedimentos. acao e CodigoPreco vêm de
''' FormPrecosBtListagem, pela instância padrão. O valor é gravado com ponto decimal, como a
''' atualização dos preços da listagem o grava e como a listagem e o agendamento o leem.
''' </summary>
Public Class FormPrecosBtCadastro
    Dim rotinas As New ClasseRotinasDiversas
    ''' <summary>
    ''' Codigo_Precos of the row being edited, copied from the listing's default instance on Load.
    ''' </summary>
    Dim CodigoPreco As String = ""
    Dim acao As String = ""

    Private Sub FormPrecosBtCadastro_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CodigoPreco = FormPrecosBtListagem.CodigoPreco
        acao = FormPrecosBtListagem.acao
        rotinas.LimparCampos(Me)
        EspecieComboBox.Items.Clear()
        RacaComboBox.Items.Clear()
        ' Empty species names are left out of the list.
        For Each Especie As String In rotinas.CriaVetorCampo("racas", "Especie", True)
            If Len(Especie) > 0 Then EspecieComboBox.Items.Add(Especie)
        Next
        Dim Procedimentos As New DataTable
        Dim bd As New ClasseOleDb
        bd.Abrir()
        bd.ComandoSQL = "SELECT Procedimento, Codigo_Procedimento FROM btprocedimentos WHERE id_assinante = @id_assinante ORDER BY Procedimento"
        bd.CriaComandoSQL()
        bd.AdicionaParametros("@id_assinante", Id_do_Assinante)
        bd.CriaDataAdapter()
        bd.DataAdapterComando()
        bd.PreencherDataSet(Procedimentos)
        bd.Fechar()
        ProcedimentoComboBox.DisplayMember = "Procedimento"
        ProcedimentoComboBox.ValueMember = "Codigo_Procedimento"
        ' DisplayMember and ValueMember are set before DataSource, so the list shows names while
        ' SelectedValue yields Codigo_Procedimento.
        ProcedimentoComboBox.DataSource = Procedimentos
        ' No procedure is preselected, so a form left untouched fails the check in btnOK_Click.
        ProcedimentoComboBox.SelectedIndex = -1
        If acao = "EDITAR" Then
            ' Runs only after the lists are filled, because PreencherCampos selects items that
            ' already exist in them.
            PreencherCampos()
        End If
    End Sub

    Private Sub PreencherCampos()
        Dim Tabela As New DataTable
        Dim bd As New ClasseOleDb
        bd.Abrir()
        ' The join on Codigo_Raca returns no row when the price's race is missing from racas, and
        ' the fields then stay empty.
        bd.ComandoSQL = "SELECT r.Especie, r.Raca, pre.Codigo_Procedimento, pre.Valor FROM btprecos AS pre, racas AS r " &
            "WHERE r.Codigo_Raca = pre.Codigo_Raca AND pre.id_assinante = @id_assinante AND pre.Codigo_Precos = @CodigoPreco"
        bd.CriaComandoSQL()
        bd.AdicionaParametros("@id_assinante", Id_do_Assinante)
        bd.AdicionaParametros("@CodigoPreco", CodigoPreco)
        bd.CriaDataAdapter()
        bd.DataAdapterComando()
        bd.PreencherDataSet(Tabela)
        bd.Fechar()
        If Tabela.Rows.Count > 0 Then
            ' Setting the species fires EspecieComboBox_SelectedIndexChanged, which reloads the
            ' race list, so the race can be selected only after this line.
            EspecieComboBox.SelectedItem = Tabela.Rows(0)("Especie").ToString
            RacaComboBox.SelectedItem = Tabela.Rows(0)("Raca").ToString
            ' SelectedValue picks the row whose Codigo_Procedimento equals this integer; if none
            ' matches, nothing is selected.
            ProcedimentoComboBox.SelectedValue = CInt(Tabela.Rows(0)("Codigo_Procedimento"))
            ' The value is stored with a dot and shown with a comma: 12.50 is displayed as 12,50.
            ValorTextBox.Text = Replace(Tabela.Rows(0)("Valor").ToString, ".", ",")
        End If
    End Sub

    Private Sub EspecieComboBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles EspecieComboBox.SelectedIndexChanged
        Dim Tabela As New DataTable
        Dim bd As New ClasseOleDb
        bd.Abrir()
        ' Races are filtered only by species, not by subscriber.
        bd.ComandoSQL = "SELECT Raca FROM racas WHERE Especie = @Especie ORDER BY Raca"
        bd.CriaComandoSQL()
        bd.AdicionaParametros("@Especie", EspecieComboBox.Text)
        bd.CriaDataAdapter()
        bd.DataAdapterComando()
        bd.PreencherDataSet(Tabela)
        bd.Fechar()
        ' Clearing the list also drops the selected race, so a change of species forces a new race
        ' choice.
        RacaComboBox.Items.Clear()
        For Each Linha As DataRow In Tabela.Rows
            RacaComboBox.Items.Add(Linha("Raca").ToString)
        Next
    End Sub

    Private Sub ValorTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ValorTextBox.KeyPress
        ' The character returned by NumeroEVirgula replaces the typed one, which filters what the
        ' box accepts.
        e.KeyChar = Chr(rotinas.NumeroEVirgula(e))
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Species is not checked on its own, but a race can be chosen only after a species has
        ' loaded the race list.
        If RacaComboBox.SelectedIndex = -1 Or ProcedimentoComboBox.SelectedIndex = -1 Or ValorTextBox.Text.Length = 0 Then
            MsgBox("Preencha os campos raça, procedimento e valor", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim sucesso As Boolean = False
        Dim bd As New ClasseOleDb
        If acao = "ADICIONAR" Then
            ' The quota check applies only to new prices; editing never goes through it.
            If Not rotinas.PodeCadastrar("btprecos") Then Exit Sub
            bd.ComandoSQL = "INSERT INTO btprecos (id_assinante, Codigo_Raca, Codigo_Procedimento, Valor) " &
                "VALUES (@id_assinante, @Codigo_Raca, @Codigo_Procedimento, @Valor)"
        Else
            bd.ComandoSQL = "UPDATE btprecos SET Codigo_Raca = @Codigo_Raca, Codigo_Procedimento = @Codigo_Procedimento, Valor = @Valor " &
                "WHERE id_assinante = @id_assinante AND Codigo_Precos = @CodigoPreco"
        End If
        ' The race code is looked up from the species and race names, not kept from the combos.
        Dim Codigo_Raca As String = rotinas.RetornaId_Raca(EspecieComboBox.Text, RacaComboBox.Text)
        bd.Abrir()
        bd.CriaComandoSQL()
        bd.AdicionaParametros("@id_assinante", Id_do_Assinante)
        bd.AdicionaParametros("@Codigo_Raca", Codigo_Raca)
        bd.AdicionaParametros("@Codigo_Procedimento", ProcedimentoComboBox.SelectedValue.ToString)
        ' Comma becomes dot for storage, so 12,50 is saved as 12.50, the reverse of
        ' PreencherCampos.
        bd.AdicionaParametros("@Valor", Replace(ValorTextBox.Text.Trim, ",", "."))
        bd.AdicionaParametros("@CodigoPreco", CodigoPreco)
        If bd.ExecutaSQL() Then
            If acao = "ADICIONAR" Then
                MsgBox("Registro adicionado com sucesso", , "Preços - Cadastro")
            Else
                MsgBox("Registro editado com sucesso", , "Preços - Cadastro")
            End If
            sucesso = True
        Else
            MsgBox("Falha ao executar comando.")
        End If
        bd.Fechar()
        ' On failure the window stays open with the entered values so the user can try again.
        If sucesso Then
            Me.Close()
        End If
    End Sub

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        Me.Close()
    End Sub
End Class
