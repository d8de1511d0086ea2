' STAND-IN for the Jet/Access engine (System.Data.OleDb with Provider=Microsoft.Jet.OLEDB.4.0).
' This machine has no Jet engine, and Mono's own System.Data.OleDb throws NotImplementedException,
' even from its finalizer. Only the members FormSistemaLocal calls: opening a connection raises
' OleDbException, so the program's own error handling runs.
Namespace Global.System.Data.OleDb

    Public Class OleDbException
        Inherits Exception

        Public Sub New(ByVal Mensagem As String)
            MyBase.New(Mensagem)
        End Sub
    End Class

    Public Class OleDbConnection
        Private ReadOnly strConexao As String

        Public Sub New(ByVal Conexao As String)
            strConexao = Conexao
        End Sub

        Public Sub Open()
            Throw New OleDbException("Não há mecanismo Jet (Microsoft Access) nesta máquina: " & strConexao)
        End Sub

        Public Sub Close()
        End Sub
    End Class

    Public Class OleDbCommand
        Public Sub New(ByVal Sql As String, ByVal Conexao As OleDbConnection)
        End Sub

        Public Function ExecuteNonQuery() As Integer
            Throw New OleDbException("Conexão não aberta.")
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Throw New OleDbException("Conexão não aberta.")
        End Function
    End Class

    Public Class OleDbDataReader
        Public Function Read() As Boolean
            Return False
        End Function

        Default Public ReadOnly Property Item(ByVal Indice As Integer) As Object
            Get
                Throw New OleDbException("Não há registro.")
            End Get
        End Property
    End Class

    Public Class OleDbDataAdapter
        Public Property SelectCommand As OleDbCommand

        Public Function Fill(ByVal Tabela As DataTable) As Integer
            Throw New OleDbException("Conexão não aberta.")
        End Function
    End Class

End Namespace
