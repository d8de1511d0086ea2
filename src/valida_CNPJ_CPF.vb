''' <summary>
''' Verificação dos dígitos do CPF (módulo 11). O CPF vem como 000.000.000-00; só os dígitos contam.
''' </summary>
Public Class valida_CNPJ_CPF
    Public Property cpf As String

    Public Function isCpfValido() As Boolean
        Dim Numeros As String = ""
        For Each Caractere As Char In cpf
            If Char.IsDigit(Caractere) Then Numeros &= Caractere
        Next
        If Numeros.Length <> 11 Then Return False
        ' Cada dígito verificador: soma dos dígitos anteriores pelos pesos decrescentes (10 ou 11
        ' até 2); resto da divisão por 11 menor que 2 dá 0, senão 11 menos o resto.
        For Posicao As Integer = 9 To 10
            Dim Soma As Integer = 0
            For i As Integer = 0 To Posicao - 1
                Soma += Val(Numeros(i)) * (Posicao + 1 - i)
            Next
            Dim Resto As Integer = Soma Mod 11
            Dim Digito As Integer = IIf(Resto < 2, 0, 11 - Resto)
            If Digito <> Val(Numeros(Posicao)) Then Return False
        Next
        Return True
    End Function
End Class
