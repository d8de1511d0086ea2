Imports System.IO
Imports System.Net.Mail
Partial Public Class FormAnimaisCadastro
    Inherits System.Windows.Forms.Form

#Region "Email Lembrete das Vacinas"

    ''' <summary>
    ''' Sends the vaccine reminder to the owner's address or addresses through the mail account
    ''' stored in the configuration. The guards run in order, and each one exits early: empty email
    ''' field, no next vaccine in either slot, the user declines, or the account or password is
    ''' missing. Only after all of them pass is the HTML built, saved to disk and sent. The note in
    ''' the financial report is appended only when Send returns without an exception.
    ''' </summary>
    Private Sub EmailVacinas()

        If EmailTextBox.Text.Length = 0 Then
            MsgBox("O campo Email está vazio", MsgBoxStyle.Exclamation, _
            "Preencha o campo Email")
            Exit Sub

        End If
        ' The send stops here only when both next-vaccine combos are empty. If just one slot has a
        ' vaccine name, the email still goes out with that single row.
        If ProximaVacina1ComboBox.Text.Length = 0 And ProximaVacina2ComboBox.Text.Length = 0 Then
            MsgBox("Não há vacinas para avisar vencimento")
            Exit Sub

        End If

        If MsgBoxResult.No = _
        (MsgBox("Enviar e-mail para " & NomeCompletoTextBox.Text, _
        MsgBoxStyle.YesNo, _
        "Aviso venc. de vacinas")) Then Exit Sub

        Dim objClasseRotinasDiversas As ClasseRotinasDiversas = New ClasseRotinasDiversas

        ' CarregaConfig supplies the sending account and its password, plus the signature fields
        ' Vet1, Endereco, Cidade, UF and Fone and the sender display name NomeDaClinica used
        ' further down.
        Dim dados As ClasseRotinasDiversas.DadosConfig = objClasseRotinasDiversas.CarregaConfig
        If dados.Gmail.Length = 0 Or dados.SenhaGmail.Length = 0 Then
            MsgBox("Você ainda não cadastrou sua senha do Gmail")
            ' The settings form opens only when PodeEntrar grants access to "CONFIGURACOES".
            ' Either way the send is abandoned, and the user has to start it again after saving
            ' the account.
            If objClasseRotinasDiversas.PodeEntrar("CONFIGURACOES", True) Then
                FormSistemaLocal.Show()
            End If
            Exit Sub

        End If

        'vacinas
        Dim nome As String = NomeCompletoTextBox.Text
        ' These are snapshots of the form values, and the table rows are built from these copies.
        ' The subject line reads NomeAnimalTextBox again directly.
        Dim nomeanimal As String = NomeAnimalTextBox.Text
        Dim ultvac1 As String = DataDaUltimaVacina1TextBox.Text
        Dim provac1 As String = DataDaProximaVacina1TextBox.Text
        Dim ultvac2 As String = DataDaUltimaVacina2TextBox.Text
        Dim provac2 As String = DataDaProximaVacina2TextBox.Text
        Dim ultvacnome1 As String = UltimaVacina1ComboBox.Text
        Dim provaccnome1 As String = ProximaVacina1ComboBox.Text

        Dim ultvacnome2 As String = UltimaVacina2ComboBox.Text
        Dim provaccnome2 As String = ProximaVacina2ComboBox.Text

        Dim Msg As String
        'toda a mensagem em html
        Msg = "<!DOCTYPE HTML PUBLIC " & " " & "-//W3C//DTD HTML 4.0 Transitional//EN" & " " & ">"
        Msg += "<HTML><HEAD>"
        Msg += "<META http-equiv=3DContent-Type content=3D" & " " & "text/html;" & " ="
        Msg += "charset=3Diso-8859-1" & " " & ">"
        Msg += "<META content=3D3D" & " " & "iso-8859-1" & " =3D 3D " & " html=3D" & " " & "charset" & " " & " text" & " " & "Content-Type" & " ="
        Msg += "equiv=3D 3D " & " -=20"
        Msg += "http>"
        Msg += "<META content=3D3D" & " " & "name=3D3DGENERATOR" & " 6.00.2600.0 MSHTML>"
        Msg += "<STYLE></STYLE>"
        Msg += "" & ">"
        Msg += "<META content=3D MSHTML 6.00.2600.0 " & " name=3DGENERATOR></HEAD>"
        Msg += "<BODY>"
        Msg += "<DIV><FONT face=3D3D" & " size=3D3 Arial>"
        Msg += "<table border= '1' bgcolor= '#FFFF80'>"
        Msg += "    <tr>"
        Msg += "        <td bgcolor= '#00FFFF'><strong>Animal</td>"
        Msg += "        <td bgcolor= '#00FFFF'><strong>Data</td>"
        Msg += "        <td bgcolor= '#00FFFF'><strong>Vacina Aplicada</td>"
        Msg += "        <td bgcolor= '#00FFFF'><strong>Retorno</td>"
        Msg += "        <td bgcolor= '#00FFFF'><strong>Vacina a Aplicar</td>"
        Msg += "    </tr>"
        ' One row is emitted per slot whose next-vaccine name is filled; the slot's date fields
        ' are not required to hold anything. Example: slot 1 filled and slot 2 empty gives the
        ' header row plus one data row.
        If provaccnome1.Length > 0 Then ' só entra se há alguma vacina para aplicar
            Msg += "    <tr>"
            Msg += "        <td><strong>" & nomeanimal & " </td>"
            Msg += "        <td><strong>" & ultvac1 & " </td>"
            Msg += "        <td><strong>" & ultvacnome1 & " </td>"
            Msg += "        <td><strong>" & provac1 & " </td>"
            Msg += "        <td><strong>" & provaccnome1 & " </td>"
            Msg += "    </tr>"

        End If
        If provaccnome2.Length > 0 Then ' só entra se há alguma vacina para aplicar
            Msg += "    <tr>"
            Msg += "        <td><strong>" & nomeanimal & " </td>"
            Msg += "        <td><strong>" & ultvac2 & " </td>"
            Msg += "        <td><strong>" & ultvacnome2 & " </td>"
            Msg += "        <td><strong>" & provac2 & " </td>"
            Msg += "        <td><strong>" & provaccnome2 & " </td>"
            Msg += "    </tr>"

        End If
        Msg += "</table>"

        'assinatura
        Msg += "<font face= 'Courier New'></font><font size= '2'><strong>"
        ' The signature block comes from the configuration, not from the form, so the veterinarian
        ' chosen in this form's combo does not appear in it.
        Msg += "<p> <br> " & dados.Vet1 & " - Médico Veterinário </br>"
        Msg += "<br>" & dados.Endereco & "</br>"
        Msg += "<br>" & dados.Cidade & "/" & dados.UF & " </br>"
        Msg += "<br> Fone: " & dados.Fone & " </strong></font></br>"


        Msg += "</body>"
        Msg += "</html>"

        ' The finished HTML is also written to Arquivos\Impressos\email.html under the application
        ' folder. Append is False, so any previous copy is overwritten, and the text is encoded
        ' with the system default encoding. If the folder does not exist, the StreamWriter
        ' constructor throws, and this method has no handler around it.
        Dim wr As StreamWriter
        'cria um arquivo
        wr = New StreamWriter(My.Application.Info.DirectoryPath & "\Arquivos\Impressos\email.html", False, System.Text.Encoding.Default)

        ' escreve o conteudo criado no arquivo
        wr.Write(Msg)

        ' fecha o arquivo
        wr.Close()

        Dim myMail As MailMessage = New MailMessage()

        'Criamos um SmtpClient utilizando o servidor SMTP do gmail que
        'também utiliza uma porta específica diferente do protocolo SMTP padrão(25)
        Dim mySmtpClient As SmtpClient = New SmtpClient()

        'Para realizarmos o login no servidor do gmail, é obrigatório que realizemos
        'a propriedade credentials do cliente SMTP com o Email e a senha de uma conta
        'do próprio gmail, então aqui passamos essas informações para fazer o login
        mySmtpClient.Credentials = New System.Net.NetworkCredential(dados.Gmail, dados.SenhaGmail)
        'porta de acesso do Gmail
        mySmtpClient.Port = 587

        Try

            Dim servidor As String = ""
            Dim posArroba As Integer = 0
            posArroba = InStr(1, dados.Gmail, "@", CompareMethod.Text)
            servidor = Mid(dados.Gmail, posArroba + 1)
            mySmtpClient.Host = "smtp." & servidor

        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Sub
        End Try
        'define se haverá criptografia ssl(tem que ser true)
        mySmtpClient.EnableSsl = True
        'Criamos uma instância da mensagem

        myMail = New MailMessage()

        Dim listaDestinatarios1 As String
        listaDestinatarios1 = EmailTextBox.Text
        Dim destinatarios1() As String = listaDestinatarios1.Split(",")

        ' Everything from building the addresses through Send sits in one Try. A malformed
        ' recipient, a refused login and a network failure therefore all end in the same checklist
        ' message, and nothing after Send runs.
        Try
            'Definimos o inicio do nosso From(Não vai ser usado para nada
            'pois as informações de email e o nome que será exibido
            'para o destinatário são feitos utilizandos as informações
            'de login, mas é interessante definir assim pois o protocolo SMTP
            'exige que este campo seja preenchido)
            myMail.From = New System.Net.Mail.MailAddress(dados.Gmail, dados.NomeDaClinica, System.Text.Encoding.UTF8)

            'Definimos um ou mais destinatários para a mensagem
            For destinatarios As Byte = 0 To destinatarios1.Length - 1
                myMail.To.Add(destinatarios1(destinatarios))
            Next

            'Definimos o assunto da mensagem
            myMail.Subject = "AVISO DE VENCIMENTO DE vacinas - " & NomeAnimalTextBox.Text

            'Definimos o corpo da mensagem
            myMail.Body = Msg

            'Definimos se é ou não HTML(Caso definamos como HTML
            'tags como <br> serão interpretados)
            myMail.IsBodyHtml = True

            'Definimos o aviso em caso de falha na entrega
            myMail.DeliveryNotificationOptions = DeliveryNotificationOptions.OnFailure

            'Por fim, adicionamos um destinatário para caso queiram
            'responder o email, pois o destinatário padrão será o informado no login
            myMail.ReplyToList.Add(dados.Gmail)

            'Enviamos o email
            mySmtpClient.Send(myMail)

            ' After a successful send, EditarRegistro runs first and only then is the dated line
            ' appended to RelatFinanceiroTextBox. That note therefore reaches the clientes table
            ' the next time GravarContabEProprietario writes the owner record.
            MsgBox("E-mail enviado com sucesso")
            EditarRegistro()
            'grava no relatório a data de envio do aviso das vacinas
            RelatFinanceiroTextBox.Text = _
            RelatFinanceiroTextBox.Text & vbCrLf & _
            Today.ToShortDateString & _
            ". ENVIADO E-MAIL DE AVISO DE VENCIMENTO DE vacinas DE " & _
            NomeAnimalTextBox.Text

        Catch exc As Exception
            MsgBox("Verifique: " _
            & vbCrLf & "a) Conexão com a internet" _
            & vbCrLf & "b) Se o seu email do Gmail está correto" _
            & vbCrLf & "c) Se a sua senha do Gmail está correta" _
            & vbCrLf & "d) Se há bloqueio do Gmail para utilização de aplicativos menos seguros", _
            MsgBoxStyle.Exclamation, "Erro ao enviar e-mail")
        End Try

    End Sub

    ''' <summary>
    ''' One handler serves both the button and the menu item, so both routes pass through the same
    ''' checks in EmailVacinas.
    ''' </summary>
    Private Sub vacinasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmailVac.Click, vacinasToolStripMenuItem.Click
        EmailVacinas()

    End Sub

#End Region

    ''' <summary>
    ''' On leaving the age field, PreencherDiaMesAno runs first, then the field's text goes through
    ''' SanitizarString, then CorSaida is applied to the same control. sender is used late-bound as
    ''' the text box in both of the later calls.
    ''' </summary>
    Private Sub txtIdade_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIdade.Leave
        Call PreencherDiaMesAno(True)
        Call SanitizarString(sender.Text, sender)
        Dim objClasseRotinasDiversas As ClasseRotinasDiversas = New ClasseRotinasDiversas
        objClasseRotinasDiversas.CorSaida(sender)
    End Sub


    ''' <summary>
    ''' Each double-click advances the next-dose date through a fixed cycle measured from slot 1's
    ''' last-dose date, or from today when that date does not parse. Empty gives +14 days, +14 gives
    ''' +28 days, +28 gives +6 months, and +6 months gives +1 year. Any other text, including the +1
    ''' year value, goes back to +28 days. Every pick passes through Feriado before it is shown.
    ''' </summary>
    Private Sub DataDaProximaVacina1TextBox_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataDaProximaVacina1TextBox.DoubleClick

        Dim strdata(4) As String

        Try
            strdata(0) = CDate(DataDaUltimaVacina1TextBox.Text).AddDays(14).ToShortDateString
            strdata(1) = CDate(DataDaUltimaVacina1TextBox.Text).AddDays(28).ToShortDateString
            strdata(2) = CDate(DataDaUltimaVacina1TextBox.Text).AddMonths(6).ToShortDateString
            strdata(3) = CDate(DataDaUltimaVacina1TextBox.Text).AddYears(1).ToShortDateString

        Catch ex As Exception
            strdata(0) = Today.AddDays(14).ToShortDateString
            strdata(1) = Today.AddDays(28).ToShortDateString
            strdata(2) = Today.AddMonths(6).ToShortDateString
            strdata(3) = Today.AddYears(1).ToShortDateString

        End Try

        ' Matching is by exact short-date text. If Feriado moved the previous pick back a day, the
        ' field no longer equals any candidate, so the next click lands in Case Else. Example:
        ' last dose D, and D+14 is a Sunday that the user accepts moving to D+13; the next click
        ' gives D+28 instead of continuing the cycle.
        Select Case DataDaProximaVacina1TextBox.Text

            Case ""
                DataDaProximaVacina1TextBox.Text = Feriado(strdata(0))
            Case strdata(0)
                DataDaProximaVacina1TextBox.Text = Feriado(strdata(1))
            Case strdata(1)
                DataDaProximaVacina1TextBox.Text = Feriado(strdata(2))
            Case strdata(2)
                DataDaProximaVacina1TextBox.Text = Feriado(strdata(3))
            Case Else
                DataDaProximaVacina1TextBox.Text = Feriado(strdata(1))


        End Select

    End Sub

    ''' <summary>
    ''' This is the same cycle as slot 1, driven by slot 2's last-dose and next-dose fields.
    ''' </summary>
    Private Sub DataDaProximaVacina2TextBox_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataDaProximaVacina2TextBox.DoubleClick

        Dim strdata(4) As String

        Try
            strdata(0) = CDate(DataDaUltimaVacina2TextBox.Text).AddDays(14).ToShortDateString
            strdata(1) = CDate(DataDaUltimaVacina2TextBox.Text).AddDays(28).ToShortDateString
            strdata(2) = CDate(DataDaUltimaVacina2TextBox.Text).AddMonths(6).ToShortDateString
            strdata(3) = CDate(DataDaUltimaVacina2TextBox.Text).AddYears(1).ToShortDateString

        Catch ex As Exception
            strdata(0) = Today.AddDays(14).ToShortDateString
            strdata(1) = Today.AddDays(28).ToShortDateString
            strdata(2) = Today.AddMonths(6).ToShortDateString
            strdata(3) = Today.AddYears(1).ToShortDateString

        End Try

        Select Case DataDaProximaVacina2TextBox.Text

            Case ""
                DataDaProximaVacina2TextBox.Text = Feriado(strdata(0))
            Case strdata(0)
                DataDaProximaVacina2TextBox.Text = Feriado(strdata(1))
            Case strdata(1)
                DataDaProximaVacina2TextBox.Text = Feriado(strdata(2))
            Case strdata(2)
                DataDaProximaVacina2TextBox.Text = Feriado(strdata(3))
            Case Else
                DataDaProximaVacina2TextBox.Text = Feriado(strdata(1))


        End Select
    End Sub

    ''' <summary>
    ''' Checks whether a date falls on a Sunday or on one of the listed month/day holidays. While it
    ''' does and the user agrees, the date steps back one day and is checked again. It returns the
    ''' first date that is neither, or the date as it stood when the user declined. Because xData is
    ''' ByRef, the caller's variable receives the same adjusted value.
    ''' </summary>
    Public Function Feriado(ByRef xData As Date) As Object

        Dim rotulodomingo As Boolean

        While True
            ' A value that is not a date is reported and returned unchanged, and no prompt
            ' follows.
            If Not IsDate(xData) Then
                Call MsgBox(xData & " não é uma data.")
                Feriado = xData
                Exit Function
            End If

            ' From here to the end of the function, runtime errors do not propagate; execution
            ' resumes at the following statement.
            On Error Resume Next
            If (Weekday(xData, vbSunday) = 1) Then
                rotulodomingo = True
            Else
                rotulodomingo = False
                Dim ehFeriado As Boolean = False
                ' Only fixed month/day pairs are tested, independent of the year. A Saturday is
                ' never flagged unless it matches one of these pairs.
                If (xData.Month = 1 And xData.Day = 1) Then ehFeriado = True
                If (xData.Month = 5 And xData.Day = 1) Then ehFeriado = True
                If (xData.Month = 6 And xData.Day = 10) Then ehFeriado = True
                ' The 24 June and 15 August entries count only when the trimmed vdados(4) matches
                ' the respective literal. The August comparison is case-insensitive through
                ' ToUpper; the June one is exact.
                If (xData.Month = 6 And xData.Day = 24) Then
                    If Trim(vdados(4)) = "Bocaina" Then ehFeriado = True
                End If

                If (xData.Month = 7 And xData.Day = 9) Then ehFeriado = True
                If (xData.Month = 8 And xData.Day = 15) Then
                    If Trim(vdados(4)).ToUpper = "JAÚ" Then ehFeriado = True
                End If

                If (xData.Month = 9 And xData.Day = 7) Then ehFeriado = True
                If (xData.Month = 10 And xData.Day = 12) Then ehFeriado = True
                If (xData.Month = 11 And xData.Day = 2) Then ehFeriado = True
                If (xData.Month = 11 And xData.Day = 15) Then ehFeriado = True
                If (Month(xData) = 12 And xData.Day = 25) Then ehFeriado = True
                If Not ehFeriado Then
                    Feriado = xData
                    Exit Function
                End If
            End If

            Dim xFeriado As String
            If rotulodomingo Then
                xFeriado = " é domingo"
            Else
                xFeriado = " é feriado"
            End If

            ' DefaultButton2 makes No the default, so pressing Enter keeps the date as it is.
            ' Example: a Sunday that the user moves is followed by a recheck of the Saturday
            ' before, which is returned unless it matches a listed pair.
            If MsgBox("Deseja alterá-la para " & DateAdd(DateInterval.Day, -1, xData) & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Information + MsgBoxStyle.DefaultButton2, xData & xFeriado) = MsgBoxResult.Yes Then
                xData = DateAdd(DateInterval.Day, -1, xData)
            Else
                Exit While
            End If

        End While

        Feriado = xData
    End Function

    Private Sub btnExLab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExLab.Click
        Dim vary As ClasseRotinasDiversas = New ClasseRotinasDiversas
        vary.ExecutarArquivo("http://www.clinicavet.example/assinantes/cl_hemog_interpretar.php")
    End Sub

    ''' <summary>
    ''' Records in vacinasaplicadas the vaccines given today. Each slot is handled only when its
    ''' last-dose date equals today's short-date text. A row is inserted only if none exists for the
    ''' same animal, date and vaccine name, so saving the form twice on the same day does not
    ''' duplicate it. One connection serves both slots and is closed before the applied-vaccine
    ''' table is reloaded.
    ''' </summary>
    Private Sub CadastraVacina()
#Region "Cadastrar"
        Dim XVACINASAPLICADAS As String
        Dim id_assinante As String = Id_do_Assinante
        Dim objClasseRotinasDiversas As ClasseRotinasDiversas = New ClasseRotinasDiversas
        Dim Data1 As String = objClasseRotinasDiversas.SanitizaCampo(DataDaUltimaVacina1TextBox.Text)
        Dim VacinaAplicada1 As String = objClasseRotinasDiversas.SanitizaCampo(UltimaVacina1ComboBox.Text)

        Dim Data2 As String = objClasseRotinasDiversas.SanitizaCampo(DataDaUltimaVacina2TextBox.Text)
        Dim VacinaAplicada2 As String = objClasseRotinasDiversas.SanitizaCampo(UltimaVacina2ComboBox.Text)

        Dim ClasseOleDb As ClasseOleDb = New ClasseOleDb
        ClasseOleDb.Abrir()

        If Data1 = Today.ToShortDateString Then

            ' The date is compared in its DataInvertida form, the same form the INSERT writes, so
            ' the lookup and the insert agree on the stored value.
            If ClasseOleDb.NumeroDeRegistros( _
                       "SELECT v.Data FROM vacinasaplicadas AS v WHERE v.Codigo_Animal = " & strCodigoAnimal & _
                       " AND v.Data = '" & _
                        objClasseRotinasDiversas.DataInvertida(CDate(Data1), False) & _
                        "' AND  v.VacinaAplicada = '" & _
                        VacinaAplicada1 & _
                        "'") = 0 Then


                Try
                    XVACINASAPLICADAS = _
                    "INSERT INTO vacinasaplicadas(id_assinante, Codigo_Animal, Data, VacinaAplicada) " & _
                    "VALUES (" & _
                    id_assinante & ", " & _
                    strCodigoAnimal & ", '" & _
                    objClasseRotinasDiversas.DataInvertida(CDate(Data1), False) & "', '" & _
                    VacinaAplicada1 & _
                    "')"

                    ClasseOleDb.ComandoSQL = XVACINASAPLICADAS
                    ClasseOleDb.CriaComandoSQL()
                    ClasseOleDb.ExecutaSQL()

                Catch ex As Exception
                    ' An insert failure is only shown. Execution continues with the financial call
                    ' and then with slot 2.
                    MsgBox(ex.ToString)

                End Try

                ' Financeiro_Referente runs only when the consultation date on the form is also
                ' today. It runs once per slot that had no existing row, even if that slot's
                ' insert failed, so two new vaccines today call it twice.
                If DataAlteracaoTextBox.Text = Today.ToShortDateString Then Call Financeiro_Referente()

            End If


        End If
        If Data2 = Today.ToShortDateString Then

            If ClasseOleDb.NumeroDeRegistros( _
                       "SELECT v.Data FROM vacinasaplicadas AS v WHERE v.Codigo_Animal = " & strCodigoAnimal & _
                       " AND v.Data = '" & _
                       objClasseRotinasDiversas.DataInvertida(CDate(Data2), False) & _
                       "' AND  v.VacinaAplicada = '" & _
                       VacinaAplicada2 & _
                       "'") = 0 Then


                Try
                    XVACINASAPLICADAS = _
                    "INSERT INTO vacinasaplicadas(id_assinante, Codigo_Animal, Data, VacinaAplicada) " & _
                    "VALUES (" & _
                    id_assinante & ", " & _
                    strCodigoAnimal & ", '" & _
                    objClasseRotinasDiversas.DataInvertida(CDate(Data2), False) & "', '" & _
                    VacinaAplicada2 & _
                    "')"
                    ClasseOleDb.ComandoSQL = XVACINASAPLICADAS
                    ClasseOleDb.CriaComandoSQL()
                    ClasseOleDb.ExecutaSQL()
                Catch ex As Exception
                    MsgBox(ex.ToString)

                End Try

                If DataAlteracaoTextBox.Text = Today.ToShortDateString Then Call Financeiro_Referente()

            End If


        End If

        ClasseOleDb.Fechar()

        ' The table is reloaded after the connection closes, so the grid shows the rows just
        ' inserted.
        CarregaTabelaVacAplic()
#End Region
    End Sub

    Private Sub FrenteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrenteToolStripMenuItem.Click

        Dim objClasseRotinasDiversas As ClasseRotinasDiversas = New ClasseRotinasDiversas
        Try
            ' Opens CartVacFrente.rtf from Arquivos\RTF under the application folder through
            ' ExecutarArquivo. A failure is reported with Err.Description rather than the
            ' exception text.
            objClasseRotinasDiversas.ExecutarArquivo(My.Application.Info.DirectoryPath & "\Arquivos\RTF\CartVacFrente.rtf")

        Catch ex As Exception
            MsgBox(Err.Description)

        End Try

    End Sub


End Class
