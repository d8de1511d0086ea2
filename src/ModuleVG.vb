''' <summary>
''' Variáveis globais do programa. A conexão e o assinante vêm das configurações (app.config).
''' </summary>
Public Module ModuleVG
    'Dados do assinante (índices como em ClasseRotinasDiversas.Personalizar)
    Public vdados(24) As String
    Public Id_do_Assinante As Integer = My.Settings.Id_do_Assinante

    'Conexões com o banco de dados e com a base de CEP
    Public strConexao As String = My.Settings.strConexao
    Public strCEPConexao As String = My.Settings.strCEPConexao

    'Usuário conectado
    Public strUsuarioNome As String
    Public strusuariosenha As String
    Public strUsuarioCodigo As String
    Public strUsuarioNivelAcesso As Integer
End Module
