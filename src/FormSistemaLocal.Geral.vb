' Loads, edits and saves the subscriber's settings screen. On load it reads the first assinantes
' row into labels and text boxes, fills a help text about template variables, and binds a grid of
' the current subscriber's printable templates. Saving rebuilds the one-line address used on
' printouts, rejects it above 80 characters, then writes the editable fields back with an UPDATE
' keyed by Id_do_Assinante and calls rotinas.Personalizar. DadosConfig is filled on load, and the
' save and close handlers later read the city and state from it.
Imports System.Security.Cryptography
Imports MySql.Data.MySqlClient
Partial Public Class FormSistemaLocal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' DadosConfig is set first because btnSalvar_Click and btnFechar_Click read DadosConfig(4) and
    ''' DadosConfig(5) for the city and state in the address line.
    ''' </summary>
    Private Sub FormSistema_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'dados do assinante (cidade e estado para a linha do endereço), como em frmPrincipal
        DadosConfig = rotinas.DadosDaPersanilizacao()

        ' The backup file name uses today's year, month and day without zero padding, so month 3
        ' appears as "_3_" rather than "_03_". A trailing underscore also sits before ".sql".
        lblMsgBckp.Text = "Esta função cria um arquivo com script para estrutura e dados do banco de dados Ralsanex." & vbNewLine &
                   "Arquivo: " & My.Application.Info.DirectoryPath & "\Backup\" &
                    "backup_" & Today.Year.ToString & "_" & Today.Month.ToString & "_" & Today.Day.ToString & "_" & ".sql" & vbNewLine &
                    "Clique no botão Backup para inicio do processso e aguarde o seu término."

        'carrega dados da clínica 
        Dim sql As String
        sql = "SELECT * FROM assinantes"
        ' One DadosIn object serves both the assinantes read and the template grid load. On
        ' success it is closed inside the Try, and it is closed again at the end of the method.
        Dim DadosIn As New ClasseOleDb

        DadosIn.Abrir()
        Try
            DadosIn.AtivaRdrRegistro(sql)
            ' Only the first row of assinantes is read, and Read's result is not checked. With no
            ' row, the field reads below throw, and the catch reports the error and disables
            ' saving so the empty boxes cannot overwrite the stored data.
            DadosIn.rdrRegistro.Read() 'Ler 1º linha
            ' The login password and email go into fields rather than onto the screen.
            xSenhaLogin = DadosIn.rdrRegistro("senha").ToString ' guardar senha
            xEmailLogin = DadosIn.rdrRegistro("email").ToString  ' guardar email
            ' Owner, clinic, city, state and CPF are shown only in this label. The UPDATE in
            ' btnSalvar_Click never writes them, so they stay fixed on this screen.
            LabelProprietario.Text = DadosIn.rdrRegistro("proprietario").ToString & " - " & DadosIn.rdrRegistro("clinica").ToString & "  " & DadosIn.rdrRegistro("cidade").ToString & "-" & DadosIn.rdrRegistro("estado").ToString & " CPF: " & DadosIn.rdrRegistro("cpf").ToString
            LabelVeterinarioPrincCRMV.Text = DadosIn.rdrRegistro("vet1").ToString & " " & DadosIn.rdrRegistro("crmv1").ToString
            TextBoxEndereco.Text = DadosIn.rdrRegistro("endereco").ToString
            TextBoxBairro.Text = DadosIn.rdrRegistro("bairro").ToString
            TextBoxcep.Text = DadosIn.rdrRegistro("cep").ToString
            TextBoxFone.Text = DadosIn.rdrRegistro("fone").ToString
            TextBoxSegVet.Text = DadosIn.rdrRegistro("vet2").ToString
            TextBoxCRMVSegVet.Text = DadosIn.rdrRegistro("crmv2").ToString
            TextBoxAviso.Text = DadosIn.rdrRegistro("aviso").ToString
            TextBoxTercVet.Text = DadosIn.rdrRegistro("vet3").ToString
            TextBoxCRMVTercVet.Text = DadosIn.rdrRegistro("crmv3").ToString
            TextBoxGmail.Text = DadosIn.rdrRegistro("gmail_email").ToString
            TextBoxSenhaGmail.Text = DadosIn.rdrRegistro("gmail_senha").ToString
            DadosIn.Fechar()
        Catch p_ex As Exception
            btnSalvar.Enabled = False
            MsgBox(p_ex.ToString)
        End Try

        TextBoxArqBase.Text = "Os impressos que são abertos pelo editor de texto antes de serem impressos são do formato RTF. Os textos bases para esses arquivos estão guardados no banco de dados." &
            vbNewLine & vbNewLine &
            "O cabeçalho deve conter o nome do estabelecimento, nome da cidade e o nome do primeiro veterinário." & vbNewLine & vbNewLine &
            "Você pode alterar os outros textos desde que utilize as variáveis que explicaremos a seguir: " & vbNewLine & vbNewLine &
            "As variáveis de campos com dados dos clientes e de seus animais estão com letras maiúsculas e iniciadas pela letra X, como XNOMEDOANIMAL (nome do animal) ou XNOMECOMPLETO (nome do proprietário)." &
            vbNewLine & vbNewLine &
            "Váriáveis: XNOMEANIMAL, XSEXO, XNASCDIA, XNASCMES, XNASCANO, XESPECIE, XRACA, XPESO, XPELAGEM, XIDENTIFICACAO, XRELATORIOCLINICO, XDATARETORNO, XRETORNOPARA, XULTIMAVACINA1, XDATADAULTIMAVACINA1, XULTIMAVACINA2, XDATADAULTIMAVACINA2, XPROXIMAVACINA1, XDATADAPROXIMAVACINA1, XPROXIMAVACINA2, XDATADAPROXIMAVACINA2, XRELATORIODEVACINAS, XVACINAAPLICADADOMICILIO, XOBITO, XRELATORIOHOSPEDAGEM, XHOSPEDAGEMENTRADA, XHOSPEDAGEMSAIDA, XRELATORIOBANHOTOSA, XFOTOANIMAL, XNOMECOMPLETO, XCATEGORIA (score), XDATAALTERACAO, XCPF, XCIDADE, XESTADO, XENDERECO, XENDCOMERCIAL, XBAIRRO, XCEP, XFONE, XEMAIL, XVETERINARIO, XCREDITO, XRELATFINANCEIRO, XFORMAPAG, XOBSDIVIDA, XDEVEDOR, XBANHOTOSA, XDATADIVIDA, XSALDODEVEDOR, XLEMBRETE, XCONVENIO." &
            vbNewLine & vbNewLine &
            "Variáveis extras enviadas ao arquivo: XVARIAVEL1, XVARIAVEL2, XVARIAVEL3  = data, valor, etc" &
            vbNewLine & vbNewLine &
        "Variáveis do usuário: Vdados1 – VETERINARIO, Vdados2 = Endereço, Vdados3 = Bairro, Vdados4 = Cidade, Vdados5 = Estado, Vdados6 = CEP, Vdados7 = Fone, Vdados8 = Nome da Clínica, Vdados9 = CRMV, Vdados10 = CPF. Vdados13 = 2º veterinário, Vdados14 = CRMV 2º vet., Vdados17 = 3º vet., Vdados18 = CRMV 3º vet., Vdados22 = Proprietário do aplicativo e dono do estabelecimento," &
            vbNewLine & vbNewLine &
            "DICA: Para alterar o texto base, selecione-o, copie-o (Ctrl/C) e cole num editor de texto. Depois de alterado cole-o de volta na tela do texto no Ralsanex. Evite usar imagem ou formatação muito complexa, pois o Ralsanex poderá não o reconhecer."

        'carrega impressos
        Dim posicao As Integer
        ' The connection string is kept up to its first semicolon, so "Server=x;Database=y"
        ' becomes "Server=x". With no semicolon, InStr returns 0, and Mid then gets a length of -1
        ' and raises an error outside any Try.
        Dim strCaminhoBase As String = strConexao
        posicao = InStr(1, strCaminhoBase, ";")
        strCaminhoBase = Mid(strCaminhoBase, 1, posicao - 1)
        ' Only the current subscriber's templates are listed, sorted by name, and any whose name
        ' starts with "Hemograma" are left out. Id_do_Assinante is joined in as a bare number.
        Dim impressos As String = "SELECT nome AS Impresso, id_impresso FROM impressos WHERE nome NOT LIKE 'Hemograma%' AND id_assinante = " & Id_do_Assinante & " ORDER BY nome"
        Try
            With ImpressosDataGridView

                ' The grid columns follow the SELECT order, so column 0 is the "Impresso" alias
                ' and is the only one given a width.
                .DataSource = DadosIn.RetornaTable(impressos)
                .Columns(0).Width = 250
                ' Column 1 is id_impresso, per the SELECT order. Hiding it keeps the id in each
                ' row without giving it visible space.
                .Columns(1).Visible = False
            End With
        Catch p_ex As Exception
            MsgBox(p_ex.ToString)
        End Try

        DadosIn.Fechar()
    End Sub
    ''' <summary>
    ''' Returns True after warning the user when rotinas.CabecalhoFpcInfo reports that the header is
    ''' already set up. Otherwise it returns False and shows nothing.
    ''' </summary>
    Private Function ehCabecalhoFPC() As Boolean
        If rotinas.CabecalhoFpcInfo() Then
            MsgBox("O cabeçalho já foi configurado para o seu uso pelo desenvolvidor.", MsgBoxStyle.OkOnly, "Função não aceita")
            ehCabecalhoFPC = True : Exit Function
        End If
        ehCabecalhoFPC = False
    End Function

    ''' <summary>
    ''' In demo mode every answer ends the handler without saving. A Yes answer also tries to open
    ''' the purchase page in the default browser first.
    ''' </summary>
    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click

        'verifica se é a versão de teste
        If rotinas.EDemo() Then : If MsgBoxResult.Yes = MsgBox("Deseja registrar-se para personaliza-lo?", MsgBoxStyle.YesNo, "Software demonstrativo - Função não aceita") Then

                Try
                    System.Diagnostics.Process.Start("http://www.ralsanex.example/comprar.html")
                Catch ex As Exception
                    ' Err.Description reports the same exception through Visual Basic's Err
                    ' object.
                    MsgBox(Err.Description)
                End Try

            End If
            Exit Sub
        End If
        Dim xendere As String
        ' The address line uses city and state from DadosConfig, not from text boxes. The phone is
        ' added only when DadosConfig(7) is at most one character long. For example, "Rua A 10",
        ' "Centro", "X", "SP" and "00000-000" give "Rua A 10 Centro X-SP 00000-000", which is 30
        ' characters before any " Fone:" part.
        If Len(DadosConfig(7)) > 1 Then xendere = Trim(TextBoxEndereco.Text) & " " & Trim(TextBoxBairro.Text) & " " & Trim(DadosConfig(4)) & "-" & DadosConfig(5) & " " & Trim(TextBoxcep.Text) Else xendere = Trim(TextBoxEndereco.Text) & " " & Trim(TextBoxBairro.Text) & " " & Trim(DadosConfig(4)) & "-" & DadosConfig(5) & " " & Trim(TextBoxcep.Text) & " Fone:" & Trim(TextBoxFone.Text)

        ' Above 80 characters nothing is written, so the user must shorten the fields before the
        ' data can be saved.
        If xendere.Length > 80 Then
            MsgBox("O espaço ocupado pela soma dos espaços endereço, bairro, cep, cidade, estado e telefone é muito grande para caber numa única linha nos impressos.", MsgBoxStyle.Critical, "Refazer - Máximo: 80 caracteres") : Exit Sub
        End If
        'gravar os dados
        Dim sql As String
        ' Exactly eleven columns are written. Each value is passed through
        ' MySqlHelper.EscapeString and wrapped in single quotes, and the last one has no trailing
        ' comma before WHERE.
        sql = "UPDATE assinantes" & " SET "
        sql = sql & "aviso = '" & MySqlHelper.EscapeString(TextBoxAviso.Text) & "', "
        sql = sql & "gmail_email = '" & MySqlHelper.EscapeString(TextBoxGmail.Text) & "', "
        sql = sql & "gmail_senha = '" & MySqlHelper.EscapeString(TextBoxSenhaGmail.Text) & "', "
        sql = sql & "bairro = '" & MySqlHelper.EscapeString(TextBoxBairro.Text) & "', "
        sql = sql & "cep = '" & MySqlHelper.EscapeString(TextBoxcep.Text) & "', "
        sql = sql & "crmv2 = '" & MySqlHelper.EscapeString(TextBoxCRMVSegVet.Text) & "', "
        sql = sql & "crmv3 = '" & MySqlHelper.EscapeString(TextBoxCRMVTercVet.Text) & "', "
        sql = sql & "endereco = '" & MySqlHelper.EscapeString(TextBoxEndereco.Text) & "', "
        sql = sql & "fone = '" & MySqlHelper.EscapeString(TextBoxFone.Text) & "', "
        sql = sql & "vet2 = '" & MySqlHelper.EscapeString(TextBoxSegVet.Text) & "', "
        sql = sql & "vet3 = '" & MySqlHelper.EscapeString(TextBoxTercVet.Text) & "' "
        sql = sql & " WHERE id_assinante = " & Id_do_Assinante.ToString

        Dim DadosIn As ClasseOleDb

        Try
            DadosIn = New ClasseOleDb
            DadosIn.Abrir()
            DadosIn.ComandoSQL = sql
            DadosIn.CriaComandoSQL()
            If Not DadosIn.ExecutaSQL Then
                MsgBox("Falha ao editar registro.")
            Else
                MsgBox("Registro editado com sucesso", , "Assinante - Cadastro")
            End If
            DadosIn.Fechar()
            ' Personalizar runs after the connection is closed, whether or not ExecutaSQL reported
            ' success.
            rotinas.Personalizar()
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try

    End Sub

    Private Sub btnFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFechar1.Click


        ' Unlike the save check, this line always includes the phone. A layout that saved without
        ' the phone can still raise the warning here.
        Dim xendere As String = Trim(TextBoxEndereco.Text) & " " & Trim(TextBoxBairro.Text) & " " & Trim(DadosConfig(4)) & "-" & DadosConfig(5) & " " & Trim(TextBoxcep.Text) & " Fone:" & Trim(TextBoxFone.Text)

        If Len(xendere) > 80 Then
            ' Yes keeps the form open so the user can fix the fields. No closes it without saving
            ' anything.
            If MsgBox("O espaço ocupado pela soma dos espaços endereço, bairro, cep, cidade, estado e telefone é muito grande para caber numa única linha nos impressos. Refazer?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "Máximo: 80 caracteres") = MsgBoxResult.Yes Then Exit Sub
        End If

        Me.Close()

    End Sub

    ''' <summary>
    ''' Cria o comando com parâmetros.
    ''' </summary>
    ''' <param name="Pasta">Pasta ou nome da tabela</param>
    ''' <param name="Campos">Campos a acrescentar</param>
    ''' <returns>Comando SQL com parâmetros</returns>
    ''' <remarks></remarks>
    Private Function CriaComando(ByVal Pasta As String, ByVal Campos() As String) As String

        ' Builds an INSERT with id_assinante first, followed by each field name, and pairs each
        ' name with a "@" parameter. For example, Pasta "t", Campos {"a","b"} and subscriber 7
        ' give "INSERT INTO t (id_assinante, a, b) VALUES (7, @a, @b)". Campos needs at least one
        ' name for the result to be valid SQL.
        Dim strComando As String
        strComando = "INSERT INTO " & Pasta & " (id_assinante, "
        For i As Integer = 0 To Campos.Count - 1

            ' Inside the loop i is always below Campos.Count, so only i > 0 matters. That puts a
            ' comma before every name except the first.
            If i > 0 And i < Campos.Count Then strComando &= ", "
            strComando &= Campos(i)

        Next

        strComando &= ") VALUES (" & Id_do_Assinante.ToString & ", "

        For i As Integer = 0 To Campos.Count - 1

            If i > 0 And i < Campos.Count Then strComando &= ", "
            strComando &= "@" & Campos(i)

        Next

        strComando &= ")"

        Return strComando

    End Function

    Private Sub TextBoxGmail_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxGmail.Leave
        With TextBoxGmail

            ' The placeholder text and an empty box are accepted as they are. Any other text must
            ' end in "@gmail.com", and invalid text is replaced by the placeholder.
            If .Text = "seuemail@gmail.com" Then Exit Sub
            If .Text.Length > 0 Then
                If .Text.Length >= 10 AndAlso Mid(.Text, .Text.Length - 9, 10) = "@gmail.com" Then
                Else
                    MsgBox("Email inválido.", MsgBoxStyle.Exclamation, "Digite seu email do Gmail")
                    .Text = "seuemail@gmail.com"
                End If

            End If
        End With

    End Sub

    Private Sub btnVacPosCampos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVacPosCampos.Click

        ' Opens the form's default instance without a modal wait, so this form stays usable.
        FormCartVacPosCampos.Show()
    End Sub

    ''' <summary>
    ''' Has no Handles clause. It calls rotinas.CarregaConfig, then shows vdados(1) through
    ''' vdados(22) one message box at a time, in index order.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs)
        Dim teste As ClasseRotinasDiversas.DadosConfig

        teste = rotinas.CarregaConfig()
        MsgBox(vdados(1))
        MsgBox(vdados(2))
        MsgBox(vdados(3))
        MsgBox(vdados(4))
        MsgBox(vdados(5))
        MsgBox(vdados(6))
        MsgBox(vdados(7))
        MsgBox(vdados(8))
        MsgBox(vdados(9))
        MsgBox(vdados(10))
        MsgBox(vdados(11))
        MsgBox(vdados(12))
        MsgBox(vdados(13))
        MsgBox(vdados(14))
        MsgBox(vdados(15))
        MsgBox(vdados(16))
        MsgBox(vdados(17))
        MsgBox(vdados(18))
        MsgBox(vdados(19))
        MsgBox(vdados(20))
        MsgBox(vdados(21))
        MsgBox(vdados(22))

    End Sub

    ''' <summary>
    ''' Closes at once, without the address-length check that btnFechar1 runs.
    ''' </summary>
    Private Sub btnSair1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair2.Click
        Me.Close()
    End Sub

End Class
