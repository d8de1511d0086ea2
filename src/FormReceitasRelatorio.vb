' Lists prescription records from relat_receitas for a date range, in one of three layouts chosen
' by the text of ToolStripComboBox1. Load fills the range and calls Pesquisar, the OK button calls
' it again, and btnExcel exports the grid. Pesquisar opens a ClasseOleDb connection, builds the
' SQL from the two dates and Id_do_Assinante, binds the returned table to DataGridView1, sets
' column widths and closes the connection.
Imports MySql.Data.MySqlClient

Public Class FormReceitasRelatorio
    Private rotinas As New ClasseRotinasDiversas
    Public StrCodigoRegistro As String = ""
    Public acao As String = ""

    Private Sub Pesquisar()
        Dim bd As New ClasseOleDb
        ' CDate parses the box text with the current culture and throws on invalid text before the
        ' connection is opened and outside any Try, so a bad date aborts the search.
        Dim de As String = rotinas.DataInvertida(CDate(ToolStripTextBoxDe.Text), False)
        Dim ate As String = rotinas.DataInvertida(CDate(ToolStripTextBoxAte.Text), False)

        bd.Abrir()

        Dim SEL As String
        ' The layout is chosen by exact text match; any other text, empty included, falls through
        ' to the per-medicine count.
        If ToolStripComboBox1.Text = "Clientes Identificados" Then
            ' The joins are written in WHERE, so a record whose animal, owner or medicine has no
            ' match is left out, and the subscriber filter goes through clientes.
            SEL = "SELECT DATE_FORMAT(relat_receitas.data, '%d/%m/%Y') AS 'Data'," _
                                    & "clientes.NomeCompleto AS 'Proprietário',animais.NomeAnimal AS 'Animal',medicamentos.NOME AS 'Medicamento'" _
                                    & " FROM relat_receitas, clientes, animais, medicamentos" _
                                    & " WHERE relat_receitas.Codigo_Animal = animais.Codigo_Animal AND animais.Codigo_Proprietario = clientes.Codigo_Proprietario AND relat_receitas.Codigo_Medicamento = medicamentos.Codigo_Medicamento AND clientes.id_assinante = " _
                                    & Id_do_Assinante _
                                    & " AND (relat_receitas.data  BETWEEN '" & de & "' AND '" & ate & "')" _
                                    & " ORDER BY relat_receitas.data,clientes.NomeCompleto,animais.NomeAnimal,medicamentos.NOME"

            Try
                With DataGridView1
                    .DataSource = bd.RetornaTable(SEL)
                    ' Widths are set by index and assume the SELECT column order: Data,
                    ' Proprietário, Animal, Medicamento.
                    .Columns(0).Width = 70
                    .Columns(1).Width = 150
                    .Columns(2).Width = 100
                    .Columns(3).Width = 180
                End With

            Catch ex As Exception
                ' On failure the message is shown and the grid keeps what it showed before.
                MsgBox(ex.Message)

            End Try
        ElseIf ToolStripComboBox1.Text = "Clientes Não Identificados" Then
            ' There is no join to animais or clientes and no condition on Codigo_Animal, so this
            ' lists every record in range, filtered by the subscriber column on relat_receitas
            ' itself.
            SEL = "SELECT DATE_FORMAT(relat_receitas.data, '%d/%m/%Y') AS 'Data',medicamentos.NOME AS 'Medicamento'" _
                                & " FROM relat_receitas INNER JOIN medicamentos ON (relat_receitas.Codigo_Medicamento = medicamentos.Codigo_Medicamento)" _
                                & " WHERE relat_receitas.id_assinante = " _
                                & Id_do_Assinante _
                                & " AND (relat_receitas.data  BETWEEN '" & de & "' AND '" & ate & "')" _
                                & " ORDER BY relat_receitas.data,medicamentos.NOME"

            Try
                With DataGridView1
                    .DataSource = bd.RetornaTable(SEL)
                    .Columns(0).Width = 70
                    .Columns(1).Width = 430
                End With

            Catch ex As Exception
                MsgBox(ex.Message)

            End Try
        Else
            ' Counts records per medicine, highest first: three records of one drug and one of
            ' another give rows with 3 and 1.
            SEL = "SELECT medicamentos.NOME AS 'Medicamento', COUNT(*) AS 'Total' FROM relat_receitas" _
                        & " INNER JOIN medicamentos ON relat_receitas.Codigo_Medicamento = medicamentos.Codigo_Medicamento" _
                        & " WHERE relat_receitas.id_assinante = " _
                        & Id_do_Assinante _
                        & " AND (relat_receitas.data BETWEEN '" & de & "' AND '" & ate & "')" _
                        & " GROUP BY relat_receitas.Codigo_Medicamento ORDER BY Total desc"

            Try
                With DataGridView1
                    .DataSource = bd.RetornaTable(SEL)
                    .Columns(0).Width = 400
                    .Columns(1).Width = 100
                End With

            Catch ex As Exception
                MsgBox(ex.Message)

            End Try
        End If


        ' Reached after every branch, since query errors are caught inside them.
        bd.Fechar()


    End Sub

    Private Sub FormReceitasRelatorio_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The default range runs from fifteen days before today to today.
        ToolStripTextBoxDe.Text = Today.AddDays(-15).ToShortDateString
        ToolStripTextBoxAte.Text = Today.ToShortDateString
        Pesquisar()
    End Sub

    Private Sub ToolStripButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonOK.Click
        Pesquisar()
    End Sub

    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        ' Exports whatever the grid currently shows, i.e. the result of the last search.
        rotinas.DataGridParaExcel(Me.DataGridView1)
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub btnManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnManual.Click
        rotinas.ExecutarArquivo("http://manual.example/tutorial/index.html")
    End Sub

End Class
