' Converts a number held as a digit string into uppercase Portuguese words, and declares a
' structure of configuration text fields. The string is read by fixed position: character 1 is the
' billions digit, 2–4 the millions group, 5–7 the thousands group and 8–10 the last group. Bilhao,
' Milhao and Milhar each word their own group, then pass the same whole string down to the next
' smaller routine for the rest. Centena, Dezena and Unidade word one group, given the position of
' its units digit.
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing


Partial Public Class ClasseRotinasDiversas


#Region " Inner-Class - Dados do Banco em Configuração  - DadosConfig"

    ''' <summary>
    ''' Plain holder in which every field is a String, including cep, id_cidade and DataLicenca, so
    ''' any conversion is left to the code that reads them.
    ''' </summary>
    Public Structure DadosConfig
        Dim Vet1 As String
        Dim Vet2 As String
        Dim Vet3 As String
        Dim CRMV1 As String
        Dim CRMV2 As String
        Dim CRMV3 As String
        Dim Endereco As String
        Dim Bairro As String
        Dim Cidade As String
        Dim UF As String
        Dim cep As String
        Dim Fone As String
        Dim NomeDaClinica As String
        Dim CPF As String
        Dim CNPJ As String
        Dim id_cidade As String
        Dim EDemo As String
        Dim AvisoCabecalho As String
        Dim Direitos As String
        Dim SenhaAdmin As String
        Dim Proprietario As String
        Dim DataLicenca As String
        Dim Gmail As String
        Dim SenhaGmail As String
    End Structure
#End Region


#Region "Rotinas para Preencher por Extenso"

    ''' <summary>
    ''' Words a three-digit group whose units digit is at position U, reading hundreds at U-2 and
    ''' tens at U-1. For each hundreds digit the exact round value is tested first, then a zero tens
    ''' digit with nonzero units (sent to Unidade), then a nonzero tens digit (sent to Dezena).
    ''' Example: "345" at positions 8-10 with U = 10 is not "300" and does not start with "30", so
    ''' the third test gives TREZENTOS E plus Dezena at 10. A hundreds digit of 0 or X matches no
    ''' test and returns the input string unchanged.
    ''' </summary>
    Private Function Centena(ByRef ValorComoTexto As String, ByRef U As Short) As String

        If Mid(ValorComoTexto, U - 2, 3) = "100" Then
            Return "CEM"
        ElseIf (Mid(ValorComoTexto, U - 2, 2) = "10") And (Mid(ValorComoTexto, U, 1) <> "0") Then
            Return "CENTO E " & Unidade(ValorComoTexto, U)
        ElseIf (Mid(ValorComoTexto, U - 2, 1) = "1") And (Mid(ValorComoTexto, U - 1, 1) <> "0") Then
            Return "CENTO E " & Dezena(ValorComoTexto, U)
        ElseIf Mid(ValorComoTexto, U - 2, 3) = "200" Then
            Return "DUZENTOS"
        ElseIf Mid(ValorComoTexto, U - 2, 2) = "20" And Mid(ValorComoTexto, U, 1) <> "0" Then
            Return "DUZENTOS E " & Unidade(ValorComoTexto, U)
        ElseIf (Mid(ValorComoTexto, U - 2, 1) = "2") And (Mid(ValorComoTexto, U - 1, 1) <> "0") Then
            Return "DUZENTOS E " & Dezena(ValorComoTexto, U)
        ElseIf Mid(ValorComoTexto, U - 2, 3) = "300" Then
            Return "TREZENTOS"
        ElseIf Mid(ValorComoTexto, U - 2, 2) = "30" And Mid(ValorComoTexto, U, 1) <> "0" Then
            Return "TREZENTOS E " & Unidade(ValorComoTexto, U)
        ElseIf (Mid(ValorComoTexto, U - 2, 1) = "3") And (Mid(ValorComoTexto, U - 1, 1) <> "0") Then
            Return "TREZENTOS E " & Dezena(ValorComoTexto, U)
        ElseIf Mid(ValorComoTexto, U - 2, 3) = "400" Then
            Return "QUATROCENTOS"
        ElseIf Mid(ValorComoTexto, U - 2, 2) = "40" And Mid(ValorComoTexto, U, 1) <> "0" Then
            Return "QUATROCENTOS E " & Unidade(ValorComoTexto, U)
        ElseIf (Mid(ValorComoTexto, U - 2, 1) = "4") And (Mid(ValorComoTexto, U - 1, 1) <> "0") Then
            Return "QUATROCENTOS E " & Dezena(ValorComoTexto, U)
        ElseIf Mid(ValorComoTexto, U - 2, 3) = "500" Then
            Return "QUINHENTOS"
        ElseIf Mid(ValorComoTexto, U - 2, 2) = "50" And Mid(ValorComoTexto, U, 1) <> "0" Then
            Return "QUINHENTOS E " & Unidade(ValorComoTexto, U)
        ElseIf (Mid(ValorComoTexto, U - 2, 1) = "5") And (Mid(ValorComoTexto, U - 1, 1) <> "0") Then
            Return "QUINHENTOS E " & Dezena(ValorComoTexto, U)
        ElseIf Mid(ValorComoTexto, U - 2, 3) = "600" Then
            Return "SEISCENTOS"
        ElseIf Mid(ValorComoTexto, U - 2, 2) = "60" And Mid(ValorComoTexto, U, 1) <> "0" Then
            Return "SEISCENTOS E " & Unidade(ValorComoTexto, U)
        ElseIf (Mid(ValorComoTexto, U - 2, 1) = "6") And (Mid(ValorComoTexto, U - 1, 1) <> "0") Then
            Return "SEISCENTOS E " & Dezena(ValorComoTexto, U)
        ElseIf Mid(ValorComoTexto, U - 2, 3) = "700" Then
            Return "SETECENTOS"
        ElseIf Mid(ValorComoTexto, U - 2, 2) = "70" And Mid(ValorComoTexto, U, 1) <> "0" Then
            Return "SETECENTOS E " & Unidade(ValorComoTexto, U)
        ElseIf (Mid(ValorComoTexto, U - 2, 1) = "7") And (Mid(ValorComoTexto, U - 1, 1) <> "0") Then
            Return "SETECENTOS E " & Dezena(ValorComoTexto, U)
        ElseIf Mid(ValorComoTexto, U - 2, 3) = "800" Then
            Return "OITOCENTOS"
        ElseIf Mid(ValorComoTexto, U - 2, 2) = "80" And Mid(ValorComoTexto, U, 1) <> "0" Then
            Return "OITOCENTOS E " & Unidade(ValorComoTexto, U)
        ElseIf (Mid(ValorComoTexto, U - 2, 1) = "8") And (Mid(ValorComoTexto, U - 1, 1) <> "0") Then
            Return "OITOCENTOS E " & Dezena(ValorComoTexto, U)
        ElseIf Mid(ValorComoTexto, U - 2, 3) = "900" Then
            Return "NOVECENTOS"
        ElseIf Mid(ValorComoTexto, U - 2, 2) = "90" And Mid(ValorComoTexto, U, 1) <> "0" Then
            Return "NOVECENTOS E " & Unidade(ValorComoTexto, U)
        ElseIf (Mid(ValorComoTexto, U - 2, 1) = "9") And (Mid(ValorComoTexto, U - 1, 1) <> "0") Then
            Return "NOVECENTOS E " & Dezena(ValorComoTexto, U)
        Else
            Return ValorComoTexto
        End If
    End Function

    ''' <summary>
    ''' Words positions 5-10: the thousands group with units at 7, then the last group with units at
    ''' 10. The first nonzero, non-X digit of each group chooses Centena, Dezena or Unidade, so
    ''' leading zeros pass the work to the smaller routine. Example "0000012345": position 5 is 0
    ''' and position 6 is 1, so Dezena at 7 plus MIL, then position 8 is 3, so E and Centena at 10
    ''' are appended.
    ''' </summary>
    Private Function Milhar(ByRef ValorComoTexto As String) As String
        Dim M As String = ""
        Dim k As Short
        Milhar = ValorComoTexto
        If (Mid(ValorComoTexto, 5, 1) <> "0") And (Mid(ValorComoTexto, 5, 1) <> "X") Then
            k = 7
            M = Centena(ValorComoTexto, k) + " MIL"
            Milhar = M
        ElseIf (Mid(ValorComoTexto, 6, 1) <> "0") And (Mid(ValorComoTexto, 6, 1) <> "X") Then 'centena
            k = 7
            M = Dezena(ValorComoTexto, k) + " MIL"
            Milhar = M
        ElseIf Mid(ValorComoTexto, 7, 1) <> "0" Then
            k = 7
            M = Unidade(ValorComoTexto, k) + " MIL"
            Milhar = M
        End If

        If Mid(ValorComoTexto, 8, 1) <> "0" Then
            k = 10
            Milhar = M & " E " & Centena(ValorComoTexto, k)
        ElseIf Mid(ValorComoTexto, 9, 1) <> "0" Then
            k = 10
            Milhar = M & " E " & Dezena(ValorComoTexto, k)
        ElseIf Mid(ValorComoTexto, 10, 1) <> "0" Then
            k = 10
            Milhar = M & " E " & Unidade(ValorComoTexto, k)
        Else
            ' When both groups are zero nothing was built, so the original digit string is
            ' returned as it is.
            If M = "" Then Milhar = ValorComoTexto
        End If
    End Function

    ''' <summary>
    ''' Words positions 2-10, with the millions group at units position 4. A lone units digit is
    ''' compared with UM to choose MILHAO over MILHOES.
    ''' </summary>
    Private Function Milhao(ByRef ValorComoTexto As String) As String
        Dim M As String = ""
        Dim k As Short
        Milhao = ValorComoTexto
        If (Mid(ValorComoTexto, 2, 1) <> "0") And (Mid(ValorComoTexto, 2, 1) <> "X") Then
            k = 4
            M = Centena(ValorComoTexto, k) + " MILHOES"
            Milhao = M
        ElseIf (Mid(ValorComoTexto, 3, 1) <> "0") And (Mid(ValorComoTexto, 3, 1) <> "X") Then  'centena
            k = 4
            M = Dezena(ValorComoTexto, k) + " MILHOES"
            Milhao = M
        ElseIf Mid(ValorComoTexto, 4, 1) <> "0" Then
            k = 4
            If Unidade(ValorComoTexto, k) = "UM" Then
                M = Unidade(ValorComoTexto, k) + " MILHAO"
                Milhao = M
            Else
                M = Unidade(ValorComoTexto, k) + " MILHOES"
                Milhao = M
            End If
        End If

        ' A nonzero thousands group sends the whole string to Milhar, which also words the last
        ' group. Otherwise only the last group is appended here, at k = 10.
        If Mid(ValorComoTexto, 5, 3) <> "000" Then
            Milhao = M & " E " & Milhar(ValorComoTexto)
        ElseIf Mid(ValorComoTexto, 8, 1) <> "0" Then
            k = 10
            Milhao = M & " E " & Centena(ValorComoTexto, k)
        ElseIf Mid(ValorComoTexto, 9, 1) <> "0" Then
            k = 10
            Milhao = M & " E " & Dezena(ValorComoTexto, k)
        ElseIf Mid(ValorComoTexto, 10, 1) <> "0" Then
            k = 10
            Milhao = M & " E " & Unidade(ValorComoTexto, k)
        Else
            If M = "" Then Milhao = ValorComoTexto
        End If
    End Function

    ''' <summary>
    ''' Words the single billions digit at position 1, and uses BILHAO only when Unidade returns UM.
    ''' Any runtime error in this chain of calls jumps to L0, which returns an empty string.
    ''' </summary>
    Private Function Bilhao(ByRef ValorComoTexto As String) As String
        On Error GoTo L0
        Dim M As String
        Dim k As Short
        If Unidade(ValorComoTexto, 1) = "UM" Then
            M = Unidade(ValorComoTexto, 1) + " BILHAO"
            Bilhao = M
        Else
            M = Unidade(ValorComoTexto, 1) + " BILHOES"
            Bilhao = M
        End If

        'desdobrando milhões para validação
        Dim i
        i = 2
        ' Mid from position 2 up to position 10 gives nine characters. They equal the nine zeros
        ' only when everything below the billions is zero, and then only the billions words are
        ' returned.
        If Mid(ValorComoTexto, i, 10) = "000000000" Then
            Exit Function
        End If

        ' Groups are tested from the largest down, and each test returns at once because Milhao
        ' and Milhar already word every smaller group. For example, "000" at positions 2-4 and
        ' "050" at 5-7 go straight to Milhar.
        If Mid(ValorComoTexto, i, 3) <> "000" Then
            Bilhao = M & " E " & Milhao(ValorComoTexto)
            Exit Function
        End If
        If Mid(ValorComoTexto, i + 3, 3) <> "000" Then
            Bilhao = M & " E " & Milhar(ValorComoTexto)
            Exit Function
        End If
        ' Positions i+6 to i+8 are 8 to 10, the last group, so all three branches word it at units
        ' position 10.
        If Mid(ValorComoTexto, i + 6, 1) <> "0" Then
            k = 10
            Bilhao = M & " E " & Centena(ValorComoTexto, k)
            Exit Function
        ElseIf Mid(ValorComoTexto, i + 7, 1) <> "0" Then
            k = 10
            Bilhao = M & " E " & Dezena(ValorComoTexto, k)
            Exit Function
        ElseIf Mid(ValorComoTexto, i + 8, 1) <> "0" Then
            k = 10
            Bilhao = M & " E " & Unidade(ValorComoTexto, k)
            Exit Function
        End If
        Exit Function
L0:
        Bilhao = ""
    End Function
#End Region


End Class
