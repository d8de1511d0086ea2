' Drives the animal-and-owner registration screen: shared Enter/Leave handlers restyle the focused
' box through ClasseRotinasDiversas and tidy the name and date fields, key filters limit what can
' be typed, and buttons open related forms. Printed documents are built from RTF templates.
' MontarArqImp reads a template from the impressos table and AbrirArquivoBase reads one from the
' Arquivos\RTF folder. Each runs PreencheCamposPasta for the client pass and then the animal pass,
' optionally wraps the result in the configured header, and writes it under Arquivos\Impressos.
' Field lookups depend on the form-level strCodigoCliente and strCodigoAnimal, and template lookup
' depends on Id_do_Assinante.
Imports System.IO

Partial Public Class FormAnimaisCadastro
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each double-click moves the text one step through the cycle "" to "F" to "M" and back to "".
    ''' Any other text, "M" included, goes to "".
    ''' </summary>
    Private Sub SexoTextBox_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles SexoTextBox.DoubleClick
        With SexoTextBox
            Select Case .Text
                Case ""
                    .Text = "F"
                Case "F"
                    .Text = "M"
                Case Else
                    .Text = ""
            End Select
        End With
    End Sub

    ''' <summary>
    ''' A single handler serves the Enter event of every listed box and passes sender, so the shared
    ''' routine acts on whichever box received focus. This list is not the same as the Leave list
    ''' below: txtIdade and RelatorioClinicoTextBox appear only here, and the vaccine and return
    ''' date boxes appear only there.
    ''' </summary>
    Private Sub NomeCompletoTextBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PesoTextBox.Enter, _
                                    SexoTextBox.Enter, _
                                    NomeAnimalTextBox.Enter, _
                                    NascDiaTextBox.Enter, _
                                    NascMesTextBox.Enter, _
                                    NascAnoTextBox.Enter, _
                                    txtIdade.Enter, _
                                    IdentificacaoTextBox.Enter, _
                                    CreditoTextBox.Enter, _
                                    DataDividaTextBox.Enter, _
                                    SaldoDevedorTextBox.Enter, _
                                    RelatFinanceiroTextBox.Enter, _
                                    DataAlteracaoTextBox.Enter, _
                                    RetornoParaTextBox.Enter, _
                                    RelatorioClinicoTextBox.Enter, _
                                    EmailTextBox.Enter, _
                                    LembreteTextBox.Enter, _
                                    NomeCompletoTextBox.Enter, _
                                    CPFTextBox.Enter, _
                                    CidadeTextBox.Enter, _
                                    EstadoTextBox.Enter, _
                                    EnderecoTextBox.Enter, _
                                    EndComercialTextBox.Enter, _
                                    BairroTextBox.Enter, _
                                    cepTextBox.Enter, _
                                    FoneTextBox.Enter
        ' A new helper instance is created on every event, so no state carries over from one focus
        ' change to the next.
        Dim Rotinas As New ClasseRotinasDiversas
        Rotinas.CorEntrada(sender)
    End Sub

    Private Sub NascDiaTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
            NascDiaTextBox.KeyPress, _
            NascMesTextBox.KeyPress, _
            NascAnoTextBox.KeyPress
        Dim Rotinas As New ClasseRotinasDiversas
        ' The helper's result is used as a character code and replaces the typed key, so the
        ' helper alone decides what reaches the box.
        e.KeyChar = Chr(Rotinas.SoNumero(e))
    End Sub

    Private Sub SexoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles SexoTextBox.KeyPress
        Select Case e.KeyChar
            ' The empty branch lets these four letters through unchanged. Every other key,
            ' including control keys such as Backspace, is replaced by the null character.
            Case "m"c, "f"c, "M"c, "F"c
            Case Else
                e.KeyChar = Chr(0)
        End Select
    End Sub

    ''' <summary>
    ''' Runs when focus leaves any listed box. It does not work on sender alone: on every exit it
    ''' re-trims all the name and date fields listed below. Trimming comes before LimpasEspacos, so
    ''' the two name fields get both treatments.
    ''' </summary>
    Private Sub NomeCompletoTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PesoTextBox.Leave, _
                                SexoTextBox.Leave, _
                                NomeAnimalTextBox.Leave, _
                                NascDiaTextBox.Leave, _
                                NascMesTextBox.Leave, _
                                NascAnoTextBox.Leave, _
                                IdentificacaoTextBox.Leave, _
                                CreditoTextBox.Leave, _
                                DataDividaTextBox.Leave, _
                                SaldoDevedorTextBox.Leave, _
                                RelatFinanceiroTextBox.Leave, _
                                DataAlteracaoTextBox.Leave, _
                                RetornoParaTextBox.Leave, _
                                DataRetornoTextBox.Leave, _
                                EmailTextBox.Leave, _
                                LembreteTextBox.Leave, _
                                NomeCompletoTextBox.Leave, _
                                CPFTextBox.Leave, _
                                CidadeTextBox.Leave, _
                                EstadoTextBox.Leave, _
                                EnderecoTextBox.Leave, _
                                EndComercialTextBox.Leave, _
                                BairroTextBox.Leave, _
                                cepTextBox.Leave, _
                                FoneTextBox.Leave, _
                                DataDaProximaVacina2TextBox.Leave, _
                                DataDaUltimaVacina2TextBox.Leave, _
                                DataDaProximaVacina1TextBox.Leave, _
                                DataDaUltimaVacina1TextBox.Leave
        Dim Rotinas As New ClasseRotinasDiversas
        Rotinas.CorSaida(sender)
        ' This runs before the trims below, so whatever it reads from the name fields still has
        ' the spacing that was there when the box was left.
        PreencheLabelProp()
        NomeCompletoTextBox.Text = NomeCompletoTextBox.Text.Trim
        NomeAnimalTextBox.Text = NomeAnimalTextBox.Text.Trim
        DataAlteracaoTextBox.Text = DataAlteracaoTextBox.Text.Trim
        DataDividaTextBox.Text = DataDividaTextBox.Text.Trim
        DataRetornoTextBox.Text = DataRetornoTextBox.Text.Trim
        DataDaUltimaVacina1TextBox.Text = DataDaUltimaVacina1TextBox.Text.Trim
        DataDaUltimaVacina2TextBox.Text = DataDaUltimaVacina2TextBox.Text.Trim
        DataDaProximaVacina1TextBox.Text = DataDaProximaVacina1TextBox.Text.Trim
        DataDaProximaVacina2TextBox.Text = DataDaProximaVacina2TextBox.Text.Trim
        NomeCompletoTextBox.Text = Rotinas.LimpasEspacos(NomeCompletoTextBox.Text)
        NomeAnimalTextBox.Text = Rotinas.LimpasEspacos(NomeAnimalTextBox.Text)
    End Sub
    ''' <summary>
    ''' Handling both Click and SelectedIndexChanged reloads the picture on a plain click even when
    ''' the selection stays the same.
    ''' </summary>
    Private Sub FotoAnimalComboBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FotoAnimalComboBox.SelectedIndexChanged, FotoAnimalComboBox.Click
        CarregaFoto()
    End Sub

    Private Sub CarregaFoto()
        Try
            ' The path is the application folder plus Arquivos\BMP\ plus the combo text. Empty
            ' text or a missing file makes Load throw, and the empty Catch discards the exception.
            FotoAnimalPictureBox.Load(My.Application.Info.DirectoryPath & "\Arquivos\BMP\" & FotoAnimalComboBox.Text)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnManual.Click, ManualToolStripMenuItem.Click
        Dim Rotinas As New ClasseRotinasDiversas

        Rotinas.ExecutarArquivo("http://manual.example/tutorial/index.html")
    End Sub
    Private Sub btnAuxAnam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAuxAnam.Click, AuxDeAnamneseToolStripMenuItem.Click
        ' ShowDialog blocks until the helper form closes. strRetorno is read before Dispose, and
        ' the next access to the default instance then gets a fresh form.
        FormAuxAnamnese.ShowDialog()
        strAnamnese = FormAuxAnamnese.strRetorno
        FormAuxAnamnese.Dispose()
        ' The result always goes on a new line after the existing clinical text, so even an empty
        ' result adds a line break.
        RelatorioClinicoTextBox.Text = RelatorioClinicoTextBox.Text & vbCrLf & strAnamnese
    End Sub
    ''' <summary>
    ''' The function name serves as the return variable. Members of DadosAnimal not assigned here
    ''' keep their default values.
    ''' </summary>
    Public Function CarregaDadosAnimal() As DadosAnimal
        CarregaDadosAnimal.Nome = NomeAnimalTextBox.Text
        CarregaDadosAnimal.Proprietario = NomeCompletoTextBox.Text
        CarregaDadosAnimal.Peso = PesoTextBox.Text
        CarregaDadosAnimal.CodigoDoProprietario = strCodigoCliente
        CarregaDadosAnimal.Cidade = CidadeTextBox.Text
    End Function

    Private Sub btnReceituario_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReceituario.Click, receitasToolStripMenuItem.Click
        ' Current edits are saved first, so the modeless prescription form opened next works on
        ' the stored record for strCodigoAnimal.
        SalvarAlteracoes()
        Dim frmReceituario As New FormreceitasCadastro("0", strCodigoAnimal, "")

        frmReceituario.Show()
    End Sub

    Private Sub btnpetshop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnpetshop.Click, VendasToolStripMenuItem.Click
        Vender()
    End Sub

    Protected Sub Mensagem(ByVal strTexto As String)
        lblMensagem.Text = strTexto
    End Sub

    Private Sub FCadastro_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Rotinas As ClasseRotinasDiversas

        Try
            Rotinas = New ClasseRotinasDiversas
            Rotinas = Nothing
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Each of these menu handlers differs only in the fixed document name it passes to
    ''' VisualizarImpresso.
    ''' </summary>
    Private Sub VencimentoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VencimentoToolStripMenuItem1.Click
        VisualizarImpresso("Aviso de Vencimento de Vacinas")
    End Sub

    Private Sub ReciboToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReciboToolStripMenuItem.Click
        VisualizarImpresso("Recibo")
    End Sub

    Private Sub NotaPromissóriaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NotaPromissóriaToolStripMenuItem.Click
        VisualizarImpresso("Nota Promissória")
    End Sub

    Private Sub HonoráriosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HonoráriosToolStripMenuItem.Click
        VisualizarImpresso("Aviso de Honorários")
    End Sub

    Private Sub CartaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CartaToolStripMenuItem.Click
        VisualizarImpresso("Carta de Cobrança")
    End Sub

    Private Sub ComNotaPromissóriaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComNotaPromissóriaToolStripMenuItem.Click
        VisualizarImpresso("Cobrança com Nota")
    End Sub

    Private Sub SemNotaPromissóriaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SemNotaPromissóriaToolStripMenuItem.Click
        VisualizarImpresso("Cobrança sem Nota")
    End Sub

    Private Sub CirurgiasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CirurgiasToolStripMenuItem.Click
        VisualizarImpresso("Termo de Responsabilidade")
    End Sub

    Private Sub EutanásiaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EutanásiaToolStripMenuItem.Click
        VisualizarImpresso("Eutanásia")
    End Sub

    Private Sub EnderecementoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnderecementoToolStripMenuItem1.Click
        VisualizarImpresso("Endereçamento")
    End Sub

    Private Sub RemetenteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemetenteToolStripMenuItem.Click
        VisualizarImpresso("Remetente")
    End Sub

    Private Sub FichaToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FichaToolStripMenuItem1.Click
        VisualizarImpresso("Ficha")
    End Sub

    Private Sub AtestadoDeSaúdeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AtestadoDeSaúdeToolStripMenuItem.Click
        VisualizarImpresso("Atestado de Saúde")
    End Sub

    ''' <summary>
    ''' NomeImpresso is both the template name looked up in the database and the output file name,
    ''' with TipoArq as its extension. Memoria chooses between opening the written file and copying
    ''' its plain text to the clipboard.
    ''' </summary>
    Private Sub MontarArqImp(ByVal NomeImpresso As String, ByVal Cabecalho As Boolean, ByVal Maiusculas As Boolean, ByVal xVar1 As String, ByVal xVar2 As String, ByVal xVar3 As String, ByVal TipoArq As String, ByVal Memoria As Boolean)
        Dim arquivoExp As StreamWriter
        Dim classeBanco As ClasseOleDb
        Dim strRota As String
        Dim Rotinas As New ClasseRotinasDiversas
        Dim strSql As String
        Dim strCab As String
        Dim strMsgMemoria As String

        ' An existing file at this path is overwritten on each run.
        strRota = My.Application.Info.DirectoryPath & "\Arquivos\Impressos\" & NomeImpresso & "." & TipoArq
        Try
            ' If the writer cannot be created, for example because another program holds the file,
            ' the method stops before touching the database.
            arquivoExp = New StreamWriter(strRota)
        Catch e As Exception
            MsgBox("Arquivo já aberto em outro processo.")
            Exit Sub
        End Try


        strCab = ""
        strMsgMemoria = ""
        ' Apostrophes in the name are doubled so the SQL literal stays closed, so a name
        ' containing O'B is sent as O''B.
        strSql = "SELECT rtf FROM impressos WHERE id_assinante = " & Id_do_Assinante & " AND nome = '" & Replace(NomeImpresso, "'", "''") & "'"
        classeBanco = New ClasseOleDb
        classeBanco.Abrir()
        Try
            classeBanco.AtivaRdrRegistro(strSql)
            ' The result of Read is not checked. When no row matches, reading column 0 throws, the
            ' message below appears, and strMsgMemoria stays empty, so an empty or header-only
            ' document is still written.
            classeBanco.rdrRegistro.Read()
            strMsgMemoria = classeBanco.rdrRegistro(0).ToString
            strMsgMemoria = Replace(strMsgMemoria, "¨", "'")
            strMsgMemoria = Replace(strMsgMemoria, "~", "\")
            strMsgMemoria = Replace(strMsgMemoria, "|", "\")
        Catch e As Exception
            MsgBox("Não localizado o registro:  " & NomeImpresso, , "Cadastre o Arquivo em Impressos")
        End Try
        ' This sits outside the Try, so the connection is closed whether or not the read
        ' succeeded.
        classeBanco.Fechar()

        If Cabecalho Then
            strCab = Rotinas.RetornaTextoCabecalho
            ' The header loses its last character so the body lands inside it, and the "}" added
            ' below closes it again. For example "{\rtf1 ABC}" becomes "{\rtf1 ABC", then the
            ' body, then "}". A header that trims to nothing stays empty.
            strCab = Mid(strCab.Trim, 1, Math.Max(strCab.Trim.Length - 1, 0))
        End If

        ' The client pass runs first. NOMECOMPLETO and DataAlteracao appear in both field lists,
        ' so if LocalizarSubstituir replaces every occurrence, those placeholders are filled from
        ' the clientes table and the animal pass finds none left. The configuration placeholders
        ' are likewise filled in the first pass.
        strMsgMemoria = PreencheCamposPasta(strMsgMemoria, "clientes", Maiusculas, xVar1, xVar2, xVar3)
        strMsgMemoria = PreencheCamposPasta(strMsgMemoria, "animais", Maiusculas, xVar1, xVar2, xVar3)
        If Cabecalho Then
            strMsgMemoria = strCab & strMsgMemoria & "}"
        End If
        Try
            ' A write failure shows the exception text. The code then still goes on to open the
            ' file or copy its text.
            arquivoExp.Write(strMsgMemoria)
            arquivoExp.Close()
        Catch er As Exception
            MsgBox(er.ToString)
        End Try
        Try
            ' When Memoria is set, an off-screen RichTextBox parses the RTF to get its plain text.
            ' Invalid RTF makes the Rtf setter throw, and empty text makes Clipboard.SetText
            ' throw; both end in the message below.
            If Not Memoria Then
                Rotinas.ExecutarArquivo(strRota)
            Else
                Dim rtbTexto As RichTextBox
                rtbTexto = New RichTextBox
                rtbTexto.Rtf = strMsgMemoria
                Clipboard.SetText(rtbTexto.Text)
                MsgBox("Utilize Ctrl/V para colar.", , "Copiado texto para memória.")
            End If
        Catch err As Exception
            MsgBox(err.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Unlike MontarArqImp, this appends no extension, so NomeArquivo must already include it. It
    ''' reads from Arquivos\RTF and writes to Arquivos\Impressos under the same name, and it always
    ''' opens the result.
    ''' </summary>
    Public Sub AbrirArquivoBase(ByVal NomeArquivo As String, ByVal Cabecalho As Boolean, ByVal Maiusculas As Boolean, ByVal xVar1 As String, ByVal xVar2 As String, ByVal xVar3 As String)
        Dim arquivo As StreamReader
        Dim arquivoExp As StreamWriter
        Dim strRota As String
        Dim strRotaRtf As String
        Dim Rotinas As New ClasseRotinasDiversas
        Dim strMsgPadrao As String

        Try
            strRota = My.Application.Info.DirectoryPath & "\Arquivos\Impressos\" & NomeArquivo
            strRotaRtf = My.Application.Info.DirectoryPath & "\Arquivos\RTF\" & NomeArquivo
            ' Encoding.Default reads the template in the system's ANSI code page.
            arquivo = New StreamReader(strRotaRtf, System.Text.Encoding.Default)
            arquivoExp = New StreamWriter(strRota)

            strMsgPadrao = arquivo.ReadToEnd()
            arquivo.Close()

            ' Agora, Imprime o texto memória no endereço de destino passado como parâmetro

            Dim strMsgMemoria As String
            Dim strCab As String


            strMsgMemoria = ""
            strCab = ""
            If Cabecalho Then
                strCab = Rotinas.RetornaTextoCabecalho
                ' This is the same header trimming as in MontarArqImp: the last character is
                ' dropped so the closing "}" added below ends the header.
                strCab = Mid(strCab.Trim, 1, Math.Max(strCab.Trim.Length - 1, 0))
            End If

            ' The upper-case folder names take the same branch as the lower-case ones in
            ' MontarArqImp, because PreencheCamposPasta compares Pasta after ToUpper.
            strMsgPadrao = PreencheCamposPasta(strMsgPadrao, "CLIENTES", Maiusculas, xVar1, xVar2, xVar3)
            strMsgPadrao = PreencheCamposPasta(strMsgPadrao, "ANIMAIS", Maiusculas, xVar1, xVar2, xVar3)

            If Cabecalho Then
                strMsgMemoria = strCab & strMsgPadrao & "}"
            Else
                strMsgMemoria = strMsgPadrao
            End If
            Try
                arquivoExp.Write(strMsgMemoria)
                arquivoExp.Close()
            Catch err As Exception
                ' Não Fazer Nada
            End Try
            ' The file is opened even when the inner write failed, since that failure is
            ' swallowed.
            Rotinas.ExecutarArquivo(strRota)
        Catch er As Exception
            MsgBox(er.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Placeholders are replaced from the highest number down to Vdados1. If LocalizarSubstituir
    ''' matches substrings, a shorter key that begins a longer one, such as Vdados1 inside Vdados18
    ''' or Vdados2 inside Vdados22, is searched only after the longer key is gone. Reversing the
    ''' order would corrupt the longer keys. Text values pass through TransformaRtf, while CRMV,
    ''' CNPJ, CPF, phone, postcode, state and id_cidade are inserted as they are.
    ''' </summary>
    Private Function PreencheCamposPasta(ByVal Texto As String, ByVal Pasta As String, ByVal Maiusculas As Boolean, ByVal xVar1 As String, ByVal xVar2 As String, ByVal xVar3 As String) As String
        Dim ArrayCliente() As String
        Dim ArrayAnimal() As String
        Dim ArrayCampos() As String
        Dim contador As Integer
        Dim Rotinas As New ClasseRotinasDiversas
        Dim DadosConfig As ClasseRotinasDiversas.DadosConfig
        Dim strCampo As String
        Dim strTitulo As String
        Dim strResult As String
        Dim strSql As String
        Dim strResultado As String
        Dim ex As Exception

        DadosConfig = Rotinas.CarregaConfig()
        'Cliente Principal
        Texto = Rotinas.LocalizarSubstituir(Texto, "Vdados22", Rotinas.TransformaRtf(DadosConfig.Proprietario))
        'CRMV Vdados
        Texto = Rotinas.LocalizarSubstituir(Texto, "Vdados18", DadosConfig.CRMV3)
        'Nome do Clínico3
        Texto = Rotinas.LocalizarSubstituir(Texto, "Vdados17", Rotinas.TransformaRtf(DadosConfig.Vet3))
        'Aviso de Cabeçalho
        Texto = Rotinas.LocalizarSubstituir(Texto, "Vdados16", Rotinas.TransformaRtf(DadosConfig.AvisoCabecalho))
        'CRMV Vdados 2
        Texto = Rotinas.LocalizarSubstituir(Texto, "Vdados14", DadosConfig.CRMV2)
        'Nome do Clínico 2
        Texto = Rotinas.LocalizarSubstituir(Texto, "Vdados13", Rotinas.TransformaRtf(DadosConfig.Vet2))
        'Cidade
        Texto = Rotinas.LocalizarSubstituir(Texto, "Vdados12", DadosConfig.id_cidade)
        'CNPJ
        Texto = Rotinas.LocalizarSubstituir(Texto, "Vdados11", DadosConfig.CNPJ)
        'CPF
        Texto = Rotinas.LocalizarSubstituir(Texto, "Vdados10", DadosConfig.CPF)
        'CRMV 1
        Texto = Rotinas.LocalizarSubstituir(Texto, "Vdados9", DadosConfig.CRMV1)
        'Vdados8 = nome da clínica
        Texto = Rotinas.LocalizarSubstituir(Texto, "Vdados8", Rotinas.TransformaRtf(DadosConfig.NomeDaClinica))
        'Fone
        Texto = Rotinas.LocalizarSubstituir(Texto, "Vdados7", DadosConfig.Fone)
        'Vdados6 = cep
        Texto = Rotinas.LocalizarSubstituir(Texto, "Vdados6", DadosConfig.cep)
        'Vdados5 = UF
        Texto = Rotinas.LocalizarSubstituir(Texto, "Vdados5", DadosConfig.UF)
        'Vdados4 = Cidade
        Texto = Rotinas.LocalizarSubstituir(Texto, "Vdados4", Rotinas.TransformaRtf(DadosConfig.Cidade))
        'Vdados3 = Bairro
        Texto = Rotinas.LocalizarSubstituir(Texto, "Vdados3", Rotinas.TransformaRtf(DadosConfig.Bairro))
        'Vdados2 = Endereco
        Texto = Rotinas.LocalizarSubstituir(Texto, "Vdados2", Rotinas.TransformaRtf(DadosConfig.Endereco))
        'Vdados1 = Veterinário Principal
        Texto = Rotinas.LocalizarSubstituir(Texto, "Vdados1", Rotinas.TransformaRtf(DadosConfig.Vet1))

        ' The three caller values are inserted without TransformaRtf, so callers must pass text
        ' that is already valid inside RTF.
        Texto = Rotinas.LocalizarSubstituir(Texto, "XVARIAVEL1", xVar1)
        Texto = Rotinas.LocalizarSubstituir(Texto, "XVARIAVEL2", xVar2)
        Texto = Rotinas.LocalizarSubstituir(Texto, "XVARIAVEL3", xVar3)
        ' Each template placeholder is "X" followed by the upper-cased column name, so
        ' Codigo_Proprietario is matched as XCODIGO_PROPRIETARIO.
        ArrayAnimal = {"Codigo_Proprietario", "NOMECOMPLETO", "NOMEANIMAL", "SEXO", "NASCDIA", "NASCMES", "NASCANO",
                        "ESPECIE", "RACA", "PESO", "PELAGEM", "IDENTIFICACAO", "DataAlteracao", "RelatorioClinico",
                        "DataRetorno", "RETORNOPARA", "UltimaVacina1", "ProximaVacina1", "DataDaUltimaVacina1",
                        "DataDaProximaVacina1", "UltimaVacina2", "ProximaVacina2", "DataDaUltimaVacina2",
                        "DataDaProximaVacina2", "RelatorioDeVacinas", "VacinaAplicadaDomicilio", "OBITO", "FotoAnimal"}
        'Mudando para carregar todos os dados do sistema, não só os usados nas anotacoes.
        ArrayCliente = {"NOMECOMPLETO", "CATEGORIA", "DataAlteracao", "CPF", "CIDADE", "ESTADO", "ENDERECO", "ENDCOMERCIAL",
     "BAIRRO", "CEP", "FONE", "Email", "VETERINARIO", "CREDITO", "FORMAPAG", "RelatFinanceiro", "Devedor", "ClienteBanhoTosa",
     "DATADIVIDA", "SaldoDevedor", "LEMBRETE", "CONVENIO"}

        ' Pasta is compared case-insensitively here but is also used unchanged as the table name
        ' in the queries below.
        If Pasta.ToUpper = "CLIENTES" Then
            ArrayCampos = ArrayCliente
        Else
            ArrayCampos = ArrayAnimal
        End If
        strCampo = ""
        strTitulo = ""
        strResult = ""
        For contador = 0 To ArrayCampos.Count - 1
            ' A column is queried only when its placeholder appears in the text, so a template
            ' costs one query per placeholder it uses.
            If InStr(Texto, "X" & UCase(ArrayCampos(contador))) > 0 Then
                If Pasta.ToUpper = "CLIENTES" Then
                    ' The client table is filtered by strCodigoCliente and the animal table by
                    ' strCodigoAnimal, so both must be set before a document is built.
                    strTitulo = Rotinas.RetornaConteudoCampo("SELECT " & ArrayCampos(contador) & " FROM " & Pasta & " WHERE Codigo_Proprietario = " & strCodigoCliente)
                Else
                    strTitulo = Rotinas.RetornaConteudoCampo("SELECT " & ArrayCampos(contador) & " FROM " & Pasta & " WHERE Codigo_Animal = " & strCodigoAnimal)
                End If
                Select Case ArrayCampos(contador).ToUpper
                    Case "RELATORIOCLINICO", "RelatFinanceiro"
                        strResult = Rotinas.TransformaRtf(strTitulo)
                    Case "RELATORIODEVACINAS"
                        Try
                            ' For the vaccine report the queried column value is ignored. Instead,
                            ' the animal's applied vaccines are listed in date order and followed
                            ' by an RTF paragraph break. Any failure leaves the placeholder
                            ' replaced by empty text.
                            strSql = "SELECT v.Data, v.VacinaAplicada FROM vacinasaplicadas AS v WHERE v.Codigo_Animal = " & strCodigoAnimal & " ORDER BY v.Data"
                            strResultado = Rotinas.Tabela_str(strSql)
                            strResult = Rotinas.TransformaRtf(strResultado) & "\par "
                        Catch ex
                            'Não fazer nada
                            strResult = ""
                        End Try

                    Case "DATARETORNO", "DATADAULTIMAVACINA1", "DATADAPROXIMAVACINA1", "DATADAULTIMAVACINA2", "DATADAPROXIMAVACINA2", "DATAALTERACAO", "DATADIVIDA"
                        ' Date columns go through DesinverteData instead of TransformaRtf.
                        strResult = Rotinas.DesinverteData(strTitulo)
                    Case "CPF"
                        ' Commas become periods, so "123,456,789-00" prints as "123.456.789-00".
                        strResult = Replace(strTitulo, ",", ".")
                    Case Else
                        strResult = Rotinas.TransformaRtf(strTitulo)
                End Select
                Texto = Rotinas.LocalizarSubstituir(Texto, "X" & UCase(ArrayCampos(contador)), strResult)
            End If

        Next
        ' Placeholders whose names are not in either list are left in the text as they are.
        Return Texto
    End Function

    Private Sub AtestadoVacRaivaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AtestadoVacRaivaToolStripMenuItem.Click
        VisualizarImpresso("Atestado Vacinação Antirrábica")
    End Sub

    Private Sub PartidaVacRaivaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PartidaVacRaivaToolStripMenuItem.Click
        GravarPartidaVacRaiva()
    End Sub

    Private Sub GravarPartidaVacRaiva()
        Dim ArquivoStreamWriter As StreamWriter
        Dim strLinha1 As String
        Dim strLinha2 As String
        Dim strArquivo As String
        Dim strTexto As String

        ' Pressing Cancel in InputBox returns an empty string, so the file can end up with empty
        ' lines.
        strLinha1 = InputBox("Laboratório:", "Vacinação Antirábica")
        strLinha2 = InputBox("Partida Nº:", "Vacinação Antirábica")
        strArquivo = My.Application.Info.DirectoryPath & "\Arquivos\SVT\Lab_Part.svt"
        ' The two answers become two lines, and the file is overwritten on each run. Answers "ABC"
        ' and "123" give "ABC", a line break, then "123".
        strTexto = strLinha1 & vbCrLf & strLinha2
        ' The writer is created outside the Try, so an error opening the file goes to the caller
        ' instead of being ignored.
        ArquivoStreamWriter = New StreamWriter(strArquivo)

        Try
            ArquivoStreamWriter.Write(strTexto)
            ArquivoStreamWriter.Close()
        Catch ex As Exception
            ' Não Fazer Nada
        End Try
    End Sub

    Private Sub btnRelatorios_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRelatorios.Click
        FormRelatorios.Show()
    End Sub

    Private Sub DevedorCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DevedorCheckBox.CheckedChanged
        ' Unchecking with a positive balance asks whether the amount was paid. Answering No sets
        ' Checked back to True, which raises this event again. That nested run updates the
        ' visibility, which is why Exit Sub can skip the lines at the end.
        DevedorEmVermelho()
        ' The comma is read as the decimal point, so "12,50" reads as 12.5 and "0,50" as 0.5.
        If DevedorCheckBox.Checked = False And Val(Replace(SaldoDevedorTextBox.Text, ",", ".")) > 0 Then
            If MsgBoxResult.No = MsgBox("Foi pago o valor de R$ " & SaldoDevedorTextBox.Text & ".", MsgBoxStyle.YesNo, NomeCompletoTextBox.Text) Then
                DevedorCheckBox.Checked = True
                Exit Sub
            Else
                DataDividaTextBox.Text = ""
                ' "0,00" reads as zero, so a later uncheck does not ask again.
                SaldoDevedorTextBox.Text = "0,00"
            End If


        End If
        DataDividaTextBox.Visible = DevedorCheckBox.Checked
        LabelDividaEm.Visible = DevedorCheckBox.Checked
        SaldoDevedorTextBox.Visible = DevedorCheckBox.Checked
        LabelSaldoRS.Visible = DevedorCheckBox.Checked
    End Sub

    Private Sub SaldoDevedorTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PesoTextBox.KeyPress, CreditoTextBox.KeyPress, SaldoDevedorTextBox.KeyPress
        Dim Rotinas As New ClasseRotinasDiversas
        ' Same pattern as the date key filter: the helper's code replaces the typed key for the
        ' weight, credit and balance boxes.
        e.KeyChar = Chr(Rotinas.NumeroEVirgula(e))
    End Sub
    ''' <summary>
    ''' Returns True when there is nothing to post or a cash-book row already exists for this owner
    ''' on the change date. The comma is read as the decimal point, so a credit of "0,80" is not
    ''' zero.
    ''' </summary>
    Private Function JaGravadoNoLivroCaixa() As Boolean
        If Val(Replace(CreditoTextBox.Text, ",", ".")) = 0 Then
            Return True
        End If

        Dim Classe As ClasseOleDb
        Dim intQuantResultado As Integer
        Dim Rotinas As New ClasseRotinasDiversas

        Classe = New ClasseOleDb
        Classe.Abrir()
        ' CDate throws on an empty or unreadable change date, and nothing here catches it. The
        ' date is put into the query in the form DataInvertida produces with False.
        intQuantResultado = Classe.NumeroDeRegistros("SELECT Codigo_Proprietario FROM livrocaixa WHERE Codigo_Proprietario = " & strCodigoCliente & " AND data = '" & Rotinas.DataInvertida(CDate(DataAlteracaoTextBox.Text), False) & "'")
        Classe.Fechar()
        ' IIf returns an Object that is converted back to Boolean on return.
        Return IIf(intQuantResultado > 0, True, False)
    End Function

    ''' <summary>
    ''' Returns True when neither last-vaccine date equals today's short date text, since then there
    ''' is nothing to record. Otherwise it reports whether a vaccinasaplicadas row already exists
    ''' for this animal today. The comparison is on exact text, so a date typed in any other format
    ''' counts as not today.
    ''' </summary>
    Private Function JaGravadaAplicVac() As Boolean
        Dim Classe As ClasseOleDb
        Dim intQuantResultado As Integer
        Dim Rotinas As ClasseRotinasDiversas
        If DataDaUltimaVacina1TextBox.Text = Today.ToShortDateString Or DataDaUltimaVacina2TextBox.Text = Today.ToShortDateString Then
            Rotinas = New ClasseRotinasDiversas
            Classe = New ClasseOleDb
            Classe.Abrir()
            ' CDate of today's short date text gives today's date with no time part before it is
            ' formatted for the query.
            intQuantResultado = Classe.NumeroDeRegistros("SELECT Codigo_Animal FROM vacinasaplicadas WHERE Codigo_Animal = " & strCodigoAnimal & " AND data = '" & Rotinas.DataInvertida(CDate(Today.ToShortDateString), False) & "'")
            Classe.Fechar()
            Return IIf(intQuantResultado > 0, True, False)
        Else
            Return True
        End If
    End Function
End Class
