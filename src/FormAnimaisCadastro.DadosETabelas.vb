Partial Public Class FormAnimaisCadastro
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Dados do animal em tela, entregues por CarregaDadosAnimal.
    ''' </summary>
    Public Structure DadosAnimal
        Public Nome As String
        Public Proprietario As String
        Public Peso As String
        Public CodigoDoProprietario As String
        Public Cidade As String
    End Structure

    ''' <summary>
    ''' Novo proprietário (acao "ADICIONARNOVOPROPRIETARIO"): grava o cliente e abre a ficha para o
    ''' seu primeiro animal. Senão, um novo animal do mesmo dono ou de outro escolhido em
    ''' FormClientesLocalizar. acao fica "NOVOANIMAL" ou "ADICIONAR", que GravarDadosAnimais insere.
    ''' </summary>
    Private Sub Adicionar(ByVal MesmoDono As Boolean)
        Dim rotinas As New ClasseRotinasDiversas
        ' When a new owner is being added, a placeholder client named "NOVO PROPRIETARIO" is
        ' inserted and its new id becomes strCodigoCliente. If ExecutaSQL fails, strCodigoCliente
        ' keeps its previous value, yet acao still moves to "NOVOANIMAL" and the form is cleared
        ' below.
        If acao = "ADICIONARNOVOPROPRIETARIO" Then
            Dim cnx As New ClasseOleDb
            cnx.Abrir()
            cnx.ComandoSQL = "INSERT INTO clientes (id_assinante, NomeCompleto) VALUES (@id_assinante, @NomeCompleto)"
            cnx.CriaComandoSQL()
            cnx.AdicionaParametros("@id_assinante", Id_do_Assinante)
            cnx.AdicionaParametros("@NomeCompleto", "NOVO PROPRIETARIO")
            If cnx.ExecutaSQL Then
                strCodigoCliente = cnx.UltimoId
            End If
            cnx.Fechar()
            acao = "NOVOANIMAL"
        Else
            ' Pending edits must be saved and PodeCadastrar must allow a new animal before
            ' anything is cleared. If either returns False, the screen, acao and the codes stay
            ' exactly as they were.
            If SalvarAlteracoes2() = False Then Exit Sub
            If rotinas.PodeCadastrar("animais") = False Then Exit Sub

            ' The question is asked only when the caller passed True and an owner name is on
            ' screen. With an empty name, MesmoDono stays True without asking, so acao becomes
            ' "ADICIONAR" for whatever owner code is current.
            If MesmoDono And NomeCompletoTextBox.Text.Length > 0 Then
                MesmoDono = (MsgBox("Adicionar animal do mesmo proprietário?", MsgBoxStyle.YesNo, "Cadastro de novo animal") = MsgBoxResult.Yes)
            End If

            If MesmoDono Then
                acao = "ADICIONAR"
            Else
                Dim FormLocalizar As New FormClientesLocalizar
                FormLocalizar.ShowDialog()
                ' Closing the search without choosing leaves the code empty, and the method
                ' returns here before clearing the form.
                If FormLocalizar.strCodigoDoProprietario = "" Then
                    MsgBox("Selecione um proprietário")
                    Exit Sub
                End If
                strCodigoCliente = FormLocalizar.strCodigoDoProprietario
                acao = "NOVOANIMAL"
            End If
        End If
        ' "0" marks an animal not yet stored. CarregaTabelaVacAplic below therefore queries
        ' vaccines with Codigo_Animal 0, and EditarRegistro still accepts this code because it
        ' only checks the length.
        strCodigoAnimal = "0"
        ' The form is cleared before anything is refilled, so the owner data and tables loaded
        ' below are not wiped. The two check boxes are reset by hand here.
        rotinas.LimparCampos(Me)
        ObitoCheckBox.Checked = False
        VacinaAplicadaDomicilioCheckBox.Checked = False
        PreencherDadosDoProprietario()
        Mensagem("Adição de registro...")
        Desbloquear()
        PreencheTabelaanimais()
        CarregaTabelaVacAplic()
        CarregaTabelaRelatFinanc()
        ' The labels are built from the name boxes, so this must follow the owner refill. The
        ' animal name is empty at this point, which gives "OWNER - ".
        PreencheLabelProp()
        TabControlanimais.SelectedIndex = 0
        NomeCompletoTextBox.Focus()
        SalvoAlteracoes = "N"
        cmbAnos.Text = "anos"
    End Sub

    ''' <summary>
    ''' Lê o animal strCodigoAnimal e o seu proprietário (strCodigoCliente passa a ser o dele).
    ''' A espécie vem antes da raça (a troca de espécie recarrega as raças) e do peso (superfície
    ''' corporal); o óbito antes das próximas vacinas, que ele apaga.
    ''' </summary>
    Private Sub PreencherDados()
        Dim rotinas As New ClasseRotinasDiversas
        Dim cnx As New ClasseOleDb
        Dim Tabela As New DataTable
        cnx.Abrir()
        ' Both the subscriber id and the animal code filter the query. With no matching row the
        ' animal fields keep their current text, but the owner data, photo and labels below are
        ' still refreshed.
        cnx.ComandoSQL = "SELECT * FROM animais WHERE id_assinante = @id_assinante AND Codigo_Animal = @Codigo_Animal"
        cnx.CriaComandoSQL()
        cnx.AdicionaParametros("@id_assinante", Id_do_Assinante)
        cnx.AdicionaParametros("@Codigo_Animal", strCodigoAnimal)
        cnx.CriaDataAdapter()
        cnx.DataAdapterComando()
        cnx.PreencherDataSet(Tabela)
        cnx.Fechar()
        If Tabela.Rows.Count > 0 Then
            With Tabela.Rows(0)
                ' Taking the owner code from the row makes the later owner refill and
                ' CarregaTabelaRelatFinanc follow this animal's owner. Prox_ou_Ant relies on this
                ' by calling PreencherDados before the financial table.
                strCodigoCliente = .Item("Codigo_Proprietario").ToString
                NomeAnimalTextBox.Text = .Item("NomeAnimal").ToString
                EspecieComboBox.Text = .Item("Especie").ToString
                RacaComboBox.Text = .Item("Raca").ToString
                SexoTextBox.Text = .Item("Sexo").ToString
                PesoTextBox.Text = .Item("Peso").ToString
                PelagemComboBox.Text = .Item("Pelagem").ToString
                NascDiaTextBox.Text = .Item("NascDia").ToString
                NascMesTextBox.Text = .Item("NascMes").ToString
                NascAnoTextBox.Text = .Item("NascAno").ToString
                IdentificacaoTextBox.Text = .Item("Identificacao").ToString
                FotoAnimalComboBox.Text = .Item("FotoAnimal").ToString
                ' Only the exact text "S" checks the box. Any other value, including an empty or
                ' null column, leaves it unchecked, and the same rule applies to
                ' VacinaAplicadaDomicilio below.
                ObitoCheckBox.Checked = (.Item("Obito").ToString = "S")
                RelatorioClinicoTextBox.Text = .Item("RelatorioClinico").ToString
                DataRetornoTextBox.Text = rotinas.DesinverteData(.Item("DataRetorno").ToString)
                RetornoParaTextBox.Text = .Item("RetornoPara").ToString
                UltimaVacina1ComboBox.Text = .Item("UltimaVacina1").ToString
                DataDaUltimaVacina1TextBox.Text = rotinas.DesinverteData(.Item("DataDaUltimaVacina1").ToString)
                ProximaVacina1ComboBox.Text = .Item("ProximaVacina1").ToString
                DataDaProximaVacina1TextBox.Text = rotinas.DesinverteData(.Item("DataDaProximaVacina1").ToString)
                UltimaVacina2ComboBox.Text = .Item("UltimaVacina2").ToString
                DataDaUltimaVacina2TextBox.Text = rotinas.DesinverteData(.Item("DataDaUltimaVacina2").ToString)
                ProximaVacina2ComboBox.Text = .Item("ProximaVacina2").ToString
                DataDaProximaVacina2TextBox.Text = rotinas.DesinverteData(.Item("DataDaProximaVacina2").ToString)
                VacinaAplicadaDomicilioCheckBox.Checked = (.Item("VacinaAplicadaDomicilio").ToString = "S")
            End With
        End If
        PreencherDadosDoProprietario()
        CarregaFoto()
        PreencheLabelProp()
    End Sub

    Private Sub EditarRegistro()
        ' Only an empty code blocks editing. Any non-empty code, "0" included, switches acao to
        ' "EDITAR" and unlocks the fields.
        If strCodigoAnimal.Length > 0 Then
            Desbloquear()
            acao = "EDITAR"
            Mensagem("Edição de registro.")
            SalvoAlteracoes = "N"
        End If
    End Sub

    Private Sub Desbloquear()
        Dim rotinas As New ClasseRotinasDiversas
        ' Only the animal's own fields and the two calendar buttons are unlocked here; this method
        ' leaves the owner fields as they are.
        rotinas.DesbloquearCampo(NomeAnimalTextBox)
        rotinas.DesbloquearCampo(EspecieComboBox)
        rotinas.DesbloquearCampo(SexoTextBox)
        rotinas.DesbloquearCampo(PesoTextBox)
        rotinas.DesbloquearCampo(NascDiaTextBox)
        rotinas.DesbloquearCampo(NascMesTextBox)
        rotinas.DesbloquearCampo(NascAnoTextBox)
        rotinas.DesbloquearCampo(IdentificacaoTextBox)
        rotinas.DesbloquearCampo(PelagemComboBox)
        rotinas.DesbloquearCampo(FotoAnimalComboBox)
        rotinas.DesbloquearCampo(RacaComboBox)
        rotinas.DesbloquearCampo(btnCalendario1)
        rotinas.DesbloquearCampo(btnCalendario2)
    End Sub

    ''' <summary>
    ''' Vacinas aplicadas ao animal: Data, VacinaAplicada e id (Codigo_VacinaAplicada).
    ''' </summary>
    Private Sub CarregaTabelaVacAplic()
        Dim rotinas As New ClasseRotinasDiversas
        Dim cnx As New ClasseOleDb
        Dim Tabela As New DataTable
        cnx.Abrir()
        ' Rows are ordered by the stored Data value before it is reformatted below, so the grid
        ' starts in stored order even though the displayed text changes.
        cnx.ComandoSQL = "SELECT Data, VacinaAplicada, Codigo_VacinaAplicada AS id FROM vacinasaplicadas WHERE id_assinante = @id_assinante AND Codigo_Animal = @Codigo_Animal ORDER BY Data"
        cnx.CriaComandoSQL()
        cnx.AdicionaParametros("@id_assinante", Id_do_Assinante)
        cnx.AdicionaParametros("@Codigo_Animal", strCodigoAnimal)
        cnx.CriaDataAdapter()
        cnx.DataAdapterComando()
        cnx.PreencherDataSet(Tabela)
        cnx.Fechar()
        ' Each Data cell is overwritten in the DataTable with the DesinverteData text before
        ' binding, so the grid shows the converted form and never the stored one.
        For Each Linha As DataRow In Tabela.Rows
            Linha("Data") = rotinas.DesinverteData(Linha("Data").ToString)
        Next
        DataGridViewRelatVac.DataSource = Tabela
    End Sub

    ''' <summary>
    ''' Lançamentos do proprietário no livro caixa; Id é o Codigo_Referente.
    ''' </summary>
    Private Sub CarregaTabelaRelatFinanc()
        Dim rotinas As New ClasseRotinasDiversas
        Dim cnx As New ClasseOleDb
        Dim Tabela As New DataTable
        cnx.Abrir()
        cnx.ComandoSQL = "SELECT Data, Referente, Entrada, Saida, Haver, FormaDePgto, Veterinario, Codigo_Referente AS Id FROM livrocaixa WHERE id_assinante = @id_assinante AND Codigo_Proprietario = @Codigo_Proprietario ORDER BY Data"
        cnx.CriaComandoSQL()
        cnx.AdicionaParametros("@id_assinante", Id_do_Assinante)
        ' The filter is by owner, not by animal, so every animal of the same owner shows the same
        ' cash-book entries. This depends on strCodigoCliente having been set first.
        cnx.AdicionaParametros("@Codigo_Proprietario", strCodigoCliente)
        cnx.CriaDataAdapter()
        cnx.DataAdapterComando()
        cnx.PreencherDataSet(Tabela)
        cnx.Fechar()
        For Each Linha As DataRow In Tabela.Rows
            Linha("Data") = rotinas.DesinverteData(Linha("Data").ToString)
        Next
        DataGridViewRelatFinanc.DataSource = Tabela
    End Sub

    ''' <summary>
    ''' Proprietário e animal no alto de cada aba.
    ''' </summary>
    Private Sub PreencheLabelProp()
        ' The same text goes to all six tab labels; for example, owner "ANA" and animal "REX" give
        ' "ANA - REX".
        Dim Texto As String = NomeCompletoTextBox.Text & " - " & NomeAnimalTextBox.Text
        LabelNomeProp0.Text = Texto
        LabelNomeProp1.Text = Texto
        LabelNomeProp2.Text = Texto
        LabelNomeProp3.Text = Texto
        LabelNomeProp4.Text = Texto
        LabelNomeProp5.Text = Texto
    End Sub

    ''' <summary>
    ''' Tira do texto as aspas simples e duplas, que as teclas do formulário já bloqueiam, e o
    ''' devolve ao controle.
    ''' </summary>
    Private Sub SanitizarString(ByVal texto As String, ByVal controle As Control)
        ' Both single and double quotes are removed; for example, O'Neil"s becomes ONeils. The
        ' control is written back only when something was removed, so an unchanged field is not
        ' reassigned.
        Dim Limpo As String = Replace(Replace(texto, "'", ""), """", "")
        If Limpo <> controle.Text Then controle.Text = Limpo
    End Sub
End Class
