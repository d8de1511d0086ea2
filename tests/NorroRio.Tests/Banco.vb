Imports MySql.Data.MySqlClient

''' <summary>
''' O banco de teste (norrorio_teste, ou NORRORIO_TESTE_BD), recriado vazio no início da execução.
''' O programa é apontado para ele pela sua própria variável de conexão.
''' </summary>
Public Module Banco
    Public ReadOnly Nome As String = If(Environment.GetEnvironmentVariable("NORRORIO_TESTE_BD"), "norrorio_teste")

    Public Sub Recriar()
        Dim cs As New MySqlConnectionStringBuilder(ModuleVG.strConexao)
        ' The database name is blanked so the connection reaches the server even when the test
        ' database does not exist yet.
        cs.Database = ""
        Using cn As New MySqlConnection(cs.ConnectionString)
            cn.Open()
            ' One command drops the database and creates it again, empty, with utf8 as its
            ' character set.
            Dim cmd As New MySqlCommand("DROP DATABASE IF EXISTS `" & Nome & "`; CREATE DATABASE `" & Nome & "` CHARACTER SET utf8", cn)
            cmd.ExecuteNonQuery()
        End Using
        cs.Database = Nome
        ' The program's own connection strings are repointed, so both its main queries and its
        ' postal-code lookups use the fresh database.
        ModuleVG.strConexao = cs.ConnectionString
        ModuleVG.strCEPConexao = cs.ConnectionString
    End Sub

    ''' <summary>Parâmetros @p0, @p1… na ordem dos valores.</summary>
    Public Function Consulta(sql As String, ParamArray valores() As Object) As DataTable
        Dim tabela As New DataTable
        Tela.Iniciar()
        Using cn As New MySqlConnection(ModuleVG.strConexao)
            Dim cmd As New MySqlCommand(sql, cn)
            For i As Integer = 0 To valores.Length - 1
                ' Values bind by position: the first becomes @p0, the second @p1, and so on.
                cmd.Parameters.AddWithValue("@p" & i, valores(i))
            Next
            ' The adapter opens and closes the connection itself, so no Open call is needed here.
            Call New MySqlDataAdapter(cmd).Fill(tabela)
        End Using
        Return tabela
    End Function

    Public Function Valor(sql As String, ParamArray valores() As Object) As Object
        Dim tabela As DataTable = Consulta(sql, valores)
        ' A query with no rows gives Nothing, which the tests use to check that a row is gone.
        If tabela.Rows.Count = 0 Then Return Nothing
        Return tabela.Rows(0)(0)
    End Function

    Public Sub Executa(sql As String, ParamArray valores() As Object)
        Tela.Iniciar()
        Using cn As New MySqlConnection(ModuleVG.strConexao)
            ' Unlike Fill, ExecuteNonQuery needs the connection already open.
            cn.Open()
            Dim cmd As New MySqlCommand(sql, cn)
            For i As Integer = 0 To valores.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, valores(i))
            Next
            cmd.ExecuteNonQuery()
        End Using
    End Sub
End Module
