' Handles the pet record form's age and birth-date fields, posts a consultation to the cash book
' table, writes the day's line in the financial report, loads the owner's animals into the grid
' and moves an animal to another owner. Birth date and age drive each other: typing an age and
' pressing Enter fills day, month and year, and any change of year or unit recomputes the age.
' Financeiro_Referente writes a line containing "(animal). service", and GravarNolivrocaixa later
' cuts the last such parenthesised part out as the default cash-book description. The routines
' share the form's fields strCodigoCliente, strCodigoAnimal and Id_do_Assinante, and the database
' routines open a ClasseOleDb connection of their own and close it before reloading grids.
Imports System.Data.OleDb
Partial Public Class FormAnimaisCadastro
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Posts one credit entry to livrocaixa for the current owner from the form's credit, debt,
    ''' payment method and vet, with a description the user confirms in an input box, then reloads
    ''' the financial table.
    ''' </summary>
    Private Sub GravarNolivrocaixa()
        Dim Datadaconsulta As String = DataAlteracaoTextBox.Text

        If Datadaconsulta <> Today.ToShortDateString Then
            ' Style 19 is Yes/No/Cancel with a critical icon; Cancel (2) aborts before any
            ' connection is opened, Yes (6) moves the date to today, and No (7) falls through and
            ' posts with the typed date.
            Select Case MsgBox("A data da consulta não é a data de hoje. Alterá-la para " & Today.ToShortDateString & "?", 19, "Livro Caixa")
                Case 2
                    MsgBox("Operação cancelada")
                    Exit Sub
                Case 6
                    DataAlteracaoTextBox.Text = Today
            End Select
        End If

        Dim rr As ClasseRotinasDiversas = New ClasseRotinasDiversas
        Dim cn As ClasseOleDb

        cn = New ClasseOleDb
        cn.Abrir()
        '=============================================
        '  preparando a entrada do livro caixa
        '=============================================
        Dim referente As String = RelatFinanceiroTextBox.Text
        Dim inicioParentese As Integer = 0
        Dim i As Integer
        Dim entrada As String = "0,00"

        If CreditoTextBox.Text.Length > 0 Then
            '-- entrada padrão = 0,00
            entrada = CreditoTextBox.Text
        End If

        Try
            ' InStr from position i finds the first "(" at or after i, so walking i downward stops
            ' at the last "(" in the text. Example: a report ending "...(Tom). CONSULTA" then
            ' "...(Rex). CONSULTA" yields "(Rex). CONSULTA", capped at 50 characters.
            For i = Len(referente) To 1 Step -1
                inicioParentese = InStr(i, referente, "(")
                If inicioParentese > 0 Then
                    referente = Mid(referente, inicioParentese, 50) '---Retorna 50 caracteres a partir da primeira ocorrencia de "("
                    Exit For
                End If
            Next i

            '--- caso não encontrou parenteses
            If referente.Length > 50 Then
                ' With no parenthesis the whole text was kept; text longer than 50 is dropped so
                ' the default starts empty, while shorter text is offered as is.
                referente = ""
            End If

            ' Cancelling the InputBox returns an empty string, which lands in the 'Referente'
            ' warning and nothing is inserted.
            referente = InputBox("Referente:", "Livro Caixa - Serviços Prestados", referente)

            If referente.Length > 0 Then
                '--------------------
                'inserir a entrada
                '-----------------
                Try
                    ' Clears parameters left on the wrapper by an earlier command; a failure here
                    ' is ignored.
                    cn.LimparParametros()
                Catch ex As Exception

                End Try

                Try
                    cn.ComandoSQL = "INSERT INTO livrocaixa " &
                    "(id_assinante, Codigo_Proprietario, " &
                    "data, cliente, " &
                    "cidade, referente," &
                    "veterinario, " &
                    "entrada, saida, haver, FormaDePgto) " & "VALUES (@id_assinante, @Codigo_Proprietario, " &
                    "@data, @cliente, " &
                    "@cidade, @referente, " &
                    "@veterinario, " &
                    "@entrada, @saida, @haver, @FormaDePgto)"
                    ' Parameters are added in the same order as the placeholders in the INSERT;
                    ' OleDb binds them by position, so reordering either list shifts values into
                    ' the wrong columns.
                    cn.CriaComandoSQL()

                    '---------Nomeando as variáveis preenchidas
                    cn.AdicionaParametros("@id_assinante", Id_do_Assinante)
                    cn.AdicionaParametros("@Codigo_Proprietario", strCodigoCliente)

                    cn.AdicionaParametros("@data", rr.DataInvertida(DataAlteracaoTextBox.Text, False))
                    cn.AdicionaParametros("@cliente", NomeCompletoTextBox.Text)
                    cn.AdicionaParametros("@cidade", CidadeTextBox.Text)
                    ' Free-text fields are cut with Mid to 50, 25 and 30 characters; shorter
                    ' strings pass unchanged.
                    cn.AdicionaParametros("@referente", Mid(referente, 1, 50))
                    cn.AdicionaParametros("@veterinario", Mid(VeterinarioComboBox.Text, 1, 25))
                    cn.AdicionaParametros("@entrada", entrada)
                    ' The entry is always income: saida is fixed at zero and haver copies the debt
                    ' box as text.
                    cn.AdicionaParametros("@saida", "0,00")
                    cn.AdicionaParametros("@haver", SaldoDevedorTextBox.Text)
                    cn.AdicionaParametros("@FormaDePgto", Mid(FormaPagComboBox.Text, 1, 30))

                    If Not cn.ExecutaSQL() Then MsgBox("Falha na execução do comando.")
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
            Else
                MsgBox("É necessário preencher a informação 'Referente'.", vbInformation, "Livro Caixa")
            End If 'string referente

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        ' Reached on every path after Abrir, including failed inserts, because the exceptions
        ' above are caught.
        cn.Fechar()

        CarregaTabelaRelatFinanc()

    End Sub

    Private Sub txtIdade_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtIdade.KeyPress
        ' Backspace (8), comma (44), digits (48-57) and 127 pass through; Enter (13) fills the
        ' birth date and is not suppressed; any other key becomes Chr(0) and never reaches the
        ' box.
        Select Case Asc(e.KeyChar.ToString)
            'BACKSPACE e VIRGULA
            Case 8, 44
                Return
            Case 48 To 57, 127
                Return
            Case 13
                PreencherDiaMesAno(True)
            Case Else
                e.KeyChar = Chr(0)
        End Select

    End Sub

    ''' <summary>
    ''' Turns the typed age back into a birth date counted from today. With pergunta False an
    ''' existing year is left untouched; with True the user must confirm overwriting it.
    ''' </summary>
    Private Sub PreencherDiaMesAno(pergunta As Boolean)
        Dim soma As Integer
        Dim Data_do_Evento As Date

        Dim idadeDigitada As String = txtIdade.Text
        ' Selecting index 0 raises SelectedIndexChanged, whose CalcularIdade may clear or rewrite
        ' txtIdade, so the typed age is put back right after.
        If cmbAnos.SelectedIndex = -1 Then cmbAnos.SelectedIndex = 0 : txtIdade.Text = idadeDigitada
        If txtIdade.Text.Length > 0 Then
            If NascAnoTextBox.Text <> "" Then
                If pergunta = False Then Exit Sub
                If MsgBox("Confirma alteração?", MsgBoxStyle.YesNo, "Data de Nascimento") = MsgBoxResult.No Then Exit Sub
            End If

            Select Case cmbAnos.Text
                Case "anos"
                    ' Val stops at the first non-numeric character, so "1,5" reads as 1; years
                    ' count as 365 days and months as 30, e.g. 2 anos subtracts 730 days.
                    soma = Int(Val(txtIdade.Text) * 365)  'Qnd tick anos 
                Case "meses"
                    soma = Int(Val(txtIdade.Text) * 30)  'Qnd tick meses 
                Case "dias"
                    soma = Int(Val(txtIdade.Text))
            End Select
            Try
                Data_do_Evento = Today.AddDays(0 - soma)
                ' Day and month are set before the year because setting NascAnoTextBox raises
                ' TextChanged, which runs CalcularIdade on all three boxes and rewrites the age
                ' from the new date.
                NascDiaTextBox.Text = Data_do_Evento.Day
                NascMesTextBox.Text = Data_do_Evento.Month
                NascAnoTextBox.Text = Data_do_Evento.Year
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Derives the age in txtIdade from the three birth-date boxes in the unit chosen in cmbAnos;
    ''' it runs whenever the year or the unit changes.
    ''' </summary>
    Private Sub CalcularIdade()
        If cmbAnos.Text.Length = 0 Then cmbAnos.Text = "anos"
        ' A year shorter than two characters is treated as still being typed, so the age is only
        ' blanked.
        If NascAnoTextBox.Text.Length < 2 Then
            txtIdade.Text = ""
            Exit Sub
        End If

        Dim strDia As String
        Dim strMes As String
        ' A missing day or month defaults to 1, so a year alone is read as 1 January of that year.
        If NascDiaTextBox.Text.Length = 0 Then
            strDia = "1"
        Else
            strDia = NascDiaTextBox.Text
        End If
        If NascMesTextBox.Text.Length = 0 Then
            strMes = "1"
        Else
            strMes = NascMesTextBox.Text
        End If

        Dim Data_de_Nascimento As Date
        ' IsDate and the implicit Date conversion both read "d/m/yyyy" using the current culture's
        ' date order.
        If IsDate(strDia & "/" & strMes & "/" & NascAnoTextBox.Text) Then
            Data_de_Nascimento = strDia & "/" & strMes & "/" & NascAnoTextBox.Text
        Else
            MsgBox("A data de nascimento não é valida")
            ' Clearing the year raises TextChanged again; that nested call sees an empty year and
            ' only blanks the age.
            NascDiaTextBox.Text = ""
            NascMesTextBox.Text = ""
            NascAnoTextBox.Text = ""
            txtIdade.Text = ""
            Exit Sub
        End If

        ' Whole days from birth to today; e.g. 45 days shows as 0.1 anos, 1.5 meses or 45 dias.
        Dim intResultado As Integer = DateDiff("d", Data_de_Nascimento, Today)

        With txtIdade
            Select Case cmbAnos.Text
                Case "anos"
                    .Text = FormatNumber(intResultado / 365, 1)  'Qnd tick anos 
                Case "meses"
                    .Text = FormatNumber(intResultado / 30, 1)  'Qnd tick meses 
                Case "dias"
                    .Text = intResultado
            End Select
        End With

    End Sub

    Private Sub cmbAnos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbAnos.SelectedIndexChanged
        CalcularIdade()
    End Sub

    Private Sub NascAnoTextBox_TextChanged(sender As Object, e As EventArgs) Handles NascAnoTextBox.TextChanged
        CalcularIdade()
    End Sub

    Private Sub InserirToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InserirToolStripMenuItem.Click
        InserirAnexo()
    End Sub

    Private Sub VisualizarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VisualizarToolStripMenuItem.Click
        VisualizarAnexo()
    End Sub

    Private Sub ExcluirToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExcluirImagemToolStripMenuItem.Click
        ExcluirAnexo()
    End Sub

    ''' <summary>
    ''' Appends one line for today's visit to the financial report text, unless today's date already
    ''' appears anywhere in it.
    ''' </summary>
    Private Sub Financeiro_Referente()
        '-- se já existir o mesmo codigo, não mexe
        If RelatFinanceiroTextBox.Text Like "*" & Date.Today.ToShortDateString & "*" Then Exit Sub

        '--- preencher a quantia paga
        Dim entrada As String = "0,00"
        Try
            ' CDbl fails on an empty or non-numeric credit, leaving "0,00"; otherwise the amount
            ' gets group separators and two decimals.
            entrada = Format(CDbl(CreditoTextBox.Text), "#,###.00").ToString
        Catch ex As Exception

        End Try

        With RelatFinanceiroTextBox
            ' The first line holds only "date.(animal). "; later lines start on a new line and
            ' insert three characters of the vet name, from position 5, between date and animal.
            ' The "(" before the animal is what GravarNolivrocaixa searches for.
            .Text = IIf(.Text.Length > 0, .Text & vbNewLine & Date.Today.ToShortDateString & "." & Mid(VeterinarioComboBox.Text, 5, 3) & ".(" & NomeAnimalTextBox.Text & "). ", Date.Today.ToShortDateString & ".(" & NomeAnimalTextBox.Text & "). ")
            ' The service is vaccine 1 or 2 when its date is today, otherwise CONSULTA.
            If DataDaUltimaVacina1TextBox.Text = Date.Today.ToShortDateString Then
                .Text = .Text & UltimaVacina1ComboBox.Text
            ElseIf DataDaUltimaVacina2TextBox.Text = Date.Today.ToShortDateString Then
                .Text = .Text & UltimaVacina2ComboBox.Text
            Else
                .Text = .Text & "CONSULTA"
            End If
            ' Replacing the comma with a dot lets Val read decimals, so "50,5" counts as 50.5;
            ' only a positive credit adds payment method and amount.
            If Val(Replace(CreditoTextBox.Text, ",", ".")) > 0 Then
                .Text = .Text & ". " & FormaPagComboBox.Text & " R$ " & entrada
            End If
            Try
                ' A CDbl failure on the debt drops only the "DEVE" part of the line.
                If Val(Replace(SaldoDevedorTextBox.Text, ",", ".")) > 0 Then .Text = .Text & ". DEVE R$ " & Format(CDbl(SaldoDevedorTextBox.Text), "#,###.00").ToString
            Catch ex As Exception

            End Try

            .SelectionStart = .Text.Length
            .SelectionLength = 1
        End With
    End Sub

    ''' <summary>
    ''' Blocks both quote characters; a form-level KeyPress sees keys typed in child controls only
    ''' when the form's KeyPreview is on.
    ''' </summary>
    Private Sub FormCadanimais2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        'trabalhar no banco de dados
        Select Case e.KeyChar
            Case "'", """" 'bloqueia aspas duplas ('"')   e     aspas simples ("'"), 
                e.KeyChar = Chr(0)
                Exit Sub
        End Select
    End Sub

    Private Sub RelatorioClinicoTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles RelatorioClinicoTextBox.KeyPress
        'trabalhar no banco de dados
        Select Case e.KeyChar
            Case "'", """" 'bloqueia aspas duplas ('"')   e     aspas simples ("'"), 
                e.KeyChar = Chr(0)
                Exit Sub
        End Select
    End Sub

    Private Sub PreencheTabelaanimais()
        Try
            If strCodigoCliente.Length > 0 Then
                ' Subscriber id and owner code are concatenated unquoted, so both must hold
                ' numeric text. Columns 4 and 6 here are the two vaccine dates that
                ' AcertaTabelaAnimal converts.
                Dim SQLDataGrid As String = "SELECT NomeAnimal, Especie, Raca, UltimaVacina1, DataDaUltimaVacina1, UltimaVacina2, DataDaUltimaVacina2, VacinaAplicadaDomicilio, Codigo_Animal " &
                 " FROM animais WHERE id_assinante = " & Id_do_Assinante & " AND Codigo_Proprietario = " & strCodigoCliente &
                " ORDER BY NomeAnimal"
                Dim cn As ClasseOleDb = New ClasseOleDb()
                cn.Abrir()
                DataGridView1.DataSource = cn.RetornaTable(SQLDataGrid)
                cn.Fechar()

                ' Must follow the DataSource assignment, since it rewrites cells of the bound
                ' rows.
                AcertaTabelaAnimal()

                PreencheTextBoxAnimais()
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub AcertaTabelaAnimal()
        Dim rr As ClasseRotinasDiversas = New ClasseRotinasDiversas
        Dim strData As String
        ' Converts each row's vaccine dates back from the stored inverted form; any failure skips
        ' the rest of that row, so an error in column 4 leaves column 6 unconverted.
        For i As Integer = 0 To DataGridView1.RowCount - 1
            Try
                strData = DataGridView1.Item(4, i).Value
                DataGridView1.Item(4, i).Value = rr.DesinverteData(strData)

                strData = DataGridView1.Item(6, i).Value
                DataGridView1.Item(6, i).Value = rr.DesinverteData(strData)
            Catch ex As Exception

            End Try

        Next
    End Sub

    ''' <summary>
    ''' Switches the edit panel to the animal in the grid's current row: pending edits are saved
    ''' first, then the record, age, vaccine table and financial table are reloaded and tab 1 is
    ''' shown.
    ''' </summary>
    Private Sub AbrirOutraFicha()
        SalvarAlteracoes()
        SalvoAlteracoes = "S"

        Mensagem("Edição de Registro - Utilize duplo clique do mouse para preenchimento automático de campos - Tecle em GRAVAR para salvar alterações.")
        acao = "EDITAR"
        ' strCodigoAnimal is set before the reload calls, and CalcularIdade follows PreencherDados
        ' so the age reflects the record just loaded.
        strCodigoAnimal = DataGridView1.CurrentRow.Cells.Item("Codigo_Animal").Value.ToString()

        PreencherDados()
        CalcularIdade()
        CarregaTabelaVacAplic()
        CarregaTabelaRelatFinanc()
        TabControlanimais.SelectedIndex = 1
        NomeAnimalTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Does nothing when the current cell already shows the animal being edited.
    ''' </summary>
    Private Sub btnEscolheAnimal_Click(sender As Object, e As EventArgs)
        '==========================================================================
        '--- Mudando de animal sem sair do cadastro
        '==========================================================================
        If DataGridView1.CurrentCell.Value.ToString = NomeAnimalTextBox.Text Then
            Exit Sub
        End If

        AbrirOutraFicha()
        PreencheTextBoxAnimais()
    End Sub

    Private Sub DataDividaTextBox_DoubleClick(sender As Object, e As EventArgs) Handles DataDividaTextBox.DoubleClick
        DataDividaTextBox.Text = Date.Today.ToShortDateString
    End Sub

    Private Sub btnmedicamentos_Click(sender As Object, e As EventArgs) Handles medicamentosToolStripMenuItem.Click, btnmedicamentos.Click
        FormmedicamentosListagem.Show()
    End Sub

    Private Sub btnDoses_Click(sender As Object, e As EventArgs) Handles btnDoses.Click
        FormCalcDose.Show()
    End Sub

    Private Sub btnEstudos_Click(sender As Object, e As EventArgs) Handles btnEstudos.Click
        FormEstudosListagem.Show()
    End Sub

    Private Sub btnDieta_Click(sender As Object, e As EventArgs) Handles btnDieta.Click
        FormDietaEmag.Show()
    End Sub

    ''' <summary>
    ''' Moves the current animal to an owner picked in the client search dialog, then reloads the
    ''' owner data and animal grid under that owner.
    ''' </summary>
    Private Sub AlterarProprietárioToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles AlterarProprietárioToolStripMenuItem.Click

        Dim rr As ClasseRotinasDiversas = New ClasseRotinasDiversas
        Dim cn As ClasseOleDb
        cn = New ClasseOleDb
        cn.Abrir()

        Try
            Dim texto As String
            ' Without both codes nothing happens and the connection is closed at the end.
            If strCodigoCliente.Length > 0 And strCodigoAnimal.Length > 0 Then
                If vbYes = MsgBox("Deseja mudar o dono de " & NomeAnimalTextBox.Text & "?", MsgBoxStyle.YesNo, "Alteração de proprietário") Then
                    SalvarAlteracoes()
                    Dim form As FormClientesLocalizar = New FormClientesLocalizar
                    ' Modal, so the code is read only after the dialog closes; an empty code means
                    ' nobody was picked.
                    form.ShowDialog()
                    texto = form.strCodigoDoProprietario
                    If texto.Length = 0 Then
                        MsgBox("Operação cancelada")
                        cn.Fechar()
                        Exit Sub
                    End If
                    '-----------------------
                    'Alterando proprietário
                    '-----------------------
                    Try
                        ' The connection is closed and reopened after the dialog, before the
                        ' UPDATE; errors here are ignored.
                        cn.Fechar()
                        cn = New ClasseOleDb()
                        cn.Abrir()
                        rr = New ClasseRotinasDiversas()

                    Catch ex As Exception

                    End Try

                    Dim strComando As String = "UPDATE animais SET Codigo_Proprietario = @Codigo_Proprietario" &
                            " WHERE id_assinante = @id_assinante" &
                            " AND Codigo_Animal = @Codigo_Animal"
                    cn.ComandoSQL = strComando
                    cn.CriaComandoSQL()
                    cn.AdicionaParametros("@Codigo_Proprietario", texto)
                    cn.AdicionaParametros("@id_assinante", Id_do_Assinante)
                    cn.AdicionaParametros("@Codigo_Animal", strCodigoAnimal)

                    If cn.ExecutaSQL Then
                        ' The form's owner code switches to the new owner before reloading, so the
                        ' owner fields and grid show that owner's data.
                        strCodigoCliente = texto
                        rr.DaUmTempo(2)
                        PreencherDadosDoProprietario()

                        PreencheTabelaanimais()
                        Mensagem("Registro alterado com sucesso.")
                    Else
                        MsgBox("Falha na execução do comando.")
                    End If
                    '---------------------
                    'fim alterando proprietário
                    '---------------------
                Else
                    cn.Fechar()
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        cn.Fechar()
    End Sub

    Private Sub btnTabHonor_Click(sender As Object, e As EventArgs) Handles TabelaDeHonoráriosToolStripMenuItem.Click, btnTabHonor.Click
        FormHonorariosListagem.Show()
    End Sub

    Private Sub GeralToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GeralToolStripMenuItem.Click
        Dim frm As FormGmail = New FormGmail(EmailTextBox.Text, "")
        frm.Show()
    End Sub
End Class
