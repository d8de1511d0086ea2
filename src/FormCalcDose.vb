''' <summary>
''' Dose de um medicamento (medicamentos) para um peso, pela mesma regra da receita rápida
''' (FormRecRapida.EscreveReceita).
''' </summary>
Public Class FormCalcDose

    Private Sub FormCalcDose_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Tabela As New DataTable
        Dim conexao As New ClasseOleDb
        conexao.Abrir()
        conexao.ComandoSQL = "SELECT NOME, Codigo_Medicamento FROM medicamentos WHERE id_assinante = @id_assinante ORDER BY NOME"
        conexao.CriaComandoSQL()
        conexao.AdicionaParametros("@id_assinante", Id_do_Assinante)
        conexao.CriaDataAdapter()
        conexao.DataAdapterComando()
        conexao.PreencherDataSet(Tabela)
        conexao.Fechar()
        MedicamentoComboBox.DisplayMember = "NOME"
        MedicamentoComboBox.ValueMember = "Codigo_Medicamento"
        MedicamentoComboBox.DataSource = Tabela
    End Sub

    Private Sub btnCalcular_Click(sender As Object, e As EventArgs) Handles btnCalcular.Click
        ' Como na receita rápida, a vírgula decimal vira ponto para o Val.
        Dim Peso As Double = Val(Replace(PesoTextBox.Text, ",", "."))
        If MedicamentoComboBox.SelectedIndex < 0 Or Peso = 0 Then
            MsgBox("Escolha o medicamento e informe o peso.", MsgBoxStyle.Information, "Cálculo de Doses")
            Exit Sub
        End If
        DoseTextBox.Text = FormRecRapida.EscreveReceita(MedicamentoComboBox.SelectedValue, Peso, 1)
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub
End Class
