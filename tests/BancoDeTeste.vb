''' <summary>
''' Makes the tests' own database anew from the program's schema script and points the program's
''' data layer at it, with the settings the program ships (conexao.ini).
''' </summary>
Public Class BancoDeTeste

    Public Const nome As String = "controle_lojas_teste"

    Public Sub New()
        ' The program reads its settings again at each start: they name the tests' database.
        Dim arquivo = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, ModuloConfiguracoesInicializacao.arquivoConfiguracao)
        File.WriteAllLines(arquivo, File.ReadAllLines(arquivo).Select(Function(linha) If(linha.StartsWith("banco="), "banco=" & nome, linha)))
        ModuloConfiguracoesInicializacao.carregar()
        ModuloDataBase.acessarServidorPrincipal = True
        ModuloDataBase.bancoDados = "postgres"
        Using conexao = ModuloDataBase.getConexao()
            executar(conexao, "drop database if exists " & nome & " with (force)")
            executar(conexao, "create database " & nome)
        End Using
        ModuloDataBase.bancoDados = nome
        aplicarSchema()
    End Sub

    Public Shared Sub aplicarSchema()
        Using conexao = ModuloDataBase.getConexao()
            executar(conexao, File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "banco", "schema.sql")))
        End Using
    End Sub

    Public Shared Function consultar(ByVal sql As String) As Object
        Using conexao = ModuloDataBase.getConexao()
            Dim comando = conexao.CreateCommand()
            comando.CommandText = sql
            Return comando.ExecuteScalar()
        End Using
    End Function

    Private Shared Sub executar(ByVal conexao As Common.DbConnection, ByVal sql As String)
        Dim comando = conexao.CreateCommand()
        comando.CommandText = sql
        comando.ExecuteNonQuery()
    End Sub

End Class

<CollectionDefinition("banco")>
Public Class ColecaoBanco
    Implements ICollectionFixture(Of BancoDeTeste)
End Class
