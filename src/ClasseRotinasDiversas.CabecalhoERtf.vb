Imports System.IO
Partial Public Class ClasseRotinasDiversas

    ''' <summary>
    ''' Trims and decodes slots 1 to 24 of vdados in place, leaving slot 0 untouched. Each call
    ''' shifts the text again, so it must run exactly once on encoded data. The slot numbers must
    ''' match those read by CarregaConfig.
    ''' </summary>
    Public Sub DecodificarConfig()

        vdados(1) = Decodifica(Trim(vdados(1)))
        vdados(2) = Decodifica(Trim(vdados(2)))
        vdados(3) = Decodifica(Trim(vdados(3)))
        vdados(4) = Decodifica(Trim(vdados(4)))
        vdados(5) = Decodifica(Trim(vdados(5)))
        vdados(6) = Decodifica(Trim(vdados(6)))
        vdados(7) = Decodifica(Trim(vdados(7)))
        vdados(8) = Decodifica(Trim(vdados(8)))
        vdados(9) = Decodifica(Trim(vdados(9)))
        vdados(10) = Decodifica(Trim(vdados(10)))
        vdados(11) = Decodifica(Trim(vdados(11)))
        vdados(12) = Decodifica(Trim(vdados(12)))
        vdados(13) = Decodifica(Trim(vdados(13)))
        vdados(14) = Decodifica(Trim(vdados(14)))
        vdados(15) = Decodifica(Trim(vdados(15)))
        vdados(16) = Decodifica(Trim(vdados(16)))
        vdados(17) = Decodifica(Trim(vdados(17)))
        vdados(18) = Decodifica(Trim(vdados(18)))
        vdados(19) = Decodifica(Trim(vdados(19)))
        vdados(20) = Decodifica(Trim(vdados(20)))
        vdados(21) = Decodifica(Trim(vdados(21)))
        vdados(22) = Decodifica(Trim(vdados(22)))
        vdados(23) = Decodifica(Trim(vdados(23)))
        vdados(24) = Decodifica(Trim(vdados(24)))
    End Sub

    ''' <summary>
    ''' Shifts every character code down by 10 using Asc and Chr, so "K" (75) becomes "A" (65).
    ''' Texto is ByRef, so a variable passed by the caller changes too. Decodifica is the exact
    ''' inverse.
    ''' </summary>
    Public Function Codifica(ByRef Texto As String) As String
        '
        ' Rotina de Criptografia
        '
        Dim letra As String
        Dim letra1 As String
        Dim i As Short
        For i = 1 To Len(Texto)
            ' All three branches replace the character at position i. A one-character text is
            ' handled by Case 1, because that case is tested before Case Len(Texto).
            Select Case i
                Case 1
                    letra = Left(Texto, 1)
                    letra1 = Chr(Asc(letra) - 10)
                    Texto = letra1 & Microsoft.VisualBasic.Right(Texto, Len(Texto) - 1)
                Case Len(Texto)
                    letra = Microsoft.VisualBasic.Right(Texto, 1)
                    letra1 = Chr(Asc(letra) - 10)
                    Texto = Left(Texto, Len(Texto) - 1) & letra1
                Case Else
                    letra = Mid(Texto, i, 1)
                    letra1 = Chr(Asc(letra) - 10)
                    Texto = Left(Texto, i - 1) & letra1 & Microsoft.VisualBasic.Right(Texto, Len(Texto) - i)
            End Select
        Next
        Return Texto
    End Function
    ''' <summary>
    ''' Adds 10 to every character code, undoing Codifica, so "A" (65) returns to "K" (75). On an
    ''' exception the message is shown and the partly shifted text is returned.
    ''' </summary>
    Public Function Decodifica(ByRef Texto As String) As String
        '
        ' Rotina de Descriptografia
        '
        Dim letra As String
        Dim letra1 As String
        Dim i As Short
        Try


            For i = 1 To Len(Texto)
                Select Case i
                    Case 1
                        letra = Left(Texto, 1)
                        letra1 = Chr(Asc(letra) + 10)
                        Texto = letra1 & Microsoft.VisualBasic.Right(Texto, Len(Texto) - 1)
                    Case Len(Texto)
                        letra = Microsoft.VisualBasic.Right(Texto, 1)
                        letra1 = Chr(Asc(letra) + 10)
                        Texto = Left(Texto, Len(Texto) - 1) & letra1
                    Case Else
                        letra = Mid(Texto, i, 1)
                        letra1 = Chr(Asc(letra) + 10)
                        Texto = Left(Texto, i - 1) & letra1 & Microsoft.VisualBasic.Right(Texto, Len(Texto) - i)
                End Select
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return Texto
    End Function


    Public Sub ConfigCabecalho()
        ' Personalizar loads vdados before the slots below are read for the prompt.
        Personalizar()
        Dim strm As StreamWriter
        Try
            ' While the CRMV in slot 9 still starts with CRMV-XX, the prompt leaves out the CRMV
            ' line. Otherwise it lists name, CRMV, city, state and clinic. Cancel in either prompt
            ' ends without touching the file.
            If vdados(9) Like "CRMV-XX*" Then
                If MsgBox("É importante que você mantenha: " & vbCrLf & vbCrLf & "o seu nome: " & vdados(1).Trim & vbCrLf & "a sua cidade: " & vdados(4) & vbCrLf & "o seu estado: " & vdados(5) & "," & vbCrLf & "o nome da clínica: " & vdados(8) & vbCrLf & vbCrLf & "Caso contrário o cabeçalho não será aceito para os impressos." & vbCrLf & vbCrLf & "Salve o arquivo com o nome " & My.Application.Info.DirectoryPath & "\Arquivos\Impressos\CABECALHO.RTF no formato Rich Text Format (RTF).", MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Personalizar Cabeçalho para Impressos") = MsgBoxResult.Cancel Then
                    Exit Sub
                End If

            ElseIf MsgBox("É importante que você mantenha: " & vbCrLf & vbCrLf & "o seu nome: " & vdados(1) & vbCrLf & "o seu crmv: " & vdados(9) & vbCrLf & "a sua cidade: " & vdados(4) & vbCrLf & "o seu estado: " & vdados(5) & "," & vbCrLf & "o nome da clínica: " & vdados(8) & vbCrLf & vbCrLf & "Caso contrário o cabeçalho não será aceito para os impressos." & vbCrLf & vbCrLf & "Salve o arquivo com o nome " & My.Application.Info.DirectoryPath & "\Arquivos\Impressos\CABECALHO.RTF no formato Rich Text Format (RTF).", MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Personalizar Cabeçalho para Impressos") = MsgBoxResult.Cancel Then
                Exit Sub
            End If

            ' A slot 15 value of D blocks editing, even though the prompt has already been shown.
            If vdados(15) = "D" Then
                MsgBox("Software demonstrativo: Função não aceita", vbOKOnly)
                Exit Sub
            End If
            ' An existing header file is opened as it is. Only when the file is missing is a
            ' default one generated, with the veterinarian lines, and then opened.
            If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\Arquivos\Impressos\Cabecalho.rtf") Then
                ExecutarArquivo(My.Application.Info.DirectoryPath & "\Arquivos\Impressos\Cabecalho.rtf")
            Else
                strm = New StreamWriter(My.Application.Info.DirectoryPath & "\Arquivos\Impressos\Cabecalho.rtf")
                strm.Write(CabecalhoRtfPadrao(True))
                strm.Close()
                ExecutarArquivo(My.Application.Info.DirectoryPath & "\Arquivos\Impressos\Cabecalho.rtf")
            End If
        Catch ex As Exception
            MsgBox(Err.Description)
        End Try
    End Sub

    Public Sub CabecalhoConferir()
        If Not CabecalhoOk(True) Then
            MsgBox("O cabeçalho dos impressos não confere com os dados do licenciado (nome, crmv, cidade, clínica) sendo inválido para os impressos.")
        Else
            MsgBox("Ok", 0, "Cabecalho")
        End If
    End Sub

    ''' <summary>
    ''' Builds the print header in an off-screen RichTextBox. Each step sets the font and alignment
    ''' at the caret, then inserts text through SelectedText. Lines therefore follow the order
    ''' written here, and each new line starts with a carriage return.
    ''' </summary>
    Public Function CabecalhoRtfPadrao(ByVal Vet As Boolean, Optional ByVal Logotipo As Boolean = False, Optional ByVal Juntar As Boolean = False) As String
        Dim msg As String = ""
        Dim rtfCab As New RichTextBox
        ' The logo is placed on the system clipboard and pasted, which replaces whatever the
        ' clipboard held. A missing or unreadable logo file is ignored and the header is built
        ' without it.
        If Logotipo Then
            rtfCab.SelectionAlignment = HorizontalAlignment.Center
            Try
                Using i As System.Drawing.Image = System.Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "\ARQUIVOS\BMP\LOGOTIPO.BMP")
                    System.Windows.Forms.Clipboard.SetImage(i)
                    rtfCab.Paste()
                End Using
                rtfCab.SelectedText = msg & vbCr
            Catch ex As Exception
            End Try
        End If
        rtfCab.SelectionAlignment = HorizontalAlignment.Center
        rtfCab.SelectionFont = New System.Drawing.Font("Courier New", 14, FontStyle.Bold)
        msg = vdados(8)
        If msg.Length > 0 Then
            rtfCab.SelectedText = vbCr & msg
        End If
        If Vet Then
            rtfCab.SelectionFont = New System.Drawing.Font("Courier New", 14, FontStyle.Bold)
            msg = vdados(1)
            rtfCab.SelectedText = vbCr & msg
            rtfCab.SelectionFont = New System.Drawing.Font("Courier New", 8, FontStyle.Bold)
            msg = vdados(9)
            rtfCab.SelectedText = vbCr & msg
            If vdados(13).Length > 0 Then
                msg = vdados(13)
                rtfCab.SelectionFont = New System.Drawing.Font("Courier New", 14, FontStyle.Bold)
                rtfCab.SelectedText = vbCr & msg
                msg = vdados(14)
                rtfCab.SelectionFont = New System.Drawing.Font("Courier New", 8, FontStyle.Bold)
                rtfCab.SelectedText = vbCr & msg
            End If
            If vdados(17).Length > 0 Then
                msg = vdados(17)
                rtfCab.SelectionFont = New System.Drawing.Font("Courier New", 14, FontStyle.Bold)
                rtfCab.SelectedText = vbCr & msg
                msg = vdados(18)
                rtfCab.SelectionFont = New System.Drawing.Font("Courier New", 8, FontStyle.Bold)
                rtfCab.SelectedText = vbCr & msg
            End If
        End If
        ' A rule of 50 underscores from Replicar separates the names from the optional notice in
        ' slot 16 and from the address.
        msg = Replicar(50, "_")
        rtfCab.SelectionFont = New System.Drawing.Font("Courier New", 8, FontStyle.Bold)
        rtfCab.SelectedText = vbCr & msg
        If vdados(16).Length > 0 Then
            msg = vdados(16)
            rtfCab.SelectionFont = New System.Drawing.Font("Courier New", 8, FontStyle.Bold)
            rtfCab.SelectedText = vbCr & msg
        End If
        ' The address line holds street, district, city-UF and postal code from slots 2 to 6. The
        ' phone is appended only when slot 7 is not blank.
        If Len(Trim(vdados(7))) > 0 Then
            msg = vdados(2) & " " & vdados(3) & " " & vdados(4) & "-" & vdados(5) & " " & vdados(6) & " Fone:" & vdados(7)
        Else
            msg = vdados(2) & " " & vdados(3) & " " & vdados(4) & "-" & vdados(5) & " " & vdados(6)
        End If
        rtfCab.SelectionAlignment = HorizontalAlignment.Center
        rtfCab.SelectionFont = New System.Drawing.Font("Courier New", 8, FontStyle.Bold)
        rtfCab.SelectedText = vbCr & msg
        msg = " "
        rtfCab.SelectionAlignment = HorizontalAlignment.Center
        rtfCab.SelectionFont = New System.Drawing.Font("Courier New", 8, FontStyle.Bold)
        rtfCab.SelectedText = vbCr & msg
        ' Selecting everything and reading SelectedRtf returns the whole document with its
        ' formatting.
        rtfCab.SelectAll()
        Dim st As String = rtfCab.SelectedRtf
        If Juntar Then
            ' Juntar cuts the last three characters off the RTF text.
            st = Mid(st, 1, st.Length - 3)
        End If
        Return st
    End Function

    ''' <summary>
    ''' Wraps plain text in RTF set in Courier New 10 by inserting it into a new RichTextBox. If
    ''' that throws, the input is returned unchanged.
    ''' </summary>
    Public Function TransformaRtf2(ByVal texto As String) As String
        Dim rtf As New RichTextBox
        Try


            rtf.Clear()
            rtf.SelectionFont = New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
            rtf.SelectedText = texto
            texto = rtf.Rtf


        Catch ex As Exception

        End Try
        Return texto
    End Function

    Public Function LeLinhas(ByVal texto) As String()
        Dim cont As Integer
        Dim result(100) As String
        cont = 1
        Dim letra As String
        For f = 1 To texto.Length

            letra = Mid(texto, f, 1)
            If letra = Chr(10) Then
                If f > 1 AndAlso Mid(texto, f - 1, 1) = Chr(13) Then
                    MsgBox(Mid(texto, cont, f - cont - 1))
                    cont = f
                End If
            End If

        Next

        Return result
    End Function

    ''' <summary>
    ''' Converts plain text to RTF body text in place. Accented letters become \'hh escapes, such as
    ''' "é" to "\'e9", the pipe becomes a backslash, and each CRLF becomes "\par ". Texto is ByRef,
    ''' so the caller's variable changes.
    ''' </summary>
    Public Function TransformaRtf(ByRef Texto As String) As String
        Dim i As Integer
        Dim j As Integer                                                  ' contador de caracteres da str
        Dim arrayCarac(25) As String
        Dim posicao As Integer
        Dim arrayTrocados(25) As String
        Dim car As String
        arrayCarac = New String(24) {"à", "À", "á", "Á", "ã", "Ã", "â", "Â", "é", "É", "í", "Í", "ó", "Ó", "ô", "Ô", "ú", "Ú", "ç", "Ç", "õ", "Õ", "Ê", "ê", "|"}
        arrayTrocados = New String(24) {"\'e0", "\'c0", "\'e1", "\'c1", "\'e3", "\'c3", "\'e2", "\'c2", "\'e9", "\'c9", "\'ed", "\'cd", "\'f3", "\'d3", "\'f4", "\'d4", "\'fa", "\'da", "\'e7", "\'c7", "\'f5", "\'d5", "\'ca", "\'ea", "\"}
        j = 1
        posicao = 1
        ' The pipe is the last entry, so text can carry RTF control words written with | in place
        ' of the backslash.
        For i = 0 To 24
            ' Each pass replaces the first occurrence until none remains. The loop ends because no
            ' escape contains the character it replaces.
            Do While posicao > 0
                posicao = InStr(1, Texto, arrayCarac(i), CompareMethod.Binary)
                j = j + 1
                If posicao > 0 Then
                    Select Case posicao
                        Case 1
                            Texto = arrayTrocados(i) & Microsoft.VisualBasic.Right(Texto, Len(Texto) - 1)
                        Case Len(Texto)
                            Texto = Left(Texto, Len(Texto) - 1) & arrayTrocados(i)

                        Case Else
                            Texto = Left(Texto, posicao - 1) & arrayTrocados(i) & Microsoft.VisualBasic.Right(Texto, Len(Texto) - posicao)
                    End Select
                Else
                    Exit Do
                End If
            Loop

            posicao = 1
        Next
        i = 1
        ' Example: "a" CR LF "b" meets the LF at i = 3 with a CR before it and becomes "a\par b".
        ' The index then moves past the start of the inserted text.
        Do While i <= Texto.Length
            car = Mid(Texto, i, 1)
            If car = vbLf Then
                If i > 1 AndAlso Mid(Texto, i - 1, 1) = vbCr Then
                    Texto = Mid(Texto, 1, i - 2) & "\par " & Mid(Texto, i + 1, Texto.Length - i)
                    i = i + 1

                End If
            End If
            i = i + 1
        Loop
        Return Texto
    End Function

    ''' <summary>
    ''' Replaces accented letters with HTML named entities, such as "ç" to "&amp;ccedil;", and each
    ''' CR with "&lt;p&gt;". Line feeds are left as they are. Texto is ByRef, so the caller's
    ''' variable changes too.
    ''' </summary>
    Public Function TransformaHtml(ByRef Texto As String) As String
        Dim i As Integer
        Dim arrayCarac(24) As String
        Dim arrayTrocados(24) As String
        arrayCarac = New String(23) {"á", "Á", "à", "À", "ã", "Ã", "â", "Â", "é", "É", "ê", "Ê", "í", "Í", "ó", "Ó", "ô", "Ô", "õ", "Õ", "ú", "Ú", "ç", "Ç"}
        arrayTrocados = New String(23) {"&aacute;", "&Aacute;", "&agrave;", "&Agrave;", "&atilde;", "&Atilde;", "&acirc;", "&Acirc;", "&eacute;", "&Eacute;", "&ecirc;", "&Ecirc;", "&iacute;", "&Iacute;", "&oacute;", "&Oacute;", "&ocirc;", "&Ocirc;", "&otilde;", "&Otilde;", "&uacute;", "&Uacute;", "&ccedil;", "&Ccedil;"}
        For i = 0 To arrayCarac.Length - 1
            Texto = Replace(Texto, arrayCarac(i), arrayTrocados(i))
        Next
        Texto = Replace(Texto, vbCr, "<p>")
        Return Texto
    End Function
    Public Function DonoEVet() As Boolean
        ' True when the veterinarian name in slot 1 equals the owner in slot 22 after trimming.
        ' These are the same slots CarregaConfig maps to Vet1 and Proprietario.
        Return IIf(Trim(vdados(1)) = Trim(vdados(22)), True, False)
    End Function
    Public Function CabecalhoEvveNex() As Boolean
        Dim nome As String = ""
        Try

            ' Reads the header file with the system default encoding. A missing or unreadable file
            ' leaves the text empty, so the search below returns False.
            Dim strAsUTF8Encoded As New System.IO.StreamReader(My.Application.Info.DirectoryPath & "\Arquivos\Impressos\cabecalho.rtf", System.Text.Encoding.Default)
            nome = strAsUTF8Encoded.ReadToEnd()
            strAsUTF8Encoded.Close()
        Catch ex As Exception
        End Try
        If InStr(1, nome, "Marcadorexemplo") > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' True quando o cabeçalho dos impressos (Arquivos\Impressos\cabecalho.rtf) foi configurado de antemão
    ''' para este assinante: o arquivo traz a marca FpcInfo.
    ''' </summary>
    Public Function CabecalhoFpcInfo() As Boolean
        Dim nome As String = ""
        Try
            ' A missing or unreadable file leaves nome empty, so the marker search below returns
            ' False.
            Dim strAsUTF8Encoded As New System.IO.StreamReader(My.Application.Info.DirectoryPath & "\Arquivos\Impressos\cabecalho.rtf", System.Text.Encoding.Default)
            nome = strAsUTF8Encoded.ReadToEnd()
            strAsUTF8Encoded.Close()
        Catch ex As Exception
        End Try
        Return InStr(1, nome, "FpcInfo") > 0
    End Function
End Class
