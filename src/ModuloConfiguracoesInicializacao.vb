''' <summary>
''' Loads the connection settings that can't stay in the code from conexao.ini beside the program:
''' one "name=value" a line for servidor, replica, porta, porta_replica, banco, usuario and senha.
''' </summary>
Module ModuloConfiguracoesInicializacao

    Public Const arquivoConfiguracao As String = "conexao.ini"

    Sub carregar()
        Dim caminho As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, arquivoConfiguracao)
        For Each linha As String In File.ReadAllLines(caminho)
            Dim posicao As Integer = linha.IndexOf("="c)
            If posicao > 0 Then
                Dim valor As String = linha.Substring(posicao + 1).Trim()
                Select Case linha.Substring(0, posicao).Trim().ToLowerInvariant()
                    Case "servidor" : servidor = valor
                    Case "replica" : replica = valor
                    Case "porta" : porta = valor
                    Case "porta_replica" : portaReplica = valor
                    Case "banco" : bancoDados = valor
                    Case "usuario" : usuarioBanco = valor
                    Case "senha" : senhaBanco = valor
                End Select
            End If
        Next
    End Sub

End Module
