' Searches the current subscriber's animals, joined with their owners and races, and shows the
' results in DataGridView1. Up to three free-text filters are used, each tied to the column picked
' in its combo box, plus an optional exact match on Obito. Selecionar builds and runs the query
' and colors owner names by the Devedor flag. The edit, delete, add and report handlers read the
' current row by column position, so they rely on the SELECT order: cell 7 is Codigo_Animal, 8 is
' Codigo_Proprietario and 9 is Devedor. Whether FormAnimaisCadastro or FormBtCadAnCli opens
' depends on rotinas.PodeEntrar("animais", False).
Imports MySql.Data.MySqlClient
Public Class FormAnimaisListagemGeral

    ''' <summary>
    ''' Public state set from the current row: the two codes hold the chosen animal and owner keys,
    ''' and Acao holds the mode passed to the registration forms; btnSair_Click blanks both codes
    ''' before closing.
    ''' </summary>
    Public strValorRetCodAnimal, strValorRetCodProprietario, Acao As String
    ''' <summary>
    ''' Shared helper used here for dates, permission checks, race lookups, file opening and the
    ''' Excel export.
    ''' </summary>
    Dim rotinas As New ClasseRotinasDiversas

    ''' <summary>
    ''' The default indexes follow Selecionar's cases: box 1 searches owner name (0), box 2 searches
    ''' animal name (8) and box 3 searches Identificacao (11); focus goes to box 1 so the user can
    ''' type and press Enter.
    ''' </summary>
    Private Sub FormListagemanimais_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ToolStripComboBox1.SelectedIndex = 0
        ToolStripComboBox2.SelectedIndex = 8
        ToolStripComboBox3.SelectedIndex = 11
        ToolStripTextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Doubles backslashes and single quotes so the typed text stays inside the quoted LIKE
    ''' literal, for example a\b'c becomes a\\b''c.
    ''' </summary>
    Private Function EscaparSQL(ByVal valor As String) As String
        Return valor.Replace("\", "\\").Replace("'", "''")
    End Function

    ''' <summary>
    ''' Each non-empty search box adds one AND condition on the column its combo index selects:
    ''' indexes 0 to 7 target clientes and 8 to 13 target animais, so the same column can be
    ''' constrained twice if two combos match.
    ''' </summary>
    Private Sub Selecionar()
        'verificar se tem algum campo preenchido
        If ToolStripTextBox1.Text.Length = 0 And ToolStripTextBox2.Text.Length = 0 And ToolStripTextBox3.Text.Length = 0 Then
            MsgBox("Preencha ao menos um campo de pesquisa.")
            Exit Sub
        End If
        'motar raca
        Dim strRaca As String = ""
        Dim vetor() As String
        Dim i, f As Integer
        ' Data starts as today's date passed through rotinas.DataInvertida, and the Data Alt.
        ' cases fall back to it when the typed text does not convert to a Date.
        Dim Data As String = rotinas.DataInvertida(Today.ToShortDateString, False)
        'montar sql

        Dim strSQL As String = "SELECT clientes.NomeCompleto AS Nome, animais.NomeAnimal AS Animal, racas.Raca AS Raça, clientes.Fone, clientes.Endereco AS Endereço, clientes.Email, racas.Especie, animais.Codigo_Animal, clientes.Codigo_Proprietario, clientes.Devedor " & _
            "FROM animais,clientes, racas " & _
            "WHERE(clientes.Codigo_Proprietario = animais.Codigo_Proprietario) AND racas.Codigo_raca = animais.Codigo_raca AND animais.id_assinante = " & Id_do_Assinante & " "

        ' The base query joins animais to clientes and racas in its WHERE clause and limits rows
        ' to Id_do_Assinante; every filter appends " AND ...", so the order of the boxes does not
        ' change the result set, and LIKE '%text%' matches the text anywhere in the column.
        If ToolStripTextBox1.Text.Length > 0 Then
            Select Case ToolStripComboBox1.SelectedIndex
                Case 0
                    strSQL += " AND clientes.NomeCompleto LIKE '%" & EscaparSQL(ToolStripTextBox1.Text) & "%'"
                Case 1
                    strSQL += " AND clientes.CPF LIKE '%" & EscaparSQL(ToolStripTextBox1.Text) & "%'"
                Case 2
                    strSQL += " AND clientes.Cidade LIKE '%" & EscaparSQL(ToolStripTextBox1.Text) & "%'"
                Case 3
                    strSQL += " AND clientes.Endereco LIKE '%" & EscaparSQL(ToolStripTextBox1.Text) & "%'"
                Case 4
                    strSQL += " AND clientes.Bairro LIKE '%" & EscaparSQL(ToolStripTextBox1.Text) & "%'"
                Case 5
                    strSQL += " AND clientes.CEP LIKE '%" & EscaparSQL(ToolStripTextBox1.Text) & "%'"
                Case 6
                    strSQL += " AND clientes.Fone LIKE '%" & EscaparSQL(ToolStripTextBox1.Text) & "%'"
                Case 7
                    strSQL += " AND clientes.Email LIKE '%" & EscaparSQL(ToolStripTextBox1.Text) & "%'"
                Case 8
                    strSQL += " AND animais.NomeAnimal LIKE '%" & EscaparSQL(ToolStripTextBox1.Text) & "%'"
                Case 9
                    strSQL += " AND animais.Especie LIKE '%" & EscaparSQL(ToolStripTextBox1.Text) & "%'"
                Case 10 '"Raça", 
                    ' Race names are matched indirectly: the typed text, wrapped in % wildcards,
                    ' goes to rotinas.RetornaVetorId_Raca, and the returned race ids are
                    ' concatenated into an IN list on animais.Codigo_Raca.
                    vetor = rotinas.RetornaVetorId_Raca("%", "%" & ToolStripTextBox1.Text & "%")
                    For f = 0 To vetor.Length - 1
                        strRaca += vetor(f)
                        If f < vetor.Length - 2 Then strRaca += ", "
                    Next
                    strSQL += " AND animais.Codigo_Raca IN (" & strRaca & ")"
                Case 11
                    strSQL += " AND animais.Identificacao LIKE '%" & EscaparSQL(ToolStripTextBox1.Text) & "%'"
                Case 12 '"Data Alt.",
                    Try
                        ' CType throws on text that is not a date, and the empty Catch keeps the
                        ' previous Data.
                        Data = rotinas.DataInvertida(CType(ToolStripTextBox1.Text, Date), False)
                    Catch ex As Exception
                    End Try
                    ' Exact equality on DataAlteracao, using the string DataInvertida produced,
                    ' quoted as is.
                    strSQL += "  AND animais.DataAlteracao = '" & Data & "'"
                Case 13
                    strSQL += " AND animais.RelatorioClinico LIKE '%" & EscaparSQL(ToolStripTextBox1.Text) & "%'"
            End Select
        End If
        If ToolStripTextBox2.Text.Length > 0 Then
            Select Case ToolStripComboBox2.SelectedIndex
                Case 0
                    strSQL += " AND clientes.NomeCompleto LIKE '%" & EscaparSQL(ToolStripTextBox2.Text) & "%'"
                Case 1
                    strSQL += " AND clientes.CPF LIKE '%" & EscaparSQL(ToolStripTextBox2.Text) & "%'"
                Case 2
                    strSQL += " AND clientes.Cidade LIKE '%" & EscaparSQL(ToolStripTextBox2.Text) & "%'"
                Case 3
                    strSQL += " AND clientes.Endereco LIKE '%" & EscaparSQL(ToolStripTextBox2.Text) & "%'"
                Case 4
                    strSQL += " AND clientes.Bairro LIKE '%" & EscaparSQL(ToolStripTextBox2.Text) & "%'"
                Case 5
                    strSQL += " AND clientes.CEP LIKE '%" & EscaparSQL(ToolStripTextBox2.Text) & "%'"
                Case 6
                    strSQL += " AND clientes.Fone LIKE '%" & EscaparSQL(ToolStripTextBox2.Text) & "%'"
                Case 7
                    strSQL += " AND clientes.Email LIKE '%" & EscaparSQL(ToolStripTextBox2.Text) & "%'"
                Case 8
                    strSQL += " AND animais.NomeAnimal LIKE '%" & EscaparSQL(ToolStripTextBox2.Text) & "%'"
                Case 9
                    strSQL += " AND animais.Especie LIKE '%" & EscaparSQL(ToolStripTextBox2.Text) & "%'"
                Case 10 '"Raça", 
                    ' Cleared here because box 1 may already have filled strRaca with its own race
                    ' ids.
                    strRaca = ""
                    vetor = rotinas.RetornaVetorId_Raca("%", "%" & ToolStripTextBox2.Text & "%")
                    For f = 0 To vetor.Length - 1
                        strRaca += vetor(f)
                        If f < vetor.Length - 2 Then strRaca += ", "
                    Next
                    strSQL += " AND animais.Codigo_Raca IN (" & strRaca & ")"
                Case 11
                    strSQL += " AND animais.Identificacao LIKE '%" & EscaparSQL(ToolStripTextBox2.Text) & "%'"
                Case 12 '"Data Alt.",
                    Try
                        ' Data is shared across boxes, so if box 1 parsed a date and this text
                        ' fails to parse, the filter reuses box 1's date rather than today.
                        Data = rotinas.DataInvertida(CType(ToolStripTextBox2.Text, Date), False)
                    Catch ex As Exception
                    End Try
                    strSQL += "  AND animais.DataAlteracao = '" & Data & "'"
                Case 13
                    strSQL += " AND animais.RelatorioClinico LIKE '%" & EscaparSQL(ToolStripTextBox2.Text) & "%'"
            End Select
        End If
        If ToolStripTextBox3.Text.Length > 0 Then
            Select Case ToolStripComboBox3.SelectedIndex
                Case 0
                    strSQL += " AND clientes.NomeCompleto LIKE '%" & EscaparSQL(ToolStripTextBox3.Text) & "%'"
                Case 1
                    strSQL += " AND clientes.CPF LIKE '%" & EscaparSQL(ToolStripTextBox3.Text) & "%'"
                Case 2
                    strSQL += " AND clientes.Cidade LIKE '%" & EscaparSQL(ToolStripTextBox3.Text) & "%'"
                Case 3
                    strSQL += " AND clientes.Endereco LIKE '%" & EscaparSQL(ToolStripTextBox3.Text) & "%'"
                Case 4
                    strSQL += " AND clientes.Bairro LIKE '%" & EscaparSQL(ToolStripTextBox3.Text) & "%'"
                Case 5
                    strSQL += " AND clientes.CEP LIKE '%" & EscaparSQL(ToolStripTextBox3.Text) & "%'"
                Case 6
                    strSQL += " AND clientes.Fone LIKE '%" & EscaparSQL(ToolStripTextBox3.Text) & "%'"
                Case 7
                    strSQL += " AND clientes.Email LIKE '%" & EscaparSQL(ToolStripTextBox3.Text) & "%'"
                Case 8
                    strSQL += " AND animais.NomeAnimal LIKE '%" & EscaparSQL(ToolStripTextBox3.Text) & "%'"
                Case 9
                    strSQL += " AND animais.Especie LIKE '%" & EscaparSQL(ToolStripTextBox3.Text) & "%'"
                Case 10 '"Raça", 
                    ' Cleared for the same reason as in box 2: an earlier box may have left its
                    ' race ids in strRaca.
                    strRaca = ""
                    vetor = rotinas.RetornaVetorId_Raca("%", "%" & ToolStripTextBox3.Text & "%")
                    For f = 0 To vetor.Length - 1
                        strRaca += vetor(f)
                        If f < vetor.Length - 2 Then strRaca += ", "
                    Next
                    strSQL += " AND animais.Codigo_Raca IN (" & strRaca & ")"
                Case 11
                    strSQL += " AND animais.Identificacao LIKE '%" & EscaparSQL(ToolStripTextBox3.Text) & "%'"
                Case 12 '"Data Alt.",
                    Try
                        Data = rotinas.DataInvertida(CType(ToolStripTextBox3.Text, Date), False)
                    Catch ex As Exception
                    End Try
                    strSQL += "  AND animais.DataAlteracao = '" & Data & "'"
                Case 13
                    strSQL += " AND animais.RelatorioClinico LIKE '%" & EscaparSQL(ToolStripTextBox3.Text) & "%'"
            End Select
        End If

        If ObitoToolStripTextBox.Text.Length > 0 Then
            ' Unlike the other filters, Obito uses an exact match, not LIKE.
            strSQL += "  AND animais.Obito = '" & EscaparSQL(ObitoToolStripTextBox.Text) & "'"
        End If

        ' Rows are sorted by owner and then by animal, so an owner's animals appear together.
        strSQL += " ORDER BY clientes.NomeCompleto, animais.NomeAnimal"

        ' Puts the finished query text on the clipboard, replacing whatever the user had copied.
        ' A clipboard held by another program does not stop the search.
        Try
            Clipboard.SetText(strSQL)
        Catch ex As Exception
        End Try

        ' RetornaTable loads the whole result into a table bound to the grid before the connection
        ' is closed with Fechar.
        Dim ClasseDados As New ClasseOleDb
        DataGridView1.DataSource = ClasseDados.RetornaTable(strSQL)
        ClasseDados.Fechar()

        Try
            ' Widths are set by position (0 Nome, 3 Fone, 4 Endereço, 5 Email); the Try swallows
            ' the error when the grid has fewer columns.
            DataGridView1.Columns.Item(0).Width = 300
            DataGridView1.Columns.Item(3).Width = 200
            DataGridView1.Columns.Item(4).Width = 300
            DataGridView1.Columns.Item(5).Width = 300
        Catch ex As Exception
        End Try

        ' Owners whose Devedor cell (9) is "S" get a red name in column 0, and all others get
        ' black, so colors left over from an earlier search are reset; a row that throws during
        ' the comparison is left unchanged.
        For i = 0 To DataGridView1.RowCount - 1
            Try
                If DataGridView1.Rows(i).Cells.Item(9).Value = "S" Then 'Devedor
                    DataGridView1.Rows(i).Cells.Item(0).Style.ForeColor = Color.Red
                Else
                    DataGridView1.Rows(i).Cells.Item(0).Style.ForeColor = Color.Black
                End If
            Catch ex As Exception
            End Try
        Next

    End Sub

    ''' <summary>
    ''' Editar works on DataGridView1.CurrentRow; the mouse position in e is not used to pick a row.
    ''' </summary>
    Private Sub DataGridView1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Right Then 'abrir no click do mouse direito para Alterar, Remover, Incluir
            Editar()
        End If
    End Sub

    ''' <summary>
    ''' Clears both codes so no selection is handed back when the form closes.
    ''' </summary>
    Private Sub btnSair_Click(sender As System.Object, e As System.EventArgs) Handles btnSair.Click
        strValorRetCodAnimal = ""
        strValorRetCodProprietario = ""
        Me.Close()
    End Sub

    ''' <summary>
    ''' Stores the current row's animal and owner codes and closes the form; when there is no
    ''' current row, reading Cells throws, and the catch shows a hint and blanks both codes.
    ''' </summary>
    Private Sub SairComValor()
        If DataGridView1.Rows.Count = 0 Then
            MsgBox("É necessário selecionar um registro",, Nothing)
            Exit Sub
        End If
        Try
            ' Cells 7 and 8 are Codigo_Animal and Codigo_Proprietario in Selecionar's SELECT
            ' order.
            strValorRetCodAnimal = DataGridView1.CurrentRow.Cells(7).Value.ToString
            strValorRetCodProprietario = DataGridView1.CurrentRow.Cells(8).Value.ToString
            Me.Close()
        Catch ex As Exception
            MsgBox("Clique no botão à direita, na barra de ferramentas, e selecione um registro",, Nothing)
            strValorRetCodAnimal = ""
            strValorRetCodProprietario = ""
        End Try
    End Sub

    Private Sub btnEditar_Click(sender As System.Object, e As System.EventArgs) Handles btnEditar.Click
        Editar()
    End Sub
    ''' <summary>
    ''' Opens the registration form for the current row's animal, always passing "0" as the owner
    ''' code.
    ''' </summary>
    Private Sub Editar()

        Try
            ' With no current row, CurrentRow is Nothing and this throws, which leads to the
            ' message and an early exit.
            strValorRetCodAnimal = DataGridView1.CurrentRow.Cells(7).Value.ToString
        Catch ex As Exception
            MsgBox("Selecione um registro.",, Nothing)
            Exit Sub
        End Try

        If strValorRetCodAnimal.Length > 0 Then
            ' Only runs for a non-empty code. For example, code "15" with 3 rows gives "EDITAR";
            ' when the code is empty, Acao keeps whatever value it had before.
            Acao = IIf(strValorRetCodAnimal.Length > 0 And DataGridView1.Rows.Count > 0, "EDITAR", "ADICIONAR")
        End If

        If rotinas.PodeEntrar("animais", False) Then
            ' Both forms get the same arguments and are shown non-modally, so this listing stays
            ' open and is not refreshed when they close.
            Dim FormAnimaisCadastro As New FormAnimaisCadastro(strValorRetCodAnimal, "0", Acao)
            FormAnimaisCadastro.Show()
        Else
            Dim FormBtCadAnCli As New FormBtCadAnCli(strValorRetCodAnimal, "0", Acao)
            FormBtCadAnCli.Show()
        End If

    End Sub

    Private Sub btnExcluir_Click(sender As System.Object, e As System.EventArgs) Handles btnExcluir.Click

        ' Deleting needs the same PodeEntrar("animais", False) permission that selects the full
        ' registration form.
        If Not rotinas.PodeEntrar("animais", False) Then
            Exit Sub
        End If

        Try
            strValorRetCodAnimal = DataGridView1.CurrentRow.Cells(7).Value.ToString
        Catch ex As Exception
            ' A missing current row or a null cell leaves an empty code, which skips the deletion
            ' without a message.
            strValorRetCodAnimal = ""
        End Try
        If strValorRetCodAnimal <> "" Then

            ' The dialog title shows the owner name and the animal name from cells 0 and 1 of the
            ' current row.
            If MsgBox("Confirma a exclusão desse registro?", MsgBoxStyle.YesNo, DataGridView1.CurrentRow.Cells(0).Value.ToString & ": " & DataGridView1.CurrentRow.Cells(1).Value.ToString) = MsgBoxResult.Yes Then

                Dim ClasseBanco As New ClasseOleDb
                ClasseBanco.Abrir()
                ' The animal code is bound as the @CodigoAnimal parameter, while the subscriber id
                ' is concatenated; both conditions must match for a row to be deleted.
                ClasseBanco.ComandoSQL = "DELETE FROM animais WHERE id_assinante = " & Id_do_Assinante & " AND Codigo_Animal = @CodigoAnimal"
                ClasseBanco.CriaComandoSQL()
                ClasseBanco.AdicionaParametros("@CodigoAnimal", strValorRetCodAnimal)
                If ClasseBanco.ExecutaSQL = True Then
                    strValorRetCodAnimal = ""
                    ' Rerunning the search refreshes the grid; it still needs a filled search box,
                    ' otherwise the user sees the "Preencha" message instead.
                    Selecionar()
                Else
                    MsgBox("Falha ao executar comando.")
                End If
                ' Fechar runs whether the command succeeded or failed.
                ClasseBanco.Fechar()
            End If
        End If

    End Sub

    Private Sub btnManual_Click(sender As System.Object, e As System.EventArgs) Handles btnManual.Click
        ' Opens the online tutorial through the same helper used to open the report file.
        rotinas.ExecutarArquivo("http://manual.example/tutorial/index.html")
    End Sub

    ''' <summary>
    ''' Writes one fixed-width text line per grid row to Arquivos\Impressos\ListagemCliente.txt
    ''' under the application folder and then opens that file. Append is False, so each run
    ''' overwrites the previous report, and the file uses the system default encoding.
    ''' </summary>
    Private Sub btnRelatorio_Click(sender As System.Object, e As System.EventArgs) Handles btnEditorTexto.Click
        Dim i, nLinhas As Integer
        nLinhas = DataGridView1.RowCount
        Dim ARQUIVO As New IO.StreamWriter(My.Application.Info.DirectoryPath & "\Arquivos\Impressos\ListagemCliente.txt", False, System.Text.Encoding.Default)
        Dim strNome, strAnimal, strEspecie, strTelefone, strEndereco, strCodigoProp, strCodigoPet As String

        Dim Texto As String = ""
        Dim LinhaCompleta As String

        For i = 0 To nLinhas - 1
            LinhaCompleta = ""

            Try
                ' TamanhoFixo sets each field to the given width with " " and "E"; every Catch
                ' substitutes the same number of spaces, so a null cell does not shift the later
                ' fields.
                strNome = rotinas.TamanhoFixo(DataGridView1.Rows(i).Cells(0).Value.ToString.Trim, " ", 15, "E")
            Catch ex As Exception
                strNome = "               "
            End Try
            Try
                strAnimal = rotinas.TamanhoFixo(DataGridView1.Rows(i).Cells(1).Value, " ", 10, "E")
            Catch ex As Exception
                strAnimal = "          "
            End Try
            Try
                strEspecie = rotinas.TamanhoFixo(DataGridView1.Rows(i).Cells(2).Value, " ", 10, "E")
            Catch ex As Exception
                strEspecie = "          "
            End Try
            Try
                strTelefone = rotinas.TamanhoFixo(DataGridView1.Rows(i).Cells(3).Value, " ", 25, "E")
            Catch ex As Exception
                strTelefone = "                         "
            End Try
            Try
                strEndereco = rotinas.TamanhoFixo(DataGridView1.Rows(i).Cells(7).Value, " ", 35, "E")
            Catch ex As Exception
                strEndereco = "                                   "
            End Try
            Try
                strCodigoProp = rotinas.TamanhoFixo(DataGridView1.Rows(i).Cells(8).Value, " ", 15, "E")
            Catch ex As Exception
                strCodigoProp = "               "
            End Try
            Try
                strCodigoPet = rotinas.TamanhoFixo(DataGridView1.Rows(i).Cells(4).Value, " ", 30, "E")
            Catch ex As Exception
                strCodigoPet = "                              "
            End Try

            ' Each line holds cells 0, 1, 2, 3, 7, 8 and 4, in that order, with widths 15, 10, 10,
            ' 25, 35, 15 and 30 and single spaces between them, giving 146 characters.
            LinhaCompleta = strNome & " " & strAnimal & " " & strEspecie & " " & strTelefone & " " & strEndereco & " " & strCodigoProp & " " & strCodigoPet

            ' The line break goes before each row, so the file starts with an empty line and has
            ' none after the last row.
            Texto += vbCrLf & LinhaCompleta


        Next

        ' The whole text is built in memory and written in one call, and the file is closed before
        ' ExecutarArquivo opens it.
        ARQUIVO.Write(Texto)
        ARQUIVO.Close()

        'abrir arquivo
        rotinas.ExecutarArquivo(My.Application.Info.DirectoryPath & "\Arquivos\Impressos\ListagemCliente.txt")

    End Sub


    Private Sub FillToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles FillToolStripButton.Click
        Selecionar()
    End Sub

    Private Sub btnAdicionar_Click_1(sender As System.Object, e As System.EventArgs) Handles btnAdicionarProprietario.Click
        AdicionarNovoProprietario()
    End Sub
    ''' <summary>
    ''' The local rotinas hides the form's field; PodeCadastrar("clientes") must allow it, and both
    ''' animal and owner codes are passed as "0" with the ADICIONARNOVOPROPRIETARIO mode.
    ''' </summary>
    Private Sub AdicionarNovoProprietario()

        Dim rotinas As New ClasseRotinasDiversas

        If rotinas.PodeCadastrar("clientes") = False Then
            Exit Sub
        End If

        If rotinas.PodeEntrar("animais", False) Then
            Dim f As New FormAnimaisCadastro("0", "0", "ADICIONARNOVOPROPRIETARIO")
            f.Show()
        Else
            Dim f As New FormBtCadAnCli("0", "0", "ADICIONARNOVOPROPRIETARIO")
            f.Show()
        End If
    End Sub

    ''' <summary>
    ''' Needs PodeCadastrar("animais") and at least one row, then passes the current row's animal
    ''' and owner codes with the ADICIONARMAIS mode to the form chosen by PodeEntrar.
    ''' </summary>
    Private Sub btnAdicionarMais_Click(sender As System.Object, e As System.EventArgs) Handles btnAdicionarMais.Click

        Dim rotinas As New ClasseRotinasDiversas

        If rotinas.PodeCadastrar("animais") = False Then
            Exit Sub
        End If

        If DataGridView1.Rows.Count = 0 Then
            MsgBox("É necessário selecionar um registro",, Nothing)
            Exit Sub
        End If
        strValorRetCodAnimal = DataGridView1.CurrentRow.Cells(7).Value.ToString
        strValorRetCodProprietario = DataGridView1.CurrentRow.Cells(8).Value.ToString
        Acao = "ADICIONARMAIS"

        If rotinas.PodeEntrar("animais", False) Then
            Dim FormAnimaisCadastro As New FormAnimaisCadastro(strValorRetCodAnimal, strValorRetCodProprietario, Acao)
            FormAnimaisCadastro.Show()
        Else
            Dim FormBtCadAnCli As New FormBtCadAnCli(strValorRetCodAnimal, strValorRetCodProprietario, Acao)
            FormBtCadAnCli.Show()
        End If

    End Sub


    Private Sub btnExcel_Click(sender As System.Object, e As System.EventArgs) Handles btnExcel.Click
        ' Exports whatever DataGridView1 shows, including the code and Devedor columns.
        rotinas.DataGridParaExcel(DataGridView1)
    End Sub

    ''' <summary>
    ''' One handler serves all three search boxes: Enter starts Selecionar, and any other key is
    ''' left for normal typing.
    ''' </summary>
    Private Sub ToolStripTextBox1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox3.KeyPress, ToolStripTextBox2.KeyPress, ToolStripTextBox1.KeyPress
        Select Case e.KeyChar
            Case ChrW(Keys.Enter)
                Selecionar()
            Case Else
        End Select
    End Sub

    Private Sub ToolStripTextBox1_Click(sender As Object, e As System.EventArgs) Handles ToolStripTextBox1.Click
    End Sub

End Class
