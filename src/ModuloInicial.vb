Imports System.Data.Common
Module ModuloInicial

    '---------------CONSTANTES DO SISTEMA---------------
    Public Const strSysName = "Controle de lojas"
    '---------------------------------------------------

    Public ni As Integer 'Número da tela para ser usada no controle de permissões

    Public nome_empresa, rodape As String
    Public nRetorno As Integer
    Public cRetorno As String
    Public caminhoFotoSistema As String 'Caminho assoluto da pasta de fotos do sistema
    Public rgbPlanoFundo As String 'Cor que será exibida no plano de fundo das telas
    '--------------------------------------------------
    Public config As configuracaoSistema 'Estrutura com todas as configurações do sistema armazenadas no banco de dados
    Public caminhoTempNFE As String

    <STAThread()>
    Public Sub Main()

        ' Any exception from the startup steps ends the program here after a message. The login is
        ' never shown.
        Try

            'Solicitando a carga de dados de configuração que não podem ficar no código
            ModuloConfiguracoesInicializacao.carregar()

            'Carrega configuraçes do sistema
            carregarConfiguracoesLocais()

            'Avaliando se deve ou não acessar o servidor principal
            determinarRotaConexao()

            'Carrega Configurações da empresa
            carregarParametrosUsuario()
            Application.EnableVisualStyles()

            'Avaliando se o sistema é bloqueado
            If isSistemaBloqueado() Then
                FrmTelaBloqueio.ShowDialog()
            Else
                'Verifica se há alguma nova atualização
                If validarVersao() Then

                    FrmLogin.ShowDialog()

                    ' Read the flag before Dispose. Touching the default instance after disposal
                    ' gives a fresh FrmLogin whose flag is back to its default.
                    Dim conseguiuLogar As Boolean = FrmLogin.conseguiu_logar

                    FrmLogin.Dispose()

                    If conseguiuLogar Then

                        FrmPrincipal.ShowDialog()

                    End If

                End If

            End If


        Catch ex As Exception

            If MsgBox("Ocorreu um erro ao tentar iniciar o programa. Deseja visualizar a mensagem original do erro?", MsgBoxStyle.YesNo, strSysName) = vbYes Then
                MsgBox(ex.Message, MsgBoxStyle.Information, strSysName)
            End If

        End Try

    End Sub

    Sub determinarRotaConexao()

        ' Each server is only probed: the connection is closed at once in Finally, whether or not
        ' the open succeeded.
        Dim acessoPrincipalOk As Boolean = False

        Dim acesoReplicaOK As Boolean = False

        Dim conexao As DbConnection = Nothing

        'Tentando conectar ao  servidor principal
        Try

            conexao = estabelecerConexaoServidorPrincipal()
            acessoPrincipalOk = True

        Catch ex As Exception

            ' Any exception while connecting counts as unreachable, whatever its cause.
            acessoPrincipalOk = False
        Finally

            If conexao IsNot Nothing Then

                conexao.Close()

            End If

        End Try

        ' Cleared so a connection left from the main probe is not closed a second time if the
        ' replica call throws before assigning.
        conexao = Nothing

        'Tentando conectar ao servidor Reeplica
        Try

            conexao = estabelecerConexaoServidorReplica()
            acesoReplicaOK = True

        Catch ex As Exception

            acesoReplicaOK = False

        Finally

            If conexao IsNot Nothing Then
                conexao.Close()
            End If

        End Try

        'Validando se consegui acessar uma das duas bases
        If Not acessoPrincipalOk AndAlso Not acesoReplicaOK Then

            Throw New Exception("Não é possível prosseguir pois nem o servidor principal nem a réplica estão acessíveis. Por favor verifique sua conexão com a internet!")

        ElseIf acessoPrincipalOk And acesoReplicaOK Then

            ' Exactly one server must answer. Both answering is treated as an error, so
            ' acessarServidorPrincipal is never set from an ambiguous state.
            Throw New Exception("Não é possível prosseguir pois tanto o servidor principal quanto a réplica estão respondendo. Entre em contato com o suporte!")

        End If

        'Definindo se vamos acessar principal ou réplica
        acessarServidorPrincipal = acessoPrincipalOk

    End Sub

    Private Function validarVersao() As Boolean

        ' Any exception from either check is shown as a message and becomes False, which skips the
        ' login.
        Try

            ' The database version is checked before the local file, so the file message only
            ' appears when the database already matches.
            validarVersaoBancoDados()

            validarVersaoArquivo()

            Return True

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Information, "GarmeMex")

            Return False

        End Try

    End Function

    Private Sub validarVersaoBancoDados()

        ' If row 56 was never read, versaoSoftwre is Nothing and Equals throws. validarVersao then
        ' shows that exception's message and returns False, so the login is not opened.
        If Not config.versaoSoftwre.Equals(FrmPrincipal.versao) Then

            Throw New Exception("A versão do sistema difere da versão do banco de dados." & vbNewLine & vbNewLine & "- Versão do sistema: " &
                                FrmPrincipal.versao & vbNewLine & "- Versão do banco de dados: " & config.versaoSoftwre &
                                vbNewLine & vbNewLine & "Por favor entre em contato com o suporte técnico.")
        End If

    End Sub

    Private Sub validarVersaoArquivo()

        ' Starts as "" so the comparison below has a value when the folder has no files.
        Dim arquivo = ""

        Dim hierarquia() As String

        hierarquia = IO.Directory.GetFiles(Environment.CurrentDirectory)

        For Each arquivo In hierarquia

            ' Takes the first ".cliente" file in the current working directory, which is not
            ' necessarily the executable's folder. The match is case-sensitive, and the name minus
            ' extension must equal the version, e.g. "2.3.1.cliente" gives "2.3.1".
            If arquivo.EndsWith(".cliente") Then

                arquivo = IO.Path.GetFileNameWithoutExtension(arquivo)

                Exit For

            End If

        Next

        ' With no ".cliente" file the For Each leaves arquivo holding the full path of the last
        ' file listed, or "" for an empty folder, so the comparison fails and the message shows
        ' that path.
        If Not FrmPrincipal.versao.Equals(arquivo) Then

            Throw New Exception("A versão do sistema difere da versão do arquivo local de versões." & vbNewLine & vbNewLine & "- Versão do sistema: " & FrmPrincipal.versao &
                                vbNewLine & "- Versão do arquivo local: " & arquivo & vbNewLine & vbNewLine & "Por favor entre em contato com o suporte técnico.")
        End If

    End Sub

    Sub carregarParametrosUsuario()

        Dim cValor As String
        Dim cTipo As String

        Dim rs As DbDataReader = Nothing

        Try

            ' Rows come sorted by ncodigo. A failed conversion stops the loop, so the codes
            ' already read keep their values and every higher code, including 56 (version), keeps
            ' its default.
            rs = selecionarSQL("select * from config order by ncodigo")

            Do While rs.Read()

                ' All assignments below convert cValor implicitly, so an empty or non-numeric
                ' value for a numeric or Boolean field throws. Decimal text is read with the
                ' current culture.
                cValor = rs("cvalor").ToString
                ' cvalor_adicional is only used by code 64.
                cTipo = rs("cvalor_adicional").ToString

                'Se o tipo for boolean tratamos de forma diferente
                If rs("ctipo").ToString = "Boolean" Then
                    If rs("cvalor").ToString = "Sim" Then
                        cValor = 1
                    Else
                        cValor = 0
                    End If
                End If

                ' Codes not listed here are ignored. If a code appears twice, the later row wins.
                If rs("nCodigo").ToString = "1" Then config.percentual_juros = cValor 'Percentual de Juros padrão
                If rs("nCodigo").ToString = "2" Then config.nprazo_prova = cValor      'Prazo de devolução de peça em prova
                If rs("nCodigo").ToString = "3" Then config.ncodigo_condicao_preco_cheio = cValor 'Código da condição de pagamento usada como preço cheio (sem juros)
                If rs("nCodigo").ToString = "4" Then config.ncoluna_envelope_cliente = cValor 'Coluna de impressão de cliente no envelope
                If rs("nCodigo").ToString = "5" Then config.nlinha_envelope_cliente = cValor 'Linha de impressão de cliente no envelope
                If rs("nCodigo").ToString = "6" Then config.coluna_autenticacao = cValor 'Configuração para controlar a impressão da autenticação de pagamento no carnet
                If rs("nCodigo").ToString = "7" Then config.imprimir_autenticacao = cValor 'Autenticar pagamento na hora.
                If rs("nCodigo").ToString = "8" Then config.nlimite_credito_cliente = cValor 'Limite de crédito padrão para novos clientes. Pode ser alterado no cadastro de cliente
                ' Rounds before truncating to Integer, e.g. "12.6" gives 13 and "12.5" gives 12
                ' (round half to even).
                If rs("nCodigo").ToString = "9" Then config.coluna_impressao_carne = CInt(CDbl(cValor)) 'Configuração para controlar a impressão de linhas no carne quando a impressora é matricial
                If rs("nCodigo").ToString = "10" Then config.linhas_carnet = cValor ' Configuração para conter a quantidade de linhas utilizadas na impresão de carnê
                If rs("nCodigo").ToString = "11" Then config.npermitir_desconto_venda = cValor ' Configuração que diz se o sistema permite ou não dar desconto na Venda 
                If rs("nCodigo").ToString = "12" Then config.npermitir_quantidade_venda = cValor 'Configuração que diz se o sistema permite ou não editar a quantidade na venda
                If rs("nCodigo").ToString = "13" Then config.npermitir_edicao_data_baixa = cValor 'Configuração que permite ou não dar manutenção na data de baixa da ficha de cliente
                If rs("nCodigo").ToString = "14" Then config.exibir_margem_lucro_cadastro_peca = cValor 'Configuração que exibe margem de luco/valor de custo no cadastro de peça
                If rs("nCodigo").ToString = "15" Then config.npermitir_edicao_valor_unitario = cValor ' Configuração que permite ou não editar o valor unitário da peça no momento da venda
                If rs("nCodigo").ToString = "16" Then config.nexibir_painel_lembrete = cValor 'Configuração que diz ao sistema se ele deve ou não exibir o painel de lembertes no momento da abertura do sistema
                If rs("nCodigo").ToString = "17" Then config.nqtde_dias_carencia = cValor ' Configuração que informa a quantidade de dias disponiveis como carências para o parcelamento de qualquer condição de crédito no sistema
                If rs("nCodigo").ToString = "18" Then config.nconsiderar_predatado_caixa = cValor 'Quando True o movimento de um contas a receber predatado será considerado como lançamento do movimento de caixa antes da data de caixa fechar
                If rs("nCodigo").ToString = "20" Then config.caminhoDasFotos = cValor 'CAminho das fotos por comentário 
                If rs("nCodigo").ToString = "21" Then config.npermitir_venda_negativa_item = cValor 'Configuração que permite ou não o item da venda ficar negativo
                If rs("nCodigo").ToString = "22" Then config.qtdeUltimosItensFichaCliente = cValor 'Configuração com a quantidade de itens que irá aparecer na aba de ultimos itens do cliente
                If rs("nCodigo").ToString = "25" Then config.codigoCfop = cValor 'Codigo do Cfop de venda de produto
                ' CShort first, so "1"/"0" work but text like "True" throws here.
                If rs("nCodigo").ToString = "26" Then config.permitirAlterarNumeroNotaVenda = CBool(CShort(cValor)) 'Determina se pode ou não permitir alterar o numero do documento fiscal na venda
                If rs("nCodigo").ToString = "27" Then config.permitirAlterarCfop = CBool(CShort(cValor)) 'Determina se pode ou não permitir alterar o cfop na venda
                If rs("nCodigo").ToString = "28" Then config.formaDePagamentoCredito = cValor 'Lista as formas de pagamento do suprimento/devolução de crédito
                If rs("nCodigo").ToString = "29" Then config.cfopPadraoDevolucaoVenda = cValor 'Cfop Padrão da Devolução de Vendas
                If rs("nCodigo").ToString = "30" Then config.nmargem_lucro = cValor 'Margem de lucro padrão do sistema
                If rs("nCodigo").ToString = "31" Then config.tipoArredondamentoFechamentoVendaPrazo = cValor 'Tipo de arredondamento que será feito ao fechar uma venda a prazo sem entrada
                If rs("nCodigo").ToString = "38" Then config.permitirEdicaoCampoTotalBaixa = cValor 'Configurar se quando finalmente uma baixa de Ficha de cliente será possivel alterar o valor da baixa ou total de entregas
                If rs("nCodigo").ToString = "39" Then config.sugerirLancamentoDeSaldoInicial = cValor 'Sugere o lançamento de saldo inicial para produtos com estoque negativo
                If rs("nCodigo").ToString = "40" Then config.permitirParctoValorInfFichaCliente = cValor 'Permitir parcelar valores inferiores que o valor do seguro das entregas futuras no lançamento de condição de pagamento na ficha de cliente
                If rs("nCodigo").ToString = "41" Then config.retirarClienteSituacaoBloqueado = cValor 'Permitir retirar o Cliente da Situação Bloqueado
                If rs("nCodigo").ToString = "42" Then config.utilizarJurosCompostos = cValor 'Configurção que permite utilizar juros no sistema
                If rs("nCodigo").ToString = "43" Then config.identificarFuncionarioDevolucaoCondicional = cValor 'Configuração que permite identificar ou não o funcionário que fez a devolução condicional
                If rs("nCodigo").ToString = "44" Then config.mostrarDataUltimaCompraPeca = cValor ' Configuração que permite exibir ou não a data da última compra da peça na venda ao digitar o seu código
                If rs("nCodigo").ToString = "45" Then config.modeloCarneMatricial = cValor 'Configuração para que a impressão do carne sempre seja com modelo novo ou antigo
                If rs("nCodigo").ToString = "46" Then config.habiliarDataVenda = cValor 'Configuração que habilita a possibilidade de informar uma data de venda diferente da data atual
                If rs("nCodigo").ToString = "47" Then config.habilitarDescontosAcrecimosBaixaFichaCliente = cValor 'Determinar se ao dar baixa em uma ficha de cliente podemos adicionar acréscimos e descontos ao valor da baixa
                If rs("nCodigo").ToString = "48" Then config.validarLimiteCreditoCondicional = cValor 'Configuração que informa o sistema se o limite de crédito deve ou não ser validado nas venda com devolução condicional
                If rs("nCodigo").ToString = "49" Then config.controlarCaixaPorUsuario = cValor 'Faz com que cada usuario tenha o seu caixa
                If rs("nCodigo").ToString = "50" Then config.habilitarCampoQuantidadePeca = cValor 'Faz com que apareça o campo quantidade em peças
                If rs("nCodigo").ToString = "51" Then config.mensagemFichaCliente = cValor 'Mensagem Para ficha de Cliente
                If rs("nCodigo").ToString = "52" Then config.caminhoGBAK = cValor 'Caminho do GBAK
                If rs("nCodigo").ToString = "53" Then config.serieNFe = cValor 'Serie da Nota Fiscal Eletrônica
                ' Passing through CInt turns "1.0" into 1, stored as "1" in the String field.
                If rs("nCodigo").ToString = "54" Then config.tipoAmbiente = CInt(cValor)
                If rs("nCodigo").ToString = "55" Then config.infAdicionais = cValor
                If rs("nCodigo").ToString = "56" Then config.versaoSoftwre = cValor
                If rs("nCodigo").ToString = "57" Then config.validarDadosClienteAberturaVenda = cValor 'Determinar se será validado ou não os campos telefone/endereço/CPF e Data de nascimento do cliente na abertura do sistema
                If rs("nCodigo").ToString = "58" Then config.incrementarCodigoBarraQuandoDuplicarPeca = cValor 'Determinar se vai incrementar o codigo de barras quando duplicar uma peça na tela de cadastro de peça
                If rs("nCodigo").ToString = "59" Then config.caminhoFotosProdutos = cValor 'Determinar o caminho das fotos de produto
                If rs("nCodigo").ToString = "60" Then config.fusoHorarioGMT = cValor 'Fuso Horário do GMT
                If rs("nCodigo").ToString = "61" Then config.numeroDiasRelatorioFechamento = CInt(cValor) 'Numero de dias que vai aparecer no relatório de fechamento.
                If rs("nCodigo").ToString = "62" Then config.caminhoFotosVendedores = cValor 'Caminho das fotos dos vendedores
                If rs("nCodigo").ToString = "63" Then config.codigoAtivacaoSat = cValor 'Codigo de Ativação do SAT
                If rs("nCodigo").ToString = "64" Then config.assinaturaVinculacaoSat = cTipo 'Assinatura de Vinculação do Codigo de Ativação Sat
                If rs("nCodigo").ToString = "65" Then config.caminhoDLLPrincipal = cValor 'Caminho DLL Principal
                If rs("nCodigo").ToString = "66" Then config.caminhoDLLAuxiliar = cValor 'Caminho DLL Auxiliar
                If rs("nCodigo").ToString = "67" Then config.cnpjSoftwareHouse = cValor 'Cnpj Software House
                If rs("nCodigo").ToString = "68" Then config.exibirMensagemPrazoCondicional = cValor 'Exibir Mensagem Erro Prazo Condicional
                If rs("nCodigo").ToString = "70" Then config.gerarCodigoBarrasEan13 = cValor 'Gerar Código de Barras EAN-13
                If rs("nCodigo").ToString = "71" Then config.reciboBaixa = cValor 'Imprimir Recibo de Baixa
                If rs("nCodigo").ToString = "72" Then config.exigirCPF = cValor 'Exigir CPF
            Loop

            'Fechando o RS
            rs.Close()

        Catch ex As Exception

            ' The error is only shown, not rethrown, so Main goes on with a partly filled config.
            mostrarErro(ex)

            If rs IsNot Nothing Then
                rs.Close()
            End If

        End Try

    End Sub

    Sub carregarConfiguracoesLocais()

        Dim linha() As String 'Array de String que recebe cada linha do arquivo de configuração

        ReDim linha(2) 'Este arquivo de configuração está dividido em seções [seção] onde cada seção possui uma ou mais linhas

        Dim linhaRaw As String 'String onde será carregada cada linha
        Dim sr As IO.StreamReader 'Simula um arquivo texto

        ' Opened relative to the current directory. A missing file throws and ends startup through
        ' the catch in Main.
        sr = IO.File.OpenText("config.ini")

        linhaRaw = ""

        Do While (sr.EndOfStream = False)

            linhaRaw = sr.ReadLine 'Lendo a linha do arquivo

            ' The header must match the whole line exactly. The value is taken from the next line,
            ' after "Path=", and a next line without "Path=" throws on the index.
            If linhaRaw = "[Path foto]" Then 'Vamos configurar o caminho das fotso do sitema

                linhaRaw = sr.ReadLine

                caminhoFotoSistema = Split(linhaRaw, "Path=")(1)

            End If

            ' The line tested here may be the value line just read for the photo path. A repeated
            ' section overwrites the earlier value.
            If linhaRaw = "[Cor fundo]" Then

                linhaRaw = sr.ReadLine

                rgbPlanoFundo = Split(linhaRaw, "RGB=")(1)

            End If

        Loop

        sr.Close()

    End Sub

    Private Function isSistemaBloqueado() As Boolean

        Dim conn As DbConnection = Nothing

        Try

            ' Runs after the route is chosen, so it uses the selected server.
            conn = getConexao()

            'Verificando se existe a tabela de bloqueio
            verificarExistenciaControleAcessoLocal(conn)

            'Verificando se o sistema está bloqueado
            Return isBloqueadoLocal(conn)

        Catch ex As Exception
            Throw ex
        Finally

            If Not IsNothing(conn) Then
                conn.Close()
            End If

        End Try

    End Function

    ''' <summary>
    ''' Filled only by carregarParametrosUsuario from the config table. Short fields overflow above
    ''' 32767, and fields whose code is absent keep their type default.
    ''' </summary>
    Public Structure configuracaoSistema

        Dim percentual_juros As Double
        Dim coluna_impressao_carne As Integer
        Dim nlimite_credito_cliente As Double
        Dim nprazo_orcamento As Double
        Dim nprazo_prova As Double
        Dim nlinha_envelope_cliente As Short
        Dim ncoluna_envelope_cliente As Short
        Dim ncodigo_condicao_preco_cheio As Short
        Dim imprimir_autenticacao As Boolean

        Dim npermitir_desconto_venda As Short
        Dim npermitir_quantidade_venda As Short
        Dim coluna_autenticacao As Double

        Dim npermitir_edicao_data_baixa As Short
        Dim npermitir_edicao_valor_unitario As Short


        Dim exibir_margem_lucro_cadastro_peca As Short
        Dim nexibir_painel_lembrete As Boolean
        Dim nqtde_dias_carencia As Short
        Dim nconsiderar_predatado_caixa As Short
        Dim caminhoDasFotos As String
        Dim caminhoFotosProdutos As String
        Dim caminhoFotosVendedores As String
        Dim npermitir_venda_negativa_item As Short
        Dim qtdeUltimosItensFichaCliente As Short
        Dim codigoCfop As String
        Dim permitirAlterarCfop As Boolean
        Dim permitirAlterarNumeroNotaVenda As Boolean
        Dim formaDePagamentoCredito As String
        Dim cfopPadraoDevolucaoVenda As String
        Dim linhas_carnet As Short
        Dim nmargem_lucro As Short
        Dim tipoArredondamentoFechamentoVendaPrazo As Short
        Dim permitirEdicaoCampoTotalBaixa As Boolean
        Dim sugerirLancamentoDeSaldoInicial As Boolean
        Dim permitirParctoValorInfFichaCliente As Boolean
        Dim retirarClienteSituacaoBloqueado As Boolean
        Dim utilizarJurosCompostos As Boolean
        Dim identificarFuncionarioDevolucaoCondicional As Boolean
        Dim mostrarDataUltimaCompraPeca As Boolean
        Dim modeloCarneMatricial As String
        Dim habiliarDataVenda As Boolean
        Dim habilitarDescontosAcrecimosBaixaFichaCliente As Boolean
        Dim validarLimiteCreditoCondicional As Boolean
        Dim controlarCaixaPorUsuario As Boolean
        Dim habilitarCampoQuantidadePeca As Boolean
        Dim mensagemFichaCliente As String
        Dim caminhoGBAK As String
        Dim serieNFe As String
        Dim tipoAmbiente As String
        Dim fusoHorarioGMT As String
        Dim infAdicionais As String
        Dim versaoSoftwre As String
        Dim validarDadosClienteAberturaVenda As Boolean
        Dim incrementarCodigoBarraQuandoDuplicarPeca As Boolean
        Dim numeroDiasRelatorioFechamento As Integer
        Dim codigoAtivacaoSat As String
        Dim assinaturaVinculacaoSat As String
        Dim caminhoDLLPrincipal As String
        Dim caminhoDLLAuxiliar As String
        Dim cnpjSoftwareHouse As String
        Dim exibirMensagemPrazoCondicional As Boolean
        Dim gerarCodigoBarrasEan13 As Boolean
        Dim reciboBaixa As Boolean
        Dim exigirCPF As Boolean
    End Structure

End Module
