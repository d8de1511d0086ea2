Partial Public Class ClasseRotinasDiversas
#Region "Rotinas para bloqueio e desbloqueio de campos em formularios"
    ''' <summary>
    ''' The control is late-bound, so ReadOnly is tried first and keeps text boxes selectable. If
    ''' the control type has no ReadOnly member, that call throws and the catch disables the control
    ''' instead.
    ''' </summary>
    Public Sub BloquearCampo(ByVal Controle As Object)
        Try
            Controle.ReadOnly = True
        Catch ex As Exception
            Controle.Enabled = False
        End Try
    End Sub
    ''' <summary>
    ''' Enabled is set before ReadOnly. A control without a ReadOnly member is therefore already
    ''' enabled when the second assignment throws, and the catch only repeats the enable.
    ''' </summary>
    Public Sub DesbloquearCampo(ByVal Controle As Object)
        Try
            Controle.Enabled = True
            Controle.ReadOnly = False
        Catch ex As Exception
            Controle.Enabled = True
        End Try
    End Sub
#End Region
#Region "Rotina para inverter o padrão de localização da data"
    ''' <summary>
    ''' Builds a year-first string from the separate day, month and year parts, so the regional
    ''' short-date format doesn't matter. Example: 5 March 2024 gives "2024-03-05" with traco True
    ''' and "20240305" with traco False.
    ''' </summary>
    Public Function DataInvertida(ByVal Data As DateTime, Optional ByVal traco As Boolean = True) As String
        ' Seeded with the regional short date, which is returned unchanged if building the parts
        ' fails.
        Dim strData As String = Data.ToShortDateString
        Try
            With Data
                Dim D As String = .Day.ToString
                If Len(D) = 1 Then D = "0" & D
                Dim M As String = .Month.ToString
                If Len(M) = 1 Then M = "0" & M
                Dim A As String = .Year.ToString
                ' Only years written with exactly two digits (10 to 99) get the "20" prefix, so a
                ' year from a DateTime normally passes through as is.
                If Len(A) = 2 Then A = "20" & A
                strData = IIf(traco, A & "-" & M & "-" & D, A & M & D)
            End With
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' Without separators the result is cut to eight characters. This trims anything longer,
        ' such as the regional fallback string.
        If strData.Length > 8 And traco = False Then strData = Mid(strData, 1, 8)
        Return strData
    End Function
    ''' <summary>
    ''' Turns the "yyyyMMdd" form that DataInvertida produces with traco False into "dd/MM/yyyy".
    ''' Example: "20240305" gives Dia "05", Mes "03", Ano "2024", so "05/03/2024". Input with a
    ''' slash at position 3 comes back unchanged. So does input too short for the substrings.
    ''' </summary>
    Public Function DesinverteData(ByVal strData As String)
        Dim Dia As String, Mes As String, Ano As String
        DesinverteData = strData
        Try
            If Not Mid(strData, 3, 1) = "/" Then
                Try
                    ' Holds the trimmed input as the value returned if any Substring below throws.
                    DesinverteData = strData.Trim
                    Dia = strData.Substring(6, 2)
                    Mes = strData.Substring(4, 2)
                    Ano = strData.Substring(0, 4)
                    DesinverteData = Dia & "/" & Mes & "/" & Ano
                Catch ex As Exception
                    'será retornada a variável de retorno de mesmo valor
                End Try
            End If
        Catch ex As Exception
        End Try
    End Function
#End Region
#Region "Rotina para replicar um caractere n vezes"
    ''' <summary>
    ''' Appends Str NumRep times, so zero or a negative count yields an empty string. A
    ''' multi-character Str repeats whole: Replicar(3, "ab") gives "ababab".
    ''' </summary>
    Public Function Replicar(ByVal NumRep As Integer, ByVal Str As String) As String
        Dim I As Integer
        Dim S As New System.Text.StringBuilder
        For I = 1 To NumRep
            S.Append(Str)
        Next
        Return S.ToString
    End Function
    ''' <summary>
    ''' Fits Texto into Tamanho characters, assuming a single-character Caractere. Longer text is
    ''' cut from the left end. For shorter text, the first letter of Posicao picks the layout, in
    ''' any case: E keeps the text left and pads on the right, D pads on the left, and C splits the
    ''' padding.
    ''' </summary>
    Public Function TamanhoFixo(ByVal Texto As String, ByVal Caractere As String, ByVal Tamanho As Integer, ByVal Posicao As String) As String
        Dim nTamEsquerda As Integer, nTamDireita As Integer
        ' Empty text becomes a single space, so padding is computed from a length of one.
        If Texto = "" Then Texto = " "
        ' Default result is Tamanho spaces. It is returned when Posicao starts with none of E, D
        ' or C.
        TamanhoFixo = Replicar(Tamanho, " ")
        Try
            If Texto.Length > Tamanho Then
                TamanhoFixo = Left(Texto, Tamanho)
            Else
                Select Case Mid(Posicao, 1, 1).ToUpper
                    Case "E"
                        TamanhoFixo = Texto & Replicar(Tamanho - Texto.Length, Caractere)
                    Case "D"
                        TamanhoFixo = Replicar(Tamanho - Texto.Length, Caractere) & Texto
                    Case "C"
                        ' The left side gets the rounded-down half of the padding and the right
                        ' side gets the rest. Example: Texto "abc", Tamanho 8, Caractere "x" gives
                        ' padding 5, left 2, right 3, so "xxabcxxx".
                        nTamEsquerda = Int((Tamanho - Texto.Length) / 2)
                        nTamDireita = Tamanho - Texto.Length - nTamEsquerda
                        TamanhoFixo = Replicar(nTamEsquerda, Caractere) & Texto & Replicar(nTamDireita, Caractere)
                End Select
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, , "TamanhoFixo")
        End Try
    End Function
#End Region
#Region "Rotina para verificar se o endereço de e-mail digitado é válido"
    Public Function TemEmail(ByRef email As String) As Boolean
        TemEmail = False
        If Len(Trim(email)) > 4 Then
            If InStr(1, Trim(email), "@") > 0 Then
                TemEmail = True
            End If
        End If
    End Function
#End Region
#Region "Rotina para executar um arquivo"
    ''' <summary>
    ''' Hands the path to the operating system shell, so a document opens in its associated program.
    ''' Any failure is reported as "already open", with Err.Description reflecting the caught
    ''' exception.
    ''' </summary>
    Public Sub ExecutarArquivo(ByRef Arquivo As String)
        Try
            System.Diagnostics.Process.Start(Arquivo)
        Catch ex As Exception
            MsgBox("Arquivo já aberto" & vbCrLf & Err.Description)
        End Try
    End Sub
#End Region
#Region "Cores de entrada e saída de campos em formulários"
    ''' <summary>
    ''' Highlights a field on entry: yellow when Tag is 0, aqua otherwise. Anything that is not a
    ''' TextBox is cast to MaskedTextBox, so other control types throw here. Tag 1 also marks
    ''' required fields for ChecarObrigatorio.
    ''' </summary>
    Public Sub CorEntrada(ByVal Sender As Object)
        Dim Controle
        If TypeOf Sender Is TextBox Then
            Controle = CType(Sender, TextBox)
        Else
            Controle = CType(Sender, MaskedTextBox)
        End If
        If Controle.Tag = 0 Then
            Controle.BackColor = Color.Yellow
        Else
            Controle.BackColor = Color.Aqua
        End If
    End Sub
    ''' <summary>
    ''' Uses the same cast rule as CorEntrada. The last assignment leaves every field white,
    ''' whatever its Tag.
    ''' </summary>
    Public Sub CorSaida(ByVal sender As Object)
        Dim Controle
        If TypeOf sender Is TextBox Then
            Controle = CType(sender, TextBox)
        Else
            Controle = CType(sender, MaskedTextBox)
        End If
        If Controle.Tag = 0 Then
            Controle.BackColor = Color.Yellow
        End If
        Controle.BackColor = Color.White
    End Sub
#End Region
#Region "chega campo obrigatório em panel n=0"
    ''' <summary>
    ''' Checks only fields whose Tag is 1. A field counts as empty when its trimmed text is blank or
    ''' equals one of the literal strings that an unfilled MaskedTextBox shows for these masks. On
    ''' failure it warns, moves focus to the field and returns False.
    ''' </summary>
    Public Function ChecarObrigatorio(ByVal Objeto As Object) As Boolean
        Dim strValor As String = Objeto.Text.ToString
        Dim bolStatus As Boolean = True
        If Objeto.Tag = 1 Then
            If Trim(strValor) = "" Or strValor = "   .   .   -  " Or strValor = "  .   .   /   -  " Or _
                strValor = "   .   .   .   " Or strValor = "     -   " Then
                MsgBox("É obrigatório o preenchimento desse campo!", MsgBoxStyle.Exclamation)
                bolStatus = False
                Objeto.Focus()
            End If
        End If
        Return bolStatus
    End Function
#End Region
#Region "Personalizar o programa utilizado nfunção do sistema"
    ''' <summary>
    ''' Fills vdados slots 1 to 24 from the subscriber row, then classifies rights from slot 15: T
    ''' is total, P is partial, anything else is demo. A partial subscription is valid for 60 days
    ''' from data_assinatura. An unparsable date or a later day makes Demonstrativo overwrite the
    ''' data with placeholders. The routine does nothing when already in demo.
    ''' </summary>
    Public Sub Personalizar()
        If EDemo() Then Exit Sub
        Dim db As New ClasseOleDb
        Dim strSql As String, strAssinante As String
        db.Abrir()
        ' The subscriber id is concatenated directly into the SQL text.
        strSql = "SELECT * FROM assinantes WHERE id_assinante = " & Id_do_Assinante.ToString
        db.AtivaRdrRegistro(strSql)
        Try
            ' The result of Read is not checked. With no row, the first field access throws and
            ' the catch switches to demonstration data.
            db.rdrRegistro.Read()
            vdados(1) = db.rdrRegistro("vet1").ToString
            vdados(2) = db.rdrRegistro("endereco").ToString
            vdados(3) = db.rdrRegistro("bairro").ToString
            vdados(4) = db.rdrRegistro("cidade").ToString
            vdados(5) = db.rdrRegistro("estado").ToString
            vdados(6) = Replace(db.rdrRegistro("cep").ToString, ",", ".")
            vdados(7) = db.rdrRegistro("fone").ToString
            vdados(8) = db.rdrRegistro("clinica").ToString
            vdados(9) = db.rdrRegistro("crmv1").ToString
            vdados(10) = Replace(db.rdrRegistro("cpf").ToString, ",", ".")
            vdados(11) = Replace(db.rdrRegistro("cnpj").ToString, ",", ".")
            vdados(12) = db.rdrRegistro("id_cidade").ToString
            vdados(13) = db.rdrRegistro("vet2").ToString
            vdados(14) = db.rdrRegistro("crmv2").ToString
            vdados(15) = db.rdrRegistro("direitos").ToString
            vdados(16) = db.rdrRegistro("aviso").ToString
            vdados(17) = db.rdrRegistro("vet3").ToString
            vdados(18) = db.rdrRegistro("crmv3").ToString
            ' Slot 19 is cleared here. Demonstrativo is the only routine shown that fills it, with
            ' an editor path.
            vdados(19) = ""
            vdados(20) = db.rdrRegistro("data_assinatura").ToString
            vdados(21) = db.rdrRegistro("senha").ToString
            vdados(22) = db.rdrRegistro("Proprietario").ToString
            vdados(23) = db.rdrRegistro("gmail_email").ToString
            vdados(24) = db.rdrRegistro("gmail_senha").ToString
            db.Fechar()
        Catch ex As Exception
            MsgBox(ex.ToString, , "Rotina Personalizar")
            Demonstrativo()
        End Try
        ' Slot 15 holds the rights letter and is upper-cased, so lowercase letters count too.
        strAssinante = UCase(vdados(15))
        If strAssinante = "T" Then
            strAssinante = "Total"
        Else
            If strAssinante = "P" Then
                strAssinante = "Parcial"
            Else
                strAssinante = "DEMO"
            End If
        End If
        If strAssinante = "Parcial" Then
            If Not IsDate(Trim(vdados(20))) Then
                MsgBox("Liberado como demonstrativo", , "Data da assinatura Corrompida")
                Demonstrativo()
                Exit Sub
            End If
            ' Counts the days elapsed from the subscription date to today. A future date gives a
            ' negative count and falls to Case Else.
            Dim intDiasAteVencimento As Long = DateDiff(DateInterval.Day, CDate(Trim(vdados(20))), Today)
            Select Case intDiasAteVencimento
                Case 0 To 60
                    ' Remaining days equal the subscription date plus 60, minus today. Example:
                    ' signed 10 days ago gives an elapsed count of 10, which shows 50 days left.
                    MsgBox("Expira em " & DateDiff(DateInterval.Day, Today, Date.FromOADate(CDate(vdados(20)).ToOADate + 60)) & " dias.", MsgBoxStyle.Information, "Ralsanex - Direito Provisório de Uso")
                Case Else
                    MsgBox("A data de vencimento expirou", , "Assinatura")
                    Demonstrativo()
            End Select
        End If
    End Sub
#End Region
#Region "Salvar configuração da impressão no arquivo"
    ''' <summary>
    ''' Overwrites dadosp.cfg in the application folder with slots 1 to 22, one per line, in the
    ''' system default encoding. The line order is the file format, so whatever reads the file must
    ''' follow it. Slots 23 and 24 are not written.
    ''' </summary>
    Public Sub SalvarConfig()
        Dim Dados_do_Assinante As New IO.StreamWriter((My.Application.Info.DirectoryPath & "\dadosp.cfg"), False, System.Text.Encoding.Default)
        Dados_do_Assinante.WriteLine(vdados(1))  'vsVet 1
        Dados_do_Assinante.WriteLine(vdados(2))  'vsEndereco 
        Dados_do_Assinante.WriteLine(vdados(3))  'vsBairro    
        Dados_do_Assinante.WriteLine(vdados(4))  'vsCidade    
        Dados_do_Assinante.WriteLine(vdados(5))  'vsUF        
        Dados_do_Assinante.WriteLine(vdados(6))  'vsCEP       
        Dados_do_Assinante.WriteLine(vdados(7))  'vsFone1     
        Dados_do_Assinante.WriteLine(vdados(8))  'vsClinica   
        Dados_do_Assinante.WriteLine(vdados(9))  'vsCRMV1     	
        Dados_do_Assinante.WriteLine(vdados(10))  'vsCPF       
        Dados_do_Assinante.WriteLine(vdados(11))  'vsCNPJ      
        Dados_do_Assinante.WriteLine(vdados(12))  'vsId        	
        Dados_do_Assinante.WriteLine(vdados(13))  'vsVet 2      
        Dados_do_Assinante.WriteLine(vdados(14))  'vcCRMV2
        Dados_do_Assinante.WriteLine(vdados(15))  'Direitos do usuário
        Dados_do_Assinante.WriteLine(vdados(16))  'Aviso	
        Dados_do_Assinante.WriteLine(vdados(17))  'Vet 3
        Dados_do_Assinante.WriteLine(vdados(18))  'CRMV 3
        Dados_do_Assinante.WriteLine(vdados(19))     'external_editor
        Dados_do_Assinante.WriteLine(vdados(20))     'data de assinatura
        Dados_do_Assinante.WriteLine(vdados(21))     'senha de acesso
        Dados_do_Assinante.WriteLine(vdados(22))     'proprietário
        Dados_do_Assinante.Close()
    End Sub
#End Region
#Region "Testar se usuário é demo para impedir alterações"
    ''' <summary>
    ''' Returns True only for exactly "D" in slot 15. After CodificarConfig the slot holds
    ''' Codifica's output instead of the plain letter.
    ''' </summary>
    Public Function EDemo() As Boolean
        Return IIf(vdados(15) = "D", True, False)
    End Function
    ''' <summary>
    ''' Replaces the subscriber data with placeholders and sets slot 15 to "D", so EDemo returns
    ''' True afterwards. Slots 20 and 21 keep their previous values. It also resets the current
    ''' user's name, access level and code.
    ''' </summary>
    Public Sub Demonstrativo()
        vdados(1) = "1º Veterinário"
        vdados(2) = "Endereço"
        vdados(3) = "Bairro"
        vdados(4) = "Cidade"
        vdados(5) = "UF"
        vdados(6) = "11.111-111"
        vdados(7) = "(111 ) 111-1111"
        vdados(8) = "NOME DA CLINICA"
        vdados(9) = "CRMV-UF 11111"
        vdados(10) = "000.000.000-00"
        vdados(11) = ""
        vdados(12) = ""
        vdados(13) = "2º Veterinário"
        vdados(14) = "CRMV-UF 22222"
        vdados(15) = "D"
        vdados(16) = "Consultas - vacinas - Cirurgias - Banho - Tosa"
        vdados(17) = "3º Veterinário"
        vdados(18) = "CRMV-UF 33333"
        ' The editor path is built from the PROGRAMFILES environment variable.
        vdados(19) = Environ("PROGRAMFILES") & "\Acessórios\WORDPAD.EXE"
        vdados(22) = "PROPRIETÁRIO"
        vdados(23) = ""
        vdados(24) = ""
        strUsuarioNome = "Nome do usuário"
        strUsuarioNivelAcesso = 5
        strusuariosenha = "xpto1234"
        strUsuarioCodigo = 0
    End Sub
#End Region
#Region "Codifica variáveis da impressão do arquivo de configuração"
    ''' <summary>
    ''' Replaces each of slots 1 to 24 in place with Codifica's output, trimming all but slot 1
    ''' first. A second call encodes the already encoded values again. SalvarConfig writes only up
    ''' to slot 22.
    ''' </summary>
    Public Sub CodificarConfig()
        vdados(1) = Codifica(vdados(1))
        vdados(2) = Codifica(Trim(vdados(2)))
        vdados(3) = Codifica(Trim(vdados(3)))                            'Bairro 
        vdados(4) = Codifica(Trim(vdados(4)))                            'Cidade
        vdados(5) = Codifica(Trim(vdados(5)))                             'UF do Vet 1
        vdados(6) = Codifica(Trim(vdados(6)))                             'CEP
        vdados(7) = Codifica(Trim(vdados(7)))                             'telefone
        vdados(8) = Codifica(Trim(vdados(8)))                            'empresa
        vdados(9) = Codifica(Trim(vdados(9)))                       'crmv
        vdados(10) = Codifica(Trim(vdados(10)))                          'CPF do Vet 1
        vdados(11) = Codifica(Trim(vdados(11)))                           'CNPJ do Vet 1
        vdados(12) = Codifica(Trim(vdados(12)))                          'id_cidade
        vdados(13) = Codifica(Trim(vdados(13)))                        'get_vetname2
        vdados(14) = Codifica(Trim(vdados(14)))                          'get_crmv2
        vdados(15) = Codifica(Trim(vdados(15)))                          'verifica o Tipo de usuário -> "P" ou "T"
        vdados(16) = Codifica(Trim(vdados(16)))                          'Texto do Aviso
        vdados(17) = Codifica(Trim(vdados(17)))                        'get_vetname3
        vdados(18) = Codifica(Trim(vdados(18)))                          'get_crmv3
        vdados(19) = Codifica(Trim(vdados(19)))                          'editor externo
        vdados(20) = Codifica(Trim(vdados(20)))                          'Data da assinatura
        vdados(21) = Codifica(Trim(vdados(21)))                          'Senha de acesso
        vdados(22) = Codifica(Trim(vdados(22)))                          'proprietário
        vdados(23) = Codifica(Trim(vdados(23)))              'email de acesso ao gmail
        vdados(24) = Codifica(Trim(vdados(24)))              'senha de acesso ao gmail
    End Sub
#End Region
End Class
