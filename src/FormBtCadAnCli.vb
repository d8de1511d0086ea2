''' <summary>
''' Adds and edits an animal record and the owner (client) record it belongs to, reading and writing
''' the animais, clientes and racas tables through ClasseOleDb with SQL built as text. The
''' constructor stores the animal id, owner id and mode. Load then picks a path from them: insert a
''' placeholder owner, start a new animal for a known owner, or load an existing animal. The shared
''' string acao steers everything after that: only "ADICIONAR" and "EDITAR" allow saving,
''' GravarDadosAnimais picks INSERT or UPDATE from it, and a successful insert switches it to
''' "EDITAR". Saving writes the animal first and then the owner, and the Previous/Next buttons save
''' before moving along the owner's animals listed in DataGridView1.
''' </summary>
Public Class FormBtCadAnCli
    Public EnviaCodigoDoCliente As String
    ''' <summary>
    ''' Mode string. The values tested in this class are "ADICIONARNOVOPROPRIETARIO",
    ''' "ADICIONARMAIS", "ADICIONAR" and "EDITAR". Load, Adicionar, EditarRegistro,
    ''' GravarDadosAnimais and Prox_ou_Ant all reassign it.
    ''' </summary>
    Public acao As String = ""
    ''' <summary>
    ''' Id of the animal on screen, kept as text and joined straight into SQL. With "EDITAR", the
    ''' value "0" makes Load treat the form as a new animal. After an insert, RetornaUltimoId
    ''' replaces it, and navigation replaces it with the id from grid column 8.
    ''' </summary>
    Private strCodigoAnimal As String
    ''' <summary>
    ''' Owner id joined into every clientes/animais query. When it is empty, Load starts the add
    ''' flow. PreencherDados overwrites it with the owner of the loaded animal, so later owner
    ''' updates and the grid follow that owner.
    ''' </summary>
    Private strCodigoCliente As String
    ''' <summary>
    ''' "S"/"N" flag. SalvarAlteracoes2 sets it to "N" right before reading it, so the prompt there
    ''' depends only on acao.
    ''' </summary>
    Private SalvoAlteracoes As String = "N"
    Private DiretorioFotos As String = My.Application.Info.DirectoryPath & "\arquivos\bmp\fotos"
    Dim rotinas As New ClasseRotinasDiversas

    ''' <summary>
    ''' Only stores the arguments. All database work waits for Load, which runs after construction
    ''' and reads these three fields.
    ''' </summary>
    Public Sub New(ByVal id_Animal As String, ByVal id_Prop As String, xAcao As String)
        ' This call is required by the designer.
        InitializeComponent()
        strCodigoAnimal = id_Animal
        strCodigoCliente = id_Prop
        acao = xAcao
    End Sub

    ''' <summary>
    ''' The order matters here. The mode branch fills the owner/animal fields first, so the photo,
    ''' species, breed and birth-date steps below can use the texts it set. The species combo gets
    ''' its items only after PreencherDados has already written EspecieComboBox.Text.
    ''' </summary>
    Private Sub FormBtCadAnCli_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim DadosConfig = New ClasseRotinasDiversas.DadosConfig
        Me.rotinas.LimparCampos(Me)

        Call Mensagem("Tecle em GRAVAR para salvar alterações.")
        SalvoAlteracoes = "N"

        ' New owner: Adicionar inserts a placeholder client row and reloads its fields, leaving
        ' acao as "ADICIONAR".
        If acao = "ADICIONARNOVOPROPRIETARIO" Then
            Me.Adicionar(False)
        ElseIf (acao = "ADICIONARMAIS") Or (acao = "EDITAR" And strCodigoAnimal = "0") Then
            Call rotinas.LimparCampos(Me)
            Call PreencherDadosDoProprietario()
            acao = "ADICIONAR"
            Call Mensagem("Adição de registro.")
            Call Desbloquear()
            Call PreencheTabelaanimais()
        ElseIf acao = "EDITAR" And strCodigoAnimal <> 0 Then
            Mensagem("Tecle GRAVAR para salvar alterações.")
            Call PreencherDados()
            Call PreencheTabelaanimais()
            Call EditarRegistro()
        End If
        Me.TabControlanimais.SelectedIndex = 0

        Dim Foto As String
        ' Builds the photo list from file names in Arquivos\BMP. For each path the inner loop
        ' steps back from the end to find the last backslash and adds the text after it. A file
        ' qualifies only when the two characters starting five from the end read "FT" in any case.
        ' For "...\BMP\rexFT.bmp", F and T sit at Length-5 and Length-4, so "rexFT.bmp" is added.
        For Each Foto In My.Computer.FileSystem.GetFiles(My.Application.Info.DirectoryPath & "\Arquivos\BMP")
            For i = 5 To Foto.Length
                Try
                    ' The "FT" test does not depend on i, so it is repeated on every pass. When i
                    ' reaches Foto.Length, the start position becomes zero and Mid throws, which
                    ' the empty Catch absorbs.
                    If (Mid(Foto, Foto.Length - i, 1) = "\") And (Mid(Foto, Foto.Length - 5, 2).ToUpper = "FT") Then
                        FotoAnimalComboBox.Items.Add(Mid(Foto, Foto.Length - i + 1))
                        Exit For
                    End If
                Catch ex As Exception

                End Try
            Next
        Next
        ' In edit mode the combo text already holds the stored photo name, so this shows that
        ' picture. In add mode the text is whatever remains after the fields were cleared.
        Call CarregaFoto()

        ' Species names come from the racas table. If AddRange receives Nothing it throws, and the
        ' Catch leaves the combo without items.
        Dim nomes_das_racas As String() = CType(rotinas.CriaVetorCampo("racas", "Especie", True), String())
        Try
            EspecieComboBox.Items.AddRange(nomes_das_racas)
        Catch ex As Exception

        End Try
        ' Fills breeds for whatever species text is current, so the loaded animal's species
        ' decides the list.
        PreencheComboRaca()
        ' With False, an age already typed never overwrites a birth year that is present. A date
        ' is derived only when the year field is empty.
        Call PreencherDiaMesAno(False)

        If acao <> "ADICIONAR" Then
            Mensagem("Edição de registro - Tecle em GRAVAR para salvar alterações.")
        End If
        ' With no owner id, Adicionar runs again. Which branch it takes depends on acao at this
        ' point.
        If strCodigoCliente.Length = 0 Then
            Call Adicionar(False)
        End If
        LabelNomeProp4.Text = NomeCompletoTextBox.Text
    End Sub

    Protected Sub Mensagem(ByVal strTexto As String)
        lblMensagem.Text = strTexto
    End Sub

    ''' <summary>
    ''' Reads the first clientes row matching the subscriber and owner id and copies its columns
    ''' into the owner text boxes. NomeCompleto2TextBox receives the same name, and
    ''' GravarContabEProprietario saves the owner name from that box.
    ''' </summary>
    Private Sub PreencherDadosDoProprietario()
        Dim cln As New ClasseOleDb
        cln.Abrir()

        If strCodigoCliente <> "" Then
            Dim strSQL As String = "SELECT * FROM clientes WHERE id_assinante = " & Id_do_Assinante & " AND Codigo_Proprietario = " & strCodigoCliente
            cln.AtivaRdrRegistro(strSQL)
            cln.rdrRegistro.Read()

            NomeCompletoTextBox.Text = cln.rdrRegistro("nomecompleto").ToString
            NomeCompleto2TextBox.Text = NomeCompletoTextBox.Text
            CPFTextBox.Text = cln.rdrRegistro("CPF").ToString
            CidadeTextBox.Text = cln.rdrRegistro("cidade").ToString
            EstadoTextBox.Text = cln.rdrRegistro("estado").ToString
            EnderecoTextBox.Text = cln.rdrRegistro("endereco").ToString
            EndComercialTextBox.Text = cln.rdrRegistro("endcomercial").ToString
            BairroTextBox.Text = cln.rdrRegistro("bairro").ToString
            cepTextBox.Text = cln.rdrRegistro("cep").ToString
            FoneTextBox.Text = cln.rdrRegistro("fone").ToString
            EmailTextBox.Text = cln.rdrRegistro("email").ToString
            LembreteTextBox.Text = cln.rdrRegistro("lembrete").ToString
            Me.CategoriaTextBox.Text = cln.rdrRegistro("categoria").ToString
        End If
        cln.Fechar()
    End Sub

    ''' <summary>
    ''' Loads one animal joined with its owner and its breed row. Species and breed therefore come
    ''' from racas through Codigo_Raca, not from the text columns in animais. The owner columns
    ''' refill the owner boxes, and strCodigoCliente is reset to the animal's owner.
    ''' </summary>
    Private Sub PreencherDados()
        Dim clnx As New ClasseOleDb
        clnx.Abrir()

        If strCodigoAnimal <> "" Then
            Dim strSql As String = "SELECT a.Codigo_Animal, a.DataDaProximaVacina1, a.DataDaProximaVacina2, " & _
            "a.DataDaUltimaVacina1, a.DataDaUltimaVacina2, a.DataRetorno, r.Especie, a.FotoAnimal, a.HospedagemEntrada, a.HospedagemSaida, a.Identificacao, a.NascAno, a.NascDia, " & _
            "a.NascMes, a.NomeAnimal, a.Obito, a.Pelagem, a.Peso, a.ProximaVacina1, a.ProximaVacina2, r.Raca, a.RelatorioBanhoTosa, " & _
            "a.RelatorioClinico, a.RelatorioDevacinas, a.RelatorioHospedagem, a.RetornoPara, a.Sexo, a.UltimaVacina1, a.UltimaVacina2, a.VacinaAplicadaDomicilio, c.Bairro, c.Categoria, c.cep, " & _
            "c.Cidade, c.ClienteBanhoTosa, " & _
            "c.Codigo_Proprietario, c.Convenio, c.CPF, c.Credito, c.DataAlteracao, c.DataDivida, c.Devedor, c.Email, c.EndComercial, c.Endereco, c.Estado, c.Fone, " & _
            "c.FormaPag, c.Lembrete, c.NomeCompleto, c.RelatFinanceiro, c.SaldoDevedor, c.Veterinario " & _
            "FROM animais AS a, clientes AS c, racas AS r WHERE a.Codigo_Proprietario = c.Codigo_Proprietario AND r.Codigo_Raca = a.Codigo_Raca" & _
            " AND a.id_assinante = " & Id_do_Assinante & " AND a.Codigo_Animal = " & strCodigoAnimal

            clnx.AtivaRdrRegistro(strSql)
            clnx.rdrRegistro.Read()

            NomeAnimalTextBox.Text = clnx.rdrRegistro("nomeanimal").ToString
            EspecieComboBox.Text = clnx.rdrRegistro("especie").ToString
            RacaComboBox.Text = clnx.rdrRegistro("raca").ToString
            SexoTextBox.Text = clnx.rdrRegistro("sexo").ToString
            PesoTextBox.Text = clnx.rdrRegistro("peso").ToString
            NascDiaTextBox.Text = clnx.rdrRegistro("nascdia").ToString
            NascMesTextBox.Text = clnx.rdrRegistro("nascmes").ToString
            NascAnoTextBox.Text = clnx.rdrRegistro("nascano").ToString
            PelagemComboBox.Text = clnx.rdrRegistro("pelagem").ToString
            IdentificacaoTextBox.Text = clnx.rdrRegistro("identificacao").ToString
            ' Stored flags use "S"/"N". Any value other than exactly "S", including empty, leaves
            ' the box unchecked.
            ObitoCheckBox.Checked = IIf(clnx.rdrRegistro("obito").ToString = "S", True, False)
            RelatorioBanhoTosaTextBox.Text = clnx.rdrRegistro("relatoriobanhotosa").ToString
            FotoAnimalComboBox.Text = clnx.rdrRegistro("FotoAnimal").ToString

            NomeCompletoTextBox.Text = clnx.rdrRegistro("nomecompleto").ToString
            NomeCompleto2TextBox.Text = NomeCompletoTextBox.Text
            CPFTextBox.Text = clnx.rdrRegistro("CPF").ToString
            CidadeTextBox.Text = clnx.rdrRegistro("cidade").ToString
            EstadoTextBox.Text = clnx.rdrRegistro("estado").ToString
            EnderecoTextBox.Text = clnx.rdrRegistro("endereco").ToString
            EndComercialTextBox.Text = clnx.rdrRegistro("endcomercial").ToString
            BairroTextBox.Text = clnx.rdrRegistro("bairro").ToString
            cepTextBox.Text = clnx.rdrRegistro("cep").ToString
            FoneTextBox.Text = clnx.rdrRegistro("fone").ToString
            EmailTextBox.Text = clnx.rdrRegistro("email").ToString
            LembreteTextBox.Text = clnx.rdrRegistro("lembrete").ToString

            CategoriaTextBox.Text = clnx.rdrRegistro("categoria").ToString
            ClienteBanhoTosaCheckBox.Checked = IIf(clnx.rdrRegistro("ClienteBanhoTosa").ToString = "S", True, False)
            strCodigoCliente = clnx.rdrRegistro("Codigo_Proprietario").ToString
        End If
        clnx.Fechar()
    End Sub

    ''' <summary>
    ''' Covers the same controls as Desbloquear plus NomeCompletoTextBox, which Desbloquear does not
    ''' touch.
    ''' </summary>
    Private Sub Bloquear()
        Call rotinas.BloquearCampo(NomeCompletoTextBox)
        Call rotinas.BloquearCampo(NomeAnimalTextBox)
        Call rotinas.BloquearCampo(EspecieComboBox)
        Call rotinas.BloquearCampo(SexoTextBox)
        Call rotinas.BloquearCampo(PesoTextBox)
        Call rotinas.BloquearCampo(NascDiaTextBox)
        Call rotinas.BloquearCampo(NascMesTextBox)
        Call rotinas.BloquearCampo(NascAnoTextBox)
        Call rotinas.BloquearCampo(IdentificacaoTextBox)
        Call rotinas.BloquearCampo(RelatorioBanhoTosaTextBox)
        Call rotinas.BloquearCampo(PelagemComboBox)
        Call rotinas.BloquearCampo(FotoAnimalComboBox)
        Call rotinas.BloquearCampo(RacaComboBox)
    End Sub

    ''' <summary>
    ''' Called each time the form enters add or edit mode, so that the animal fields accept input.
    ''' </summary>
    Private Sub Desbloquear()
        Call rotinas.DesbloquearCampo(NomeAnimalTextBox)
        Call rotinas.DesbloquearCampo(EspecieComboBox)
        Call rotinas.DesbloquearCampo(SexoTextBox)
        Call rotinas.DesbloquearCampo(PesoTextBox)
        Call rotinas.DesbloquearCampo(NascDiaTextBox)
        Call rotinas.DesbloquearCampo(NascMesTextBox)
        Call rotinas.DesbloquearCampo(NascAnoTextBox)
        Call rotinas.DesbloquearCampo(IdentificacaoTextBox)
        Call rotinas.DesbloquearCampo(RelatorioBanhoTosaTextBox)
        Call rotinas.DesbloquearCampo(PelagemComboBox)
        Call rotinas.DesbloquearCampo(FotoAnimalComboBox)
        Call rotinas.DesbloquearCampo(RacaComboBox)
    End Sub

    ''' <summary>
    ''' Binds the owner's animals, sorted by name, to DataGridView1. Other methods rely on the
    ''' column positions: 0 is NomeAnimal, 4 and 6 are the vaccine dates, and 8 is Codigo_Animal,
    ''' which navigation reads. Any error is shown in a message box, and the grid keeps its previous
    ''' data.
    ''' </summary>
    Private Sub PreencheTabelaanimais()
        Try
            If strCodigoCliente.Length > 0 Then
                Dim strSQL As String = "SELECT NomeAnimal, Especie, Raca, UltimaVacina1, DataDaUltimaVacina1, UltimaVacina2, DataDaUltimaVacina2, VacinaAplicadaDomicilio, Codigo_Animal " & _
                 " FROM animais WHERE id_assinante = " & Id_do_Assinante & " AND Codigo_Proprietario = " & strCodigoCliente & " ORDER BY NomeAnimal"

                Dim anm As New ClasseOleDb
                anm.Abrir()
                Me.DataGridView1.DataSource = anm.RetornaTable(strSQL)
                anm.Fechar()

                ' Dates are rewritten after binding, and the position label is built from the
                ' finished grid.
                Call AcertaTabelaAnimal()
                Call PreencheTextBoxAnimais()
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Finds the current animal's 1-based position by matching names in column 0 and shows it
    ''' against RowCount - 1, which leaves out the grid's last row, as Prox_ou_Ant also does. With
    ''' three animals (RowCount 4) and "Rex" at index 1, the box reads "Rex (2:3)". If no name
    ''' matches, the position stays 1. With duplicate names, the last match wins.
    ''' </summary>
    Private Sub PreencheTextBoxAnimais()
        Dim linha As Integer
        Dim Registro(DataGridView1.RowCount - 1) As String
        Dim RegistroAtual = "1"
        For linha = 0 To DataGridView1.RowCount - 1
            Registro(linha) = DataGridView1.Item(0, linha).Value
            If Registro(linha) = NomeAnimalTextBox.Text Then
                RegistroAtual = (linha + 1).ToString
            End If
        Next
        AnimaisTextBox.Text = NomeAnimalTextBox.Text & " (" & RegistroAtual & ":" & (DataGridView1.RowCount - 1).ToString & ")"
    End Sub

    ''' <summary>
    ''' Passes the two vaccine-date columns (4 and 6) of each row through DesinverteData. If the
    ''' first conversion in a row throws, that row's second date is skipped, but the remaining rows
    ''' are still processed.
    ''' </summary>
    Private Sub AcertaTabelaAnimal()
        Dim linha As Integer
        For linha = 0 To DataGridView1.RowCount - 1
            Try
                Dim DataDaUltimaVacina1 As String = DataGridView1.Item(4, linha).Value
                DataGridView1.Item(4, linha).Value = rotinas.DesinverteData(DataDaUltimaVacina1)

                Dim DataDaUltimaVacina2 As String = DataGridView1.Item(6, linha).Value
                DataGridView1.Item(6, linha).Value = rotinas.DesinverteData(DataDaUltimaVacina2)
            Catch ex As Exception

            End Try
        Next
    End Sub

    ''' <summary>
    ''' MesmoDono is True only from the Add More button. It decides whether the next animal keeps
    ''' the current owner or the user picks one in FormClientesLocalizar.
    ''' </summary>
    Private Sub Adicionar(ByVal MesmoDono As Boolean)
        ' Inserts a client row holding only the subscriber and a placeholder name, then reads back
        ' the newest codigo_proprietario as the owner id. If that lookup throws, the error is
        ' shown and the form closes.
        If acao = "ADICIONARNOVOPROPRIETARIO" Then
            Dim SalvouAdicao As Boolean = False
            Dim sql As String = "INSERT INTO clientes (id_assinante, NOMECOMPLETO) VALUES (" & Id_do_Assinante & ",'NOVO PROPRIETARIO')"
            Dim Cln As New ClasseOleDb
            Cln.Abrir()
            Cln.ComandoSQL = sql
            Cln.CriaComandoSQL()
            If Cln.ExecutaSQL Then
                SalvouAdicao = True
                ' Waits (argument 2) before reading back the newest id after the insert.
                Call rotinas.DaUmTempo(2)
                Try
                    strCodigoCliente = rotinas.RetornaUltimoId("clientes", "codigo_proprietario")
                Catch ex As Exception
                    MsgBox(Err.Description)
                    Me.Close()
                End Try
            End If

            Cln.Fechar()
            ' The animal is saved by INSERT, and the placeholder client row is filled in later by
            ' GravarContabEProprietario's UPDATE.
            acao = "ADICIONAR"
            Call rotinas.LimparCampos(Me)
            Call PreencherDadosDoProprietario()
            Call Mensagem("Adição de registro...")
            Call Desbloquear()
            Me.TabControlanimais.SelectedIndex = 0
            Me.NomeCompletoTextBox.Focus()
            SalvoAlteracoes = "N"
        Else
            ' Offers to save the current record first, and its result is ignored. A False from
            ' PodeCadastrar("ANIMAIS") then leaves the form unchanged.
            SalvarAlteracoes2()
            Dim Nome As String = NomeCompletoTextBox.Text
            If rotinas.PodeCadastrar("ANIMAIS") = False Then
                Exit Sub
            End If

            ' The question is asked only when an owner name is shown. Answering No, or having no
            ' name, falls through to the owner search.
            If MesmoDono And Nome.Length > 0 Then
                MesmoDono = IIf(vbYes = MsgBox("Adicionar animal do mesmo proprietário?", MsgBoxStyle.YesNo, "Cadastro de novo animal"), True, False)
            End If

            If MesmoDono Then
                acao = "ADICIONAR"
                rotinas.LimparCampos(Me)
                PreencherDadosDoProprietario()
                Call Mensagem("Adição de registro...")
                Call Desbloquear()
                Me.TabControlanimais.SelectedIndex = 0
                SalvoAlteracoes = "N"
            Else
                ' If the search dialog returns no owner code, the form closes. Otherwise the
                ' chosen owner's fields are loaded for a new animal.
                acao = "ADICIONAR"
                Dim FormClientesLocalizar As New FormClientesLocalizar
                FormClientesLocalizar.ShowDialog()
                strCodigoCliente = FormClientesLocalizar.strCodigoDoProprietario
                If strCodigoCliente = "" Then
                    MsgBox("Selecione um proprietário")
                    Me.Close()
                Else
                    rotinas.LimparCampos(Me)
                    PreencherDadosDoProprietario()
                    Call Mensagem("Adição de registro...")
                    Call Desbloquear()
                    Me.TabControlanimais.SelectedIndex = 0
                    Me.NomeCompletoTextBox.Focus()
                    SalvoAlteracoes = "N"
                End If
            End If

        End If
        ' Resets the age unit so that the next age entry is read in years.
        cmbAnos.Text = "anos"
    End Sub

    ''' <summary>
    ''' Saves only in "ADICIONAR" or "EDITAR" mode. VB's And evaluates both sides, so the owner
    ''' UPDATE runs even when the animal save fails. The result is True only if both succeed.
    ''' </summary>
    Private Function SalvarAlteracoes() As Boolean
        Dim Confirma As Boolean = False
        If (acao = "ADICIONAR") Or (acao = "EDITAR") Then
            If GravarDadosAnimais() And GravarContabEProprietario() Then
                Confirma = True
            End If
        End If
        Return Confirma
    End Function

    ''' <summary>
    ''' Updates every editable owner column of the client row selected by subscriber and
    ''' strCodigoCliente. Each text goes through SanitizaCampo inside single quotes. On failure the
    ''' form shows a message and returns False.
    ''' </summary>
    Private Function GravarContabEProprietario() As Boolean
        Dim rtn As Boolean = False
        Dim sql = "UPDATE clientes SET "
        sql += "NOMECOMPLETO = '" & rotinas.SanitizaCampo(NomeCompleto2TextBox.Text) & "', "
        sql += "CATEGORIA = '" & rotinas.SanitizaCampo(CategoriaTextBox.Text) & "', "
        sql += "CPF = '" & rotinas.SanitizaCampo(CPFTextBox.Text) & "', "
        sql += "CIDADE = '" & rotinas.SanitizaCampo(CidadeTextBox.Text) & "', "
        sql += "ESTADO = '" & rotinas.SanitizaCampo(EstadoTextBox.Text) & "', "
        sql += "ENDERECO = '" & rotinas.SanitizaCampo(EnderecoTextBox.Text) & "', "
        sql += "ENDCOMERCIAL = '" & rotinas.SanitizaCampo(EndComercialTextBox.Text) & "', "
        sql += "BAIRRO = '" & rotinas.SanitizaCampo(BairroTextBox.Text) & "', "
        sql += "CEP = '" & rotinas.SanitizaCampo(cepTextBox.Text) & "', "
        sql += "FONE = '" & rotinas.SanitizaCampo(FoneTextBox.Text) & "', "
        sql += "Email = '" & rotinas.SanitizaCampo(EmailTextBox.Text) & "', "
        ' The checkbox is stored as "S"/"N", matching how PreencherDados reads it back.
        sql += "ClienteBanhoTosa = '" + (IIf(ClienteBanhoTosaCheckBox.Checked, "S", "N") + "', ")
        sql += "LEMBRETE = '" & rotinas.SanitizaCampo(LembreteTextBox.Text) & "' "
        sql += " WHERE id_assinante = " & Id_do_Assinante & " AND Codigo_Proprietario = " & strCodigoCliente
        Dim cln As New ClasseOleDb
        cln.Abrir()
        ' The statement has no parameters, so any leftover ones are cleared before the command is
        ' created.
        cln.LimparParametros()
        cln.ComandoSQL = sql
        cln.CriaComandoSQL()

        If cln.ExecutaSQL Then
            rtn = True
        Else
            Mensagem("Erro ao editar dados do proprietario.")
        End If
        cln.Fechar()

        Return rtn
    End Function

    ''' <summary>
    ''' Builds both the UPDATE and the INSERT for the animal and runs the one that acao selects.
    ''' Codigo_Raca is passed as a parameter looked up from the species and breed texts, so a breed
    ''' that is not in racas affects what is stored.
    ''' </summary>
    Private Function GravarDadosAnimais() As Boolean
        Dim rtn As Boolean = False
        Dim sql As String
        Dim sqlEditar As String
        sqlEditar = "UPDATE animais SET "
        sqlEditar += "NomeCompleto = '" & rotinas.SanitizaCampo(NomeCompletoTextBox.Text) & "', "
        sqlEditar += "NomeAnimal = '" & rotinas.SanitizaCampo(NomeAnimalTextBox.Text) & "', "
        sqlEditar += "SEXO = '" & rotinas.SanitizaCampo(SexoTextBox.Text) & "', "
        sqlEditar += "NASCDIA = '" & rotinas.SanitizaCampo(NascDiaTextBox.Text) & "', "
        sqlEditar += "NASCMES = '" & rotinas.SanitizaCampo(NascMesTextBox.Text) & "', "
        sqlEditar += "NASCANO = '" & rotinas.SanitizaCampo(NascAnoTextBox.Text) & "', "
        sqlEditar += "ESPECIE = '" & rotinas.SanitizaCampo(EspecieComboBox.Text) & "', "
        sqlEditar += "RACA = '" & rotinas.SanitizaCampo(RacaComboBox.Text) & "', "
        sqlEditar += "Codigo_Raca = @Codigo_Raca, "
        sqlEditar += "PESO = '" & rotinas.SanitizaCampo(PesoTextBox.Text) & "', "
        sqlEditar += "PELAGEM = '" & rotinas.SanitizaCampo(PelagemComboBox.Text) & "', "

        ' An empty identification is filled with the current animal id before either statement is
        ' built. So the fix-up after the insert below runs only when that id was itself empty.
        If IdentificacaoTextBox.Text.Length = 0 Then
            IdentificacaoTextBox.Text = strCodigoAnimal
        End If

        sqlEditar += "IDENTIFICACAO = '" & rotinas.SanitizaCampo(IdentificacaoTextBox.Text) & "', "
        sqlEditar += "RelatorioBanhoTosa = '" & rotinas.SanitizaCampo(RelatorioBanhoTosaTextBox.Text) & "', "
        sqlEditar += "FotoAnimal = '" & rotinas.SanitizaCampo(FotoAnimalComboBox.Text) & "', "
        sqlEditar += "OBITO = '" + (IIf(ObitoCheckBox.Checked, "S", "N") + "' ")
        sqlEditar += " WHERE id_assinante = " & Id_do_Assinante & " AND Codigo_Animal = " & strCodigoAnimal

        ' The column list and the VALUES list must stay in the same order. The owner id goes in
        ' unquoted, as a number.
        sql = "INSERT INTO animais (id_assinante, Codigo_Raca, Codigo_Proprietario, NOMECOMPLETO, NOMEANIMAL, SEXO, NASCDIA, NASCMES, NASCANO, ESPECIE, RACA, PESO, PELAGEM, IDENTIFICACAO, RelatorioBanhoTosa,  OBITO, FotoAnimal) "
        sql = sql & "VALUES ("
        sql = sql & " @id_assinante, @Codigo_Raca, "
        sql = sql & " " & strCodigoCliente & ", "
        sql = sql & " '" & rotinas.SanitizaCampo(NomeCompletoTextBox.Text) & "', "
        sql = sql & " '" & rotinas.SanitizaCampo(NomeAnimalTextBox.Text) & "', "
        sql = sql & " '" & rotinas.SanitizaCampo(SexoTextBox.Text) & "', "
        sql = sql & " '" & rotinas.SanitizaCampo(NascDiaTextBox.Text) & "', "
        sql = sql & " '" & rotinas.SanitizaCampo(NascMesTextBox.Text) & "' ,"
        sql = sql & " '" & rotinas.SanitizaCampo(NascAnoTextBox.Text) & "' , "
        sql = sql & " '" & rotinas.SanitizaCampo(EspecieComboBox.Text) & "', "
        sql = sql & " '" & rotinas.SanitizaCampo(RacaComboBox.Text) & "', "
        sql = sql & " '" & rotinas.SanitizaCampo(PesoTextBox.Text) & "', "
        sql = sql & " '" & rotinas.SanitizaCampo(PelagemComboBox.Text) & "', "
        sql = sql & " '" & rotinas.SanitizaCampo(IdentificacaoTextBox.Text) & "', "
        sql = sql & " '" & rotinas.SanitizaCampo(RelatorioBanhoTosaTextBox.Text) & "', "
        sql = sql & " '" + (IIf(ObitoCheckBox.Checked, "S", "N") + "', ")
        sql = sql & " '" & rotinas.SanitizaCampo(FotoAnimalComboBox.Text) & "')"

        Dim cln As New ClasseOleDb
        cln.Abrir()
        Try
            ' Any other acao leaves ComandoSQL unset before the command is created.
            If (acao = "ADICIONAR") Or (acao = "ADICIONARNOVOPROPRIETARIO") Then
                cln.ComandoSQL = sql
            ElseIf acao = "EDITAR" Then
                cln.ComandoSQL = sqlEditar
            End If

            cln.CriaComandoSQL()
            ' The parameters are added in the order they appear in the INSERT text.
            cln.AdicionaParametros("@id_assinante", Id_do_Assinante)
            cln.AdicionaParametros("@Codigo_Raca", rotinas.RetornaId_Raca(EspecieComboBox.Text, RacaComboBox.Text))

            rtn = cln.ExecutaSQL
            If rtn Then

                ' After an insert, the new id is read back as the newest Codigo_Animal and
                ' replaces strCodigoAnimal. Later UPDATEs and the identification fix-up depend on
                ' it.
                If acao = "ADICIONAR" Then
                    strCodigoAnimal = rotinas.RetornaUltimoId("animais", "Codigo_Animal")

                    Try
                        If IdentificacaoTextBox.Text.Length = 0 Then
                            ' If this runs, rtn becomes this statement's result, so a failed
                            ' identification update makes the whole save report False. Exceptions
                            ' here are ignored.
                            sqlEditar = "UPDATE animais SET IDENTIFICACAO = '" & strCodigoAnimal & "' " & " WHERE id_assinante = " & Id_do_Assinante & " AND Codigo_Animal = " & strCodigoAnimal
                            cln.ComandoSQL = sqlEditar
                            cln.CriaComandoSQL()
                            rtn = cln.ExecutaSQL
                            If rtn Then
                                IdentificacaoTextBox.Text = strCodigoAnimal
                            Else
                                MsgBox("Comando: " & sqlEditar, , "Erro - Gravar campo microchip")
                            End If
                        End If
                    Catch ex As Exception

                    End Try

                    Mensagem("Registro adicionado com sucesso.")
                    'Gravado: um novo GRAVAR (ou SAIR com Sim) edita este registro em vez de repetir o INSERT
                    acao = "EDITAR"
                ElseIf acao = "EDITAR" Then
                    Mensagem("Registro salvo com sucesso.")
                End If

            Else
                Mensagem("Erro ao adicionar ou editar registro")
            End If

        Catch ex As Exception
            ' When an exception escapes, rtn keeps its value from before the throw, which is False
            ' if ExecutaSQL never ran.
            MsgBox(ex.ToString)
        End Try
        cln.Fechar()
        Return rtn
    End Function

    Private Sub PegarValorCodigoAnimal()
        strCodigoAnimal = rotinas.RetornaUltimoId("animais", "Codigo_Animal")
    End Sub

    ''' <summary>
    ''' Returns whether the caller may leave the current record. Answering No to the save prompt
    ''' gives True. A failed save asks "Continuar no formulário?", where Yes gives False and No
    ''' gives True. In any mode other than "ADICIONAR" or "EDITAR" it returns False, so Sair does
    ''' not close the form.
    ''' </summary>
    Private Function SalvarAlteracoes2() As Boolean
        SalvoAlteracoes = "N"
        Dim Confirma As Boolean = False
        Try

            If SalvoAlteracoes = "N" Then
                If (acao = "ADICIONAR") Or (acao = "EDITAR") Then
                    If vbYes = MsgBox("Salvar alterações", +MsgBoxStyle.YesNo, "Cadastro de animais") Then
                        If SalvarAlteracoes() Then
                            Confirma = True
                        Else
                            Confirma = IIf(MsgBoxResult.Yes = MsgBox("Continuar no formulário?", +MsgBoxStyle.YesNo, "Erro ao salvar dados"), False, True)
                        End If
                    Else
                        Confirma = True
                    End If
                End If
            End If
        Catch ex As Exception
            Confirma = IIf(MsgBoxResult.Yes = MsgBox("Continuar no formulário?", +MsgBoxStyle.YesNo, "Erro ao salvar dados"), False, True)
        End Try
        Return Confirma
    End Function

    ''' <summary>
    ''' Switches to edit mode only when an animal id is present. A Nothing id throws on Length, and
    ''' the Catch shows the select-a-record message.
    ''' </summary>
    Private Sub EditarRegistro()
        Try
            If strCodigoAnimal.Length > 0 Then
                Call Desbloquear()
                acao = "EDITAR"
                Call Mensagem("Edição de registro.")
                SalvoAlteracoes = "N"
            End If
        Catch ex As Exception
            MsgBox("Selecione um registro.")
        End Try
    End Sub

    ''' <summary>
    ''' The picture path is Arquivos\BMP plus the combo text. A missing file or empty name throws,
    ''' and the error is ignored.
    ''' </summary>
    Private Sub CarregaFoto()
        Try
            FotoAnimalPictureBox.Load(My.Application.Info.DirectoryPath & "\Arquivos\BMP\" & FotoAnimalComboBox.Text)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs when the species changes and is also called from Load. The breed query filters on the
    ''' current species text. vetor is two-dimensional, and its Length counts every element, so the
    ''' loop matches the row count only while each row has one column.
    ''' </summary>
    Private Sub PreencheComboRaca() Handles EspecieComboBox.SelectedIndexChanged
        Dim vetor As Array
        Try
            vetor = rotinas.CriaMatrizCampos("racas", "SELECT Raca FROM racas WHERE Especie = '" & rotinas.SanitizaCampo(EspecieComboBox.Text) & "' ORDER BY Raca")
            ' Clearing first keeps breeds of the previous species out of the list. An error before
            ' this point leaves the old items in place.
            RacaComboBox.Items.Clear()
            For i = 0 To vetor.Length - 1
                RacaComboBox.Items.Add(vetor(i, 0))
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Turns the age typed in txtIdade, in the unit chosen in cmbAnos, into a day/month/year of
    ''' birth counted back from today. For example, 2.5 "anos" is Int(912.5) = 912 days, and "meses"
    ''' counts 30 days each. If a birth year already exists, it is replaced only when pergunta is
    ''' True and the user confirms.
    ''' </summary>
    Private Sub PreencherDiaMesAno(ByVal pergunta As Boolean)
        If cmbAnos.SelectedIndex = -1 Then
            cmbAnos.SelectedIndex = 0
        End If
        If txtIdade.Text.Length > 0 Then
            If NascAnoTextBox.Text <> "" Then
                If pergunta = False Then
                    Exit Sub
                End If
                If MsgBox("Confirma alteração?", MsgBoxStyle.YesNo, "Data de Nascimento") = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If

            Dim dataNasc As Date
            Dim anos As Integer
            ' The variable anos holds days. A unit text other than these three leaves it at 0,
            ' which gives today's date.
            Select Case cmbAnos.Text
                Case "anos"
                    anos = Int(Val(txtIdade.Text) * 365)
                Case "meses"
                    anos = Int(Val(txtIdade.Text) * 30)
                Case "dias"
                    anos = Int(Val(txtIdade.Text))
            End Select
            Try
                dataNasc = (Today.AddDays(-anos))
                NascDiaTextBox.Text = dataNasc.Day
                NascMesTextBox.Text = dataNasc.Month
                NascAnoTextBox.Text = dataNasc.Year
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Does the reverse: shows the age from the birth fields, using day and month 1 when they are
    ''' empty. A year shorter than two characters clears the age. For example, 548 days shows "1,5"
    ''' anos or "18,3" meses depending on the unit, with the decimal separator of the current
    ''' culture.
    ''' </summary>
    Private Sub CalcularIdade()
        If cmbAnos.Text.Length = 0 Then
            cmbAnos.Text = "anos"
        End If

        If NascAnoTextBox.Text.Length < 2 Then
            txtIdade.Text = ""
        Else
            Dim dia As String
            Dim mes As String
            If NascDiaTextBox.Text.Length = 0 Then
                dia = "1"
            Else
                dia = NascDiaTextBox.Text
            End If
            If NascMesTextBox.Text.Length = 0 Then
                mes = "1"
            Else
                mes = NascMesTextBox.Text
            End If

            Dim dataNasc As Date
            ' IsDate and the implicit conversion to Date both read "dia/mes/ano" using the current
            ' culture's date order.
            If IsDate(dia & "/" & mes & "/" & NascAnoTextBox.Text) Then
                dataNasc = dia & "/" & mes & "/" & NascAnoTextBox.Text
            Else
                MsgBox("A data de nascimento não é valida")
                NascDiaTextBox.Text = ""
                NascMesTextBox.Text = ""
                ' Clearing the year fires NascAnoTextBox_TextChanged, which calls this method
                ' again and finds the year too short.
                NascAnoTextBox.Text = ""
                txtIdade.Text = ""
                Exit Sub
            End If
            ' Despite its name, anos holds whole days between birth and today.
            Dim anos As Integer = DateDiff("d", dataNasc, Today())

            Select Case cmbAnos.Text
                Case "anos"
                    txtIdade.Text = FormatNumber(anos / 365, 1)
                Case "meses"
                    txtIdade.Text = FormatNumber(anos / 30, 1)
                Case "dias"
                    txtIdade.Text = anos
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Changing the unit recomputes the displayed age from the birth fields.
    ''' </summary>
    Private Sub cmbAnos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbAnos.SelectedIndexChanged
        CalcularIdade()
    End Sub

    ''' <summary>
    ''' Runs on every keystroke, so while the year has fewer than two digits the age stays blank.
    ''' </summary>
    Private Sub NascAnoTextBox_TextChanged(sender As Object, e As EventArgs) Handles NascAnoTextBox.TextChanged
        CalcularIdade()
    End Sub

    ''' <summary>
    ''' True makes Adicionar ask whether the new animal belongs to the same owner.
    ''' </summary>
    Private Sub btnAdicionarMais_Click(sender As Object, e As EventArgs) Handles btnAdicionarMais.Click
        Adicionar(True)
    End Sub

    ''' <summary>
    ''' The result is ignored here. Success or failure is reported through Mensagem inside the save
    ''' functions.
    ''' </summary>
    Private Sub btnGravar_Click(sender As Object, e As EventArgs) Handles btnGravar.Click
        SalvarAlteracoes()
    End Sub

    ''' <summary>
    ''' Works only in add or edit mode. The lookup returns at least four strings: street parts at 0
    ''' and 1, district at 2, and CEP at 3. Address and district are filled only when empty, but the
    ''' CEP is always replaced. Any error, such as a cancelled lookup, is ignored.
    ''' </summary>
    Private Sub btncep_Click(sender As Object, e As EventArgs) Handles btncep.Click
        If (acao = "ADICIONAR") Or (acao = "EDITAR") Then
            Try
                FormPesqcep.ShowDialog()
                Dim Retorno As String() = FormPesqcep.strRetorno
                FormPesqcep.Dispose()
                If EnderecoTextBox.Text.Length = 0 Then
                    EnderecoTextBox.Text = Retorno(0) & " " & Retorno(1)
                End If
                If BairroTextBox.Text.Length = 0 Then
                    BairroTextBox.Text = Retorno(2)
                End If
                cepTextBox.Text = Retorno(3)
            Catch ex As Exception

            End Try
        Else
            MsgBox("Disponível para edição ou cadastro de registro.", +MsgBoxStyle.OkCancel, "Pesquisa de cep e endereços")
        End If
    End Sub

    Private Sub btnManual_Click(sender As Object, e As EventArgs) Handles btnManual.Click
        rotinas.ExecutarArquivo("http://manual.example/tutorial/index.html")
    End Sub

    ''' <summary>
    ''' Closes only when SalvarAlteracoes2 allows it, so a refused or failed save keeps the form
    ''' open.
    ''' </summary>
    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        If Me.SalvarAlteracoes2() Then
            Me.Close()
        End If
    End Sub

    Private Sub btnAnterior_Click(sender As Object, e As EventArgs) Handles btnAnterior.Click
        Call Prox_ou_Ant("A")
    End Sub

    Private Sub btnProximo_Click(sender As Object, e As EventArgs) Handles btnProximo.Click
        Call Prox_ou_Ant("P")
    End Sub

    ''' <summary>
    ''' Moves to the next ("P") or previous ("A") animal in the grid, leaving out its last row. The
    ''' current row is found by name, and the last match wins. If no name matches, PosAtual and
    ''' PosDestino stay 0, so "P" reloads the first row. With three animals (RowCount 4) at index 2,
    ''' "P" does nothing and "A" goes to index 1.
    ''' </summary>
    Private Sub Prox_ou_Ant(ByVal p_a As String)
        Dim valor As Integer = IIf((p_a) = "P", 1, -1)
        Dim exibir As Boolean
        Dim linha As Integer
        ' Declared with three columns, but only 0 (name) and 1 (animal id) are filled.
        Dim Registro(DataGridView1.RowCount - 1, 2)

        Dim PosAtual As Integer = 0
        Dim PosDestino As Integer = 0
        Dim RegistroAtual = ""
        Dim NovoIdDoAnimal = ""
        For linha = 0 To DataGridView1.RowCount - 2
            Registro(linha, 0) = DataGridView1.Item(0, linha).Value
            Registro(linha, 1) = DataGridView1.Item(8, linha).Value 'campo com o id do animal
            If NomeAnimalTextBox.Text = DataGridView1.Item(0, linha).Value Then
                PosAtual = linha
                PosDestino = PosAtual + valor
            End If
        Next

        If p_a = "P" And PosAtual < DataGridView1.RowCount - 2 Then
            exibir = True
        End If
        If p_a = "A" And PosAtual > 0 Then
            exibir = True
        End If
        If exibir Then
            ' Saves the current record without asking. If the save fails, the form stays on the
            ' current animal.
            If Me.SalvarAlteracoes Then
                SalvoAlteracoes = "S"
                NovoIdDoAnimal = Registro(PosDestino, 1)
                RegistroAtual = Registro(PosDestino, 0)

                acao = "EDITAR"

                strCodigoAnimal = NovoIdDoAnimal
                Call PreencherDados()
                Call CalcularIdade()
                ' Rebuilds the position label in the same "name (position:count)" form as
                ' PreencheTextBoxAnimais.
                AnimaisTextBox.Text = RegistroAtual & " (" & (PosDestino + 1).ToString & ":" & (DataGridView1.RowCount - 1).ToString & ")"
                DataGridView1.CurrentCell = DataGridView1.Item(0, PosDestino)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Picking a different photo name shows that file at once.
    ''' </summary>
    Private Sub FotoAnimalComboBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles FotoAnimalComboBox.SelectedIndexChanged
        Call CarregaFoto()
    End Sub
End Class
