' Talks to the SAT device through a vendor library loaded at run time. LoadLibrary brings in the
' main and auxiliary DLLs named in the user configuration, GetProcAddress finds each exported
' function, and the pointer is wrapped in a matching delegate and invoked. Every call takes a
' fresh session number from a database sequence. Each reply is pipe-separated text whose second
' field is a status code checked against fixed values. isSatOperacional is the only method that
' loads the configuration and the DLL handle, so it must run before enviarDados or
' enviarDadosCancelamento.
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Text.RegularExpressions

Public Module ModuloUteisSAT

    Private instrucaoSQL As String
    Private reader As System.Data.Common.DbDataReader
    Private codigoDeAtivacao As String
    ''' <summary>
    ''' Handle of the main DLL, set by carregarDLLPrincipal and used by every GetProcAddress call.
    ''' </summary>
    Private ptrDLL As IntPtr
    Private chamadaFuncao As IntPtr
    Private dllPrincipal, dllsAuxiliares As String
    Private numeroSessao As Integer

    Private Declare Function LoadLibrary Lib "kernel32.dll" Alias "LoadLibraryA" (ByVal dllToLoad As String) As IntPtr
    Private Declare Function GetProcAddress Lib "kernel32.dll" (ByVal hModule As IntPtr, ByVal procedureName As String) As IntPtr

    ''' <summary>
    ''' Reads the DLL's zero-terminated byte string up to its terminator and decodes it as UTF-8.
    ''' </summary>
    Private Function lerRetornoUTF8(ByVal ptr As IntPtr) As String
        Dim tamanho As Integer = 0
        While Marshal.ReadByte(ptr, tamanho) <> 0
            tamanho += 1
        End While
        ' A zero-length reply gives an empty array and an empty string.
        Dim bytes(tamanho - 1) As Byte
        Marshal.Copy(ptr, bytes, 0, tamanho)
        Return Encoding.UTF8.GetString(bytes)
    End Function

    'funcao ConsultarStatusOperacional ( const numeroSessao: Integer; const codigoDeAtivacao: AnsiString): PAnsiChar
    Private Delegate Function ConsultarStatusOperacional(ByVal numeroSessao As Integer, ByVal codigoDeAtivacao As String) As IntPtr
    'funcao EnviarDadosVenda ( const numeroSessao: Integer;    const codigoDeAtivacao: AnsiString;    const dadosVenda: AnsiString): PAnsiChar
    Private Delegate Function EnviarDadosVenda(ByVal numeroSessao As Integer, ByVal codigoDeAtivacao As String, ByVal dadosVenda As String) As IntPtr
    'funcao CancelarUltimaVenda ( const numeroSessao: Integer; const codigoDeAtivacao: AnsiString; const chave: AnsiString; const dadosCancelamento: AnsiString): PAnsiChar
    Private Delegate Function CancelarUltimaVenda(ByVal numeroSessao As Integer, ByVal codigoDeAtivacao As String, ByVal chave As String, ByVal dadosCancelamento As String) As IntPtr

    'Prestar atenção:
    'Para saber se foi encontrado a dll e a função correta: If chamadaFuncao = IntPtr.Zero Then, dá para escrever
    'If ptrDLL = IntPtr.Zero Then. O importante é verificar se o retorno é IntPtr.Zero.
    Private Sub carregarVariaveisSat()
        ' The configuration is reloaded on each status check, so a changed path or activation code
        ' takes effect there. Loading an already loaded DLL again returns the same handle.
        carregarParametrosUsuario()
        dllPrincipal = config.caminhoDLLPrincipal
        dllsAuxiliares = config.caminhoDLLAuxiliar
        codigoDeAtivacao = config.codigoAtivacaoSat
        carregarDLLPrincipal(dllPrincipal)
        carregarDLLsAuxiliares(dllsAuxiliares)
    End Sub

    Public Function isSatOperacional() As Boolean
        carregarVariaveisSat()
        numeroSessao = getNumeroSessao()
        chamadaFuncao = GetProcAddress(ptrDLL, "ConsultarStatusOperacional")
        ' Field 1 of the reply is the status code, and "10000" counts as operational.
        Dim retorno As String = getCampo(lerRetornoUTF8(CType(Marshal.GetDelegateForFunctionPointer(chamadaFuncao, GetType(ConsultarStatusOperacional)), ConsultarStatusOperacional).Invoke(numeroSessao, codigoDeAtivacao)), 1)
        Return "10000".Equals(retorno)
    End Function

    Public Function enviarDados(ByVal dadosDaVenda As String) As String
        ' Reuses ptrDLL and codigoDeAtivacao from the last isSatOperacional call and returns the
        ' raw reply so callers can test it with isVendaRealizadaComSucesso.
        numeroSessao = getNumeroSessao()
        chamadaFuncao = GetProcAddress(ptrDLL, "EnviarDadosVenda")
        Return lerRetornoUTF8(CType(Marshal.GetDelegateForFunctionPointer(chamadaFuncao, GetType(EnviarDadosVenda)), EnviarDadosVenda).Invoke(numeroSessao, codigoDeAtivacao, dadosDaVenda))
    End Function

    Public Function enviarDadosCancelamento(ByVal chave As String, ByVal dadosCancelamento As String) As String
        numeroSessao = getNumeroSessao()
        chamadaFuncao = GetProcAddress(ptrDLL, "CancelarUltimaVenda")
        Return lerRetornoUTF8(CType(Marshal.GetDelegateForFunctionPointer(chamadaFuncao, GetType(CancelarUltimaVenda)), CancelarUltimaVenda).Invoke(numeroSessao, codigoDeAtivacao, chave, dadosCancelamento))
    End Function

    Public Function isVendaRealizadaComSucesso(ByVal retornoSat As String) As Boolean
        Dim codigoRetorno As String = getCampo(retornoSat, 1)
        ' "06000" in field 1 marks an accepted sale; isCancelamentoRealizadoComSucesso does the
        ' same with "07000".
        Return "06000".Equals(codigoRetorno)
    End Function

    Public Function isCancelamentoRealizadoComSucesso(ByVal retornoSat As String) As Boolean
        Dim codigoRetorno As String = getCampo(retornoSat, 1)
        Return "07000".Equals(codigoRetorno)
    End Function

    ''' <summary>
    ''' Reads the SAT reply stored for a sale. CLng turns the code into a number before it goes into
    ''' the SQL text. When no row exists, the column lookup throws; the error is shown by
    ''' mostrarErro, the shared reader is closed, and the exception is passed on.
    ''' </summary>
    Public Function getRetornoSatVenda(ByVal codigoDaVenda As String) As String

        reader = Nothing
        Try
            instrucaoSQL = "select cretorno_venda_sat from venda where ncodigo = " & CLng(codigoDaVenda)
            reader = selecionarSQL(instrucaoSQL)
            reader.Read()
            Dim retorno As String = reader("cretorno_venda_sat").ToString()
            reader.Close()

            Return retorno
        Catch ex As Exception
            mostrarErro(ex)
            If Not reader Is Nothing Then reader.Close()
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Same pattern, reading the stored cancellation reply.
    ''' </summary>
    Public Function getRetornoSatCancelamento(ByVal codigoDaVenda As String) As String

        reader = Nothing
        Try
            instrucaoSQL = "select cretorno_cancelamento_sat from venda where ncodigo = " & CLng(codigoDaVenda)
            reader = selecionarSQL(instrucaoSQL)
            reader.Read()
            Dim retorno As String = reader("cretorno_cancelamento_sat").ToString()
            reader.Close()

            Return retorno
        Catch ex As Exception
            mostrarErro(ex)
            If Not reader Is Nothing Then reader.Close()
            Throw ex
        End Try

    End Function

    Public Function getNumeroSessao() As Integer

        reader = Nothing
        Try
            ' nextval on the numero_sessao_sat sequence gives a new number on every call, and the
            ' result column is read by the name nextval. The value is also kept in the module
            ' field numeroSessao.
            instrucaoSQL = "select nextval('numero_sessao_sat');"
            reader = selecionarSQL(instrucaoSQL)
            reader.Read()
            numeroSessao = CInt(reader("nextval"))
            reader.Close()

            Return numeroSessao
        Catch ex As Exception
            mostrarErro(ex)
            If Not reader Is Nothing Then reader.Close()
            Throw ex
        End Try

    End Function

    Public Function getCampo(ByVal retorno As String, ByVal posicao As Integer) As String
        ' Splits on a literal pipe and returns the field at the zero-based position. For example,
        ' "123|06000|text" with posicao 1 gives "06000". A reply with fewer fields throws
        ' IndexOutOfRangeException.
        Return Regex.Split(retorno, "\|")(posicao)
    End Function

    Private Sub carregarDLLPrincipal(ByVal dll As String)

        ' The path must be non-empty and end in lower-case ".dll", since the check is
        ' case-sensitive. Both failures raise the same message.
        If Not String.IsNullOrEmpty(dll) AndAlso dll.EndsWith(".dll") Then
            ptrDLL = LoadLibrary(dll)
            If ptrDLL = IntPtr.Zero Then
                Throw New Exception("Não foi possível carregar a DLL principal do SAT. Por favor, verifique o caminho da DLL na configuração do sistema.")
            End If
        Else
            Throw New Exception("Não foi possível carregar a DLL principal do SAT. Por favor, verifique o caminho da DLL na configuração do sistema.")
        End If

    End Sub

    Private Sub carregarDLLsAuxiliares(ByVal caminhoDlls As String)

        ' Entries are separated by semicolons, and an all-blank setting loads nothing. Every entry
        ' must end in ".dll", so a trailing semicolon, which leaves an empty last entry, raises
        ' the error.
        Dim listaDlls As String() = Regex.Split(caminhoDlls, ";")

        If Not String.IsNullOrEmpty(caminhoDlls.Trim()) Then
            For Each dll As String In listaDlls
                If dll.EndsWith(".dll") Then
                    If LoadLibrary(dll) = IntPtr.Zero Then
                        Throw New Exception("Não foi possível carregar a DLL auxiliar do SAT. Por favor, verifique o caminho da DLL na configuração do sistema.")
                    End If
                Else
                    Throw New Exception("Não foi possível carregar a DLL auxiliar do SAT. Por favor, verifique o caminho da DLL na configuração do sistema.")
                End If
            Next
        End If
    End Sub

End Module
