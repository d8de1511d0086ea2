Partial Public Class FormSistemaLocal
    Inherits System.Windows.Forms.Form

'________________________________________________________________________________
'                   VERSÃO ANTERIOR: LOCALIZAR E IMPORTAR

    Private Sub btnLocalizarBcoDados_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLocalizarBcoDados.Click
        OpenFileDialog1.Title = "Banco de dados da versão anterior"
        OpenFileDialog1.Filter = "Banco de dados Access (*.mdb)|*.mdb|Todos os arquivos (*.*)|*.*"
        ' Clearing FileName keeps the dialog from preselecting the previous file.
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            ' Only the path is stored here; nothing is imported until btnRecBcoDadosVerAnt_Click.
            RalsanexMDBTextBox.Text = OpenFileDialog1.FileName
        End If
    End Sub

    Private Sub btnRecBcoDadosVerAnt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRecBcoDadosVerAnt.Click
        ' Demo copies stop here, before any file check.
        If rotinas.EDemo Then
            MsgBox("Ação não permitida.", MsgBoxStyle.Information, "Aplicativo Demonstrativo")
            Exit Sub
        End If
        ' The path is taken from the text box as it stands, so a path typed by hand works as well
        ' as one picked in the dialog.
        If Not System.IO.File.Exists(RalsanexMDBTextBox.Text) Then
            MsgBox("Arquivo não localizado: " & RalsanexMDBTextBox.Text, MsgBoxStyle.Exclamation, "Versão Anterior")
            Exit Sub
        End If
        If MsgBox("Importar os registros de " & RalsanexMDBTextBox.Text & " para o banco de dados atual?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Versão Anterior") = MsgBoxResult.No Then
            Exit Sub
        End If
        ' Runs only after the demo, file-existence and Yes checks have all passed.
        RecuperaRalsanexMDB()
    End Sub

'________________________________________________________________________________
'                   ACERTOS APÓS A IMPORTAÇÃO (RecuperaRalsanexMDB)
'   Os registros importados entram sem id_assinante (0): AcertaClientesEAnimais e
'   AcertaFornecedoresEProdutos os passam a este assinante.

    Private Sub AcertaClientesEAnimais()
        'cada animal importado guarda em Codigo_Proprietario o código antigo do seu proprietário
        ExecutaAcerto("UPDATE animais AS a INNER JOIN clientes AS c ON c.Antigo_Codigo_Proprietario = a.Codigo_Proprietario AND c.id_assinante = 0 " &
                      "SET a.Codigo_Proprietario = c.Codigo_Proprietario WHERE a.id_assinante = 0")
        ' Must come after the join above, which finds imported clients and animals by id_assinante
        ' = 0, a value these two updates remove.
        ExecutaAcerto("UPDATE clientes SET id_assinante = @id_assinante WHERE id_assinante = 0")
        ExecutaAcerto("UPDATE animais SET id_assinante = @id_assinante WHERE id_assinante = 0")
    End Sub

    Private Sub ObitoIgualNao()
        ' NULL or empty Obito becomes 'N' and other values are left alone; it filters by the
        ' current subscriber, so imported animals are reached only after AcertaClientesEAnimais
        ' has reassigned them.
        ExecutaAcerto("UPDATE animais SET Obito = 'N' WHERE id_assinante = @id_assinante AND (Obito IS NULL OR Obito = '')")
    End Sub

    Private Sub InativoIgualNao()
        ' Same rule as ObitoIgualNao, applied to Inativo.
        ExecutaAcerto("UPDATE animais SET Inativo = 'N' WHERE id_assinante = @id_assinante AND (Inativo IS NULL OR Inativo = '')")
    End Sub

    ''' <summary>
    ''' As datas da versão anterior vêm como texto com barras (25/12/2009); o aplicativo grava aaaammdd.
    ''' Produtos, livro caixa e compromissos importados ainda estão sem assinante (0) neste passo.
    ''' </summary>
    Private Sub AcertaDatasVersaoAnterior()
        ' Each entry is table.field; adding a date column to the conversion means adding one
        ' string here.
        Dim aDatas() As String = {"animais.DataAlteracao", "animais.DataRetorno", "animais.DataDaUltimaVacina1", "animais.DataDaProximaVacina1",
                                  "animais.DataDaUltimaVacina2", "animais.DataDaProximaVacina2", "clientes.DataAlteracao", "clientes.DataDivida",
                                  "petshop.Data", "livrocaixa.Data", "agendadecompromissos.Data"}
        Dim cnx As New ClasseOleDb
        cnx.Abrir()
        For Each TabelaCampo As String In aDatas
            ' Splitting on the dot turns "clientes.DataDivida" into table clientes and field
            ' DataDivida.
            Dim Tabela As String = TabelaCampo.Split("."c)(0)
            Dim Campo As String = TabelaCampo.Split("."c)(1)
            ' DISTINCT converts each old date text once, and one UPDATE rewrites every row sharing
            ' it; LIKE '%/%' picks only values still in slash form, so running it again skips
            ' dates already converted.
            Dim Datas As DataTable = TabelaDoAcerto(cnx, "SELECT DISTINCT " & Campo & " FROM " & Tabela & " WHERE id_assinante IN (0, @id_assinante) AND " & Campo & " LIKE '%/%'")
            For Each Linha As DataRow In Datas.Rows
                Dim Antiga As String = Linha(0).ToString
                ' Text that IsDate rejects, such as 31/02/2009, is left unchanged.
                If IsDate(Antiga) Then
                    ' One open connection serves every UPDATE, and the command is recreated for
                    ' each value before its parameters are added.
                    cnx.ComandoSQL = "UPDATE " & Tabela & " SET " & Campo & " = @Nova WHERE id_assinante IN (0, @id_assinante) AND " & Campo & " = @Antiga"
                    cnx.CriaComandoSQL()
                    cnx.AdicionaParametros("@id_assinante", Id_do_Assinante)
                    ' CDate parses with the current culture, so 25/12/2009 is read as the 25th of
                    ' December only under a day-first culture.
                    cnx.AdicionaParametros("@Nova", rotinas.DataInvertida(CDate(Antiga), False))
                    cnx.AdicionaParametros("@Antiga", Antiga)
                    cnx.ExecutaSQL()
                End If
            Next
        Next
        cnx.Fechar()
    End Sub

    ''' <summary>
    ''' Devedor becomes S when the balance, with its comma turned into a dot and added to 0, is
    ''' above zero: 150,00 gives S and 0,00 gives N; every client of this subscriber is rewritten.
    ''' </summary>
    Private Sub MarcarDevedores()
        'SaldoDevedor é texto com vírgula decimal (150,00)
        ExecutaAcerto("UPDATE clientes SET Devedor = IF(REPLACE(SaldoDevedor, ',', '.') + 0 > 0, 'S', 'N') WHERE id_assinante = @id_assinante")
    End Sub

    Private Sub AcertaFornecedoresEProdutos()
        'o FORNECEDOR do produto antigo traz o nome ou o código antigo do fornecedor
        ExecutaAcerto("UPDATE petshop AS p INNER JOIN fornecedores AS f ON f.id_assinante = 0 AND (f.Fornecedor = p.Fornecedor OR CAST(f.Antigo_Codigo_Fornecedor AS CHAR) = p.Fornecedor) " &
                      "SET p.Codigo_Fornecedor = f.Codigo_Fornecedor WHERE p.id_assinante = 0")
        ' Must follow the join above, which needs both fornecedores and petshop still at
        ' id_assinante = 0.
        ExecutaAcerto("UPDATE fornecedores SET id_assinante = @id_assinante WHERE id_assinante = 0")
        ExecutaAcerto("UPDATE petshop SET id_assinante = @id_assinante WHERE id_assinante = 0")
    End Sub

    Private Sub AcertaRaca()
        Dim cnx As New ClasseOleDb
        cnx.Abrir()
        ' Each distinct species and race pair is looked up once with RetornaId_Raca, and its code
        ' is written to all matching animals of the subscriber.
        Dim Racas As DataTable = TabelaDoAcerto(cnx, "SELECT DISTINCT Especie, Raca FROM animais WHERE id_assinante = @id_assinante")
        For Each Linha As DataRow In Racas.Rows
            cnx.ComandoSQL = "UPDATE animais SET Codigo_Raca = @Codigo_Raca WHERE id_assinante = @id_assinante AND Especie = @Especie AND Raca = @Raca"
            cnx.CriaComandoSQL()
            cnx.AdicionaParametros("@id_assinante", Id_do_Assinante)
            cnx.AdicionaParametros("@Codigo_Raca", rotinas.RetornaId_Raca(Linha("Especie").ToString, Linha("Raca").ToString))
            cnx.AdicionaParametros("@Especie", Linha("Especie").ToString)
            cnx.AdicionaParametros("@Raca", Linha("Raca").ToString)
            cnx.ExecutaSQL()
        Next
        cnx.Fechar()
    End Sub

    ''' <summary>
    ''' Each statement runs on a connection of its own, and callers go on to their next step
    ''' whatever ExecutaSQL returns.
    ''' </summary>
    Private Sub ExecutaAcerto(ByVal sql As String)
        Dim cnx As New ClasseOleDb
        cnx.Abrir()
        cnx.ComandoSQL = sql
        cnx.CriaComandoSQL()
        ' @id_assinante is added to every statement, including ones whose SQL does not name it.
        cnx.AdicionaParametros("@id_assinante", Id_do_Assinante)
        cnx.ExecutaSQL()
        cnx.Fechar()
    End Sub

    ''' <summary>
    ''' Uses the caller's open connection and leaves it open, so the caller can keep issuing updates
    ''' on it and must close it itself.
    ''' </summary>
    Private Function TabelaDoAcerto(ByVal cnx As ClasseOleDb, ByVal sql As String) As DataTable
        Dim Tabela As New DataTable
        cnx.ComandoSQL = sql
        cnx.CriaComandoSQL()
        cnx.AdicionaParametros("@id_assinante", Id_do_Assinante)
        cnx.CriaDataAdapter()
        cnx.DataAdapterComando()
        cnx.PreencherDataSet(Tabela)
        Return Tabela
    End Function

End Class
