Imports System.Net.Mail

''' <summary>
''' Mensagem de e-mail para "para", enviada pela conta do assinante (gmail_email / gmail_senha),
''' como o aviso de vacinas do cadastro de animais: porta 587, SSL, servidor smtp.&lt;domínio&gt;.
''' O segundo parâmetro é o assunto inicial.
''' </summary>
Public Class FormGmail

    ''' <summary>
    ''' The second argument fills the subject, and both fields stay editable before sending.
    ''' </summary>
    Public Sub New(ByVal para As String, ByVal x As String)
        InitializeComponent()
        txtPara.Text = para
        txtAssunto.Text = x
    End Sub

    Private Sub btnEnviar_Click(sender As Object, e As EventArgs) Handles btnEnviar.Click
        Dim rotinas As New ClasseRotinasDiversas
        ' The sender address, password and clinic name come from the subscriber's configuration.
        Dim dados As ClasseRotinasDiversas.DadosConfig = rotinas.CarregaConfig

        If txtPara.Text.Length = 0 Then
            MsgBox("O campo Para está vazio", MsgBoxStyle.Exclamation, "Preencha o campo Para")
            Exit Sub
        End If
        ' The address and password must both be present before any connection is tried.
        If dados.Gmail.Length = 0 Or dados.SenhaGmail.Length = 0 Then
            MsgBox("Você ainda não cadastrou sua senha do Gmail")
            Exit Sub
        End If

        Dim mySmtpClient As New SmtpClient()
        mySmtpClient.Credentials = New System.Net.NetworkCredential(dados.Gmail, dados.SenhaGmail)
        mySmtpClient.Port = 587
        ' The host is built from the sender address: the part after the first @ gets the smtp.
        ' prefix, so the domain gmail.com gives smtp.gmail.com.
        mySmtpClient.Host = "smtp." & Mid(dados.Gmail, InStr(1, dados.Gmail, "@") + 1)
        mySmtpClient.EnableSsl = True

        Try
            Dim myMail As New MailMessage()
            myMail.From = New MailAddress(dados.Gmail, dados.NomeDaClinica, System.Text.Encoding.UTF8)
            ' Para is split on commas and each part is trimmed, so several recipients can be
            ' entered. An invalid address throws inside the Try and shows the checklist message.
            For Each Destinatario As String In txtPara.Text.Split(",")
                myMail.To.Add(Destinatario.Trim)
            Next
            myMail.Subject = txtAssunto.Text
            myMail.Body = txtMensagem.Text
            mySmtpClient.Send(myMail)
            MsgBox("E-mail enviado com sucesso")
            ' The window closes only after Send returns without an exception.
            Me.Close()
        Catch exc As Exception
            MsgBox("Verifique: " _
            & vbCrLf & "a) Conexão com a internet" _
            & vbCrLf & "b) Se o seu email do Gmail está correto" _
            & vbCrLf & "c) Se a sua senha do Gmail está correta" _
            & vbCrLf & "d) Se há bloqueio do Gmail para utilização de aplicativos menos seguros", _
            MsgBoxStyle.Exclamation, "Erro ao enviar e-mail")
        End Try
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub
End Class
