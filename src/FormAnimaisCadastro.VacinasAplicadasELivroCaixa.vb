' Runs the animal registration form's field behaviour: it masks and checks the CPF, matches typed
' text against the species and breed lists, reloads breeds when the species changes, picks a photo
' from the breed, and recomputes body surface from weight. Most buttons first call
' SalvarAlteracoes, then open a child form for appointments, castrations, applied vaccines or
' cash-book entries, and reload the matching grid once a modal dialog closes. Deletes run through
' ClasseOleDb in a fixed order: Abrir, ComandoSQL, CriaComandoSQL, ExecutaSQL, Fechar. The
' form-level codes strCodigoAnimal and strCodigoCliente pick the records each action works on. A
' report routine turns the owner's animal rows into an HTML table saved under an .xls name, and
' FTP/HTTP transfer routines sit alongside.
Option Explicit On

Imports System.Net
Imports System.IO
Imports System.ComponentModel


Partial Public Class FormAnimaisCadastro
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds CPF punctuation as the user types. Each check fires only at an exact length: "123"
    ''' becomes "123.", "123.456" becomes "123.456." and "123.456.789" becomes "123.456.789-". The
    ''' full 14-character form follows the last two digits. Pasted or deleted text that skips those
    ''' lengths gets no punctuation. The parameter has no type, so calls on it are late-bound.
    ''' </summary>
    Private Sub formatacpf(ByVal txtTexto)
        If Len(txtTexto.Text) = 3 Then
            txtTexto.Text = txtTexto.Text & "."
            ' Puts the caret after the added character so typing continues at the end.
            txtTexto.SelectionStart = Len(txtTexto.Text) + 1
        ElseIf Len(txtTexto.Text) = 7 Then
            txtTexto.Text = txtTexto.Text & "."
            txtTexto.SelectionStart = Len(txtTexto.Text) + 1
        ElseIf Len(txtTexto.Text) = 11 Then
            txtTexto.Text = txtTexto.Text & "-"
            txtTexto.SelectionStart = Len(txtTexto.Text) + 1
        End If
    End Sub

    Private Sub CPFTextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles CPFTextBox.Validating
        ' An empty field passes. Any other length than MaxLength cancels validation, which keeps
        ' focus in the box. The digit check still runs after that, but an invalid CPF only shows a
        ' message and does not cancel.
        If CPFTextBox.Text.Length > 0 Then
            If CPFTextBox.Text.Length <> CPFTextBox.MaxLength Then e.Cancel = True
            Dim isValCPF As New valida_CNPJ_CPF With {.cpf = CPFTextBox.Text}
            If isValCPF.isCpfValido = True Then
            Else
                MsgBox("CPF Inválido", , "Verificação de CPF")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Type-ahead for species. Backspace always passes. The first two keystrokes are typed
    ''' normally. From the third on, the key is discarded, and FindString runs a case-insensitive
    ''' prefix search on the text already present. The first item starting with it is selected, so
    ''' the list's own text replaces what was typed.
    ''' </summary>
    Private Sub EspecieComboBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles EspecieComboBox.KeyPress
        If e.KeyChar = ChrW(Keys.Back) Then Return
        If EspecieComboBox.Text.Length > 1 Then
            e.KeyChar = ChrW(0)
            Dim thisRow As Integer = EspecieComboBox.FindString(EspecieComboBox.Text)
            If (thisRow > -1) Then
                EspecieComboBox.SelectedIndex = thisRow
            End If
        End If
    End Sub

    Private Sub EspecieComboBox_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EspecieComboBox.Leave
        Try
            ' Leaving without a matched item forces the first item and returns focus. With an
            ' empty list, setting index 0 throws, and the empty Catch leaves the combo as it is.
            If EspecieComboBox.SelectedIndex = -1 Then
                EspecieComboBox.SelectedIndex = 0
                EspecieComboBox.Focus()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same type-ahead as species, but the third typed character is still accepted, so matching
    ''' starts from the fourth keystroke on three characters. After a match, the photo is chosen
    ''' only while the photo combo is empty or still holds a LOGO file name. This keeps a photo the
    ''' user already picked.
    ''' </summary>
    Private Sub RacaComboBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles RacaComboBox.KeyPress
        If e.KeyChar <> ChrW(Keys.Back) Then
            If RacaComboBox.Text.Length > 2 Then
                e.KeyChar = ChrW(0)
                Dim thisRow As Integer = RacaComboBox.FindString(RacaComboBox.Text)
                If (thisRow > -1) Then
                    RacaComboBox.SelectedIndex = thisRow
                    Try
                        ' Both sides are uppercased because Like compares case by case here. Or
                        ' evaluates both operands.
                        If (FotoAnimalComboBox.Text.Length = 0 Or FotoAnimalComboBox.Text.ToUpper Like "LOGO*.*") Then
                            For i = 0 To FotoAnimalComboBox.Items.Count - 1
                                ' Uses up to the first four letters of the breed as a contains
                                ' pattern. For example, a breed starting "Labr" matches the first
                                ' photo item containing "LABR". Exit Sub stops at that first
                                ' match, so Logotipo.png is set only when nothing matched.
                                If FotoAnimalComboBox.Items(i).ToString.Trim.ToUpper Like "*" & Mid(RacaComboBox.Text, 1, 4).ToUpper.Trim & "*" Then
                                    FotoAnimalComboBox.SelectedIndex = i
                                    Exit Sub
                                End If
                            Next i
                            FotoAnimalComboBox.Text = "Logotipo.png"
                        End If

                    Catch ex As Exception
                    End Try
                End If
            End If
        End If
    End Sub

    Private Sub RacaComboBox_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RacaComboBox.Leave
        Try
            ' Same fallback as the species combo: an unmatched breed becomes the first item, and
            ' an empty list is ignored through the Catch.
            If RacaComboBox.SelectedIndex = -1 Then
                RacaComboBox.SelectedIndex = 0
                RacaComboBox.Focus()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DataAlteracaoTextBox_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataAlteracaoTextBox.DoubleClick
        ' Fills the current date in the machine's short date format.
        DataAlteracaoTextBox.Text = Today.ToShortDateString
    End Sub

    Private Sub PelagemComboBox_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PelagemComboBox.Leave
        PelagemComboBox.Text = PelagemComboBox.Text.ToUpper
    End Sub


    ''' <summary>
    ''' Runs on every keystroke. Text that is not a number makes CDbl throw before especie is read,
    ''' so SuperficeCorporea then gets an empty species and weight 0.
    ''' </summary>
    Private Sub PesoTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PesoTextBox.TextChanged
        Dim cRotin As New ClasseRotinasDiversas
        Dim peso As Double = 0
        Dim especie As String = ""
        Try
            peso = CDbl(PesoTextBox.Text)
            especie = EspecieComboBox.Text
        Catch ex As Exception
        End Try

        SuperficieCorporeaTextBox.Text = cRotin.SuperficeCorporea(especie, peso)

    End Sub

    Private Sub btnHoraMarcada_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHoraMarcada.Click
        ' AndAlso reads the code only when the save failed, so the form opens whenever the save
        ' succeeded or the animal already had a code. It opens non-modally, so nothing is reloaded
        ' afterwards.
        If Not SalvarAlteracoes() AndAlso Val(strCodigoAnimal) < 1 Then Exit Sub
        Dim oForm As New FormHoraMarcadaCad("0", strCodigoAnimal, "ADICIONAR")
        oForm.Show()
    End Sub


    ''' <summary>
    ''' DownloadFile runs synchronously on the UI thread and overwrites the target file. Nothing
    ''' catches its exceptions here.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim arquivo As New WebClient
        Dim credencial As New NetworkCredential("USUARIO", "")
        arquivo.Credentials = credencial
        arquivo.DownloadFile("http://vetapp.example/clinica/imagens/logotipo.png", "C:\\logotipo.png")
    End Sub

    Private Sub btnUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The last two arguments show the upload progress dialog and set a 500-millisecond
        ' timeout.
        My.Computer.Network.UploadFile("D:\\Ralsanex_2015\\Arquivos\\BMP\\fotos\\12490_1.jpg", "http://www.vetapp.example/assinantes/anexos/1/teste_X.jpg", "usuario@vetapp.example", "<senha>", True, 500)
    End Sub


    ''' <summary>
    ''' FTP upload in two phases, each with its own error message. The write to the request stream
    ''' comes first. GetResponse then completes the transfer and reports the server's status.
    ''' GetResponse still runs after a failed write.
    ''' </summary>
    Private Sub upload_metodo_x()

        Dim parms() As String = {"ftp://ftp.vetapp.example/assinantes/anexos/1/12490_X.jpg", _
         "D:\Ralsanex_2015\Arquivos\BMP\fotos\12490_1.jpg", "usuario@vetapp.example", _
          "<senha>"}
        Dim ftp_parms As New Uri(parms(0))

        Dim localFile As String = parms(1)

        Dim ftpRequest As FtpWebRequest = _
            DirectCast(FtpWebRequest.Create(ftp_parms), _
                FtpWebRequest)
        ftpRequest.Method = WebRequestMethods.Ftp.UploadFile
        ftpRequest.UseBinary = True

        ' The whole file is read into memory first, because ContentLength must be set before the
        ' request stream is opened.
        Dim req As FileStream = New FileStream(parms(1), FileMode.Open)
        Dim bin_reader As BinaryReader = New BinaryReader(req)
        Dim file_contents() As Byte = bin_reader.ReadBytes(req.Length)
        bin_reader.Close()
        req.Close()

        ftpRequest.ContentLength = file_contents.Length

        ftpRequest.Credentials = New NetworkCredential(parms(2), parms(3))


        Try
            Dim responseStream As Stream = _
                    ftpRequest.GetRequestStream()
            responseStream.Write(file_contents, 0, file_contents.Length)
            responseStream.Close()

        Catch ex2 As Exception
            MsgBox(ex2.ToString)

        End Try
        Try
            ' Closing the response releases the FTP control connection.
            Dim ftpResponse As FtpWebResponse = DirectCast(ftpRequest.GetResponse(), FtpWebResponse)
            ftpResponse.Close()
        Catch ex3 As Exception
            MsgBox(ex3.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Uploads one file and returns the server's status text, for example "226 ..." for a completed
    ''' transfer. If getting the status fails, it instead returns the write flag as a string, "True"
    ''' or "False".
    ''' </summary>
    Function UploadFile(ByVal FtpUrl As String, _
        ByVal fileName As String, _
        ByVal userName As String, _
        ByVal password As String, Optional ByVal UploadDirectory As String = "") As String


        Dim File As String = New FileInfo(fileName).Name
        Dim URI As String = String.Format("{0}{1}/{2}", FtpUrl, UploadDirectory, File)
        Dim Request As FtpWebRequest = CType(WebRequest.Create(FtpUrl & File), FtpWebRequest)
        Dim success As Boolean = False

        ' Clearing the proxy makes the request connect straight to the FTP server instead of
        ' through the system proxy.
        Request.Proxy = Nothing
        'Configure
        Request.Method = WebRequestMethods.Ftp.UploadFile
        Request.Credentials = New Net.NetworkCredential(userName, password)
        Request.UseBinary = True
        ' Passive mode makes the client open the data connection, which works through most
        ' firewalls and NAT.
        Request.UsePassive = True

        Dim FileToBytes As Byte() = IO.File.ReadAllBytes(fileName)
        Request.ContentLength = FileToBytes.Length

        Try

            'Send
            Dim Stream As Stream = Request.GetRequestStream
            'Write data
            Stream.Write(FileToBytes, 0, FileToBytes.Length)
            Stream.Close()
            ' Set only after the whole byte array was written and the stream closed.
            success = True

        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try

        Try
            'Get status.
            Dim Response As FtpWebResponse = CType(Request.GetResponse, FtpWebResponse)

            UploadFile = Response.StatusDescription
            Response.Close()
        Catch ex As Exception
            MsgBox(ex.ToString())
            ' Jumps past Exit Function so the return value falls back to the write flag.
            GoTo conca

        End Try
        Exit Function
conca:
        UploadFile = success

    End Function

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' The returned status text is discarded, and the local folder is passed as
        ' UploadDirectory.
        UploadFile("ftp://vetapp.example/public_html/assinantes/anexos/1/", _
           "D:\Ralsanex_2015\Arquivos\BMP\fotos\12490_1.jpg", _
           "usuario@vetapp.example", _
           "<senha>", _
           "D:\Ralsanex_2015\Arquivos\BMP\fotos\")

    End Sub


    Private Sub EspecieComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles EspecieComboBox.SelectedIndexChanged

        ' The data source must be cleared first, because Items cannot be changed while the combo
        ' is bound.
        RacaComboBox.DataSource = Nothing
        RacaComboBox.Items.Clear()

        ' Doubling single quotes keeps a species name with an apostrophe inside the SQL literal.
        ' ORDER BY Raca makes the breed type-ahead land on the alphabetically first prefix match.
        Dim comandoSql As String = "SELECT Raca, Codigo_Raca FROM racas WHERE Especie = '" & Replace(EspecieComboBox.Text, "'", "''") & "'" & " ORDER BY Raca"
        Dim cRotinas As New ClasseRotinasDiversas
        cRotinas.CarregaCombo(RacaComboBox, comandoSql)

    End Sub

    Private Sub btnCastracoes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCastracoes.Click
        ' The castration form opens only after a successful save. The appointment button above
        ' opens its form whatever the save returned, unless a new animal was not saved.
        If SalvarAlteracoes() = True Then
            Dim oForm As New FormCastracoesCadastro("0", strCodigoAnimal, "ADICIONAR")
            oForm.Show()
        End If
    End Sub


    Private Sub FormAnimaisCadastro_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Shown fires once, on first display, so the form always opens on the first tab with the
        ' name field focused.
        TabControlanimais.SelectedIndex = 0
        NomeCompletoTextBox.Focus()
    End Sub

    Private Sub DataGridView1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseDown
        ' Any right-button press in the grid opens the other record, whether or not it is on a
        ' row.
        If e.Button = Windows.Forms.MouseButtons.Right Then AbrirOutraFicha()
    End Sub

    Private Sub TabControlanimais_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControlanimais.SelectedIndexChanged
        ' Sends focus to the first field of each tab. Adding or reordering tabs needs these
        ' indexes changed too; an unlisted index leaves focus where it is.
        Select Case TabControlanimais.SelectedIndex
            Case 0
                NomeCompletoTextBox.Focus()
            Case 1
                NomeAnimalTextBox.Focus()
            Case 2
                RelatorioClinicoTextBox.Focus()
            Case 3
                DataDaUltimaVacina1TextBox.Focus()
            Case 4
                btnHotelAdicionar.Focus()
            Case 5

                btnTosaEditar.Focus()
            Case 6
                CreditoTextBox.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Both the button and the menu item land here. The permission check comes first, then the
    ''' current record is saved under its existing codes. Only after both succeed are the codes
    ''' reset to "0" and the new-owner action started; resetting before the save would lose the link
    ''' to the record being saved.
    ''' </summary>
    Private Sub btnAdicionarProprietario_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdicionarProprietario.Click, AdicionarToolStripMenuItem.Click
        Dim cROTINA As New ClasseRotinasDiversas
        If cROTINA.PodeCadastrar("clientes") = True Then
            If SalvarAlteracoes() = True Then
                strCodigoAnimal = "0"
                strCodigoCliente = "0"
                acao = "ADICIONARNOVOPROPRIETARIO"
                Adicionar(False)
            End If
        End If

    End Sub

    Private Sub ButtonVacAdicionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonVacAdicionar.Click
        GravarVacAplic()
    End Sub

    Private Sub GravarVacAplic()
        ' A new animal is saved first so it can get a code. The save's result is not checked, and
        ' strCodigoAnimal is passed as it stands afterwards.
        If Val(strCodigoAnimal) < 1 Then SalvarAlteracoes()
        Dim xVacina1 As String = UltimaVacina1ComboBox.Text
        ' The date check is a text comparison with today's short date, as the double-click fills
        ' it. A second vaccine dated today therefore becomes the default over the first.
        If DataDaUltimaVacina2TextBox.Text = Today.ToShortDateString Then xVacina1 = UltimaVacina2ComboBox.Text
        Dim fvac As New FormVacAplic("0", strCodigoAnimal, "ADICIONAR", xVacina1)
        fvac.ShowDialog()
        ' ShowDialog blocks until the vaccine form closes, so the grid reload sees its changes.
        CarregaTabelaVacAplic()
    End Sub

    Private Sub ButtonVacExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonVacExcluir.Click

        Try
            ' Any exception here, such as no current row or an empty id cell, lands in the Catch
            ' and shows the same "select a record" message.
            Dim idExcluir As String = DataGridViewRelatVac.CurrentRow.Cells("id").Value.ToString
            If Val(idExcluir) > 0 Then
                If MsgBox("Excluir " & DataGridViewRelatVac.CurrentRow.Cells(1).Value.ToString & " de " & DataGridViewRelatVac.CurrentRow.Cells(0).Value.ToString & "?", MsgBoxStyle.YesNo, "Vacinas - Exclusão registro") = MsgBoxResult.Yes Then
                    Dim coleAbertaDeletar As New ClasseOleDb
                    Dim comandoSql As String = "DELETE FROM vacinasaplicadas WHERE Codigo_VacinaAplicada = " & idExcluir
                    coleAbertaDeletar.Abrir()
                    coleAbertaDeletar.ComandoSQL = comandoSql
                    coleAbertaDeletar.CriaComandoSQL()
                    If coleAbertaDeletar.ExecutaSQL Then
                        Dim rotD As New ClasseRotinasDiversas
                        ' Same pause before reloading as in the cash-book delete below.
                        rotD.DaUmTempo(2)
                        CarregaTabelaVacAplic()
                    Else
                        MsgBox("Falha ao executar comando.")
                    End If
                    ' Runs whether or not the DELETE succeeded.
                    coleAbertaDeletar.Fechar()
                End If
            Else
                MsgBox("Selecione o registro a ser excluido.")
            End If
        Catch ex As Exception
            MsgBox("Selecione o registro a ser excluido.")
        End Try
    End Sub

    Private Sub btnCalendario1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalendario1.Click
        ' FormRetornaData is the default instance. xData is read before Dispose, and the next
        ' access creates a fresh instance, so every click starts a clean dialog. An empty xData
        ' means no date was picked, and the field stays as it was.
        FormRetornaData.ShowDialog()
        Dim xData As String = FormRetornaData.xData
        FormRetornaData.Dispose()
        If xData.Length > 0 Then
            ' The picked date goes through Feriado before it is shown.
            Me.DataDaProximaVacina1TextBox.Text = Feriado(xData)
        End If
    End Sub

    Private Sub btnCalendario2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalendario2.Click
        ' Same flow as the first calendar button, for the second vaccine's next date.
        FormRetornaData.ShowDialog()
        Dim xData As String = FormRetornaData.xData
        FormRetornaData.Dispose()
        If xData.Length > 0 Then
            Me.DataDaProximaVacina2TextBox.Text = Feriado(xData)
        End If
    End Sub


    Private Sub DataGridViewRelatFinanc_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridViewRelatFinanc.MouseDoubleClick
        ' Double-clicking the financial grid does the same as btnLivoCaixa.
        GravarNolivrocaixa()
    End Sub

    Private Sub ButtonEditaLivroCaixa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditaLivroCaixa.Click
        ' Convert.ToString turns a missing or DBNull Id into "", and Val("") is 0. So no row and
        ' an empty Id both reach the "select a record" message.
        Dim idLivroCaixa As String = If(DataGridViewRelatFinanc.CurrentRow Is Nothing, "", Convert.ToString(DataGridViewRelatFinanc.CurrentRow.Cells("Id").Value))
        If Val(idLivroCaixa) > 0 Then
            ' Cash-book entries are keyed by the owner's code, not the animal's.
            Dim frmLiv As New FormlivrocaixaCadastro(idLivroCaixa, strCodigoCliente, "EDITAR")
            frmLiv.ShowDialog()
            CarregaTabelaRelatFinanc()
        Else
            MsgBox("Selecione um registro")
        End If
    End Sub

    Private Sub ButtonCadastraLivroCaixa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCadastraLivroCaixa.Click
        ' A new animal is saved first, but the entry is opened with strCodigoCliente, whatever
        ' code the animal ends up with.
        If Val(strCodigoAnimal) < 1 Then SalvarAlteracoes()
        Dim frmLiv As New FormlivrocaixaCadastro("0", strCodigoCliente, "ADICIONAR")
        frmLiv.ShowDialog()
        CarregaTabelaRelatFinanc()
    End Sub

    Private Sub ButtonExcluiLivroCaixa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExcluiLivroCaixa.Click
        ' Unlike edit, having no selection here does nothing and shows no message.
        Dim idLivroCaixa As String = If(DataGridViewRelatFinanc.CurrentRow Is Nothing, "", Convert.ToString(DataGridViewRelatFinanc.CurrentRow.Cells("Id").Value))
        Dim coleOleDb As ClasseOleDb
        If Val(idLivroCaixa) > 0 Then
            If MsgBox("Excluir " & DataGridViewRelatFinanc.CurrentRow.Cells(1).Value.ToString & " de " & DataGridViewRelatFinanc.CurrentRow.Cells(0).Value.ToString & "?", MsgBoxStyle.YesNo, "Financinas - Exclusão registro") = MsgBoxResult.Yes Then
                coleOleDb = New ClasseOleDb
                ' The grid's Id column is matched against Codigo_Referente in livrocaixa.
                Dim comandoSql As String = "DELETE FROM livrocaixa WHERE Codigo_Referente = " & idLivroCaixa
                coleOleDb.Abrir()
                coleOleDb.ComandoSQL = comandoSql
                coleOleDb.CriaComandoSQL()
                If coleOleDb.ExecutaSQL Then
                    Dim crot As New ClasseRotinasDiversas
                    crot.DaUmTempo(2) ' atraso para nao gerar msg de erro de trava de arquivor dev ao apagar
                    CarregaTabelaRelatFinanc()
                Else
                    MsgBox("Falha ao executar comando.")
                End If
                coleOleDb.Fechar()
            End If
        End If
    End Sub

    Private Sub DataDaUltimaVacina1TextBox_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataDaUltimaVacina1TextBox.MouseDoubleClick
        DataDaUltimaVacina1TextBox.Text = Today.ToShortDateString
    End Sub

    Private Sub DataDaUltimaVacina2TextBox_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataDaUltimaVacina2TextBox.MouseDoubleClick
        DataDaUltimaVacina2TextBox.Text = Today.ToShortDateString
    End Sub

    Private Sub ButtonRelatAtend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRelatAtend.Click
        Dim rot As New ClasseRotinasDiversas
        ' Exports the financial grid, not an attendance grid, through DataGridParaExcel.
        rot.DataGridParaExcel(DataGridViewRelatFinanc)
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLivoCaixa.Click
        GravarNolivrocaixa()
    End Sub

    Private Sub btnRelatFinac_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRelatFinac.Click
        Dim cRot As New ClasseRotinasDiversas


        ' The inner join gives one row per animal of the current owner. An owner with no animals
        ' produces no rows.
        Dim comandoSql As String = "SELECT a.DataAlteracao, a.NomeAnimal, a.RelatorioClinico, c.NomeCompleto, c.RelatFinanceiro, c.SaldoDevedor "
        comandoSql += "FROM animais AS a "
        comandoSql += "INNER JOIN clientes AS c "
        comandoSql += "ON a.Codigo_Proprietario = c.Codigo_Proprietario "
        comandoSql += "WHERE a.Codigo_Proprietario = " & strCodigoCliente


        Dim xHTML As String, xCorpoTabela As String = ""
        Dim xTituloTab As String
        Dim data As String, animal As String
        Dim prop As String = ""
        Dim SaldoDevedor As String = ""
        Dim Financeiro As String

        Dim relatclin As String

        Dim ABreviaData As Integer = 1
        Dim nova As Integer

        xTituloTab = "<tr><td bgcolor='#545454'><font color='white'>Data</font></td><td bgcolor='#545454'><font color='white'>Animal</font></td><td bgcolor='#545454'><font color='white'>Atendimento</font></td><td bgcolor='#545454'><font color='white'>Financeiro</font></td></tr>"

        Dim coleabeta As New ClasseOleDb
        coleabeta.Abrir()
        coleabeta.AtivaRdrRegistro(comandoSql)

        ' Each row becomes one table line: its date, the animal, and the parts of the clinical and
        ' financial texts written after that date.
        Do While coleabeta.rdrRegistro.Read
            data = coleabeta.rdrRegistro(0).ToString
            data = cRot.DesinverteData(data)

            animal = coleabeta.rdrRegistro(1).ToString
            relatclin = coleabeta.rdrRegistro(2).ToString
            ' Each search starts at the beginning of this row's notes.
            ABreviaData = InStr(1, relatclin, data)

            ' When the date is found, the start moves past the date and one separator character.
            ' For a 10-character date at position 5, the start is 16. When the date is not found,
            ' the start is 1. The end is the next carriage return after the start; with one at 40,
            ' Mid takes 24 characters. With none, the text runs to its end.
            ABreviaData = IIf(ABreviaData = 0, 1, ABreviaData + data.Length + 1)
            nova = InStr(ABreviaData + 1, relatclin, Chr(13))
            If nova <= ABreviaData Then nova = relatclin.Length + 1

            Try
                ' If Mid rejects its arguments, the Catch leaves this cell empty instead of
                ' stopping the report.
                relatclin = Mid(relatclin, ABreviaData, nova - ABreviaData)
            Catch ex As Exception
                relatclin = ""
            End Try


            ' Overwritten on every row, but the join fixes one client, so every row holds the same
            ' name. The balance below behaves the same way. With no rows, both stay empty.
            prop = coleabeta.rdrRegistro(3).ToString
            Financeiro = coleabeta.rdrRegistro(4).ToString
            ' Same extraction as for the clinical notes, searching from the start of the
            ' financial text.
            ABreviaData = InStr(1, Financeiro, data)
            ABreviaData = IIf(ABreviaData = 0, 1, ABreviaData + data.Length + 1)
            nova = InStr(ABreviaData + 1, Financeiro, Chr(13))
            If nova <= ABreviaData Then nova = Financeiro.Length + 1
            Try
                Financeiro = Mid(Financeiro, ABreviaData, nova - ABreviaData)
            Catch ex As Exception
                Financeiro = ""
            End Try
            SaldoDevedor = coleabeta.rdrRegistro(5).ToString

            xCorpoTabela = xCorpoTabela & "<tr><td align='left' valign='top'>" & data & "</td><td valign='top'>" & animal & "</td><td valign='top'>" & relatclin & "</td><td valign='top'>" & Financeiro & "</td></tr>"

        Loop


        xCorpoTabela = xTituloTab & xCorpoTabela
        ' Wraps the rows between a title row, an owner row, a separator and the outstanding
        ' balance in reais.
        xHTML = "<html><center><table border=1><tr><td colspan = 4 align='center'><b>Relatório de Atendimentos</b></td></tr>" &
                "<tr><tr><td>Prop.:</td><td colspan=3>" & prop & "</td></tr>" &
                "<tr>" & xCorpoTabela & "<tr><tr><td colspan=4 bgcolor='#545454'></td><tr><td>Em haver:</td><td colspan=3 align='left'>R$ " & SaldoDevedor & "</td></tr></table></center></html>"

        xHTML = cRot.TransformaHtml(xHTML)

        ' The reader stays open while the whole HTML is built and is closed only here.
        coleabeta.Fechar()



        ' Each run overwrites the same file. The Impressos folder must already exist, or
        ' StreamWriter throws.
        Dim local As String = My.Application.Info.DirectoryPath & "\Arquivos\Impressos\planilha.xls"

        ' StreamWriter writes UTF-8 by default.
        Dim sw As StreamWriter = New StreamWriter(local)
        sw.Write(xHTML)
        sw.Close()
        ' The file is then passed to ExecutarArquivo.
        cRot.ExecutarArquivo(My.Application.Info.DirectoryPath & "\Arquivos\Impressos\planilha.xls")

    End Sub

End Class
