' Stand-in for the software house's access server, which can't be had here: every connection to
' it is refused, so the block that sincronizarServidor brings never changes on this machine.
Module ServidorAcesso

    Function getConexaoComGarmeMexSGL() As Common.DbConnection
        Throw New Exception("Servidor de acesso indisponível.")
    End Function

End Module
