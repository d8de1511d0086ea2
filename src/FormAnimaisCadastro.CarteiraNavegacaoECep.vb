' Handles part of an animal-record form: printing a vaccination card, stepping between the animals
' listed in DataGridView1, filling in the address from a postal-code lookup, and shaping what can
' be typed into some fields. To print, the fill button shows the print and preview dialogs; the
' print handler then draws the form's current field values at page positions from PosicaoCampos,
' which uses built-in defaults unless a position file overrides them. Moving to the next or
' previous animal first requires SalvarAlteracoes to succeed, then sets acao and strCodigoAnimal
' before reloading the record. Other menu items open files, forms or printouts through shared
' helper routines.
Option Explicit On
Imports System.Drawing.Printing
Imports MySql.Data.MySqlClient
Imports System.IO

Partial Public Class FormAnimaisCadastro
    Inherits System.Windows.Forms.Form

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ''''''''''''''''''''''''''''''''''''' CARTÃO DE VACINA ANIMAL '''''''''''''  

    Private Sub VersoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VersoToolStripMenuItem.Click
        Dim objrotinas As New ClasseRotinasDiversas
        Try
            ' The back-of-card RTF sits in Arquivos\RTF under the application folder; any failure
            ' to open it is reported in a message box rather than thrown.
            objrotinas.ExecutarArquivo("" & My.Application.Info.DirectoryPath & "\Arquivos\RTF\CartVacVerso.rtf")
        Catch ex As Exception
            MsgBox(Err.Description)
        End Try
    End Sub

    Private Sub PreencherToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreencherToolStripMenuItem.Click, btnPreencCartVac.Click
        ' The print dialog comes first and the preview second; the preview opens whatever the
        ' first dialog returns.
        PrintDialog1.ShowDialog()
        PrintPreviewDialog1.ShowDialog()
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Each value is drawn at the (X, Y) pair stored in one row of arrCampos, in page units;
        ' with the defaults the animal name lands at (40, 73).
        Dim s As Graphics = e.Graphics
        Dim ft As New Font("Courier New", 10, FontStyle.Bold)
        Dim PosX As Integer
        Dim PosY As Integer
        ' Holds the strings from PosicaoCampos; each one is converted to Integer when read into
        ' PosX or PosY, so every entry must be a whole number.
        Dim arrCampos As Array
        Dim Texto As String
        'Leio o arquivo e preencho o array
        arrCampos = PosicaoCampos()


        PosX = arrCampos(0, 0)
        PosY = arrCampos(0, 1)
        Texto = NomeAnimalTextBox.Text
        s.DrawString(Texto, ft, Brushes.Black, PosX, PosY)

        PosX = arrCampos(1, 0)
        PosY = arrCampos(1, 1)
        Texto = EspecieComboBox.Text
        s.DrawString(Texto, ft, Brushes.Black, PosX, PosY)

        PosX = arrCampos(2, 0)
        PosY = arrCampos(2, 1)
        Texto = RacaComboBox.Text
        s.DrawString(Texto, ft, Brushes.Black, PosX, PosY)

        PosX = arrCampos(3, 0)
        PosY = arrCampos(3, 1)
        Texto = SexoTextBox.Text
        s.DrawString(Texto, ft, Brushes.Black, PosX, PosY)

        PosX = arrCampos(4, 0)
        PosY = arrCampos(4, 1)
        ' Birth date is rebuilt from three separate boxes, e.g. 5, 03 and 2020 print as
        ' "5/03/2020", with no padding or validation.
        Texto = NascDiaTextBox.Text & "/" & NascMesTextBox.Text & "/" & NascAnoTextBox.Text
        s.DrawString(Texto, ft, Brushes.Black, PosX, PosY)

        PosX = arrCampos(5, 0)
        PosY = arrCampos(5, 1)
        Texto = PelagemComboBox.Text
        s.DrawString(Texto, ft, Brushes.Black, PosX, PosY)

        PosX = arrCampos(6, 0)
        PosY = arrCampos(6, 1)
        Texto = NomeCompletoTextBox.Text
        s.DrawString(Texto, ft, Brushes.Black, PosX, PosY)

        PosX = arrCampos(7, 0)
        PosY = arrCampos(7, 1)
        Texto = EnderecoTextBox.Text
        s.DrawString(Texto, ft, Brushes.Black, PosX, PosY)

        PosX = arrCampos(8, 0)
        PosY = arrCampos(8, 1)
        Texto = CidadeTextBox.Text & " / " & EstadoTextBox.Text
        s.DrawString(Texto, ft, Brushes.Black, PosX, PosY)

        PosX = arrCampos(9, 0)
        PosY = arrCampos(9, 1)
        Texto = FoneTextBox.Text
        s.DrawString(Texto, ft, Brushes.Black, PosX, PosY)

        PosX = arrCampos(10, 0)
        PosY = arrCampos(10, 1)
        ' Row 10 prints the animal name a second time; by default it goes to (894, 630), the
        ' right-hand part of the landscape sheet.
        Texto = NomeAnimalTextBox.Text
        s.DrawString(Texto, ft, Brushes.Black, PosX, PosY)

        s.Dispose()
    End Sub

    Private Sub PrintDocument1_QueryPageSettings(ByVal sender As Object, ByVal e As System.Drawing.Printing.QueryPageSettingsEventArgs) Handles PrintDocument1.QueryPageSettings
        'Esta definição de página de papel define o tamanho do papel A4 para
        'PrintDocument. Note-se que a pagina A4 é de 827 por 1169 em 100 dpi.
        Dim customPaperSize As New PaperSize("A4", 827, 1169)
        ' The size is given in hundredths of an inch; with Landscape set below, drawing space runs
        ' 1169 wide by 827 high, which is why the default X of 894 still fits on the page.
        e.PageSettings.PaperSize = customPaperSize
        ' Note as margens o valor padrão é 100
        e.PageSettings.Margins.Left = 0
        e.PageSettings.Margins.Top = 0
        e.PageSettings.Margins.Right = 0
        e.PageSettings.Margins.Bottom = 0
        'Este é o comando para Orientação por Modo Horizontal ativo(true) ou desativo(flase)
        e.PageSettings.Landscape = True
    End Sub

    ''' <summary>
    ''' Returns the print position of each card field: row n holds X in column 0 and Y in column 1,
    ''' and rows 0 to 10 follow the order PrintPage draws them in.
    ''' </summary>
    Private Function PosicaoCampos() As Array
        '1ª Posição X, 2ª Posição Y
        Dim arrCampos(11, 2) As String

        arrCampos(0, 0) = "40"
        arrCampos(1, 0) = "40"
        arrCampos(2, 0) = "180"
        arrCampos(3, 0) = "40"
        arrCampos(4, 0) = "180"
        arrCampos(5, 0) = "40"
        arrCampos(6, 0) = "40"
        arrCampos(7, 0) = "40"
        arrCampos(8, 0) = "40"
        arrCampos(9, 0) = "40"
        arrCampos(10, 0) = "894"


        arrCampos(0, 1) = "73"
        arrCampos(1, 1) = "108"
        arrCampos(2, 1) = "108"
        arrCampos(3, 1) = "144"
        arrCampos(4, 1) = "144"
        arrCampos(5, 1) = "179"
        arrCampos(6, 1) = "214"
        arrCampos(7, 1) = "250"
        arrCampos(8, 1) = "285"
        arrCampos(9, 1) = "321"
        arrCampos(10, 1) = "630"

        ' When the position file exists, its first 11 lines replace the X values of rows 0 to 10,
        ' and the next 11 lines replace the Y values in the same row order.
        If File.Exists("" & My.Application.Info.DirectoryPath & "\Arquivos\SVT\CartVacPosCampos.svt") Then
            Try
                Dim txtArquivo As New StreamReader("" & My.Application.Info.DirectoryPath & "\Arquivos\SVT\CartVacPosCampos.svt", System.Text.Encoding.Default)
                ' A file with fewer lines makes ReadLine return Nothing, so Trim throws; the empty
                ' Catch swallows it, leaving the rows already read from the file and the defaults
                ' for the rest.
                arrCampos(0, 0) = txtArquivo.ReadLine.Trim
                arrCampos(1, 0) = txtArquivo.ReadLine.Trim
                arrCampos(2, 0) = txtArquivo.ReadLine.Trim
                arrCampos(3, 0) = txtArquivo.ReadLine.Trim
                arrCampos(4, 0) = txtArquivo.ReadLine.Trim
                arrCampos(5, 0) = txtArquivo.ReadLine.Trim
                arrCampos(6, 0) = txtArquivo.ReadLine.Trim
                arrCampos(7, 0) = txtArquivo.ReadLine.Trim
                arrCampos(8, 0) = txtArquivo.ReadLine.Trim
                arrCampos(9, 0) = txtArquivo.ReadLine.Trim
                arrCampos(10, 0) = txtArquivo.ReadLine.Trim
                arrCampos(0, 1) = txtArquivo.ReadLine.Trim
                arrCampos(1, 1) = txtArquivo.ReadLine.Trim
                arrCampos(2, 1) = txtArquivo.ReadLine.Trim
                arrCampos(3, 1) = txtArquivo.ReadLine.Trim
                arrCampos(4, 1) = txtArquivo.ReadLine.Trim
                arrCampos(5, 1) = txtArquivo.ReadLine.Trim
                arrCampos(6, 1) = txtArquivo.ReadLine.Trim
                arrCampos(7, 1) = txtArquivo.ReadLine.Trim
                arrCampos(8, 1) = txtArquivo.ReadLine.Trim
                arrCampos(9, 1) = txtArquivo.ReadLine.Trim
                arrCampos(10, 1) = txtArquivo.ReadLine.Trim
                txtArquivo.Close()
            Catch ex As Exception
            End Try
        End If

        Return arrCampos
    End Function

    Private Sub GmailToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GmailToolStripMenuItem.Click
        Dim ObjRotinas As New ClasseRotinasDiversas
        ' Opens the webmail address through the same helper used for local files.
        ObjRotinas.ExecutarArquivo("https://mail.google.com/mail/")
    End Sub
    Private Sub btnlivrocaixa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles livrocaixaToolStripMenuItem.Click

        '**Gravação do livro caixa
        Dim mensagem, titulo, estilo As String
        Dim Resposta As MsgBoxResult

        ' The date is compared as text in the short date format, so any other spelling of today's
        ' date also triggers the question.
        If DataAlteracaoTextBox.Text <> Today.ToShortDateString Then
            mensagem = "A data da consulta não é a data de hoje. Alterá-la para " & Today.ToShortDateString & "?"
            ' 19 is Yes/No/Cancel with the exclamation icon; No keeps the old date and still goes
            ' on to the save question, and only Cancel stops.
            estilo = 19
            titulo = "Livro Caixa"
            Resposta = MsgBox(mensagem, estilo, titulo)
            Select Case Resposta
                Case MsgBoxResult.Yes
                    DataAlteracaoTextBox.Text = Today
                Case MsgBoxResult.Cancel
                    MsgBox("Operação cancelada")
                    Exit Sub
            End Select
        End If

        mensagem = "Gravar no Livro Caixa?"
        titulo = "Livro Caixa"
        ' 36 is Yes/No with the question icon; only Yes writes the cash-book entry.
        estilo = 36
        Resposta = MsgBox(mensagem, estilo, titulo)
        If Resposta = MsgBoxResult.Yes Then
            GravarNolivrocaixa()
        End If

    End Sub

    Private Sub SobreToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SobreToolStripMenuItem.Click
        'Ajuda Sobre
        FormSobre.Show()
    End Sub

    Private Sub btnAdicionarMais_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdicionarMais.Click, AdicionarMaisToolStripMenuItem.Click

        '**Cadastro de animais

        Dim objRotinas As New ClasseRotinasDiversas
        ' The add mode is entered only when PodeCadastrar allows another animal record; afterwards
        ' the second tab is shown with the cursor on the name.
        If objRotinas.PodeCadastrar("animais") = True Then
            Adicionar(True)
            TabControlanimais.SelectedIndex = 1
            NomeAnimalTextBox.Focus()
        End If

    End Sub

    Private Sub HemogramaCaesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HemogramaCaesToolStripMenuItem.Click
        ' The check is an exact match on the species text, so any other spelling or case is
        ' rejected with a message.
        If EspecieComboBox.Text <> "CANINA" Then
            MsgBox("O impresso é para cães")
            Exit Sub
        End If
        Dim dataViewSaida As String

        dataViewSaida = Today.ToShortDateString

        Try
            ' The form is built from the named RTF template with today's date as the output date.
            AbrirArquivoBase("HemogramaCao.rtf", True, False, dataViewSaida, "", "")
        Catch ex As Exception
            MsgBox(Err.Description)
        End Try
    End Sub

    Private Sub HemogramaGatosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HemogramaGatosToolStripMenuItem.Click
        ' Same exact-text species check as the dog printout, here for FELINA.
        If EspecieComboBox.Text <> "FELINA" Then
            MsgBox("O impresso é para gatos")
            Exit Sub

        End If
        Dim dataViewSaida As String
        dataViewSaida = Today.ToShortDateString
        Try
            AbrirArquivoBase("HemogramaGato.rtf", True, False, dataViewSaida, "", "")
        Catch ex As Exception
            MsgBox(Err.Description)
        End Try

    End Sub
    Private Sub CategoriaTextBox_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CategoriaTextBox.DoubleClick
        ' Double-click cycles A to B to C to D and back to A; anything else, an empty box
        ' included, jumps to B.
        Select Case CategoriaTextBox.Text
            Case "A"
                CategoriaTextBox.Text = "B"
            Case "B"
                CategoriaTextBox.Text = "C"
            Case "C"
                CategoriaTextBox.Text = "D"
            Case "D"
                CategoriaTextBox.Text = "A"
            Case Else
                CategoriaTextBox.Text = "B"
        End Select
    End Sub

    Private Sub CategoriaTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CategoriaTextBox.KeyPress
        ' Only uppercase A to D pass; replacing any other key with Chr(0) keeps it, lowercase
        ' letters and backspace included, from being typed.
        Select Case e.KeyChar
            Case "D", "C", "B", "A"

                ' Aceita letra
            Case Else
                e.KeyChar = Chr(0)
                ' Ingora as outras teclas
        End Select
    End Sub

    Private Sub CategoriaTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CategoriaTextBox.TextChanged
        ' For A to D the text and background colours are equal, so the letter is hidden and only
        ' the colour shows; any other text gives black on white.
        Select Case CategoriaTextBox.Text
            Case "A"
                CategoriaTextBox.BackColor = Color.Green
                CategoriaTextBox.ForeColor = Color.Green
            Case "B"
                CategoriaTextBox.BackColor = Color.Yellow
                CategoriaTextBox.ForeColor = Color.Yellow
            Case "C"
                CategoriaTextBox.BackColor = Color.Red
                CategoriaTextBox.ForeColor = Color.Red
            Case "D"
                CategoriaTextBox.BackColor = Color.Black
                CategoriaTextBox.ForeColor = Color.Black
            Case Else
                CategoriaTextBox.BackColor = Color.White
                CategoriaTextBox.ForeColor = Color.Black
        End Select
    End Sub

    Private Sub DescartávelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DescartávelToolStripMenuItem.Click
        ' The title passed here picks which printout VisualizarImpresso shows.
        VisualizarImpresso("Carteira de Vacina Descartável")
    End Sub
#Region "CONTROLE_DATAGRID--------------------------------------------------------------------------------"

    Private Sub PreencheTextBoxAnimais()
        ' One slot for every grid row; column 0 of each row holds the animal name that is compared
        ' with the current name.
        Dim vetAnimais(0 To DataGridView1.RowCount - 1) As String
        Dim strEsegundo As String = "1"
        ' If several rows match, the last one wins; if none does, the position stays at 1.
        For cont As Integer = 0 To DataGridView1.RowCount - 1
            '0 Para nome  do animal
            vetAnimais(cont) = DataGridView1(0, cont).Value
            If vetAnimais(cont) = NomeAnimalTextBox.Text Then
                strEsegundo = CStr(cont + 1)
            End If
        Next

        ' The total leaves out the grid's last row, e.g. a match in row index 2 of a 5-row grid
        ' shows "Rex (3:4)".
        AnimaisTextBox.Text = NomeAnimalTextBox.Text & " (" & strEsegundo & ":" & CStr(DataGridView1.RowCount - 1) & ")"

    End Sub

#End Region

    Private Sub btnAnterior_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnterior.Click
        Prox_ou_Ant("A")
    End Sub
    Private Sub btnProximo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProximo.Click
        Prox_ou_Ant("P")
    End Sub

    Private Sub Prox_ou_Ant(ByVal p_a As String)
        'Vai para o próximo ou anterior
        Dim pr_an As Integer = IIf(p_a = "P", 1, -1)
        Dim arrCodc(0 To DataGridView1.RowCount - 1, 2) As Object
        Dim intLinha As Integer = 0
        Dim intNovaLinha As Integer = 0
        Dim strDesc As String = ""
        Dim strPront As String = ""
        ' The scan stops before the grid's last row; column 0 gives the name and column 8 the code
        ' used to load the record.
        For cont As Integer = 0 To DataGridView1.RowCount - 2
            arrCodc(cont, 0) = DataGridView1(0, cont).Value
            arrCodc(cont, 1) = DataGridView1(8, cont).Value
            ' intLinha ends at the last row whose name matches; with no match both it and
            ' intNovaLinha stay 0, so P reloads row 0 and A does nothing.
            If NomeAnimalTextBox.Text = DataGridView1(0, cont).Value Then
                intLinha = cont
                intNovaLinha = intLinha + pr_an
            End If
        Next
        Dim pode_altera As Boolean
        ' Forward is allowed only below index RowCount - 2, e.g. with 4 grid rows the animal at
        ' index 2 cannot move forward; back is allowed from any index above 0.
        If p_a = "P" And intLinha < (DataGridView1.RowCount - 2) Then
            pode_altera = True
        End If
        If p_a = "A" And intLinha > 0 Then
            pode_altera = True
        End If
        If pode_altera Then
            ' Nothing moves unless the current record's changes are saved first, so a failed save
            ' keeps the user on the same animal.
            If SalvarAlteracoes() Then
                SalvoAlteracoes = "S"
                strPront = arrCodc(intNovaLinha, 1)
                strDesc = arrCodc(intNovaLinha, 0)
                acao = "EDITAR"
                ' The code is set before PreencherDados, CalcularIdade and the two table loads
                ' run; the counter and grid cursor are then moved to match.
                strCodigoAnimal = strPront
                PreencherDados()
                CalcularIdade()
                CarregaTabelaVacAplic()
                CarregaTabelaRelatFinanc()
                AnimaisTextBox.Text = strDesc & " (" & CStr(intNovaLinha + 1) & ":" & CStr(DataGridView1.RowCount - 1) & ")"
                DataGridView1.CurrentCell = DataGridView1.Item(0, intNovaLinha)
                TabControlanimais.SelectedIndex = 1
                NomeAnimalTextBox.Focus()
            End If
        End If

    End Sub

    Private Sub CidadeTextBox_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CidadeTextBox.DoubleClick
        Dim objRotinas As New ClasseRotinasDiversas
        Dim dadosEmpresa As ClasseRotinasDiversas.DadosConfig
        ' Fills city and state from the saved configuration, overwriting whatever was typed.
        dadosEmpresa = objRotinas.CarregaConfig

        CidadeTextBox.Text = dadosEmpresa.Cidade
        EstadoTextBox.Text = dadosEmpresa.UF
    End Sub
#Region "CEP"
    Private Sub CEP()

        Try
            ' The lookup form is modal, so its result is read only after it closes, and before
            ' Dispose is called on it.
            FormPesqcep.ShowDialog()


            Dim Retorno() As String
            Retorno = FormPesqcep.strRetorno
            FormPesqcep.Dispose()
            If EnderecoTextBox.Text.Length = 0 Then
                ' The return array is read by position: 0 and 1 joined by a space for the street,
                ' 2 for the neighbourhood, 3 for the postal code.
                EnderecoTextBox.Text = Retorno(0) & " " & Retorno(1)
            End If
            If BairroTextBox.Text.Length = 0 Then
                BairroTextBox.Text = Retorno(2)
            End If
            ' The postal code is always overwritten, while street and neighbourhood are filled
            ' only when empty; a missing or short array ends in the Catch, which shows the full
            ' exception text.
            cepTextBox.Text = Retorno(3)

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub
#End Region

    Private Sub btncep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncep.Click, cepTextBox.DoubleClick
        CEP()
    End Sub

    Private Sub NomeCompleto2TextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles NomeCompletoTextBox.Leave
        Dim ObjRotinas As New ClasseRotinasDiversas
        ' The text is sanitised first and the leaving colour applied after; both use the control
        ' passed in as sender.
        SanitizarString(sender.Text, sender)
        ObjRotinas.CorSaida(sender)
    End Sub

    Private Sub ObitoCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ObitoCheckBox.CheckedChanged
        ' Marking death clears both next-vaccine dates and names; unchecking does not bring them
        ' back.
        If ObitoCheckBox.Checked = True Then
            DataDaProximaVacina1TextBox.Text = ""
            DataDaProximaVacina2TextBox.Text = ""
            ProximaVacina1ComboBox.Text = ""
            ProximaVacina2ComboBox.Text = ""
        End If
    End Sub

#Region "Força Digitar o CPF completo ex; 000.000.000-00"

    Private Sub CPFTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CPFTextBox.KeyPress
        ' Backspace (ChrW 8) and any non-digit fall through with Handled still False, so the
        ' TextBox handles them as usual; a digit with the box already at MaxLength also falls
        ' through.
        If (Not e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Back) And IsNumeric(e.KeyChar)) = False Then
        ElseIf Not CPFTextBox.TextLength < CPFTextBox.MaxLength Then
        Else
            ' The digit is appended at the end whatever the caret position, and the caret is moved
            ' to the end before formatacpf reformats the text.
            CPFTextBox.Text &= e.KeyChar
            CPFTextBox.SelectionStart = CPFTextBox.TextLength
            formatacpf(Me.CPFTextBox)
            ' Marking the key handled stops the TextBox from inserting the same digit a second
            ' time.
            e.Handled = True
        End If
    End Sub

#End Region

End Class
