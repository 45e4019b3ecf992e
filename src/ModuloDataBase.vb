Imports System.Data.Common
Imports Npgsql

''' <summary>
''' The program's only door to PostgreSQL. The connection settings are filled by
''' ModuloConfiguracoesInicializacao.carregar; determinarRotaConexao then sets acessarServidorPrincipal,
''' and every connection afterwards goes to the server it chose.
''' </summary>
Module ModuloDataBase

    Public servidor As String
    Public replica As String
    Public porta As String
    Public portaReplica As String
    Public bancoDados As String
    Public usuarioBanco As String
    Public senhaBanco As String
    Public acessarServidorPrincipal As Boolean = True

    Private Function criarConexao(ByVal host As String, ByVal portaServidor As String) As DbConnection
        Dim construtor As New NpgsqlConnectionStringBuilder()
        construtor.Host = host
        construtor.Port = CInt(portaServidor)
        construtor.Database = bancoDados
        construtor.Username = usuarioBanco
        construtor.Password = senhaBanco
        construtor.Timeout = 5
        Dim conexao As New NpgsqlConnection(construtor.ConnectionString)
        conexao.Open()
        Return conexao
    End Function

    Function estabelecerConexaoServidorPrincipal() As DbConnection
        Return criarConexao(servidor, porta)
    End Function

    Function estabelecerConexaoServidorReplica() As DbConnection
        Return criarConexao(replica, If(String.IsNullOrEmpty(portaReplica), porta, portaReplica))
    End Function

    ''' <summary>An open connection to the server chosen at the start; the caller closes it.</summary>
    Function getConexao() As DbConnection
        If acessarServidorPrincipal Then
            Return estabelecerConexaoServidorPrincipal()
        End If
        Return estabelecerConexaoServidorReplica()
    End Function

    ''' <summary>An open reader on its own connection: closing the reader closes the connection.</summary>
    Function selecionarSQL(ByVal sql As String) As DbDataReader
        Dim conexao As DbConnection = getConexao()
        Try
            Dim comando As DbCommand = conexao.CreateCommand()
            comando.CommandText = sql
            Return comando.ExecuteReader(CommandBehavior.CloseConnection)
        Catch
            conexao.Close()
            Throw
        End Try
    End Function

    ''' <summary>A command on the given connection, its values bound in order to @p0, @p1, ...</summary>
    Function criarComando(ByVal conexao As DbConnection, ByVal sql As String, ByVal ParamArray valores() As Object) As DbCommand
        Dim comando As DbCommand = conexao.CreateCommand()
        comando.CommandText = sql
        For i As Integer = 0 To valores.Length - 1
            Dim parametro As DbParameter = comando.CreateParameter()
            parametro.ParameterName = "@p" & i
            parametro.Value = valores(i)
            comando.Parameters.Add(parametro)
        Next
        Return comando
    End Function

    Sub executarSQL(ByVal sql As String)
        Using conexao As DbConnection = getConexao()
            Dim comando As DbCommand = conexao.CreateCommand()
            comando.CommandText = sql
            comando.ExecuteNonQuery()
        End Using
    End Sub

End Module
