''' <summary>
''' Lists the current subscriber's medications joined to their pharmaceutical specialty in a grid
''' and lets the user add, edit or delete them. Selecionar builds the query from the two toolbar
''' search boxes and rebinds the grid. It runs on load, on the fill button, on Enter in either box,
''' and after an add or a successful delete. Editing and deleting read the medication code from
''' column ColCodigo of the grid's current row.
''' </summary>
Public Class FormmedicamentosListagem
    Dim bancodados As ClasseOleDb
    Dim rotinas As New ClasseRotinasDiversas
    Dim acao As String = ""
    Dim StrCodigoMedicamento As String = ""
    ''' <summary>
    ''' Index 4 is the fifth column of every query in Selecionar, Codigo_Medicamento, so it must
    ''' move if the SELECT list changes.
    ''' </summary>
    Dim ColCodigo As Integer = 4

    Private Sub FormListagemMedic_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Selecionar()
    End Sub

    Private Sub FillToolStripButton_Click(sender As Object, e As EventArgs) Handles FillToolStripButton.Click
        Selecionar()
    End Sub

    Private Sub Selecionar()
        Dim strsql As String = ""

        ' An empty box yields a lone "%"; text such as "dip" becomes "%dip%" for a contains-match
        ' on name or active ingredient.
        Dim strnome As String = rotinas.SanitizaCampo(IIf(ToolStripTextBoxNome.Text.Length > 0, "%" & ToolStripTextBoxNome.Text & "%", "%"))
        Dim stresp As String = rotinas.SanitizaCampo(IIf(ToolStripTextBoxEspec.Text.Length > 0, "%" & ToolStripTextBoxEspec.Text & "%", "%"))

        ' A length above 1 means the user typed something. The name filter takes precedence, so
        ' specialty text is ignored whenever the name box is filled; with both empty, every
        ' medication of the subscriber is listed.
        If strnome.Length > 1 Then
            strsql = "SELECT e.descritivo AS Especialidade, m.NOME AS Nome, m.PRINCATIVO AS Princ_Ativo, m.DOSEAPRES AS Dose, m.Codigo_Medicamento " &
                     "FROM medicamentos AS m INNER JOIN espfarm AS e ON (m.Codigo_EspFarm = e.Codigo_EspFarm) " &
                     "WHERE m.id_assinante = " & Id_do_Assinante &
                     " AND (m.NOME like '" & strnome & "' OR m.PRINCATIVO like '" & strnome & "') " &
                     " ORDER BY e.descritivo, m.NOME"
        ElseIf stresp.Length > 1 Then
            strsql = "SELECT e.descritivo AS Especialidade, m.NOME AS Nome, m.PRINCATIVO AS Princ_Ativo, m.DOSEAPRES AS Dose, m.Codigo_Medicamento " &
                     "FROM medicamentos AS m INNER JOIN espfarm AS e ON (m.Codigo_EspFarm = e.Codigo_EspFarm) " &
                     "WHERE m.id_assinante = " & Id_do_Assinante &
                     " AND e.descritivo like '" & stresp & "' " &
                     "ORDER BY e.descritivo, m.NOME"
        Else
            strsql = "SELECT e.descritivo AS Especialidade, m.NOME AS Nome, m.PRINCATIVO AS Princ_Ativo, m.DOSEAPRES AS Dose, m.Codigo_Medicamento " &
                   "FROM medicamentos AS m INNER JOIN espfarm AS e ON (m.Codigo_EspFarm = e.Codigo_EspFarm) " &
                   "WHERE m.id_assinante = " & Id_do_Assinante &
                   " ORDER BY e.descritivo, m.NOME"
        End If

        ' A fresh connection is opened per refresh and closed once the table is bound.
        bancodados = New ClasseOleDb
        bancodados.Abrir()
        DataGridView1.DataSource = bancodados.RetornaTable(strsql)
        bancodados.Fechar()
    End Sub

    Private Sub DataGridView1_MouseDown(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseDown
        If e.Button = MouseButtons.Right Then
            Editar()
        End If
    End Sub

    Private Sub btnAdicionar_Click(sender As Object, e As EventArgs) Handles btnAdicionar.Click
        acao = "ADICIONAR"
        Try
            ' "0" with ADICIONAR asks the form for a new record. ShowDialog blocks, so the refresh
            ' below runs only after the form closes.
            Dim FormmedicamentosCadastro As New FormmedicamentosCadastro("0", acao)
            FormmedicamentosCadastro.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        acao = ""
        ' The pause before reloading lets the insert settle before the grid is requeried.
        rotinas.DaUmTempo(2)

        Selecionar()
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
            StrCodigoMedicamento = DataGridView1.CurrentRow.Cells(ColCodigo).Value.ToString
            acao = "EDITAR"
            ' Unlike adding, the editor opens modeless and the grid is not refreshed afterwards;
            ' the user must search again to see changes.
            Dim FrmCadMedic As New FormmedicamentosCadastro(StrCodigoMedicamento, acao)
            FrmCadMedic.Show()
        Catch ex As Exception
            ' Any failure, such as having no current row, is reported as a request to search
            ' first.
            MsgBox("Preencha um campo de pesquisa e clique no botão à direita da barra de ferramentas")
        End Try
    End Sub

    Private Sub btnExcluir_Click(sender As Object, e As EventArgs) Handles btnExcluir.Click
        Try
            If DataGridView1.CurrentRow.Cells(ColCodigo).Value.ToString <> "" Then
                Dim bancodados As New ClasseOleDb
                bancodados.Abrir()
                ' The caption shows column 1, the medication name, and the connection is closed
                ' whether or not the user confirms.
                If MsgBox("Confirma a exclusão desse registro?", MsgBoxStyle.YesNo, DataGridView1.CurrentRow.Cells(1).Value.ToString()) = MsgBoxResult.Yes Then
                    ' The code is bound as a parameter, and the subscriber filter keeps deletes
                    ' within the current subscriber's rows.
                    bancodados.ComandoSQL = "DELETE FROM medicamentos WHERE id_assinante = " & Id_do_Assinante & " AND Codigo_Medicamento = @CodigoMedicamento"
                    bancodados.CriaComandoSQL()
                    bancodados.AdicionaParametros("@CodigoMedicamento", DataGridView1.CurrentRow.Cells(ColCodigo).Value.ToString)

                    If bancodados.ExecutaSQL Then
                        rotinas.DaUmTempo(2)
                        Selecionar()
                    Else
                        MsgBox("Falha ao executar comando.")
                    End If
                End If
                bancodados.Fechar()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnManual_Click(sender As Object, e As EventArgs) Handles btnManual.Click
        rotinas.ExecutarArquivo("http://manual.example/tutorial/index.html")
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shared by both search boxes: Enter reruns the search with whatever both boxes hold.
    ''' </summary>
    Private Sub ToolStripTextBoxEspec_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ToolStripTextBoxNome.KeyPress, ToolStripTextBoxEspec.KeyPress
        Select Case e.KeyChar
            Case ChrW(Keys.Enter)
                Selecionar()
            Case Else
                'nada
        End Select
    End Sub

    Private Sub BtnEspFarm_Click(sender As Object, e As EventArgs) Handles BtnEspFarm.Click
        FormEspFarmListagem.Show()
    End Sub

End Class
