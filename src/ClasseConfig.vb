''' <summary>
''' Holds configuration labels set to fixed defaults when constructed; only the owner label can be
''' replaced and read back, through RecebeProprietario and MostraProprietario.
''' </summary>
Public Class ClasseConfig

    Private strProprietario As String
    Private strVet1 As String
    Private strPastaBancoDados As String

    Public Sub New()
        strProprietario = "PROPRIETARIO"
        strVet1 = "VETERINÁRIO 1"
    End Sub
    Public Sub RecebeProprietario(ByVal xProp As String)
        strProprietario = xProp
    End Sub
    Public Function MostraProprietario() As String
        Return strProprietario
    End Function
End Class
