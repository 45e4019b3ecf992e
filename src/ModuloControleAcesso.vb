Imports System.Data.Common

''' <summary>
''' The licence check of the start: a local record in controle_acesso says whether this install is
''' blocked. Only sincronizarServidor, fed by the software house's access server, changes that flag;
''' nothing else in the program unblocks it.
''' </summary>
Module ModuloControleAcesso

    ''' <summary>Days between two synchronisations with the access server.</summary>
    Private Const diasEntreSincronizacoes As Integer = 1

    Private Function executarComando(ByVal conexao As DbConnection, ByVal sql As String, ByVal ParamArray valores() As Object) As Object
        Return criarComando(conexao, sql, valores).ExecuteScalar()
    End Function

    ''' <summary>Creates the local access record the first time the program starts on a database.</summary>
    Sub verificarExistenciaControleAcessoLocal(ByVal conexao As DbConnection)
        executarComando(conexao, "create table if not exists controle_acesso (ncodigo integer primary key," &
                        " nbloqueado smallint not null default 0, nquantidade_acessos integer not null default 0," &
                        " ddata_ultima_sincronizacao date)")
        executarComando(conexao, "insert into controle_acesso (ncodigo) values (1) on conflict (ncodigo) do nothing")
    End Sub

    Function isBloqueadoLocal(ByVal conexao As DbConnection) As Boolean
        Return CInt(executarComando(conexao, "select nbloqueado from controle_acesso where ncodigo = 1")) <> 0
    End Function

    Sub somaQuantidadeAcessosCliente(ByVal conexao As DbConnection)
        executarComando(conexao, "update controle_acesso set nquantidade_acessos = nquantidade_acessos + 1 where ncodigo = 1")
    End Sub

    Function isPrecisaSincronizar(ByVal conexao As DbConnection) As Boolean
        Dim ultima As Object = executarComando(conexao, "select ddata_ultima_sincronizacao from controle_acesso where ncodigo = 1")
        Return IsDBNull(ultima) OrElse CDate(ultima).AddDays(diasEntreSincronizacoes) <= Today
    End Function

    ''' <summary>
    ''' Reports this install's accesses to the access server, identified by the company's CNPJ, and
    ''' takes back the server's verdict on the block.
    ''' </summary>
    Sub sincronizarServidor(ByVal conexaoLocal As DbConnection, ByVal conexaoServidorAcesso As DbConnection)
        Dim cnpj As Object = executarComando(conexaoLocal, "select ccnpj from estabelecimento where ncodigo = 1")
        Dim acessos As Object = executarComando(conexaoLocal, "select nquantidade_acessos from controle_acesso where ncodigo = 1")
        Dim bloqueado As Object = executarComando(conexaoServidorAcesso,
            "update controle_acesso_cliente set nquantidade_acessos = nquantidade_acessos + @p1 where ccnpj = @p0 returning nbloqueado",
            cnpj, acessos)
        If bloqueado Is Nothing Then
            Throw New Exception("Cliente não cadastrado no servidor de acesso.")
        End If
        executarComando(conexaoLocal, "update controle_acesso set nbloqueado = @p0, nquantidade_acessos = 0," &
                        " ddata_ultima_sincronizacao = current_date where ncodigo = 1", CShort(bloqueado))
    End Sub

End Module
