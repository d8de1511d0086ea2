' Checks that a stored RTF header file still contains values from the vdados array, centres text
' for Courier printing, capitalises words, wraps text to a page width, and writes a currency value
' out in upper-case Portuguese words. Extenso formats the value into a fixed 13-character layout
' and then passes character positions to Centavo, Unidade and Dezena (and to Bilhao, Milhao,
' Milhar and Centena) to spell each part. CabecalhoOk reads the header file from the application
' folder and compares it with vdados. The other helpers work only on their arguments.
Imports System.IO
Imports MySql.Data.MySqlClient
Imports System.Text
Partial Public Class ClasseRotinasDiversas

    ''' <summary>
    ''' Returns True at once when CabecalhoFpcInfo succeeds. Otherwise the header file must exist
    ''' and be readable, and it must contain every fragment of vdados(8), vdados(1) and vdados(4)
    ''' plus the literal text of vdados(9) and vdados(5). The first missing value returns False.
    ''' When Relatorio is True, each search and each miss is shown in a message box, which makes the
    ''' call interactive.
    ''' </summary>
    Function CabecalhoOk(ByRef Relatorio As Boolean) As Boolean
        Dim ValorIndexado, mult, i, k As Integer
        Dim f1 As StreamReader
        Dim cabecalho As String

        If CabecalhoFpcInfo() Then
            Return True
        End If
        If Not File.Exists(My.Application.Info.DirectoryPath & "\Arquivos\Impressos\cabecalho.rtf") Then
            Return False
        End If
        ' The whole file is read into one string, and the searches below are plain substring
        ' matches against its raw RTF source, control words included.
        f1 = New StreamReader(My.Application.Info.DirectoryPath & "\Arquivos\Impressos\cabecalho.rtf", System.Text.Encoding.Default)
        cabecalho = ""
        ' A read failure returns False, the same as a missing file.
        Try
            cabecalho = f1.ReadToEnd                 'Lê o arquivo
            f1.Close()
        Catch ex As Exception
            ex.ToString()
            Return False
        End Try
        Dim vEstab As String
        vEstab = TransformaRtf(vdados(8))
        Dim vEspeciais() As String
        ' Each of these 24 RTF escape sequences is replaced by the marker character ¨ before
        ' splitting. Comparisons then use only the runs of text between them and do not depend on
        ' how the header escapes those characters.
        vEspeciais = {"\'e0", "\'c0", "\'e1", "\'c1", "\'e3", "\'c3", "\'e2", "\'c2",
                      "\'e9", "\'c9", "\'ed", "\'cd", "\'f3", "\'d3", "\'f4", "\'d4",
                      "\'fa", "\'da", "\'e7", "\'c7", "\'f5", "\'d5", "\'ca", "\'ea"}
        Dim vdInfo() As String
        ' Fragments of the current value go in indexes 0 to 50, and the array is reused for all
        ' three values.
        ReDim vdInfo(50)
        ' The three values are checked in the order vdados(8), vdados(1), vdados(4), each after
        ' TransformaRtf.
        For i = 1 To 3
            Select Case i
                Case 1
                    vEstab = TransformaRtf(vdados(8))
                Case 2
                    vEstab = TransformaRtf(vdados(1))
                Case 3
                    vEstab = TransformaRtf(vdados(4))
            End Select
            If Relatorio Then
                MsgBox("Pesquisando: " & vEstab, , "Conferindo")
            End If
            'Troca os caracteres especiais
            For k = 0 To 23
                ' Binary comparison keeps the replacement case-sensitive, so each sequence matches
                ' exactly as listed.
                vEstab = Replace(vEstab, vEspeciais(k), "¨", , , CompareMethod.Binary)
            Next k
            Dim primeiro, ultimo As Integer
            ultimo = 0                                 'Inicializa indexador
            primeiro = 0
            primeiro = InStr(1, vEstab, "¨")
            ' Example: "AB¨CD¨E" gives primeiro 3 and vdInfo(0) "AB". The loop then restarts from
            ' position 1, so "AB" is stored again at index 1, "CD" at 2 and the tail "E" at 3,
            ' with ValorIndexado 3. The repeated first fragment is simply checked twice.
            If primeiro > 0 Then
                vdInfo(0) = Mid(vEstab, 1, primeiro - 1)
                k = 1

                Do While primeiro > 0
                    primeiro = InStr(ultimo + 1, vEstab, "¨")
                    If primeiro > 0 Then
                        vdInfo(k) = Mid(vEstab, ultimo + 1, primeiro - (ultimo + 1))
                        k = k + 1
                        ultimo = primeiro
                    End If
                Loop
                ' The text after the last marker is the final fragment. It is empty when the value
                ' ends with an escape, and empty fragments are skipped during comparison.
                vdInfo(k) = Mid(vEstab, ultimo + 1)
                ValorIndexado = k
            Else
                ' Without any marker, the whole value is a single fragment at index 0.
                vdInfo(0) = vEstab
            End If
            ultimo = primeiro                            'Último encontrado

            'Comparando
            For k = 0 To ValorIndexado
                ' A slot holding Nothing throws on .Length, and the empty Catch skips it instead
                ' of failing the check.
                Try
                    If vdInfo(k).Length > 0 Then
                        ' vbBinaryCompare makes the match case-sensitive, and any fragment absent
                        ' from the header ends the function with False.
                        mult = InStr(1, cabecalho, vdInfo(k), vbBinaryCompare)
                        If mult <= 0 Then
                            CabecalhoOk = False
                            If Relatorio Then
                                MsgBox("Não encontrado " & vdInfo(k))
                            End If
                            Exit Function
                        End If
                    End If
                Catch ex As Exception

                End Try
            Next
        Next

        If Relatorio Then
            MsgBox("Pesquisando " & vdados(9))
        End If
        ' vdados(9) and vdados(5) are searched as given, without TransformaRtf or marker
        ' splitting, so they must appear verbatim in the RTF source.
        mult = InStr(1, cabecalho, vdados(9), vbBinaryCompare)
        If mult <= 0 Then
            CabecalhoOk = False
            If Relatorio Then
                MsgBox("Não encontrado " & vdados(9))
            End If
            Exit Function
        End If
        If Relatorio Then
            MsgBox("Pesquisando " & vdados(5))
        End If
        mult = InStr(1, cabecalho, vdados(5), vbBinaryCompare)
        If mult <= 0 Then
            CabecalhoOk = False
            If Relatorio Then
                MsgBox("Não encontrado " & vdados(5))
            End If
            Exit Function
        End If
        Return True
    End Function

    ' *********************************************************************************
    'Função....: CentraCourier
    'Comentáio.: Função para centralizar dados impressos no Courier.
    'Parâmetro.: LarguraDaLetra - Largura da letra em milimetros.
    '            LarguraDoPapel - Largura do papel em milimetros.
    '            Texto          - Texto a ser centralizado.
    '*********************************************************************************

    Function CentraCourier(ByVal LarguraDaLetra As Integer, ByVal LarguraDoPapel As String, ByVal Texto As String) As String
        Dim N1, N2 As Integer
        ' The text is the default result and is returned unchanged if any step below throws.
        CentraCourier = Texto
        Try
            N1 = Texto.Length
            ' LarguraDoPapel is a string that the division converts to a number, and the result is
            ' rounded to an Integer giving characters per line. Example: paper 200, letter 2 and a
            ' 10-character text give N2 = 100 and N1 = (100 - 10) / 2 = 45, so Replicar(45, " ")
            ' is placed before the text.
            N2 = LarguraDoPapel / LarguraDaLetra
            N1 = (N2 - N1) / 2
            ' A non-numeric paper width or a zero letter width raises an exception above, which
            ' the Catch absorbs.
            CentraCourier = Replicar(N1, " ") & Texto
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Texto is untyped, so any value usable as a string is accepted.
    ''' </summary>
    Function PMaiusculo(ByVal Texto) As String
        Dim i As Integer
        Try
            ' The first letter becomes upper case and the rest lower case. An empty text makes the
            ' Right length negative, the exception is caught, and the input is returned as it
            ' came.
            Texto = UCase(Left(Texto, 1)) & LCase(Right(Texto, Len(Texto) - 1))
            ' A space at each position from 2 to Len-1 upper-cases the character after it. The
            ' length never changes, so positions stay valid. Example: "RUA DA PAZ" becomes "Rua Da
            ' Paz".
            For i = 2 To Len(Texto) - 1
                If Mid(Texto, i, 1) = " " Then
                    Texto = Left(Texto, i) & UCase(Mid(Texto, i + 1, 1)) & _
                        Right(Texto, Len(Texto) - (i + 1))
                End If
            Next
            ' The connectors De, Da, Dos and E are padded with spaces on both sides, so only whole
            ' words between other words are passed to LocalizarSubstituir. A connector at the very
            ' start or end of the text is not covered.
            Texto = LocalizarSubstituir(Texto, " De ", " de ")
            Texto = LocalizarSubstituir(Texto, " Da ", " da ")
            Texto = LocalizarSubstituir(Texto, " Dos ", " dos ")
            Texto = LocalizarSubstituir(Texto, " E ", " e ")
        Catch ex As Exception

        End Try
        Return Texto
    End Function
    'Cria quebra de linhas automíticas regulando a largura da carta.  TextoParaFormatar = Mostra somente o conteúdo do campo que deve ser trabalhado.
    'LarguraFolha = Mostra a largura que a carta deve ter. ver tamanho mínimo de 60 

    Function Formatar(ByRef TextoParaFormatar As String, ByVal LarguraFolha As Integer, ByVal TamanhoFonte As Integer)
        Dim Fim, i, LetrasMax, Texto_Comprimento, Posicao As Integer
        Dim Texto As String
        Texto = TextoParaFormatar
        i = 1
        ' Fim is the position where the current line starts, so i - Fim is the length of the line
        ' so far.
        Fim = 0
        ' Characters per line assume each character is 0.9 times the font size wide, and Int
        ' truncates. Example: width 600 and font 10 give 600 / 9 = 66.67, so 66.
        LetrasMax = Int(LarguraFolha / (0.9 * TamanhoFonte))
        Texto_Comprimento = TextoParaFormatar.Length
        Try
            ' Texto_Comprimento is refreshed after each insertion, so the loop also covers the
            ' added characters.
            Do While i < Texto_Comprimento
                If i - Fim > LetrasMax Then
                    ' No break is inserted when the next character already starts a line ending.
                    If Asc(Mid(Texto, i + 1, 1)) <> 10 Then
                        If Asc(Mid(Texto, i + 1, 1)) <> 13 Then
                            Posicao = i
                            ' Walks back from the overflow point to the nearest space.
                            Do While Mid(Texto, i, 1) <> " "
                                i = i - 1
                            Loop
                            If i > Fim Then
                                ' The CrLf goes right after the space, which stays at the end of
                                ' the old line. Fim then moves past the space and the two new
                                ' characters.
                                Texto = Left(Texto, i) & vbCrLf & Right(Texto, Texto_Comprimento - i)
                                Texto_Comprimento = Len(Texto)
                                Fim = i + 3
                            Else
                                ' No space in the current line: the word is left whole.
                                i = Posicao
                            End If
                        End If
                    End If
                End If
                ' Any CR or LF met in the text resets Fim, so existing line breaks start a new
                ' count.
                If Asc(Mid(Texto, i, 1)) = 10 Or Asc(Mid(Texto, i, 1)) = 13 Then
                    Fim = i
                End If
                i = i + 1
            Loop
        Catch ex As Exception
            ' On any error the message is shown and the original text is returned, never a partly
            ' wrapped one.
            MsgBox(Err.Description)
            Texto = TextoParaFormatar
        End Try
        Return Texto
    End Function
    ''' <summary>
    ''' Writes a value as upper-case Portuguese words in parentheses. Reais are spelled from the
    ''' highest occupied digit position and centavos from positions 12 and 13. Example with comma
    ''' decimals: 5 formats as "5,00", is padded to "XXXXXXXXX5,00" and yields "( CINCO REAIS  E
    ''' ZERO CENTAVOS )".
    ''' </summary>
    Public Function Extenso(ByVal Valor As Double) As String
        ' It is Static, but it is overwritten at the start of every call, so nothing carries over
        ' between calls.
        Static vExtenso As String = ""
        Dim tamanho As Short
        Dim centavos, vSegue, vSeguc, condicao As String
        Dim vMilhao, sMilhar, vMilhar, vCentena, vDezena, vUnidade As String
        Dim rt As Integer

        tamanho = 0
        centavos = ""
        vUnidade = ""
        vDezena = ""
        vCentena = ""
        vMilhar = ""
        sMilhar = ""
        vMilhao = ""
        vSegue = "Nao"
        vSeguc = "Nao"
        condicao = "Nao"
        Extenso = ""
        ' *** Formato a Saida para a acatação da rotina
        vExtenso = FormatNumber(Valor, 2) ' conversor númerico financeiro
        vExtenso = Trim(vExtenso)
        ' *** Pega o tamanho da cadeia
        tamanho = Len(vExtenso)
        'Alterações --->
        If tamanho >= 3 Then
            ' A comma second from the end means one decimal digit, and a comma third from the end
            ' means two. Either turns on the centavos part.
            If Mid(vExtenso, tamanho - 1, 1) = "," Then
                vSeguc = "Sim"
                vSegue = "Sim"
            End If
            If Mid(vExtenso, tamanho - 2, 1) = "," Then
                condicao = "Sim"
                vSegue = "Sim"
            End If
        End If
        If condicao = "Sim" Then
            ' Left-pads with X to 13 characters: millions at 1-2, thousands at 4-6, units at 8-10,
            ' separators at 3 and 7, the comma at 11 and centavos at 12-13. Example: 1234.5
            ' formats as "1.234,50" (8 characters) and becomes "XXXXX1.234,50".
            vExtenso = New String("X"c, 13 - tamanho) + vExtenso
        Else
            If vSeguc = "Sim" Then
                ' With one decimal digit, the text is padded to 12 and a 0 is appended, so
                ' centavos still sit at 12-13.
                vExtenso = New String("X"c, 12 - tamanho) + vExtenso + "0"
            Else
                If vSegue = "Nao" Then
                    ' With no decimal comma, text longer than 10 jumps straight to the end, and
                    ' the function returns an empty string.
                    If tamanho > 10 Then
                        GoTo SegueExtenso
                    End If
                    ' Whole-number text is padded to 10 and given ",00". vSegue stays "Nao", so no
                    ' centavos wording is added.
                    vExtenso = New String("X"c, 10 - tamanho) + vExtenso + ",00"
                End If
            End If
        End If
        '<---Final alteração
        ' *** Variaveis usadas para extenso
        rt = 0

        ' The first position that is not X picks the spelling routine. Example: "XXXXX1.234,50"
        ' has X at 1 and 4, and position 7 holds the dot, so Milhar handles it.
        If Mid(vExtenso, 1, 1) <> "X" Then
            vMilhao = Bilhao(vExtenso) + " REAIS" ' Extenso Milhao
        Else
            If Mid(vExtenso, 4, 1) <> "X" Then
                sMilhar = Milhao(vExtenso) + " REAIS" ' Extenso Sub-Milhar
            Else
                If Mid(vExtenso, 7, 1) <> "X" Then
                    vMilhar = Milhar(vExtenso) + " REAIS" ' Extenso milhar 
                Else
                    If Mid(vExtenso, 8, 1) <> "X" Then
                        ' rt = 10 tells Centena, Dezena and Unidade that the units digit is at
                        ' position 10, and Dezena reads positions 9-10 as a pair.
                        rt = 10
                        vCentena = Centena(vExtenso, rt) + " REAIS" ' Extenso Centena
                    Else
                        If Mid(vExtenso, 9, 1) <> "X" Then
                            rt = 10
                            vDezena = Dezena(vExtenso, rt) + " REAIS" ' Extenso Dezena/Unidade
                        Else
                            If Mid(vExtenso, 10, 1) <> "X" Then
                                rt = 10

                                ' When the only reais digit is 1, the singular "UM REAL " is used.
                                If Unidade(vExtenso, rt) = "UM" Then
                                    vUnidade = "UM REAL "
                                Else
                                    vUnidade = Unidade(vExtenso, rt) + " REAIS" ' Extenso Dezena/Unidade
                                End If

                            End If
                        End If
                    End If
                End If
            End If
        End If
        'Alterações >>>>>
        If vSegue = "Sim" Then
            ' Example: centavos "50" in positions 12-13 gives " E CINQUENTA CENTAVOS".
            centavos = " E " + Me.Centavo(vExtenso) + " CENTAVOS"
        End If
        ' Only one part is set per call. The Len > 1 tests treat an empty part as unset and take
        ' whichever one holds text.
        If Len(vMilhao) > 1 Then
            Extenso = vMilhao
        ElseIf Len(sMilhar) > 1 Then
            Extenso = sMilhar
        ElseIf Len(vMilhar) > 1 Then
            Extenso = vMilhar
        ElseIf Len(vCentena) > 1 Then
            Extenso = vCentena
        ElseIf Len(vDezena) > 1 Then
            Extenso = vDezena
        ElseIf Len(vUnidade) > 1 Then
            Extenso = vUnidade
        End If
        If Len(centavos) > 1 Then
            ' centavos already begins with a space, so the joined text has two spaces before E.
            Extenso = Extenso + " " + centavos
        End If
        Extenso = "( " & Extenso & " )"
        '=============> Final das Alterações
SegueExtenso:
    End Function

    Private Function Centavo(ByRef ValorComoTexto As String) As String
        ' A leading 0 sends only position 13 to Unidade, so 05 reads CINCO and 00 reads ZERO.
        ' Otherwise Dezena reads 12-13 as a pair.
        If Mid(ValorComoTexto, 12, 1) = "0" Then ' Extenso Unidade se Centavo
            Centavo = Unidade(ValorComoTexto, 13)
        Else
            Centavo = Dezena(ValorComoTexto, 13)
        End If
    End Function

    Private Function Unidade(ByRef ValorComoTexto As String, ByRef U As Short) As String
        ' Maps the single digit at position U to its word. Any other character, such as X or a
        ' separator, leaves the empty result.
        Unidade = ""

        If Mid(ValorComoTexto, U, 1) = "0" Then ' Extenso Unidade
            Unidade = "ZERO"
        Else
            If Mid(ValorComoTexto, U, 1) = "1" Then
                Unidade = "UM"
            Else
                If Mid(ValorComoTexto, U, 1) = "2" Then
                    Unidade = "DOIS"
                Else
                    If Mid(ValorComoTexto, U, 1) = "3" Then
                        Unidade = "TRES"
                    Else
                        If Mid(ValorComoTexto, U, 1) = "4" Then
                            Unidade = "QUATRO"
                        Else
                            If Mid(ValorComoTexto, U, 1) = "5" Then
                                Unidade = "CINCO"
                            Else
                                If Mid(ValorComoTexto, U, 1) = "6" Then
                                    Unidade = "SEIS"
                                Else
                                    If Mid(ValorComoTexto, U, 1) = "7" Then
                                        Unidade = "SETE"
                                    Else
                                        If Mid(ValorComoTexto, U, 1) = "8" Then
                                            Unidade = "OITO"
                                        Else
                                            If Mid(ValorComoTexto, U, 1) = "9" Then
                                                Unidade = "NOVE"
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Function

    Private Function Dezena(ByRef ValorComoTexto As String, ByRef U As Short) As String
        ' Reads the two characters ending at position U. Ten to twenty have their own words. For
        ' 21-99, a non-zero units digit adds " E " plus Unidade at U, so 47 gives "QUARENTA E
        ' SETE".
        If Mid(ValorComoTexto, U - 1, 2) = "10" Then
            Dezena = "DEZ"
        Else
            If Mid(ValorComoTexto, U - 1, 2) = "11" Then
                Dezena = "ONZE"
            Else
                If Mid(ValorComoTexto, U - 1, 2) = "12" Then
                    Dezena = "DOZE"
                Else
                    If Mid(ValorComoTexto, U - 1, 2) = "13" Then
                        Dezena = "TREZE"
                    Else
                        If Mid(ValorComoTexto, U - 1, 2) = "14" Then
                            Dezena = "QUATORZE"
                        Else
                            If Mid(ValorComoTexto, U - 1, 2) = "15" Then
                                Dezena = "QUINZE"
                            Else
                                If Mid(ValorComoTexto, U - 1, 2) = "16" Then
                                    Dezena = "DEZESSEIS"
                                Else
                                    If Mid(ValorComoTexto, U - 1, 2) = "17" Then
                                        Dezena = "DEZESSETE"
                                    Else
                                        If Mid(ValorComoTexto, U - 1, 2) = "18" Then
                                            Dezena = "DEZOITO"
                                        Else
                                            If Mid(ValorComoTexto, U - 1, 2) = "19" Then
                                                Dezena = "DEZENOVE"
                                            Else
                                                If Mid(ValorComoTexto, U - 1, 2) = "20" Then
                                                    Dezena = "VINTE"
                                                Else
                                                    If Mid(ValorComoTexto, U - 1, 1) = "2" And Mid(ValorComoTexto, U, 1) <> "0" Then
                                                        Dezena = "VINTE E " + Unidade(ValorComoTexto, U)
                                                    Else
                                                        If Mid(ValorComoTexto, U - 1, 2) = "30" Then
                                                            Dezena = "TRINTA"
                                                        Else
                                                            If Mid(ValorComoTexto, U - 1, 1) = "3" And Mid(ValorComoTexto, U, 1) <> "0" Then
                                                                Dezena = "TRINTA E " + Unidade(ValorComoTexto, U)
                                                            Else
                                                                If Mid(ValorComoTexto, U - 1, 2) = "40" Then
                                                                    Dezena = "QUARENTA"
                                                                Else
                                                                    If Mid(ValorComoTexto, U - 1, 1) = "4" And Mid(ValorComoTexto, U, 1) <> "0" Then
                                                                        Dezena = "QUARENTA E " + Unidade(ValorComoTexto, U)
                                                                    Else
                                                                        If Mid(ValorComoTexto, U - 1, 2) = "50" Then
                                                                            Dezena = "CINQUENTA"
                                                                        Else
                                                                            If Mid(ValorComoTexto, U - 1, 1) = "5" And Mid(ValorComoTexto, U, 1) <> "0" Then
                                                                                Dezena = "CINQUENTA E " + Unidade(ValorComoTexto, U)
                                                                            Else
                                                                                If Mid(ValorComoTexto, U - 1, 2) = "60" Then
                                                                                    Dezena = "SESSENTA"
                                                                                Else
                                                                                    If Mid(ValorComoTexto, U - 1, 1) = "6" And Mid(ValorComoTexto, U, 1) <> "0" Then
                                                                                        Dezena = "SESSENTA E " + Unidade(ValorComoTexto, U)
                                                                                    Else
                                                                                        If Mid(ValorComoTexto, U - 1, 2) = "70" Then
                                                                                            Dezena = "SETENTA"
                                                                                        Else
                                                                                            If Mid(ValorComoTexto, U - 1, 1) = "7" And Mid(ValorComoTexto, U, 1) <> "0" Then
                                                                                                Dezena = "SETENTA E " + Unidade(ValorComoTexto, U)
                                                                                            Else
                                                                                                If Mid(ValorComoTexto, U - 1, 2) = "80" Then
                                                                                                    Dezena = "OITENTA"
                                                                                                Else
                                                                                                    If Mid(ValorComoTexto, U - 1, 1) = "8" And Mid(ValorComoTexto, U, 1) <> "0" Then
                                                                                                        Dezena = "OITENTA E " + Unidade(ValorComoTexto, U)
                                                                                                    Else
                                                                                                        If Mid(ValorComoTexto, U - 1, 2) = "90" Then
                                                                                                            Dezena = "NOVENTA"
                                                                                                        Else
                                                                                                            If Mid(ValorComoTexto, U - 1, 1) = "9" And Mid(ValorComoTexto, U, 1) <> "0" Then
                                                                                                                Dezena = "NOVENTA E " + Unidade(ValorComoTexto, U)
                                                                                                            Else
                                                                                                                ' A pair matching none of the cases above, such as
                                                                                                                ' one starting with 0, returns the whole input text.
                                                                                                                Dezena = ValorComoTexto
                                                                                                            End If
                                                                                                        End If
                                                                                                    End If
                                                                                                End If
                                                                                            End If
                                                                                        End If
                                                                                    End If
                                                                                End If
                                                                            End If
                                                                        End If
                                                                    End If
                                                                End If
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Function


End Class
