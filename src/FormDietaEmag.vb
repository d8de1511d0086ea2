''' <summary>
''' Dieta de emagrecimento: a energia por dia para o peso ideal e a espécie, e quanto dela dá um
''' alimento da tabela alimentos.
''' </summary>
Public Class FormDietaEmag
    Dim rotinas As New ClasseRotinasDiversas

    Private Sub FormDietaEmag_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        EspecieComboBox.SelectedIndex = 0
        rotinas.CarregaCombo(AlimentoComboBox, "SELECT Alimento, Cod_Alimento FROM alimentos ORDER BY Alimento")
    End Sub

    Private Sub btnCalcular_Click(sender As Object, e As EventArgs) Handles btnCalcular.Click
        Dim Peso As Double = Val(Replace(PesoTextBox.Text, ",", "."))
        If AlimentoComboBox.SelectedIndex < 0 Or Peso = 0 Then
            MsgBox("Informe o peso ideal e escolha o alimento.", MsgBoxStyle.Information, "Dieta de Emagrecimento")
            Exit Sub
        End If
        ' Energia de repouso, 70 × peso^0,75 kcal por dia, sobre o peso ideal; para emagrecer o cão
        ' recebe 1,0 vez essa energia e o gato 0,8.
        Dim Energia As Double = 70 * Peso ^ 0.75 * IIf(EspecieComboBox.Text = "FELINA", 0.8, 1.0)
        Dim MatSeca As String = ""
        Dim NDT As String = ""
        Dim conexao As New ClasseOleDb
        conexao.Abrir()
        conexao.ComandoSQL = "SELECT MatSeca, NDT FROM alimentos WHERE Cod_Alimento = @Cod_Alimento"
        conexao.CriaComandoSQL()
        conexao.AdicionaParametros("@Cod_Alimento", AlimentoComboBox.SelectedValue)
        conexao.rdrRegistro = conexao.Comandos.ExecuteReader()
        If conexao.rdrRegistro.Read() Then
            MatSeca = conexao.rdrRegistro("MatSeca").ToString
            NDT = conexao.rdrRegistro("NDT").ToString
        End If
        conexao.Fechar()
        ' MatSeca e NDT (nutrientes digestíveis totais, na matéria seca) são porcentagens; 1 g de
        ' NDT dá 4,4 kcal.
        Dim KcalPorGrama As Double = Val(Replace(MatSeca, ",", ".")) / 100 * Val(Replace(NDT, ",", ".")) / 100 * 4.4
        EnergiaTextBox.Text = Format(Energia, "0") & " kcal"
        QuantidadeTextBox.Text = Format(Energia / KcalPorGrama, "0") & " g de " & AlimentoComboBox.Text
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub
End Class
