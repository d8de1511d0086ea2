' Handles the animal form's clinical visit logging, its attachment lists, and a set of menu and
' button shortcuts. When the clinical report box loses focus, the text after the last occurrence
' of today's date plus a period is saved as a visit row, at most once per animal per day, and the
' financial routine also runs when both the report and the change date show today. Attachments
' live either on an FTP server under the subscriber's folder or in the local DiretorioFotos
' folder, chosen by isCloud. Each attachment is named with the animal code and an underscore, so
' listing, viewing, adding and deleting all filter by that prefix.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb 'Funciona junto com o framework do OleDb
Imports System.IO
Imports System.Net

Partial Public Class FormAnimaisCadastro
    Inherits System.Windows.Forms.Form

    Private Sub RelatorioClinicoTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles RelatorioClinicoTextBox.Leave
        Dim obj As New ClasseRotinasDiversas
        obj.CorSaida(sender)
        ' Like treats the slashes in a short date as literal characters, so this is a plain
        ' "contains today's date" test. Because And does not short-circuit, both sides are always
        ' evaluated.
        If RelatorioClinicoTextBox.Text Like "*" & Today.ToShortDateString & "*" And DataAlteracaoTextBox.Text = Today.ToShortDateString Then
            Financeiro_Referente()
        End If
        ' GravaAtendimentos runs on every Leave, whether or not the financial branch ran, and does
        ' its own checks for today's date.
        GravaAtendimentos()
    End Sub
    ''' <summary>
    ''' Saves one visit row per animal per day, taken from the clinical report. It is skipped when
    ''' the report has no "today's date followed by a period" marker, when the animal code is not
    ''' purely numeric, or when a row for today already exists.
    ''' </summary>
    Private Sub GravaAtendimentos()
        Dim Obj As New ClasseRotinasDiversas
        ' The trailing period is part of the marker. A date written without a period right after
        ' it does not count as today's entry.
        Dim DataHoje As String = Today.ToShortDateString & "."
        If Not RelatorioClinicoTextBox.Text Like "*" & DataHoje & "*" Then
            Exit Sub
        End If
        Dim cn2 As New ClasseOleDb
        cn2.Abrir()
        Dim strSQL2 As String
        Try
            ' The code is joined straight into the COUNT query below, so only a non-empty,
            ' all-digit code gets past this check. The pattern "*[!0-9]*" matches any string that
            ' contains a non-digit.
            If strCodigoAnimal = "" OrElse strCodigoAnimal Like "*[!0-9]*" Then
                cn2.Fechar()
                Exit Sub
            End If
            ' This uses the same DataInvertida(Today, False) value that the INSERT stores, so the
            ' duplicate check and the saved row agree on the date text.
            strSQL2 = "SELECT COUNT(Codigo_Atendimento) FROM atendimentos WHERE Data = '" & Obj.DataInvertida(Today.ToShortDateString, False) & "' AND " & _
                                                            "Codigo_Animal = " & strCodigoAnimal
            cn2.AtivaRdrRegistro(strSQL2)
            cn2.rdrRegistro.Read()
            ' A count above zero means a visit is already stored for this animal today, so the
            ' routine stops here. An error in the count also stops it, through the Catch below.
            If cn2.rdrRegistro.Item(0) > 0 Then
                cn2.Fechar()
                Exit Sub
            End If
        Catch Err As Exception
            cn2.Fechar()
            Exit Sub
        End Try

        Dim strRelatorio As String = RelatorioClinicoTextBox.Text
        Dim Pos As Integer = 0
        Dim j As Integer
        Dim cn As New ClasseOleDb
        cn.Abrir()
        Try
            ' InStr(j, …) finds the first match at or after j. Scanning j down from the end, the
            ' first hit is therefore the match with the largest start position, which is the last
            ' time today's marker appears in the report.
            For j = Len(strRelatorio) To 1 Step -1
                Pos = InStr(j, strRelatorio, DataHoje, CompareMethod.Binary)
                If Pos > 0 Then
                    ' The offset 11 skips a 10-character date plus its period. For example, with
                    ' the marker starting at Pos = 20, the text is read from character 31 and
                    ' capped at 80 characters.
                    strRelatorio = Mid(strRelatorio, Pos + 11, 80)
                    Exit For
                End If
            Next
            ' If the marker is the very last thing in the report, Mid returns an empty string and
            ' no row is inserted.
            If strRelatorio.Length > 0 Then
                Try
                    ' Parameters left over from an earlier command on the same helper are cleared
                    ' first. A failure here is ignored.
                    cn.LimparParametros()
                Catch Err As Exception

                End Try
                Try
                    cn.ComandoSQL = "INSERT INTO atendimentos (id_assinante, Codigo_Animal, Data, Atendimento) VALUES (@id_assinante, @Codigo_Animal, @Data, @Atendimento)"
                    cn.CriaComandoSQL()
                    cn.AdicionaParametros("@id_assinante", Id_do_Assinante)
                    cn.AdicionaParametros("@Codigo_Animal", strCodigoAnimal)
                    cn.AdicionaParametros("@Data", Obj.DataInvertida(Today.ToShortDateString, False))
                    ' strRelatorio is already at most 80 characters, so this Mid keeps it
                    ' unchanged. The column value is capped at that length.
                    cn.AdicionaParametros("@Atendimento", Mid(strRelatorio, 1, 80))
                    If Not cn.ExecutaSQL() Then
                        MsgBox("Falha ao inserir registro de atendiemento.")
                    End If
                Catch Err As Exception

                End Try
            End If
        Catch Err As Exception

        End Try
        cn.Fechar()
    End Sub

    Private Sub RelatFinanceiroTextBox_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RelatFinanceiroTextBox.MouseDoubleClick
        Financeiro_Referente()
    End Sub

    Private Sub DataGridViewRelatVac_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridViewRelatVac.DoubleClick
        CadastraVacina()
    End Sub
#Region "MenuPrincipalSuporte"

    <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>
    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' Opens the FormRecRapida window for the animal currently loaded in the form.
        Dim obj As New FormRecRapida(strCodigoAnimal)
        obj.Show()
    End Sub

    Private Sub ManualToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ManualToolStripMenuItem1.Click
        Dim obj As New ClasseRotinasDiversas
        obj.ExecutarArquivo("http://servidor.example/tutorial/index.html")
    End Sub

    Private Sub CEPToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CEPToolStripMenuItem.Click
        CEP()
    End Sub

    Private Sub EmailToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub RelatóriosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RelatóriosToolStripMenuItem.Click
        ' FormRelatorios, FormCalcDose, FormEstudosListagem and FormDietaEmag are opened through
        ' VB default form instances, so repeated clicks show the same instance.
        FormRelatorios.Show()
    End Sub

    Private Sub DosesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DosesToolStripMenuItem.Click
        FormCalcDose.Show()
    End Sub

    Private Sub ExLaboratóriosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExLaboratóriosToolStripMenuItem.Click
        Dim obj As New ClasseRotinasDiversas
        obj.ExecutarArquivo("http://servidor.example/assinantes/cl_hemog_interpretar.php")
    End Sub

    Private Sub EstudosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EstudosToolStripMenuItem.Click
        FormEstudosListagem.Show()
    End Sub

    Private Sub DietaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DietaToolStripMenuItem.Click
        FormDietaEmag.Show()
    End Sub

#End Region
#Region "Anexos"

    ''' <summary>
    ''' Opens the attachment selected in ComboBoxAnexos. In cloud mode it uses a web path under the
    ''' subscriber's folder; otherwise it uses the local DiretorioFotos folder.
    ''' </summary>
    Private Sub VisualizarAnexo()
        Dim obj As New ClasseRotinasDiversas
        If obj.isCloud() Then
            obj.ExecutarArquivo("http://servidor.example/assinantes/anexos/" & Id_do_Assinante & "/" & ComboBoxAnexos.Text)
        Else
            obj.ExecutarArquivo(DiretorioFotos & "\" & ComboBoxAnexos.Text)
        End If

    End Sub
    ''' <summary>
    ''' Refills ComboBoxAnexos with files whose names start with the animal code and an underscore,
    ''' then reloads the image list. In cloud mode the names come from an FTP directory listing;
    ''' otherwise they come from the local folder.
    ''' </summary>
    Private Sub CarregarAnexos()
        Dim FileName As String = ""
        Dim obj As New ClasseRotinasDiversas

        ComboBoxAnexos.Items.Clear()

        If obj.isCloud Then
            Try
                Dim request As FtpWebRequest = DirectCast(WebRequest.Create("ftp://servidor.example/public_html/assinantes/anexos/" & Id_do_Assinante & "/"), FtpWebRequest)
                request.Method = WebRequestMethods.Ftp.ListDirectory

                request.Credentials = New NetworkCredential("USUARIO_FTP", "SENHA_FTP")
                Dim response As FtpWebResponse = DirectCast(request.GetResponse(), FtpWebResponse)
                Dim responseStream As Stream = response.GetResponseStream()
                Using reader As StreamReader = New StreamReader(responseStream)
                    ' EndOfStream waits for the next network read, so a listing that arrives in
                    ' several reads is read to its end.
                    Do Until reader.EndOfStream
                        FileName = reader.ReadLine()
                        ' The FTP listing returns every file in the subscriber's folder, so only
                        ' names beginning with this animal's code and "_" are kept.
                        If FileName Like strCodigoAnimal & "_*" Then
                            ComboBoxAnexos.Items.Add(FileName)
                        End If
                    Loop
                End Using
                response.Close()
            Catch ex As Exception
                MsgBox(Err.Description, , "Combo Anexos")
            End Try
        Else
            Try
                ' The folder is created when it is missing so that GetFiles below has a directory
                ' to read.
                If Not Directory.Exists(DiretorioFotos) Then
                    Dim di As DirectoryInfo = Directory.CreateDirectory(DiretorioFotos)
                    MsgBox(di.FullName, , "Criado pasta para anexos")
                End If
            Catch Err As Exception
                MsgBox(Err.ToString, MsgBoxStyle.OkOnly, "Erro ao abrir pasta de anexos")
            End Try

            Dim pastaAnexos As New DirectoryInfo(DiretorioFotos)
            Dim files As FileInfo() = pastaAnexos.GetFiles(strCodigoAnimal & "_*.*")
            Dim arquivoAnexo As FileInfo

            For Each arquivoAnexo In files
                ComboBoxAnexos.Items.Add(arquivoAnexo.Name)
            Next
        End If

        If ComboBoxAnexos.Items.Count > 0 Then
            ComboBoxAnexos.SelectedIndex = 0
        End If

        Try
            ' This check runs in both modes because CarregaComboImagens always reads the local
            ' DiretorioFotos folder, and DirectoryInfo.GetFiles throws when that folder does not
            ' exist.
            If Not Directory.Exists(DiretorioFotos) Then
                Dim di As DirectoryInfo = Directory.CreateDirectory(DiretorioFotos)
                MsgBox(di.FullName, , "Criado pasta para anexos")
            End If
        Catch Err As Exception
            MsgBox(Err.ToString, MsgBoxStyle.OkOnly, "Erro ao abrir pasta de anexos")
        End Try

        CarregaComboImagens()

    End Sub
    ''' <summary>
    ''' Lists the animal's local image files in three passes, png, then jpg, then JPEG, so the combo
    ''' box is grouped by extension in that order. Windows matches file patterns without regard to
    ''' letter case.
    ''' </summary>
    Private Sub CarregaComboImagens()
        ComboBoxImagens.Items.Clear()
        Dim DirInfo As New DirectoryInfo(DiretorioFotos)

        Dim Arquivos As FileInfo()
        Dim Arquivo As FileInfo
        Arquivos = DirInfo.GetFiles(strCodigoAnimal & "_*.png")

        For Each Arquivo In Arquivos
            ComboBoxImagens.Items.Add(Arquivo.Name)
        Next

        Arquivos = DirInfo.GetFiles(strCodigoAnimal & "_*.jpg")

        For Each Arquivo In Arquivos
            ComboBoxImagens.Items.Add(Arquivo.Name)
        Next

        Arquivos = DirInfo.GetFiles(strCodigoAnimal & "_*.JPEG")

        For Each Arquivo In Arquivos
            ComboBoxImagens.Items.Add(Arquivo.Name)
        Next

        If ComboBoxImagens.Items.Count > 0 Then
            ComboBoxImagens.SelectedIndex = 0
        End If
    End Sub
    ''' <summary>
    ''' Lets the user pick a file and store it as "&lt;animal code&gt;_&lt;original name&gt;",
    ''' either uploaded by FTP or copied locally. It then refreshes the attachment lists.
    ''' </summary>
    Private Sub InserirAnexo()
        Dim extensao As String
        Dim NomeArquivo As String
        Dim AnexoNovoNome As String

        ' Outside EDITAR mode, the record is saved before the attachment is added.
        If Not acao = "EDITAR" Then
            SalvarAlteracoes()
        End If
        Dim Obj As New ClasseRotinasDiversas
        AnexoNovoNome = ""
        Dim Comando As String = ""

        If Obj.isCloud() Then
            Try

                With OpenFileDialog1
                    .Title = "Inserir anexos de arquivos PDF menores de 300 Kb para " & NomeAnimalTextBox.Text
                    .InitialDirectory = DiretorioFotos
                    .FileName = "*.pdf"
                    If .ShowDialog() <> DialogResult.OK Then
                        Exit Sub
                    End If

                    Dim obj1 As New FileInfo(.FileName)
                    Dim Tamanho As Double = obj1.Length

                    'Filtra somente alguns tipos de arquivos
                    NomeArquivo = .SafeFileName

                    ' This takes the last three characters of the name. For "exame.pdf" (length
                    ' 9), Mid starts at 7 and returns "pdf".
                    extensao = Mid(NomeArquivo, NomeArquivo.Length - 2)
                    ' Only PDFs of at most 300000 bytes, as read from FileInfo.Length, are
                    ' accepted for upload.
                    If extensao.ToUpper <> "PDF" Or Tamanho > 300000 Then
                        MsgBox("Parâmetros incorretos", , "Upload de Arquivos PDF menores de 300 Kb")
                        Exit Sub
                    End If
                    AnexoNovoNome = strCodigoAnimal & "_" & .SafeFileName

                    If MsgBoxResult.Yes = MsgBox("Salvar o arquivo " & .FileName & " em http:\\www.servidor.example\assinantes\anexos\" & Id_do_Assinante & "\" & AnexoNovoNome & "?", MsgBoxStyle.YesNo, "Copiar arquivo") Then

                        Dim request As FtpWebRequest = DirectCast(WebRequest.Create("ftp://servidor.example/public_html/assinantes/anexos/" & Id_do_Assinante & "/" & AnexoNovoNome), FtpWebRequest)
                        request.Credentials = New NetworkCredential("USUARIO_FTP", "SENHA_FTP")
                        request.Method = WebRequestMethods.Ftp.UploadFile
                        ' The whole file is read into memory and written to the FTP request stream
                        ' in one call.
                        Dim fileContents As Byte() = File.ReadAllBytes(.FileName)
                        Dim requestStream As Stream = request.GetRequestStream()
                        requestStream.Write(fileContents, 0, fileContents.Length)
                        requestStream.Close()
                        requestStream.Dispose()
                        CarregarAnexos()
                    End If
                End With
            Catch ex As Exception
                MsgBox(Err.Description)
            End Try
        Else
            Try
                With OpenFileDialog1
                    .Title = "Inserir anexos (imagens, exames, etc) de " & NomeAnimalTextBox.Text
                    .InitialDirectory = DiretorioFotos
                    ' Setting FileName to this pattern pre-fills the dialog's name box; it does
                    ' not set the Filter.
                    .FileName = "*.jpg;*.bmp;*.gif;*.pdf;*.doc*;*.jpeg;*.xls*;*.png"
                    If .ShowDialog() <> DialogResult.OK Then
                        Exit Sub
                    End If

                    AnexoNovoNome = strCodigoAnimal & "_" & .SafeFileName

                    ' MsgBox returns 6 for MsgBoxResult.Yes, so the copy happens only when the
                    ' user answers Yes.
                    If 6 = MsgBox("Salvar o arquivo " & .SafeFileName & " como " & DiretorioFotos & "\" & AnexoNovoNome & "?", MsgBoxStyle.YesNo, "Copiar arquivo") Then

                        ' When the folder exists, Dir with vbDirectory returns the folder's own
                        ' name. Here it is compared in upper case with FOTOS, and MkDir runs when
                        ' they differ.
                        If UCase(Dir(DiretorioFotos, vbDirectory)) <> "FOTOS" Then
                            MkDir(DiretorioFotos)
                        End If
                        FileCopy(.FileName, DiretorioFotos & "\" & AnexoNovoNome)
                        CarregarAnexos()
                    End If
                End With
            Catch ex As Exception
                MsgBox(Err.Description)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Deletes a local attachment chosen in a file dialog, after saving the record when the form is
    ''' not in EDITAR mode.
    ''' </summary>
    Private Sub ExcluirAnexo()
        Dim Obj As New ClasseRotinasDiversas

        If Not acao = "EDITAR" Then
            SalvarAlteracoes()
        End If
        If Obj.isCloud() Then
            MsgBox("Está rotina necessita ainda de implementação")
        Else
            Try
                With OpenFileDialog1
                    .Title = "Exclusão arquivos anexos de " & NomeAnimalTextBox.Text
                    .InitialDirectory = DiretorioFotos
                    ' Pre-filling "<code>_*" makes the dialog list only this animal's files at
                    ' first.
                    .FileName = strCodigoAnimal & "_*"
                    If .ShowDialog() <> DialogResult.OK Then
                        Exit Sub
                    End If

                    ' With YesNoCancel, only Yes deletes; No and Cancel both leave the file in
                    ' place.
                    If MsgBoxResult.Yes = MsgBox("Excluir " & .FileName, MsgBoxStyle.YesNoCancel, "Imagens de " & NomeAnimalTextBox.Text) Then
                        File.Delete(.FileName)
                        CarregarAnexos()
                    End If
                End With
            Catch ex As Exception
                MsgBox(Err.Description)
            End Try
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Opens the pet shop sale form modally with the client's name, code, city and address. The
    ''' financial table reloads only after that form closes, and then the form switches to tab index
    ''' 6.
    ''' </summary>
    Private Sub Vender()
        Dim obj As New FormPetShopVendas(NomeCompletoTextBox.Text,
                                         strCodigoCliente,
                                         CidadeTextBox.Text,
                                         EnderecoTextBox.Text)
        obj.ShowDialog()
        CarregaTabelaRelatFinanc()
        TabControlanimais.SelectedIndex = 6
    End Sub

    <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>
    Private Sub ButtonVacAplicEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonVacAplicEditar.Click
        Dim IdRegistro As String
        Try
            ' With no current row, CurrentRow is Nothing and this line throws. The Catch turns
            ' that into the "select a record" message.
            IdRegistro = DataGridViewRelatVac.CurrentRow.Cells("id").Value.ToString
            ' Val returns 0 for an empty or non-numeric id, so only a positive id opens the
            ' editor.
            If Val(IdRegistro) > 0 Then
                Dim obj As New FormVacAplic(IdRegistro, "", "EDITAR", "")
                ' The editor is shown modally, so CarregaTabelaVacAplic reloads the grid only
                ' after editing ends.
                obj.ShowDialog()
                CarregaTabelaVacAplic()
            End If
        Catch ex As Exception
            MsgBox("Selecione um registro.")
        End Try
    End Sub
End Class
