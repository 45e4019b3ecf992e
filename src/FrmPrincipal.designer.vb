Partial Class FrmPrincipal
    Inherits System.Windows.Forms.Form

    'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer.
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPrincipal))
        Me.menuCondicionalFuncionario = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MenuAnaliseVendaMarca = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuRelProvas = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuRelAnaliseVendaCondicional = New System.Windows.Forms.ToolStripMenuItem()
        Me.relAnaliseVendaVendedor = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeparadorAnalise = New System.Windows.Forms.ToolStripSeparator()
        Me.menuAnaliseComprasVendasColecao = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuRelVendasFuncionario = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMediaDeVendaPorCadaFuncionarioAtivo = New System.Windows.Forms.ToolStripMenuItem()
        Me.relVendasFuncionarioMarca = New System.Windows.Forms.ToolStripMenuItem()
        Me.Separador01 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuRelResumoVendaFuncionario = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResumoVendasfuncionarioMarca = New System.Windows.Forms.ToolStripMenuItem()
        Me.relColecaoPeriodo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResumoVendaColecao = New System.Windows.Forms.ToolStripMenuItem()
        Me.relContaPagasFornecedor = New System.Windows.Forms.ToolStripMenuItem()
        Me.separadorRelMovimento01 = New System.Windows.Forms.ToolStripSeparator()
        Me.Separador021 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuRelClassificacaoGastosFornecedor = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuContaReceberStatus = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuRelClienteAtrasoPeriodo = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuRelClassificacaoGastos = New System.Windows.Forms.ToolStripMenuItem()
        Me.relContasReceberSelecaoClientes = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuRelClienteBloqueado = New System.Windows.Forms.ToolStripMenuItem()
        Me.relChequePreFornecedor = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuRelContatoCliente = New System.Windows.Forms.ToolStripMenuItem()
        Me.relClientesInativos = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuRelContasPagas = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuRelFinanceiros = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuRelContasPagar = New System.Windows.Forms.ToolStripMenuItem()
        Me.relContaPagarFornecedor = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuContasRecebidas = New System.Windows.Forms.ToolStripMenuItem()
        Me.contasReceberFormaPagamento = New System.Windows.Forms.ToolStripMenuItem()
        Me.relContasRecebidasVencimento = New System.Windows.Forms.ToolStripMenuItem()
        Me.Separador022 = New System.Windows.Forms.ToolStripSeparator()
        Me.RelChePredatadosNaoCompensados = New System.Windows.Forms.ToolStripMenuItem()
        Me.RelChePreClienteCompensado = New System.Windows.Forms.ToolStripMenuItem()
        Me.Separador024 = New System.Windows.Forms.ToolStripSeparator()
        Me.DemonstrativoFechamentoCaixa = New System.Windows.Forms.ToolStripMenuItem()
        Me.relClientesCredores = New System.Windows.Forms.ToolStripMenuItem()
        Me.RelLanctoContaBancaria = New System.Windows.Forms.ToolStripMenuItem()
        Me.relResumoMovimento = New System.Windows.Forms.ToolStripMenuItem()
        Me.relDevolucaoCompras = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuRelComprasFornecedor = New System.Windows.Forms.ToolStripMenuItem()
        Me.relClientesPorAnoNascimento = New System.Windows.Forms.ToolStripMenuItem()
        Me.relProdutosCompradosMarcaColecao = New System.Windows.Forms.ToolStripMenuItem()
        Me.relClienteAniversariantes = New System.Windows.Forms.ToolStripMenuItem()
        Me.relClientesSexo = New System.Windows.Forms.ToolStripMenuItem()
        Me.RelSubGrupoCadastrado = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuClientesCidade = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuIndiceCliente = New System.Windows.Forms.ToolStripMenuItem()
        Me.RelGrupoCadastrado = New System.Windows.Forms.ToolStripMenuItem()
        Me.sep02 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuRelFornecedorCadastrado = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuConsultaCusto = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuConsultaPeca = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuRelCad = New System.Windows.Forms.ToolStripMenuItem()
        Me.RelMarcasCadastradas = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuconsultaAutenticacao = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuRelatorios = New System.Windows.Forms.ToolStripMenuItem()
        Me.menurelmovimentacao = New System.Windows.Forms.ToolStripMenuItem()
        Me.relVendas = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuVendasDetalhadas = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuVendaMarca = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuresumoVendaMarca = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RelVendasAbaixoPrecoVenda = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuRelVendasTotalizadasMes = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.vendaporsexoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DemostrativoGraficoVendasGrupos = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RelResumoVendaMarca = New System.Windows.Forms.ToolStripMenuItem()
        Me.RelVendaProduto = New System.Windows.Forms.ToolStripMenuItem()
        Me.relProdutosColecao = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuExportarSat = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.s2 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuRelCompras = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuRelComprasDetalhadas = New System.Windows.Forms.ToolStripMenuItem()
        Me.RelComprasDetalhadoSemPrecoCusto = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuRelCompraMarcaPeriodoGrupo = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuRelEstoque = New System.Windows.Forms.ToolStripMenuItem()
        Me.relGeralEstoquePreco = New System.Windows.Forms.ToolStripMenuItem()
        Me.relatorioEstoqueValoresColecaoMarca = New System.Windows.Forms.ToolStripMenuItem()
        Me.relGeralEstoque = New System.Windows.Forms.ToolStripMenuItem()
        Me.RelatorioGeralGrupoCorrido = New System.Windows.Forms.ToolStripMenuItem()
        Me.RelItensNegativados = New System.Windows.Forms.ToolStripMenuItem()
        Me.RelEstoqueColecao = New System.Windows.Forms.ToolStripMenuItem()
        Me.RelEstoqueMarcas = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuRelCustoZerado = New System.Windows.Forms.ToolStripMenuItem()
        Me.relExtratoEtoqueMarcaSubgrupo = New System.Windows.Forms.ToolStripMenuItem()
        Me.RelExtratoEstoque = New System.Windows.Forms.ToolStripMenuItem()
        Me.RelExtratoEstoqueSubGrupo = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuRelEstoqueColecao = New System.Windows.Forms.ToolStripMenuItem()
        Me.relatorioDeEstoquePorMarcaEmModelosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._StatusBar1_Panel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Toolbar1 = New System.Windows.Forms.ToolStrip()
        Me._Toolbar1_Button1 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button2 = New System.Windows.Forms.ToolStripSeparator()
        Me._Toolbar1_Button3 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button4 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button5 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button6 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button7 = New System.Windows.Forms.ToolStripSeparator()
        Me._Toolbar1_Button8 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button9 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button10 = New System.Windows.Forms.ToolStripSeparator()
        Me._Toolbar1_Button11 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button12 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button13 = New System.Windows.Forms.ToolStripSeparator()
        Me._Toolbar1_Button14 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button15 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button16 = New System.Windows.Forms.ToolStripSeparator()
        Me._Toolbar1_Button17 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button18 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button19 = New System.Windows.Forms.ToolStripSeparator()
        Me._Toolbar1_Button20 = New System.Windows.Forms.ToolStripButton()
        Me._StatusBar1_Panel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusBar1 = New System.Windows.Forms.StatusStrip()
        Me.toolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.toolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.menuAlterarSenha = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuAcesso = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuLogOn = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuLogin = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuiCadPermissões = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.s0003 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuConfiguracaoLocal = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuConfiguracao = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuCartaCobranca2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuCarta3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuCartaCobrança = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuAnotacoes = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuUtilitarios = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuAgenda = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuVerificarMensagemSefaz = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuAtualizarTabelaNCMIBPT = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ajustarMargensDosRelatóriosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuImpresso = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuConsultaProdutoPorCodigo = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sep01 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuCadastarFormasPagto = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuAlterarFormaPagto = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuFormasDePagamento = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuAlterarTipoLancamento = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuTipoLancamento = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuCadastrarTipoLancamento = New System.Windows.Forms.ToolStripMenuItem()
        Me.Separador22 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuBancos = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuCadastarConta = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuAlterarConta = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuAlterarCondicaoPago = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuConsultarBanco = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuCadastrarCondicaoPagto = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuTipoDocumento = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuIncluirTipoDocumento = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuLocalizarTipoDocumento = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuCondicoesPagamento = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuCadColecao = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuConsultaColecao = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuColecao = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuAlterarMarcas = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMarcas = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuCadastrarMarcas = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuAlterarSubGrupos = New System.Windows.Forms.ToolStripMenuItem()
        Me.Separador017 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuCadastrarSubGrupos = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuGrupo = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuCadastrarGrupo = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuAlterarGrupo = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuSubGrupo = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuCadastrarBanco = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuCadBancos = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuCadastraClientes = New System.Windows.Forms.ToolStripMenuItem()
        Me.Separador016 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuAlterarLimiteCredito = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuClientes = New System.Windows.Forms.ToolStripMenuItem()
        Me.Separador2 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuAlterarCliente = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeparaStatus = New System.Windows.Forms.ToolStripSeparator()
        Me.Separador21 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuCadastros = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuCadEmpresa = New System.Windows.Forms.ToolStripMenuItem()
        Me.Separador20 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuCidades = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuCadastrarCidades = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuAlterarCidade = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuStatusCliente = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuCadStatus = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuLocalizarStatus = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuClassificacao = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuCadastrarClassificacao = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuLocalizarClassificacao = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeparStatus = New System.Windows.Forms.ToolStripSeparator()
        Me.menuFornecedores = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuCadastrarFornecedores = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuAlterarFornecedores = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuVendedores = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuIncluirVendedores = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuLocalizarVendedores = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuCadFuncionario = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuCadastrarFuncionário = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuLocalizarFuncionario = New System.Windows.Forms.ToolStripMenuItem()
        Me.Separa1 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuProdutos = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuCadastrarProdutos = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuAlterarProduto = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMotivosAjusteEstoque = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuIncluirMotivosAjusteEstoque = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuLocalizarMotivosAjusteEstoque = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.menuMovimentação = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuVendas = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuIncluirVendas = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuLocalizarVendas = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuDevVendas = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuIncluirDevVendas = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuLocalizarDevVenda = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sep11 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuCancelarCFe = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuProvas = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuIncluirProvas = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuLocalizarProvas = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuDevolucao = New System.Windows.Forms.ToolStripMenuItem()
        Me.Separador007 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuCompras = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuIncluirCompras = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuLocalizarCompra = New System.Windows.Forms.ToolStripMenuItem()
        Me.DevolucaoCompra = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuDevolucaoCompra = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuLocalizarDevolucaoCompra = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeparadorMov01 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuLanctoContasPagar = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuIncluirLanctoContasPagar = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuLocalizarLanctoContaPagar = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuAjusteEstoque = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuIncluirAjusteEstoque = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuLocalizarAjusteEstoque = New System.Windows.Forms.ToolStripMenuItem()
        Me.separadorBloqueioClientes = New System.Windows.Forms.ToolStripSeparator()
        Me.menuBloquearClientes = New System.Windows.Forms.ToolStripMenuItem()
        Me.s00001 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuConfEstoque = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuIncluirConferenciaEstoque = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuPesquisarConfEstoque = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMercadoriaComDefeito = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFinanceiros = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFichaContasPendentes = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFichaContasPagas = New System.Windows.Forms.ToolStripMenuItem()
        Me.Separdor015 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuContasPagar = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuContasPagas = New System.Windows.Forms.ToolStripMenuItem()
        Me.Separador16 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuLanctoCaixa = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuIncluirLanctoCaixa = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuLocalizaLanctoCaixa = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuConciliacaoBancaria = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMovimentacaoConta = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuResumoSaldo = New System.Windows.Forms.ToolStripMenuItem()
        Me.Separa = New System.Windows.Forms.ToolStripSeparator()
        Me.menuChequePreCliente = New System.Windows.Forms.ToolStripMenuItem()
        Me.Separador019 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuTransferencia = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuSaldoinicial = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFechamentoCaixa = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuConsultas = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuRelCliente = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sep03 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuHistoricoPeca = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuLocalizarVendaPeca = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuLocalizaConsignacaoPeca = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuConsultaHistorioCondPeca = New System.Windows.Forms.ToolStripMenuItem()
        Me.folderBrowserDialogBackup = New System.Windows.Forms.FolderBrowserDialog()
        Me.clientesClassificados = New System.Windows.Forms.ToolStripMenuItem()
        Me.Toolbar1.SuspendLayout()
        Me.StatusBar1.SuspendLayout()
        Me.MainMenu1.SuspendLayout()
        Me.SuspendLayout()
        '
        'menuCondicionalFuncionario
        '
        Me.menuCondicionalFuncionario.Name = "menuCondicionalFuncionario"
        Me.menuCondicionalFuncionario.Size = New System.Drawing.Size(418, 22)
        Me.menuCondicionalFuncionario.Text = "Condicionais por funcionário"
        '
        'MenuAnaliseVendaMarca
        '
        Me.MenuAnaliseVendaMarca.Name = "MenuAnaliseVendaMarca"
        Me.MenuAnaliseVendaMarca.Size = New System.Drawing.Size(418, 22)
        Me.MenuAnaliseVendaMarca.Text = "Análise de vendas por marca"
        '
        'menuRelProvas
        '
        Me.menuRelProvas.Name = "menuRelProvas"
        Me.menuRelProvas.Size = New System.Drawing.Size(418, 22)
        Me.menuRelProvas.Text = "Condicionais"
        '
        'menuRelAnaliseVendaCondicional
        '
        Me.menuRelAnaliseVendaCondicional.Name = "menuRelAnaliseVendaCondicional"
        Me.menuRelAnaliseVendaCondicional.Size = New System.Drawing.Size(418, 22)
        Me.menuRelAnaliseVendaCondicional.Text = "Análise de vendas por condicionais"
        '
        'relAnaliseVendaVendedor
        '
        Me.relAnaliseVendaVendedor.Name = "relAnaliseVendaVendedor"
        Me.relAnaliseVendaVendedor.Size = New System.Drawing.Size(418, 22)
        Me.relAnaliseVendaVendedor.Text = "Análise de vendas por vendedor"
        '
        'SeparadorAnalise
        '
        Me.SeparadorAnalise.Name = "SeparadorAnalise"
        Me.SeparadorAnalise.Size = New System.Drawing.Size(415, 6)
        '
        'menuAnaliseComprasVendasColecao
        '
        Me.menuAnaliseComprasVendasColecao.Name = "menuAnaliseComprasVendasColecao"
        Me.menuAnaliseComprasVendasColecao.Size = New System.Drawing.Size(418, 22)
        Me.menuAnaliseComprasVendasColecao.Text = "Análise de compras e vendas por marcas"
        '
        'menuRelVendasFuncionario
        '
        Me.menuRelVendasFuncionario.Name = "menuRelVendasFuncionario"
        Me.menuRelVendasFuncionario.Size = New System.Drawing.Size(418, 22)
        Me.menuRelVendasFuncionario.Text = "Vendas por funcionários"
        '
        'menuMediaDeVendaPorCadaFuncionarioAtivo
        '
        Me.menuMediaDeVendaPorCadaFuncionarioAtivo.Name = "menuMediaDeVendaPorCadaFuncionarioAtivo"
        Me.menuMediaDeVendaPorCadaFuncionarioAtivo.Size = New System.Drawing.Size(418, 22)
        Me.menuMediaDeVendaPorCadaFuncionarioAtivo.Text = "Média de venda por cada funcionário ativo"
        '
        'relVendasFuncionarioMarca
        '
        Me.relVendasFuncionarioMarca.Name = "relVendasFuncionarioMarca"
        Me.relVendasFuncionarioMarca.Size = New System.Drawing.Size(418, 22)
        Me.relVendasFuncionarioMarca.Text = "Resumo de vendas por funcionário e marcas (todas as marcas)"
        '
        'Separador01
        '
        Me.Separador01.Name = "Separador01"
        Me.Separador01.Size = New System.Drawing.Size(415, 6)
        '
        'menuRelResumoVendaFuncionario
        '
        Me.menuRelResumoVendaFuncionario.Name = "menuRelResumoVendaFuncionario"
        Me.menuRelResumoVendaFuncionario.Size = New System.Drawing.Size(418, 22)
        Me.menuRelResumoVendaFuncionario.Text = "Resumo de vendas por funcionário"
        '
        'ResumoVendasfuncionarioMarca
        '
        Me.ResumoVendasfuncionarioMarca.Name = "ResumoVendasfuncionarioMarca"
        Me.ResumoVendasfuncionarioMarca.Size = New System.Drawing.Size(418, 22)
        Me.ResumoVendasfuncionarioMarca.Text = "Resumo de vendas por funcionário e marcas (por marca)"
        '
        'relColecaoPeriodo
        '
        Me.relColecaoPeriodo.Name = "relColecaoPeriodo"
        Me.relColecaoPeriodo.Size = New System.Drawing.Size(418, 22)
        Me.relColecaoPeriodo.Text = "Análise de compras e vendas por coleção e período"
        '
        'ResumoVendaColecao
        '
        Me.ResumoVendaColecao.Name = "ResumoVendaColecao"
        Me.ResumoVendaColecao.Size = New System.Drawing.Size(418, 22)
        Me.ResumoVendaColecao.Text = "Resumo de vendas por funcionário e coleção"
        '
        'relContaPagasFornecedor
        '
        Me.relContaPagasFornecedor.Name = "relContaPagasFornecedor"
        Me.relContaPagasFornecedor.Size = New System.Drawing.Size(353, 22)
        Me.relContaPagasFornecedor.Text = "Contas pagas por fornecedor"
        '
        'separadorRelMovimento01
        '
        Me.separadorRelMovimento01.Name = "separadorRelMovimento01"
        Me.separadorRelMovimento01.Size = New System.Drawing.Size(415, 6)
        '
        'Separador021
        '
        Me.Separador021.Name = "Separador021"
        Me.Separador021.Size = New System.Drawing.Size(350, 6)
        '
        'menuRelClassificacaoGastosFornecedor
        '
        Me.menuRelClassificacaoGastosFornecedor.Name = "menuRelClassificacaoGastosFornecedor"
        Me.menuRelClassificacaoGastosFornecedor.Size = New System.Drawing.Size(353, 22)
        Me.menuRelClassificacaoGastosFornecedor.Text = "Relação de gastos por classificação (detalhado)"
        '
        'menuContaReceberStatus
        '
        Me.menuContaReceberStatus.Name = "menuContaReceberStatus"
        Me.menuContaReceberStatus.Size = New System.Drawing.Size(353, 22)
        Me.menuContaReceberStatus.Text = "Contas a receber por status de cliente"
        '
        'menuRelClienteAtrasoPeriodo
        '
        Me.menuRelClienteAtrasoPeriodo.Name = "menuRelClienteAtrasoPeriodo"
        Me.menuRelClienteAtrasoPeriodo.Size = New System.Drawing.Size(353, 22)
        Me.menuRelClienteAtrasoPeriodo.Text = "Contas a receber"
        '
        'menuRelClassificacaoGastos
        '
        Me.menuRelClassificacaoGastos.Name = "menuRelClassificacaoGastos"
        Me.menuRelClassificacaoGastos.Size = New System.Drawing.Size(353, 22)
        Me.menuRelClassificacaoGastos.Text = "Resumo de gastos por classificação (resumido)"
        '
        'relContasReceberSelecaoClientes
        '
        Me.relContasReceberSelecaoClientes.Name = "relContasReceberSelecaoClientes"
        Me.relContasReceberSelecaoClientes.Size = New System.Drawing.Size(353, 22)
        Me.relContasReceberSelecaoClientes.Text = "Contas a receber por seleção de clientes"
        '
        'menuRelClienteBloqueado
        '
        Me.menuRelClienteBloqueado.Name = "menuRelClienteBloqueado"
        Me.menuRelClienteBloqueado.Size = New System.Drawing.Size(418, 22)
        Me.menuRelClienteBloqueado.Text = "Clientes bloqueados"
        '
        'relChequePreFornecedor
        '
        Me.relChequePreFornecedor.Name = "relChequePreFornecedor"
        Me.relChequePreFornecedor.Size = New System.Drawing.Size(353, 22)
        Me.relChequePreFornecedor.Text = "Contas pagas com pré datados  (não compensados)"
        '
        'menuRelContatoCliente
        '
        Me.menuRelContatoCliente.Name = "menuRelContatoCliente"
        Me.menuRelContatoCliente.Size = New System.Drawing.Size(418, 22)
        Me.menuRelContatoCliente.Text = "Contato com clientes por período"
        '
        'relClientesInativos
        '
        Me.relClientesInativos.Name = "relClientesInativos"
        Me.relClientesInativos.Size = New System.Drawing.Size(418, 22)
        Me.relClientesInativos.Text = "Clientes que não compram a ""n"" dias e que não possuem débitos"
        '
        'menuRelContasPagas
        '
        Me.menuRelContasPagas.Name = "menuRelContasPagas"
        Me.menuRelContasPagas.Size = New System.Drawing.Size(353, 22)
        Me.menuRelContasPagas.Text = "Contas pagas  (por período)"
        '
        'menuRelFinanceiros
        '
        Me.menuRelFinanceiros.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuRelContasPagar, Me.menuRelContasPagas, Me.relChequePreFornecedor, Me.menuRelClassificacaoGastos, Me.menuRelClassificacaoGastosFornecedor, Me.relContaPagarFornecedor, Me.relContaPagasFornecedor, Me.Separador021, Me.menuRelClienteAtrasoPeriodo, Me.relContasReceberSelecaoClientes, Me.menuContaReceberStatus, Me.menuContasRecebidas, Me.contasReceberFormaPagamento, Me.relContasRecebidasVencimento, Me.Separador022, Me.RelChePredatadosNaoCompensados, Me.RelChePreClienteCompensado, Me.Separador024, Me.DemonstrativoFechamentoCaixa, Me.relClientesCredores, Me.RelLanctoContaBancaria, Me.relResumoMovimento})
        Me.menuRelFinanceiros.Name = "menuRelFinanceiros"
        Me.menuRelFinanceiros.Size = New System.Drawing.Size(180, 22)
        Me.menuRelFinanceiros.Text = "Financeiros"
        '
        'menuRelContasPagar
        '
        Me.menuRelContasPagar.Name = "menuRelContasPagar"
        Me.menuRelContasPagar.Size = New System.Drawing.Size(353, 22)
        Me.menuRelContasPagar.Text = "Contas a pagar (por período)"
        '
        'relContaPagarFornecedor
        '
        Me.relContaPagarFornecedor.Name = "relContaPagarFornecedor"
        Me.relContaPagarFornecedor.Size = New System.Drawing.Size(353, 22)
        Me.relContaPagarFornecedor.Text = "Contas a pagar por fornecedor"
        '
        'menuContasRecebidas
        '
        Me.menuContasRecebidas.Name = "menuContasRecebidas"
        Me.menuContasRecebidas.Size = New System.Drawing.Size(353, 22)
        Me.menuContasRecebidas.Text = "Contas recebidas por período"
        '
        'contasReceberFormaPagamento
        '
        Me.contasReceberFormaPagamento.Name = "contasReceberFormaPagamento"
        Me.contasReceberFormaPagamento.Size = New System.Drawing.Size(353, 22)
        Me.contasReceberFormaPagamento.Text = "Contas recebidas por período e forma de pagamento"
        '
        'relContasRecebidasVencimento
        '
        Me.relContasRecebidasVencimento.Name = "relContasRecebidasVencimento"
        Me.relContasRecebidasVencimento.Size = New System.Drawing.Size(353, 22)
        Me.relContasRecebidasVencimento.Text = "Contas recebidas por vencimento"
        '
        'Separador022
        '
        Me.Separador022.Name = "Separador022"
        Me.Separador022.Size = New System.Drawing.Size(350, 6)
        '
        'RelChePredatadosNaoCompensados
        '
        Me.RelChePredatadosNaoCompensados.Name = "RelChePredatadosNaoCompensados"
        Me.RelChePredatadosNaoCompensados.Size = New System.Drawing.Size(353, 22)
        Me.RelChePredatadosNaoCompensados.Text = "Cheques Pré Datados - Não compensados"
        '
        'RelChePreClienteCompensado
        '
        Me.RelChePreClienteCompensado.Name = "RelChePreClienteCompensado"
        Me.RelChePreClienteCompensado.Size = New System.Drawing.Size(353, 22)
        Me.RelChePreClienteCompensado.Text = "Cheques Pré Datados - Compensados"
        '
        'Separador024
        '
        Me.Separador024.Name = "Separador024"
        Me.Separador024.Size = New System.Drawing.Size(350, 6)
        '
        'DemonstrativoFechamentoCaixa
        '
        Me.DemonstrativoFechamentoCaixa.Name = "DemonstrativoFechamentoCaixa"
        Me.DemonstrativoFechamentoCaixa.Size = New System.Drawing.Size(353, 22)
        Me.DemonstrativoFechamentoCaixa.Text = "Demonstrativo diário do fechamento de caixa"
        '
        'relClientesCredores
        '
        Me.relClientesCredores.Name = "relClientesCredores"
        Me.relClientesCredores.Size = New System.Drawing.Size(353, 22)
        Me.relClientesCredores.Text = "Relação de clientes credores"
        '
        'RelLanctoContaBancaria
        '
        Me.RelLanctoContaBancaria.Name = "RelLanctoContaBancaria"
        Me.RelLanctoContaBancaria.Size = New System.Drawing.Size(353, 22)
        Me.RelLanctoContaBancaria.Text = "Lançamentos em contas bancárias"
        '
        'relResumoMovimento
        '
        Me.relResumoMovimento.Name = "relResumoMovimento"
        Me.relResumoMovimento.Size = New System.Drawing.Size(353, 22)
        Me.relResumoMovimento.Text = "Resumo do movimento"
        '
        'relDevolucaoCompras
        '
        Me.relDevolucaoCompras.Name = "relDevolucaoCompras"
        Me.relDevolucaoCompras.Size = New System.Drawing.Size(418, 22)
        Me.relDevolucaoCompras.Text = "Devolução de compras"
        '
        'menuRelComprasFornecedor
        '
        Me.menuRelComprasFornecedor.Name = "menuRelComprasFornecedor"
        Me.menuRelComprasFornecedor.Size = New System.Drawing.Size(418, 22)
        Me.menuRelComprasFornecedor.Text = "Compras por fornecedor"
        '
        'relClientesPorAnoNascimento
        '
        Me.relClientesPorAnoNascimento.Name = "relClientesPorAnoNascimento"
        Me.relClientesPorAnoNascimento.Size = New System.Drawing.Size(241, 22)
        Me.relClientesPorAnoNascimento.Text = "Clientes por ano de nascimento"
        '
        'relProdutosCompradosMarcaColecao
        '
        Me.relProdutosCompradosMarcaColecao.Name = "relProdutosCompradosMarcaColecao"
        Me.relProdutosCompradosMarcaColecao.Size = New System.Drawing.Size(418, 22)
        Me.relProdutosCompradosMarcaColecao.Text = "Produtos comprados por marca e coleção"
        '
        'relClienteAniversariantes
        '
        Me.relClienteAniversariantes.Name = "relClienteAniversariantes"
        Me.relClienteAniversariantes.Size = New System.Drawing.Size(241, 22)
        Me.relClienteAniversariantes.Text = "Clientes aniversariantes"
        '
        'relClientesSexo
        '
        Me.relClientesSexo.Name = "relClientesSexo"
        Me.relClientesSexo.Size = New System.Drawing.Size(241, 22)
        Me.relClientesSexo.Text = "Clientes por sexo"
        '
        'RelSubGrupoCadastrado
        '
        Me.RelSubGrupoCadastrado.Name = "RelSubGrupoCadastrado"
        Me.RelSubGrupoCadastrado.Size = New System.Drawing.Size(241, 22)
        Me.RelSubGrupoCadastrado.Text = "Sub grupos cadastrados"
        '
        'menuClientesCidade
        '
        Me.menuClientesCidade.Name = "menuClientesCidade"
        Me.menuClientesCidade.Size = New System.Drawing.Size(241, 22)
        Me.menuClientesCidade.Text = "Clientes por cidade"
        '
        'menuIndiceCliente
        '
        Me.menuIndiceCliente.Name = "menuIndiceCliente"
        Me.menuIndiceCliente.Size = New System.Drawing.Size(241, 22)
        Me.menuIndiceCliente.Text = "Índice de clientes"
        '
        'RelGrupoCadastrado
        '
        Me.RelGrupoCadastrado.Name = "RelGrupoCadastrado"
        Me.RelGrupoCadastrado.Size = New System.Drawing.Size(241, 22)
        Me.RelGrupoCadastrado.Text = "Grupos cadastrados"
        '
        'sep02
        '
        Me.sep02.Name = "sep02"
        Me.sep02.Size = New System.Drawing.Size(279, 6)
        '
        'menuRelFornecedorCadastrado
        '
        Me.menuRelFornecedorCadastrado.Name = "menuRelFornecedorCadastrado"
        Me.menuRelFornecedorCadastrado.Size = New System.Drawing.Size(241, 22)
        Me.menuRelFornecedorCadastrado.Text = "Fornecedores"
        '
        'menuConsultaCusto
        '
        Me.menuConsultaCusto.Name = "menuConsultaCusto"
        Me.menuConsultaCusto.Size = New System.Drawing.Size(282, 22)
        Me.menuConsultaCusto.Text = "Levantamento de custo de mercadorias"
        '
        'menuConsultaPeca
        '
        Me.menuConsultaPeca.Name = "menuConsultaPeca"
        Me.menuConsultaPeca.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.menuConsultaPeca.Size = New System.Drawing.Size(282, 22)
        Me.menuConsultaPeca.Text = "Consultar dados da peça"
        '
        'menuRelCad
        '
        Me.menuRelCad.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuRelFornecedorCadastrado, Me.menuIndiceCliente, Me.clientesClassificados, Me.relClientesSexo, Me.relClientesPorAnoNascimento, Me.relClienteAniversariantes, Me.menuClientesCidade, Me.RelGrupoCadastrado, Me.RelSubGrupoCadastrado, Me.RelMarcasCadastradas})
        Me.menuRelCad.Name = "menuRelCad"
        Me.menuRelCad.Size = New System.Drawing.Size(180, 22)
        Me.menuRelCad.Text = "Cadastros"
        '
        'RelMarcasCadastradas
        '
        Me.RelMarcasCadastradas.Name = "RelMarcasCadastradas"
        Me.RelMarcasCadastradas.Size = New System.Drawing.Size(241, 22)
        Me.RelMarcasCadastradas.Text = "Marcas cadastradas"
        '
        'menuconsultaAutenticacao
        '
        Me.menuconsultaAutenticacao.Name = "menuconsultaAutenticacao"
        Me.menuconsultaAutenticacao.Size = New System.Drawing.Size(282, 22)
        Me.menuconsultaAutenticacao.Text = "Consultar número de autenticação"
        '
        'menuRelatorios
        '
        Me.menuRelatorios.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuRelCad, Me.menurelmovimentacao, Me.menuRelFinanceiros, Me.menuRelEstoque})
        Me.menuRelatorios.Name = "menuRelatorios"
        Me.menuRelatorios.Size = New System.Drawing.Size(71, 16)
        Me.menuRelatorios.Text = "&Relatórios"
        '
        'menurelmovimentacao
        '
        Me.menurelmovimentacao.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.relVendas, Me.toolStripMenuItem2, Me.menuVendasDetalhadas, Me.menuVendaMarca, Me.menuresumoVendaMarca, Me.toolStripMenuItem7, Me.RelVendasAbaixoPrecoVenda, Me.menuRelVendasTotalizadasMes, Me.toolStripMenuItem4, Me.vendaporsexoToolStripMenuItem, Me.DemostrativoGraficoVendasGrupos, Me.toolStripMenuItem5, Me.RelResumoVendaMarca, Me.RelVendaProduto, Me.relProdutosColecao, Me.menuExportarSat, Me.toolStripMenuItem9, Me.toolStripMenuItem8, Me.s2, Me.menuRelCompras, Me.menuRelComprasDetalhadas, Me.RelComprasDetalhadoSemPrecoCusto, Me.relProdutosCompradosMarcaColecao, Me.menuRelComprasFornecedor, Me.relDevolucaoCompras, Me.toolStripMenuItem6, Me.menuRelCompraMarcaPeriodoGrupo, Me.Separador01, Me.menuRelVendasFuncionario, Me.relVendasFuncionarioMarca, Me.ResumoVendasfuncionarioMarca, Me.ResumoVendaColecao, Me.menuRelResumoVendaFuncionario, Me.toolStripMenuItem3, Me.menuMediaDeVendaPorCadaFuncionarioAtivo, Me.SeparadorAnalise, Me.menuRelProvas, Me.menuCondicionalFuncionario, Me.MenuAnaliseVendaMarca, Me.relAnaliseVendaVendedor, Me.menuAnaliseComprasVendasColecao, Me.menuRelAnaliseVendaCondicional, Me.relColecaoPeriodo, Me.separadorRelMovimento01, Me.relClientesInativos, Me.menuRelClienteBloqueado, Me.menuRelContatoCliente})
        Me.menurelmovimentacao.Name = "menurelmovimentacao"
        Me.menurelmovimentacao.Size = New System.Drawing.Size(180, 22)
        Me.menurelmovimentacao.Text = "Movimentação"
        '
        'relVendas
        '
        Me.relVendas.Name = "relVendas"
        Me.relVendas.Size = New System.Drawing.Size(418, 22)
        Me.relVendas.Text = "Vendas (Resumido)"
        '
        'toolStripMenuItem2
        '
        Me.toolStripMenuItem2.Name = "toolStripMenuItem2"
        Me.toolStripMenuItem2.Size = New System.Drawing.Size(418, 22)
        Me.toolStripMenuItem2.Text = "Vendas (Resumido do usuário atual)"
        '
        'menuVendasDetalhadas
        '
        Me.menuVendasDetalhadas.Name = "menuVendasDetalhadas"
        Me.menuVendasDetalhadas.Size = New System.Drawing.Size(418, 22)
        Me.menuVendasDetalhadas.Text = "Vendas (Detalhado)"
        '
        'menuVendaMarca
        '
        Me.menuVendaMarca.Name = "menuVendaMarca"
        Me.menuVendaMarca.Size = New System.Drawing.Size(418, 22)
        Me.menuVendaMarca.Text = "Vendas por marcas"
        '
        'menuresumoVendaMarca
        '
        Me.menuresumoVendaMarca.Name = "menuresumoVendaMarca"
        Me.menuresumoVendaMarca.Size = New System.Drawing.Size(418, 22)
        Me.menuresumoVendaMarca.Text = "Vendas por marcas e cliente"
        '
        'toolStripMenuItem7
        '
        Me.toolStripMenuItem7.Name = "toolStripMenuItem7"
        Me.toolStripMenuItem7.Size = New System.Drawing.Size(418, 22)
        Me.toolStripMenuItem7.Text = "Vendas por marca resumido por subgrupo"
        '
        'RelVendasAbaixoPrecoVenda
        '
        Me.RelVendasAbaixoPrecoVenda.Name = "RelVendasAbaixoPrecoVenda"
        Me.RelVendasAbaixoPrecoVenda.Size = New System.Drawing.Size(418, 22)
        Me.RelVendasAbaixoPrecoVenda.Text = "Vendas abaixo do preço (promoções)"
        '
        'menuRelVendasTotalizadasMes
        '
        Me.menuRelVendasTotalizadasMes.Name = "menuRelVendasTotalizadasMes"
        Me.menuRelVendasTotalizadasMes.Size = New System.Drawing.Size(418, 22)
        Me.menuRelVendasTotalizadasMes.Text = "Vendas totalizadas por mês"
        '
        'toolStripMenuItem4
        '
        Me.toolStripMenuItem4.Name = "toolStripMenuItem4"
        Me.toolStripMenuItem4.Size = New System.Drawing.Size(418, 22)
        Me.toolStripMenuItem4.Text = "Clientes que mais compram (por período)"
        '
        'vendaporsexoToolStripMenuItem
        '
        Me.vendaporsexoToolStripMenuItem.Name = "vendaporsexoToolStripMenuItem"
        Me.vendaporsexoToolStripMenuItem.Size = New System.Drawing.Size(418, 22)
        Me.vendaporsexoToolStripMenuItem.Text = "Vendas por sexo e marca (por período)"
        '
        'DemostrativoGraficoVendasGrupos
        '
        Me.DemostrativoGraficoVendasGrupos.Name = "DemostrativoGraficoVendasGrupos"
        Me.DemostrativoGraficoVendasGrupos.Size = New System.Drawing.Size(418, 22)
        Me.DemostrativoGraficoVendasGrupos.Text = "Demonstrativo gráfico de vendas por grupos"
        '
        'toolStripMenuItem5
        '
        Me.toolStripMenuItem5.Name = "toolStripMenuItem5"
        Me.toolStripMenuItem5.Size = New System.Drawing.Size(418, 22)
        Me.toolStripMenuItem5.Text = "Comparativo gráfico de vendas por período"
        '
        'RelResumoVendaMarca
        '
        Me.RelResumoVendaMarca.Name = "RelResumoVendaMarca"
        Me.RelResumoVendaMarca.Size = New System.Drawing.Size(418, 22)
        Me.RelResumoVendaMarca.Text = "Resumo de vendas por marcas"
        '
        'RelVendaProduto
        '
        Me.RelVendaProduto.Name = "RelVendaProduto"
        Me.RelVendaProduto.Size = New System.Drawing.Size(418, 22)
        Me.RelVendaProduto.Text = "Produtos vendidos por subgrupo"
        '
        'relProdutosColecao
        '
        Me.relProdutosColecao.Name = "relProdutosColecao"
        Me.relProdutosColecao.Size = New System.Drawing.Size(418, 22)
        Me.relProdutosColecao.Text = "Produtos vendidos por coleção"
        '
        'menuExportarSat
        '
        Me.menuExportarSat.Name = "menuExportarSat"
        Me.menuExportarSat.Size = New System.Drawing.Size(418, 22)
        Me.menuExportarSat.Text = "Exportar SATs em XML"
        '
        'toolStripMenuItem9
        '
        Me.toolStripMenuItem9.Name = "toolStripMenuItem9"
        Me.toolStripMenuItem9.Size = New System.Drawing.Size(418, 22)
        Me.toolStripMenuItem9.Text = "Exportar SATs cancelados em XML"
        '
        'toolStripMenuItem8
        '
        Me.toolStripMenuItem8.Name = "toolStripMenuItem8"
        Me.toolStripMenuItem8.Size = New System.Drawing.Size(418, 22)
        Me.toolStripMenuItem8.Text = "Vendas - Cancelamento de SAT"
        '
        's2
        '
        Me.s2.Name = "s2"
        Me.s2.Size = New System.Drawing.Size(415, 6)
        '
        'menuRelCompras
        '
        Me.menuRelCompras.Name = "menuRelCompras"
        Me.menuRelCompras.Size = New System.Drawing.Size(418, 22)
        Me.menuRelCompras.Text = "Compras por período (Resumido)"
        '
        'menuRelComprasDetalhadas
        '
        Me.menuRelComprasDetalhadas.Name = "menuRelComprasDetalhadas"
        Me.menuRelComprasDetalhadas.Size = New System.Drawing.Size(418, 22)
        Me.menuRelComprasDetalhadas.Text = "Compras por período (Detalhado com preço de custo)"
        '
        'RelComprasDetalhadoSemPrecoCusto
        '
        Me.RelComprasDetalhadoSemPrecoCusto.Name = "RelComprasDetalhadoSemPrecoCusto"
        Me.RelComprasDetalhadoSemPrecoCusto.Size = New System.Drawing.Size(418, 22)
        Me.RelComprasDetalhadoSemPrecoCusto.Text = "Compras por período (Detalhado sem preço de custo)"
        '
        'toolStripMenuItem6
        '
        Me.toolStripMenuItem6.Name = "toolStripMenuItem6"
        Me.toolStripMenuItem6.Size = New System.Drawing.Size(418, 22)
        Me.toolStripMenuItem6.Text = "Compras por período, marca e grupo resumido por subgrupo"
        '
        'menuRelCompraMarcaPeriodoGrupo
        '
        Me.menuRelCompraMarcaPeriodoGrupo.Name = "menuRelCompraMarcaPeriodoGrupo"
        Me.menuRelCompraMarcaPeriodoGrupo.Size = New System.Drawing.Size(418, 22)
        Me.menuRelCompraMarcaPeriodoGrupo.Text = "Compras por marca, período e grupo"
        '
        'toolStripMenuItem3
        '
        Me.toolStripMenuItem3.Name = "toolStripMenuItem3"
        Me.toolStripMenuItem3.Size = New System.Drawing.Size(418, 22)
        Me.toolStripMenuItem3.Text = "Relatório de comissão por recebimento"
        Me.toolStripMenuItem3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'menuRelEstoque
        '
        Me.menuRelEstoque.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.relGeralEstoquePreco, Me.relatorioEstoqueValoresColecaoMarca, Me.relGeralEstoque, Me.RelatorioGeralGrupoCorrido, Me.RelItensNegativados, Me.RelEstoqueColecao, Me.RelEstoqueMarcas, Me.menuRelCustoZerado, Me.relExtratoEtoqueMarcaSubgrupo, Me.RelExtratoEstoque, Me.RelExtratoEstoqueSubGrupo, Me.menuRelEstoqueColecao, Me.relatorioDeEstoquePorMarcaEmModelosToolStripMenuItem})
        Me.menuRelEstoque.Name = "menuRelEstoque"
        Me.menuRelEstoque.Size = New System.Drawing.Size(180, 22)
        Me.menuRelEstoque.Text = "Estoque"
        '
        'relGeralEstoquePreco
        '
        Me.relGeralEstoquePreco.Name = "relGeralEstoquePreco"
        Me.relGeralEstoquePreco.Size = New System.Drawing.Size(389, 22)
        Me.relGeralEstoquePreco.Text = "Relatório geral do estoque com preço de custo e venda"
        '
        'relatorioEstoqueValoresColecaoMarca
        '
        Me.relatorioEstoqueValoresColecaoMarca.Name = "relatorioEstoqueValoresColecaoMarca"
        Me.relatorioEstoqueValoresColecaoMarca.Size = New System.Drawing.Size(389, 22)
        Me.relatorioEstoqueValoresColecaoMarca.Text = "Relatório geral do estoque com valores por coleção e marca"
        '
        'relGeralEstoque
        '
        Me.relGeralEstoque.Name = "relGeralEstoque"
        Me.relGeralEstoque.Size = New System.Drawing.Size(389, 22)
        Me.relGeralEstoque.Text = "Relatório geral do estoque"
        '
        'RelatorioGeralGrupoCorrido
        '
        Me.RelatorioGeralGrupoCorrido.Name = "RelatorioGeralGrupoCorrido"
        Me.RelatorioGeralGrupoCorrido.Size = New System.Drawing.Size(389, 22)
        Me.RelatorioGeralGrupoCorrido.Text = "Relatório geral do estoque (por grupo)"
        '
        'RelItensNegativados
        '
        Me.RelItensNegativados.Name = "RelItensNegativados"
        Me.RelItensNegativados.Size = New System.Drawing.Size(389, 22)
        Me.RelItensNegativados.Text = "Relatório de itens negativados na condicional"
        '
        'RelEstoqueColecao
        '
        Me.RelEstoqueColecao.Name = "RelEstoqueColecao"
        Me.RelEstoqueColecao.Size = New System.Drawing.Size(389, 22)
        Me.RelEstoqueColecao.Text = "Relatório do estoque por coleção"
        '
        'RelEstoqueMarcas
        '
        Me.RelEstoqueMarcas.Name = "RelEstoqueMarcas"
        Me.RelEstoqueMarcas.Size = New System.Drawing.Size(389, 22)
        Me.RelEstoqueMarcas.Text = "Relatório do estoque por marcas"
        '
        'menuRelCustoZerado
        '
        Me.menuRelCustoZerado.Name = "menuRelCustoZerado"
        Me.menuRelCustoZerado.Size = New System.Drawing.Size(389, 22)
        Me.menuRelCustoZerado.Text = "Relatório de peças com custo zerado"
        '
        'relExtratoEtoqueMarcaSubgrupo
        '
        Me.relExtratoEtoqueMarcaSubgrupo.Name = "relExtratoEtoqueMarcaSubgrupo"
        Me.relExtratoEtoqueMarcaSubgrupo.Size = New System.Drawing.Size(389, 22)
        Me.relExtratoEtoqueMarcaSubgrupo.Text = "Extrato de estoque por subgrupo e marca"
        '
        'RelExtratoEstoque
        '
        Me.RelExtratoEstoque.Name = "RelExtratoEstoque"
        Me.RelExtratoEstoque.Size = New System.Drawing.Size(389, 22)
        Me.RelExtratoEstoque.Text = "Extrato de estoque por marcas"
        '
        'RelExtratoEstoqueSubGrupo
        '
        Me.RelExtratoEstoqueSubGrupo.Name = "RelExtratoEstoqueSubGrupo"
        Me.RelExtratoEstoqueSubGrupo.Size = New System.Drawing.Size(389, 22)
        Me.RelExtratoEstoqueSubGrupo.Text = "Extrato de estoque por subgrupo"
        '
        'menuRelEstoqueColecao
        '
        Me.menuRelEstoqueColecao.Name = "menuRelEstoqueColecao"
        Me.menuRelEstoqueColecao.Size = New System.Drawing.Size(389, 22)
        Me.menuRelEstoqueColecao.Text = "Extrato de estoque por coleção"
        '
        'relatorioDeEstoquePorMarcaEmModelosToolStripMenuItem
        '
        Me.relatorioDeEstoquePorMarcaEmModelosToolStripMenuItem.Name = "relatorioDeEstoquePorMarcaEmModelosToolStripMenuItem"
        Me.relatorioDeEstoquePorMarcaEmModelosToolStripMenuItem.Size = New System.Drawing.Size(389, 22)
        Me.relatorioDeEstoquePorMarcaEmModelosToolStripMenuItem.Text = "Relatorio de estoque por marca em modelos"
        '
        '_StatusBar1_Panel2
        '
        Me._StatusBar1_Panel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me._StatusBar1_Panel2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._StatusBar1_Panel2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me._StatusBar1_Panel2.ForeColor = System.Drawing.Color.Black
        Me._StatusBar1_Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me._StatusBar1_Panel2.Name = "_StatusBar1_Panel2"
        Me._StatusBar1_Panel2.Size = New System.Drawing.Size(80, 22)
        Me._StatusBar1_Panel2.Text = "Usuário atual"
        '
        'Toolbar1
        '
        Me.Toolbar1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Toolbar1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Toolbar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._Toolbar1_Button1, Me._Toolbar1_Button2, Me._Toolbar1_Button3, Me._Toolbar1_Button4, Me._Toolbar1_Button5, Me._Toolbar1_Button6, Me._Toolbar1_Button7, Me._Toolbar1_Button8, Me._Toolbar1_Button9, Me._Toolbar1_Button10, Me._Toolbar1_Button11, Me._Toolbar1_Button12, Me._Toolbar1_Button13, Me._Toolbar1_Button14, Me._Toolbar1_Button15, Me._Toolbar1_Button16, Me._Toolbar1_Button17, Me._Toolbar1_Button18, Me._Toolbar1_Button19, Me._Toolbar1_Button20})
        Me.Toolbar1.Location = New System.Drawing.Point(0, 20)
        Me.Toolbar1.Name = "Toolbar1"
        Me.Toolbar1.Size = New System.Drawing.Size(852, 42)
        Me.Toolbar1.TabIndex = 4
        '
        '_Toolbar1_Button1
        '
        Me._Toolbar1_Button1.AutoSize = False
        Me._Toolbar1_Button1.Image = CType(resources.GetObject("_Toolbar1_Button1.Image"), System.Drawing.Image)
        Me._Toolbar1_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button1.Name = "_Toolbar1_Button1"
        Me._Toolbar1_Button1.Size = New System.Drawing.Size(40, 39)
        Me._Toolbar1_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me._Toolbar1_Button1.ToolTipText = "Cadastro do estabelecimento"
        '
        '_Toolbar1_Button2
        '
        Me._Toolbar1_Button2.AutoSize = False
        Me._Toolbar1_Button2.Name = "_Toolbar1_Button2"
        Me._Toolbar1_Button2.Size = New System.Drawing.Size(10, 39)
        '
        '_Toolbar1_Button3
        '
        Me._Toolbar1_Button3.AutoSize = False
        Me._Toolbar1_Button3.Image = CType(resources.GetObject("_Toolbar1_Button3.Image"), System.Drawing.Image)
        Me._Toolbar1_Button3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button3.Name = "_Toolbar1_Button3"
        Me._Toolbar1_Button3.Size = New System.Drawing.Size(40, 39)
        Me._Toolbar1_Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me._Toolbar1_Button3.ToolTipText = "Cadastro de clientes"
        '
        '_Toolbar1_Button4
        '
        Me._Toolbar1_Button4.AutoSize = False
        Me._Toolbar1_Button4.Image = CType(resources.GetObject("_Toolbar1_Button4.Image"), System.Drawing.Image)
        Me._Toolbar1_Button4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button4.Name = "_Toolbar1_Button4"
        Me._Toolbar1_Button4.Size = New System.Drawing.Size(40, 39)
        Me._Toolbar1_Button4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me._Toolbar1_Button4.ToolTipText = "Cadastro de fornecedores"
        '
        '_Toolbar1_Button5
        '
        Me._Toolbar1_Button5.AutoSize = False
        Me._Toolbar1_Button5.Image = CType(resources.GetObject("_Toolbar1_Button5.Image"), System.Drawing.Image)
        Me._Toolbar1_Button5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button5.Name = "_Toolbar1_Button5"
        Me._Toolbar1_Button5.Size = New System.Drawing.Size(40, 39)
        Me._Toolbar1_Button5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me._Toolbar1_Button5.ToolTipText = "Cadastro de produtos"
        '
        '_Toolbar1_Button6
        '
        Me._Toolbar1_Button6.AutoSize = False
        Me._Toolbar1_Button6.Image = CType(resources.GetObject("_Toolbar1_Button6.Image"), System.Drawing.Image)
        Me._Toolbar1_Button6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button6.Name = "_Toolbar1_Button6"
        Me._Toolbar1_Button6.Size = New System.Drawing.Size(40, 39)
        Me._Toolbar1_Button6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me._Toolbar1_Button6.ToolTipText = "Consulta de produtos"
        '
        '_Toolbar1_Button7
        '
        Me._Toolbar1_Button7.AutoSize = False
        Me._Toolbar1_Button7.Name = "_Toolbar1_Button7"
        Me._Toolbar1_Button7.Size = New System.Drawing.Size(10, 39)
        '
        '_Toolbar1_Button8
        '
        Me._Toolbar1_Button8.AutoSize = False
        Me._Toolbar1_Button8.Image = CType(resources.GetObject("_Toolbar1_Button8.Image"), System.Drawing.Image)
        Me._Toolbar1_Button8.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button8.Name = "_Toolbar1_Button8"
        Me._Toolbar1_Button8.Size = New System.Drawing.Size(40, 39)
        Me._Toolbar1_Button8.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me._Toolbar1_Button8.ToolTipText = "Vendas"
        '
        '_Toolbar1_Button9
        '
        Me._Toolbar1_Button9.AutoSize = False
        Me._Toolbar1_Button9.Image = CType(resources.GetObject("_Toolbar1_Button9.Image"), System.Drawing.Image)
        Me._Toolbar1_Button9.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button9.Name = "_Toolbar1_Button9"
        Me._Toolbar1_Button9.Size = New System.Drawing.Size(40, 39)
        Me._Toolbar1_Button9.Tag = ""
        Me._Toolbar1_Button9.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me._Toolbar1_Button9.ToolTipText = "Ficha do cliente (pendente)"
        '
        '_Toolbar1_Button10
        '
        Me._Toolbar1_Button10.AutoSize = False
        Me._Toolbar1_Button10.Name = "_Toolbar1_Button10"
        Me._Toolbar1_Button10.Size = New System.Drawing.Size(10, 39)
        '
        '_Toolbar1_Button11
        '
        Me._Toolbar1_Button11.AutoSize = False
        Me._Toolbar1_Button11.Image = CType(resources.GetObject("_Toolbar1_Button11.Image"), System.Drawing.Image)
        Me._Toolbar1_Button11.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button11.Name = "_Toolbar1_Button11"
        Me._Toolbar1_Button11.Size = New System.Drawing.Size(40, 39)
        Me._Toolbar1_Button11.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me._Toolbar1_Button11.ToolTipText = "Entrar como um novo usuário"
        '
        '_Toolbar1_Button12
        '
        Me._Toolbar1_Button12.AutoSize = False
        Me._Toolbar1_Button12.Image = CType(resources.GetObject("_Toolbar1_Button12.Image"), System.Drawing.Image)
        Me._Toolbar1_Button12.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button12.Name = "_Toolbar1_Button12"
        Me._Toolbar1_Button12.Size = New System.Drawing.Size(40, 39)
        Me._Toolbar1_Button12.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me._Toolbar1_Button12.ToolTipText = "Fechar conta atual"
        '
        '_Toolbar1_Button13
        '
        Me._Toolbar1_Button13.AutoSize = False
        Me._Toolbar1_Button13.Name = "_Toolbar1_Button13"
        Me._Toolbar1_Button13.Size = New System.Drawing.Size(10, 39)
        '
        '_Toolbar1_Button14
        '
        Me._Toolbar1_Button14.AutoSize = False
        Me._Toolbar1_Button14.Image = CType(resources.GetObject("_Toolbar1_Button14.Image"), System.Drawing.Image)
        Me._Toolbar1_Button14.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button14.Name = "_Toolbar1_Button14"
        Me._Toolbar1_Button14.Size = New System.Drawing.Size(40, 39)
        Me._Toolbar1_Button14.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me._Toolbar1_Button14.ToolTipText = "Cheques Pré-Datados"
        '
        '_Toolbar1_Button15
        '
        Me._Toolbar1_Button15.AutoSize = False
        Me._Toolbar1_Button15.Image = CType(resources.GetObject("_Toolbar1_Button15.Image"), System.Drawing.Image)
        Me._Toolbar1_Button15.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button15.Name = "_Toolbar1_Button15"
        Me._Toolbar1_Button15.Size = New System.Drawing.Size(40, 39)
        Me._Toolbar1_Button15.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me._Toolbar1_Button15.ToolTipText = "Lembretes"
        '
        '_Toolbar1_Button16
        '
        Me._Toolbar1_Button16.AutoSize = False
        Me._Toolbar1_Button16.Name = "_Toolbar1_Button16"
        Me._Toolbar1_Button16.Size = New System.Drawing.Size(10, 39)
        '
        '_Toolbar1_Button17
        '
        Me._Toolbar1_Button17.AutoSize = False
        Me._Toolbar1_Button17.Image = CType(resources.GetObject("_Toolbar1_Button17.Image"), System.Drawing.Image)
        Me._Toolbar1_Button17.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button17.Name = "_Toolbar1_Button17"
        Me._Toolbar1_Button17.Size = New System.Drawing.Size(40, 39)
        Me._Toolbar1_Button17.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me._Toolbar1_Button17.ToolTipText = "Contas a pagar"
        '
        '_Toolbar1_Button18
        '
        Me._Toolbar1_Button18.AutoSize = False
        Me._Toolbar1_Button18.Image = CType(resources.GetObject("_Toolbar1_Button18.Image"), System.Drawing.Image)
        Me._Toolbar1_Button18.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button18.Name = "_Toolbar1_Button18"
        Me._Toolbar1_Button18.Size = New System.Drawing.Size(40, 39)
        Me._Toolbar1_Button18.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me._Toolbar1_Button18.ToolTipText = "Lançamentos de caixa e contas"
        '
        '_Toolbar1_Button19
        '
        Me._Toolbar1_Button19.AutoSize = False
        Me._Toolbar1_Button19.Name = "_Toolbar1_Button19"
        Me._Toolbar1_Button19.Size = New System.Drawing.Size(10, 39)
        '
        '_Toolbar1_Button20
        '
        Me._Toolbar1_Button20.AutoSize = False
        Me._Toolbar1_Button20.Image = CType(resources.GetObject("_Toolbar1_Button20.Image"), System.Drawing.Image)
        Me._Toolbar1_Button20.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button20.Name = "_Toolbar1_Button20"
        Me._Toolbar1_Button20.Size = New System.Drawing.Size(40, 39)
        Me._Toolbar1_Button20.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me._Toolbar1_Button20.ToolTipText = "Sair"
        '
        '_StatusBar1_Panel1
        '
        Me._StatusBar1_Panel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me._StatusBar1_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._StatusBar1_Panel1.ForeColor = System.Drawing.Color.Black
        Me._StatusBar1_Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me._StatusBar1_Panel1.Name = "_StatusBar1_Panel1"
        Me._StatusBar1_Panel1.Size = New System.Drawing.Size(45, 22)
        Me._StatusBar1_Panel1.Text = "Versão"
        Me._StatusBar1_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'StatusBar1
        '
        Me.StatusBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._StatusBar1_Panel1, Me._StatusBar1_Panel2, Me.toolStripStatusLabel1, Me.toolStripStatusLabel2})
        Me.StatusBar1.Location = New System.Drawing.Point(0, 474)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Size = New System.Drawing.Size(852, 22)
        Me.StatusBar1.TabIndex = 3
        '
        'toolStripStatusLabel1
        '
        Me.toolStripStatusLabel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.toolStripStatusLabel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.toolStripStatusLabel1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.toolStripStatusLabel1.Margin = New System.Windows.Forms.Padding(0)
        Me.toolStripStatusLabel1.Name = "toolStripStatusLabel1"
        Me.toolStripStatusLabel1.Size = New System.Drawing.Size(95, 22)
        Me.toolStripStatusLabel1.Text = "Banco de dados"
        '
        'toolStripStatusLabel2
        '
        Me.toolStripStatusLabel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.toolStripStatusLabel2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.toolStripStatusLabel2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.toolStripStatusLabel2.Margin = New System.Windows.Forms.Padding(0)
        Me.toolStripStatusLabel2.Name = "toolStripStatusLabel2"
        Me.toolStripStatusLabel2.Size = New System.Drawing.Size(95, 22)
        Me.toolStripStatusLabel2.Text = "Data do sistema"
        '
        'menuAlterarSenha
        '
        Me.menuAlterarSenha.Name = "menuAlterarSenha"
        Me.menuAlterarSenha.Size = New System.Drawing.Size(236, 22)
        Me.menuAlterarSenha.Text = "Alterar senha administrativa"
        '
        'menuAcesso
        '
        Me.menuAcesso.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuLogOn, Me.menuLogin})
        Me.menuAcesso.Name = "menuAcesso"
        Me.menuAcesso.Size = New System.Drawing.Size(56, 16)
        Me.menuAcesso.Text = "&Acesso"
        '
        'menuLogOn
        '
        Me.menuLogOn.Name = "menuLogOn"
        Me.menuLogOn.Size = New System.Drawing.Size(225, 22)
        Me.menuLogOn.Text = "Fechar conta atual"
        '
        'menuLogin
        '
        Me.menuLogin.Name = "menuLogin"
        Me.menuLogin.Size = New System.Drawing.Size(225, 22)
        Me.menuLogin.Text = "Entrar com um novo usuário"
        '
        'menuiCadPermissões
        '
        Me.menuiCadPermissões.Name = "menuiCadPermissões"
        Me.menuiCadPermissões.Size = New System.Drawing.Size(236, 22)
        Me.menuiCadPermissões.Text = "Permissões"
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 3600000
        '
        's0003
        '
        Me.s0003.Name = "s0003"
        Me.s0003.Size = New System.Drawing.Size(233, 6)
        '
        'menuConfiguracaoLocal
        '
        Me.menuConfiguracaoLocal.Name = "menuConfiguracaoLocal"
        Me.menuConfiguracaoLocal.Size = New System.Drawing.Size(236, 22)
        Me.menuConfiguracaoLocal.Text = "Configurações locais"
        '
        'menuConfiguracao
        '
        Me.menuConfiguracao.Name = "menuConfiguracao"
        Me.menuConfiguracao.Size = New System.Drawing.Size(236, 22)
        Me.menuConfiguracao.Text = "Configurações gerais"
        '
        'menuCartaCobranca2
        '
        Me.menuCartaCobranca2.Name = "menuCartaCobranca2"
        Me.menuCartaCobranca2.Size = New System.Drawing.Size(223, 22)
        Me.menuCartaCobranca2.Text = "Carta de cobrança modelo 2"
        '
        'menuCarta3
        '
        Me.menuCarta3.Name = "menuCarta3"
        Me.menuCarta3.Size = New System.Drawing.Size(223, 22)
        Me.menuCarta3.Text = "Carta de cobrança modelo 3"
        '
        'menuCartaCobrança
        '
        Me.menuCartaCobrança.Name = "menuCartaCobrança"
        Me.menuCartaCobrança.Size = New System.Drawing.Size(223, 22)
        Me.menuCartaCobrança.Text = "Carta de cobrança modelo 1"
        '
        'menuAnotacoes
        '
        Me.menuAnotacoes.Name = "menuAnotacoes"
        Me.menuAnotacoes.Size = New System.Drawing.Size(236, 22)
        Me.menuAnotacoes.Text = "Anotações"
        '
        'menuUtilitarios
        '
        Me.menuUtilitarios.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuAgenda, Me.menuAnotacoes, Me.menuConfiguracao, Me.menuConfiguracaoLocal, Me.menuVerificarMensagemSefaz, Me.menuAtualizarTabelaNCMIBPT, Me.s0003, Me.menuiCadPermissões, Me.menuAlterarSenha, Me.toolStripSeparator1, Me.ajustarMargensDosRelatóriosToolStripMenuItem})
        Me.menuUtilitarios.Name = "menuUtilitarios"
        Me.menuUtilitarios.Size = New System.Drawing.Size(69, 16)
        Me.menuUtilitarios.Text = "&Utilitários"
        '
        'menuAgenda
        '
        Me.menuAgenda.Name = "menuAgenda"
        Me.menuAgenda.Size = New System.Drawing.Size(236, 22)
        Me.menuAgenda.Text = "Agenda de telefones"
        '
        'menuVerificarMensagemSefaz
        '
        Me.menuVerificarMensagemSefaz.Name = "menuVerificarMensagemSefaz"
        Me.menuVerificarMensagemSefaz.Size = New System.Drawing.Size(236, 22)
        Me.menuVerificarMensagemSefaz.Text = "Visualizar mensagens da Sefaz"
        '
        'menuAtualizarTabelaNCMIBPT
        '
        Me.menuAtualizarTabelaNCMIBPT.Name = "menuAtualizarTabelaNCMIBPT"
        Me.menuAtualizarTabelaNCMIBPT.Size = New System.Drawing.Size(236, 22)
        Me.menuAtualizarTabelaNCMIBPT.Text = "Atualizar tabela de NCM - IBPT"
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(233, 6)
        '
        'ajustarMargensDosRelatóriosToolStripMenuItem
        '
        Me.ajustarMargensDosRelatóriosToolStripMenuItem.Name = "ajustarMargensDosRelatóriosToolStripMenuItem"
        Me.ajustarMargensDosRelatóriosToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.ajustarMargensDosRelatóriosToolStripMenuItem.Text = "Ajustar margens dos relatórios"
        '
        'menuImpresso
        '
        Me.menuImpresso.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuCartaCobrança, Me.menuCartaCobranca2, Me.menuCarta3})
        Me.menuImpresso.Name = "menuImpresso"
        Me.menuImpresso.Size = New System.Drawing.Size(72, 16)
        Me.menuImpresso.Text = "&Impressos"
        '
        'MenuConsultaProdutoPorCodigo
        '
        Me.MenuConsultaProdutoPorCodigo.Name = "MenuConsultaProdutoPorCodigo"
        Me.MenuConsultaProdutoPorCodigo.Size = New System.Drawing.Size(282, 22)
        Me.MenuConsultaProdutoPorCodigo.Text = "Localizar cadastro da peça"
        '
        'Sep01
        '
        Me.Sep01.Name = "Sep01"
        Me.Sep01.Size = New System.Drawing.Size(279, 6)
        '
        'MenuCadastarFormasPagto
        '
        Me.MenuCadastarFormasPagto.Name = "MenuCadastarFormasPagto"
        Me.MenuCadastarFormasPagto.Size = New System.Drawing.Size(212, 22)
        Me.MenuCadastarFormasPagto.Text = "Cadastar"
        '
        'toolStripMenuItem1
        '
        Me.toolStripMenuItem1.Name = "toolStripMenuItem1"
        Me.toolStripMenuItem1.Size = New System.Drawing.Size(282, 22)
        Me.toolStripMenuItem1.Text = "Condicionais inconsistentes"
        '
        'MenuAlterarFormaPagto
        '
        Me.MenuAlterarFormaPagto.Name = "MenuAlterarFormaPagto"
        Me.MenuAlterarFormaPagto.Size = New System.Drawing.Size(212, 22)
        Me.MenuAlterarFormaPagto.Text = "Localizar / Alterar / Excluir"
        '
        'MenuFormasDePagamento
        '
        Me.MenuFormasDePagamento.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuCadastarFormasPagto, Me.MenuAlterarFormaPagto})
        Me.MenuFormasDePagamento.Name = "MenuFormasDePagamento"
        Me.MenuFormasDePagamento.Size = New System.Drawing.Size(212, 22)
        Me.MenuFormasDePagamento.Text = "Formas de pagamento"
        '
        'MenuAlterarTipoLancamento
        '
        Me.MenuAlterarTipoLancamento.Name = "MenuAlterarTipoLancamento"
        Me.MenuAlterarTipoLancamento.Size = New System.Drawing.Size(212, 22)
        Me.MenuAlterarTipoLancamento.Text = "Localizar / Alterar / Excluir"
        '
        'menuTipoLancamento
        '
        Me.menuTipoLancamento.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuCadastrarTipoLancamento, Me.MenuAlterarTipoLancamento})
        Me.menuTipoLancamento.Name = "menuTipoLancamento"
        Me.menuTipoLancamento.Size = New System.Drawing.Size(212, 22)
        Me.menuTipoLancamento.Text = "Tipos de lançamento"
        '
        'menuCadastrarTipoLancamento
        '
        Me.menuCadastrarTipoLancamento.Name = "menuCadastrarTipoLancamento"
        Me.menuCadastrarTipoLancamento.Size = New System.Drawing.Size(212, 22)
        Me.menuCadastrarTipoLancamento.Text = "Cadastrar"
        '
        'Separador22
        '
        Me.Separador22.Name = "Separador22"
        Me.Separador22.Size = New System.Drawing.Size(209, 6)
        '
        'menuBancos
        '
        Me.menuBancos.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuCadastarConta, Me.menuAlterarConta})
        Me.menuBancos.Name = "menuBancos"
        Me.menuBancos.Size = New System.Drawing.Size(212, 22)
        Me.menuBancos.Text = "Contas bancárias"
        '
        'menuCadastarConta
        '
        Me.menuCadastarConta.Name = "menuCadastarConta"
        Me.menuCadastarConta.Size = New System.Drawing.Size(212, 22)
        Me.menuCadastarConta.Text = "Cadastrar"
        '
        'menuAlterarConta
        '
        Me.menuAlterarConta.Name = "menuAlterarConta"
        Me.menuAlterarConta.Size = New System.Drawing.Size(212, 22)
        Me.menuAlterarConta.Text = "Localizar / Alterar / Excluir"
        '
        'MenuAlterarCondicaoPago
        '
        Me.MenuAlterarCondicaoPago.Name = "MenuAlterarCondicaoPago"
        Me.MenuAlterarCondicaoPago.Size = New System.Drawing.Size(212, 22)
        Me.MenuAlterarCondicaoPago.Text = "Localizar / Alterar / Excluir"
        '
        'menuConsultarBanco
        '
        Me.menuConsultarBanco.Name = "menuConsultarBanco"
        Me.menuConsultarBanco.Size = New System.Drawing.Size(212, 22)
        Me.menuConsultarBanco.Text = "Localizar / Alterar / Excluir"
        '
        'MenuCadastrarCondicaoPagto
        '
        Me.MenuCadastrarCondicaoPagto.Name = "MenuCadastrarCondicaoPagto"
        Me.MenuCadastrarCondicaoPagto.Size = New System.Drawing.Size(212, 22)
        Me.MenuCadastrarCondicaoPagto.Text = "Cadastrar"
        '
        'menuTipoDocumento
        '
        Me.menuTipoDocumento.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuIncluirTipoDocumento, Me.menuLocalizarTipoDocumento})
        Me.menuTipoDocumento.Name = "menuTipoDocumento"
        Me.menuTipoDocumento.Size = New System.Drawing.Size(212, 22)
        Me.menuTipoDocumento.Text = "Tipos de documento"
        '
        'menuIncluirTipoDocumento
        '
        Me.menuIncluirTipoDocumento.Name = "menuIncluirTipoDocumento"
        Me.menuIncluirTipoDocumento.Size = New System.Drawing.Size(120, 22)
        Me.menuIncluirTipoDocumento.Text = "Incluir"
        '
        'menuLocalizarTipoDocumento
        '
        Me.menuLocalizarTipoDocumento.Name = "menuLocalizarTipoDocumento"
        Me.menuLocalizarTipoDocumento.Size = New System.Drawing.Size(120, 22)
        Me.menuLocalizarTipoDocumento.Text = "Localizar"
        '
        'MenuCondicoesPagamento
        '
        Me.MenuCondicoesPagamento.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuCadastrarCondicaoPagto, Me.MenuAlterarCondicaoPago})
        Me.MenuCondicoesPagamento.Name = "MenuCondicoesPagamento"
        Me.MenuCondicoesPagamento.Size = New System.Drawing.Size(212, 22)
        Me.MenuCondicoesPagamento.Text = "Condições de pagamento"
        '
        'menuCadColecao
        '
        Me.menuCadColecao.Name = "menuCadColecao"
        Me.menuCadColecao.Size = New System.Drawing.Size(212, 22)
        Me.menuCadColecao.Text = "Cadastrar"
        '
        'menuConsultaColecao
        '
        Me.menuConsultaColecao.Name = "menuConsultaColecao"
        Me.menuConsultaColecao.Size = New System.Drawing.Size(212, 22)
        Me.menuConsultaColecao.Text = "Localizar / Alterar / Excluir"
        '
        'menuColecao
        '
        Me.menuColecao.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuCadColecao, Me.menuConsultaColecao})
        Me.menuColecao.Name = "menuColecao"
        Me.menuColecao.Size = New System.Drawing.Size(212, 22)
        Me.menuColecao.Text = "Coleções"
        '
        'menuAlterarMarcas
        '
        Me.menuAlterarMarcas.Name = "menuAlterarMarcas"
        Me.menuAlterarMarcas.Size = New System.Drawing.Size(212, 22)
        Me.menuAlterarMarcas.Text = "Localizar / Alterar / Excluir"
        '
        'menuMarcas
        '
        Me.menuMarcas.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuCadastrarMarcas, Me.menuAlterarMarcas})
        Me.menuMarcas.Name = "menuMarcas"
        Me.menuMarcas.Size = New System.Drawing.Size(212, 22)
        Me.menuMarcas.Text = "Marcas"
        '
        'menuCadastrarMarcas
        '
        Me.menuCadastrarMarcas.Name = "menuCadastrarMarcas"
        Me.menuCadastrarMarcas.Size = New System.Drawing.Size(212, 22)
        Me.menuCadastrarMarcas.Text = "Cadastrar"
        '
        'menuAlterarSubGrupos
        '
        Me.menuAlterarSubGrupos.Name = "menuAlterarSubGrupos"
        Me.menuAlterarSubGrupos.Size = New System.Drawing.Size(212, 22)
        Me.menuAlterarSubGrupos.Text = "Localizar / Alterar / Excluir"
        '
        'Separador017
        '
        Me.Separador017.Name = "Separador017"
        Me.Separador017.Size = New System.Drawing.Size(209, 6)
        '
        'menuCadastrarSubGrupos
        '
        Me.menuCadastrarSubGrupos.Name = "menuCadastrarSubGrupos"
        Me.menuCadastrarSubGrupos.Size = New System.Drawing.Size(212, 22)
        Me.menuCadastrarSubGrupos.Text = "Cadastrar"
        '
        'menuGrupo
        '
        Me.menuGrupo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuCadastrarGrupo, Me.menuAlterarGrupo})
        Me.menuGrupo.Name = "menuGrupo"
        Me.menuGrupo.Size = New System.Drawing.Size(212, 22)
        Me.menuGrupo.Text = "Grupos"
        '
        'menuCadastrarGrupo
        '
        Me.menuCadastrarGrupo.Name = "menuCadastrarGrupo"
        Me.menuCadastrarGrupo.Size = New System.Drawing.Size(212, 22)
        Me.menuCadastrarGrupo.Text = "Cadastrar"
        '
        'menuAlterarGrupo
        '
        Me.menuAlterarGrupo.Name = "menuAlterarGrupo"
        Me.menuAlterarGrupo.Size = New System.Drawing.Size(212, 22)
        Me.menuAlterarGrupo.Text = "Localizar / Alterar / Excluir"
        '
        'menuSubGrupo
        '
        Me.menuSubGrupo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuCadastrarSubGrupos, Me.menuAlterarSubGrupos})
        Me.menuSubGrupo.Name = "menuSubGrupo"
        Me.menuSubGrupo.Size = New System.Drawing.Size(212, 22)
        Me.menuSubGrupo.Text = "Sub grupos"
        '
        'menuCadastrarBanco
        '
        Me.menuCadastrarBanco.Name = "menuCadastrarBanco"
        Me.menuCadastrarBanco.Size = New System.Drawing.Size(212, 22)
        Me.menuCadastrarBanco.Text = "Cadastrar"
        '
        'menuCadBancos
        '
        Me.menuCadBancos.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuCadastrarBanco, Me.menuConsultarBanco})
        Me.menuCadBancos.Name = "menuCadBancos"
        Me.menuCadBancos.Size = New System.Drawing.Size(212, 22)
        Me.menuCadBancos.Text = "Bancos"
        '
        'menuCadastraClientes
        '
        Me.menuCadastraClientes.Name = "menuCadastraClientes"
        Me.menuCadastraClientes.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.menuCadastraClientes.Size = New System.Drawing.Size(212, 22)
        Me.menuCadastraClientes.Text = "Cadastrar"
        '
        'Separador016
        '
        Me.Separador016.Name = "Separador016"
        Me.Separador016.Size = New System.Drawing.Size(209, 6)
        '
        'menuAlterarLimiteCredito
        '
        Me.menuAlterarLimiteCredito.Name = "menuAlterarLimiteCredito"
        Me.menuAlterarLimiteCredito.Size = New System.Drawing.Size(212, 22)
        Me.menuAlterarLimiteCredito.Text = "Limite de crédito"
        '
        'menuClientes
        '
        Me.menuClientes.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuCadastraClientes, Me.menuAlterarLimiteCredito, Me.Separador2, Me.menuAlterarCliente})
        Me.menuClientes.Name = "menuClientes"
        Me.menuClientes.Size = New System.Drawing.Size(212, 22)
        Me.menuClientes.Text = "Clientes"
        '
        'Separador2
        '
        Me.Separador2.Name = "Separador2"
        Me.Separador2.Size = New System.Drawing.Size(209, 6)
        '
        'menuAlterarCliente
        '
        Me.menuAlterarCliente.Name = "menuAlterarCliente"
        Me.menuAlterarCliente.Size = New System.Drawing.Size(212, 22)
        Me.menuAlterarCliente.Text = "Localizar / Alterar / Excluir"
        '
        'SeparaStatus
        '
        Me.SeparaStatus.Name = "SeparaStatus"
        Me.SeparaStatus.Size = New System.Drawing.Size(209, 6)
        '
        'Separador21
        '
        Me.Separador21.Name = "Separador21"
        Me.Separador21.Size = New System.Drawing.Size(209, 6)
        '
        'MenuCadastros
        '
        Me.MenuCadastros.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuCadEmpresa, Me.Separador20, Me.menuCidades, Me.Separador21, Me.menuClientes, Me.SeparaStatus, Me.menuStatusCliente, Me.menuClassificacao, Me.SeparStatus, Me.menuFornecedores, Me.menuVendedores, Me.menuCadFuncionario, Me.Separador016, Me.menuCadBancos, Me.menuBancos, Me.MenuCondicoesPagamento, Me.Separador22, Me.MenuFormasDePagamento, Me.menuTipoLancamento, Me.menuTipoDocumento, Me.Separador017, Me.menuGrupo, Me.menuSubGrupo, Me.menuColecao, Me.menuMarcas, Me.Separa1, Me.menuProdutos, Me.menuMotivosAjusteEstoque})
        Me.MenuCadastros.Name = "MenuCadastros"
        Me.MenuCadastros.Size = New System.Drawing.Size(71, 16)
        Me.MenuCadastros.Text = "&Cadastros"
        '
        'MenuCadEmpresa
        '
        Me.MenuCadEmpresa.Name = "MenuCadEmpresa"
        Me.MenuCadEmpresa.Size = New System.Drawing.Size(212, 22)
        Me.MenuCadEmpresa.Text = "Empresa"
        '
        'Separador20
        '
        Me.Separador20.Name = "Separador20"
        Me.Separador20.Size = New System.Drawing.Size(209, 6)
        '
        'menuCidades
        '
        Me.menuCidades.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuCadastrarCidades, Me.menuAlterarCidade})
        Me.menuCidades.Name = "menuCidades"
        Me.menuCidades.Size = New System.Drawing.Size(212, 22)
        Me.menuCidades.Text = "Cidades"
        '
        'MenuCadastrarCidades
        '
        Me.MenuCadastrarCidades.Name = "MenuCadastrarCidades"
        Me.MenuCadastrarCidades.Size = New System.Drawing.Size(212, 22)
        Me.MenuCadastrarCidades.Text = "Cadastrar"
        '
        'menuAlterarCidade
        '
        Me.menuAlterarCidade.Name = "menuAlterarCidade"
        Me.menuAlterarCidade.Size = New System.Drawing.Size(212, 22)
        Me.menuAlterarCidade.Text = "Localizar / Alterar / Excluir"
        '
        'menuStatusCliente
        '
        Me.menuStatusCliente.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuCadStatus, Me.menuLocalizarStatus})
        Me.menuStatusCliente.Name = "menuStatusCliente"
        Me.menuStatusCliente.Size = New System.Drawing.Size(212, 22)
        Me.menuStatusCliente.Text = "Status de cliente"
        '
        'menuCadStatus
        '
        Me.menuCadStatus.Name = "menuCadStatus"
        Me.menuCadStatus.Size = New System.Drawing.Size(212, 22)
        Me.menuCadStatus.Text = "Cadastrar"
        '
        'menuLocalizarStatus
        '
        Me.menuLocalizarStatus.Name = "menuLocalizarStatus"
        Me.menuLocalizarStatus.Size = New System.Drawing.Size(212, 22)
        Me.menuLocalizarStatus.Text = "Localizar / Alterar / Excluir"
        '
        'menuClassificacao
        '
        Me.menuClassificacao.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuCadastrarClassificacao, Me.menuLocalizarClassificacao})
        Me.menuClassificacao.Name = "menuClassificacao"
        Me.menuClassificacao.Size = New System.Drawing.Size(212, 22)
        Me.menuClassificacao.Text = "Classificação de gastos"
        '
        'menuCadastrarClassificacao
        '
        Me.menuCadastrarClassificacao.Name = "menuCadastrarClassificacao"
        Me.menuCadastrarClassificacao.Size = New System.Drawing.Size(212, 22)
        Me.menuCadastrarClassificacao.Text = "Cadastrar"
        '
        'menuLocalizarClassificacao
        '
        Me.menuLocalizarClassificacao.Name = "menuLocalizarClassificacao"
        Me.menuLocalizarClassificacao.Size = New System.Drawing.Size(212, 22)
        Me.menuLocalizarClassificacao.Text = "Localizar / Alterar / Excluir"
        '
        'SeparStatus
        '
        Me.SeparStatus.Name = "SeparStatus"
        Me.SeparStatus.Size = New System.Drawing.Size(209, 6)
        '
        'menuFornecedores
        '
        Me.menuFornecedores.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuCadastrarFornecedores, Me.menuAlterarFornecedores})
        Me.menuFornecedores.Name = "menuFornecedores"
        Me.menuFornecedores.Size = New System.Drawing.Size(212, 22)
        Me.menuFornecedores.Text = "Fornecedores"
        '
        'menuCadastrarFornecedores
        '
        Me.menuCadastrarFornecedores.Name = "menuCadastrarFornecedores"
        Me.menuCadastrarFornecedores.Size = New System.Drawing.Size(212, 22)
        Me.menuCadastrarFornecedores.Text = "Cadastrar"
        '
        'menuAlterarFornecedores
        '
        Me.menuAlterarFornecedores.Name = "menuAlterarFornecedores"
        Me.menuAlterarFornecedores.Size = New System.Drawing.Size(212, 22)
        Me.menuAlterarFornecedores.Text = "Localizar / Alterar / Excluir"
        '
        'menuVendedores
        '
        Me.menuVendedores.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuIncluirVendedores, Me.menuLocalizarVendedores})
        Me.menuVendedores.Name = "menuVendedores"
        Me.menuVendedores.Size = New System.Drawing.Size(212, 22)
        Me.menuVendedores.Text = "Vendedores"
        '
        'menuIncluirVendedores
        '
        Me.menuIncluirVendedores.Name = "menuIncluirVendedores"
        Me.menuIncluirVendedores.Size = New System.Drawing.Size(124, 22)
        Me.menuIncluirVendedores.Text = "Cadastrar"
        '
        'menuLocalizarVendedores
        '
        Me.menuLocalizarVendedores.Name = "menuLocalizarVendedores"
        Me.menuLocalizarVendedores.Size = New System.Drawing.Size(124, 22)
        Me.menuLocalizarVendedores.Text = "Localizar"
        '
        'menuCadFuncionario
        '
        Me.menuCadFuncionario.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuCadastrarFuncionário, Me.menuLocalizarFuncionario})
        Me.menuCadFuncionario.Name = "menuCadFuncionario"
        Me.menuCadFuncionario.Size = New System.Drawing.Size(212, 22)
        Me.menuCadFuncionario.Text = "Funcionários"
        '
        'menuCadastrarFuncionário
        '
        Me.menuCadastrarFuncionário.Name = "menuCadastrarFuncionário"
        Me.menuCadastrarFuncionário.Size = New System.Drawing.Size(124, 22)
        Me.menuCadastrarFuncionário.Text = "Cadastrar"
        '
        'menuLocalizarFuncionario
        '
        Me.menuLocalizarFuncionario.Name = "menuLocalizarFuncionario"
        Me.menuLocalizarFuncionario.Size = New System.Drawing.Size(124, 22)
        Me.menuLocalizarFuncionario.Text = "Localizar"
        '
        'Separa1
        '
        Me.Separa1.Name = "Separa1"
        Me.Separa1.Size = New System.Drawing.Size(209, 6)
        '
        'menuProdutos
        '
        Me.menuProdutos.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuCadastrarProdutos, Me.menuAlterarProduto})
        Me.menuProdutos.Name = "menuProdutos"
        Me.menuProdutos.Size = New System.Drawing.Size(212, 22)
        Me.menuProdutos.Text = "Produtos"
        '
        'menuCadastrarProdutos
        '
        Me.menuCadastrarProdutos.Name = "menuCadastrarProdutos"
        Me.menuCadastrarProdutos.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.menuCadastrarProdutos.Size = New System.Drawing.Size(212, 22)
        Me.menuCadastrarProdutos.Text = "Cadastrar"
        '
        'menuAlterarProduto
        '
        Me.menuAlterarProduto.Name = "menuAlterarProduto"
        Me.menuAlterarProduto.Size = New System.Drawing.Size(212, 22)
        Me.menuAlterarProduto.Text = "Localizar / Alterar / Excluir"
        '
        'menuMotivosAjusteEstoque
        '
        Me.menuMotivosAjusteEstoque.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuIncluirMotivosAjusteEstoque, Me.menuLocalizarMotivosAjusteEstoque})
        Me.menuMotivosAjusteEstoque.Name = "menuMotivosAjusteEstoque"
        Me.menuMotivosAjusteEstoque.Size = New System.Drawing.Size(212, 22)
        Me.menuMotivosAjusteEstoque.Text = "&Motivos ajuste de estoque"
        '
        'menuIncluirMotivosAjusteEstoque
        '
        Me.menuIncluirMotivosAjusteEstoque.Name = "menuIncluirMotivosAjusteEstoque"
        Me.menuIncluirMotivosAjusteEstoque.Size = New System.Drawing.Size(212, 22)
        Me.menuIncluirMotivosAjusteEstoque.Text = "Incluir"
        '
        'menuLocalizarMotivosAjusteEstoque
        '
        Me.menuLocalizarMotivosAjusteEstoque.Name = "menuLocalizarMotivosAjusteEstoque"
        Me.menuLocalizarMotivosAjusteEstoque.Size = New System.Drawing.Size(212, 22)
        Me.menuLocalizarMotivosAjusteEstoque.Text = "Localizar / Alterar / Excluir"
        '
        'MainMenu1
        '
        Me.MainMenu1.AutoSize = False
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuCadastros, Me.menuMovimentação, Me.menuFinanceiros, Me.menuConsultas, Me.menuRelatorios, Me.menuImpresso, Me.menuUtilitarios, Me.menuAcesso})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(852, 20)
        Me.MainMenu1.TabIndex = 5
        '
        'menuMovimentação
        '
        Me.menuMovimentação.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuVendas, Me.menuDevVendas, Me.Sep11, Me.menuCancelarCFe, Me.toolStripSeparator2, Me.menuProvas, Me.menuDevolucao, Me.Separador007, Me.menuCompras, Me.DevolucaoCompra, Me.SeparadorMov01, Me.menuLanctoContasPagar, Me.menuAjusteEstoque, Me.separadorBloqueioClientes, Me.menuBloquearClientes, Me.s00001, Me.menuConfEstoque, Me.menuMercadoriaComDefeito})
        Me.menuMovimentação.Name = "menuMovimentação"
        Me.menuMovimentação.Size = New System.Drawing.Size(99, 16)
        Me.menuMovimentação.Text = "&Movimentação"
        '
        'menuVendas
        '
        Me.menuVendas.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuIncluirVendas, Me.menuLocalizarVendas})
        Me.menuVendas.Name = "menuVendas"
        Me.menuVendas.Size = New System.Drawing.Size(253, 22)
        Me.menuVendas.Text = "Vendas"
        '
        'menuIncluirVendas
        '
        Me.menuIncluirVendas.Name = "menuIncluirVendas"
        Me.menuIncluirVendas.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.menuIncluirVendas.Size = New System.Drawing.Size(148, 22)
        Me.menuIncluirVendas.Text = "Incluir"
        '
        'menuLocalizarVendas
        '
        Me.menuLocalizarVendas.Name = "menuLocalizarVendas"
        Me.menuLocalizarVendas.Size = New System.Drawing.Size(148, 22)
        Me.menuLocalizarVendas.Text = "Localizar"
        '
        'menuDevVendas
        '
        Me.menuDevVendas.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuIncluirDevVendas, Me.menuLocalizarDevVenda})
        Me.menuDevVendas.Name = "menuDevVendas"
        Me.menuDevVendas.Size = New System.Drawing.Size(253, 22)
        Me.menuDevVendas.Text = "Devolução de vendas"
        '
        'menuIncluirDevVendas
        '
        Me.menuIncluirDevVendas.Name = "menuIncluirDevVendas"
        Me.menuIncluirDevVendas.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.menuIncluirDevVendas.Size = New System.Drawing.Size(149, 22)
        Me.menuIncluirDevVendas.Text = "Incluir"
        '
        'menuLocalizarDevVenda
        '
        Me.menuLocalizarDevVenda.Name = "menuLocalizarDevVenda"
        Me.menuLocalizarDevVenda.Size = New System.Drawing.Size(149, 22)
        Me.menuLocalizarDevVenda.Text = "Localizar"
        '
        'Sep11
        '
        Me.Sep11.Name = "Sep11"
        Me.Sep11.Size = New System.Drawing.Size(250, 6)
        '
        'menuCancelarCFe
        '
        Me.menuCancelarCFe.Name = "menuCancelarCFe"
        Me.menuCancelarCFe.Size = New System.Drawing.Size(253, 22)
        Me.menuCancelarCFe.Text = "Cancelar CFe-SAT"
        '
        'toolStripSeparator2
        '
        Me.toolStripSeparator2.Name = "toolStripSeparator2"
        Me.toolStripSeparator2.Size = New System.Drawing.Size(250, 6)
        '
        'menuProvas
        '
        Me.menuProvas.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuIncluirProvas, Me.menuLocalizarProvas})
        Me.menuProvas.Name = "menuProvas"
        Me.menuProvas.Size = New System.Drawing.Size(253, 22)
        Me.menuProvas.Text = "Condicional"
        '
        'menuIncluirProvas
        '
        Me.menuIncluirProvas.Name = "menuIncluirProvas"
        Me.menuIncluirProvas.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.menuIncluirProvas.Size = New System.Drawing.Size(150, 22)
        Me.menuIncluirProvas.Text = "Incluir"
        '
        'menuLocalizarProvas
        '
        Me.menuLocalizarProvas.Name = "menuLocalizarProvas"
        Me.menuLocalizarProvas.Size = New System.Drawing.Size(150, 22)
        Me.menuLocalizarProvas.Text = "Localizar"
        '
        'menuDevolucao
        '
        Me.menuDevolucao.Name = "menuDevolucao"
        Me.menuDevolucao.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.menuDevolucao.Size = New System.Drawing.Size(253, 22)
        Me.menuDevolucao.Text = "Devolução de condicional"
        '
        'Separador007
        '
        Me.Separador007.Name = "Separador007"
        Me.Separador007.Size = New System.Drawing.Size(250, 6)
        '
        'menuCompras
        '
        Me.menuCompras.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuIncluirCompras, Me.menuLocalizarCompra})
        Me.menuCompras.Name = "menuCompras"
        Me.menuCompras.Size = New System.Drawing.Size(253, 22)
        Me.menuCompras.Text = "Compras"
        '
        'menuIncluirCompras
        '
        Me.menuIncluirCompras.Name = "menuIncluirCompras"
        Me.menuIncluirCompras.Size = New System.Drawing.Size(120, 22)
        Me.menuIncluirCompras.Text = "Incluir"
        '
        'menuLocalizarCompra
        '
        Me.menuLocalizarCompra.Name = "menuLocalizarCompra"
        Me.menuLocalizarCompra.Size = New System.Drawing.Size(120, 22)
        Me.menuLocalizarCompra.Text = "Localizar"
        '
        'DevolucaoCompra
        '
        Me.DevolucaoCompra.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuDevolucaoCompra, Me.menuLocalizarDevolucaoCompra})
        Me.DevolucaoCompra.Name = "DevolucaoCompra"
        Me.DevolucaoCompra.Size = New System.Drawing.Size(253, 22)
        Me.DevolucaoCompra.Text = "Devolução de compras"
        '
        'menuDevolucaoCompra
        '
        Me.menuDevolucaoCompra.Name = "menuDevolucaoCompra"
        Me.menuDevolucaoCompra.Size = New System.Drawing.Size(120, 22)
        Me.menuDevolucaoCompra.Text = "Incluir"
        '
        'menuLocalizarDevolucaoCompra
        '
        Me.menuLocalizarDevolucaoCompra.Name = "menuLocalizarDevolucaoCompra"
        Me.menuLocalizarDevolucaoCompra.Size = New System.Drawing.Size(120, 22)
        Me.menuLocalizarDevolucaoCompra.Text = "Localizar"
        '
        'SeparadorMov01
        '
        Me.SeparadorMov01.Name = "SeparadorMov01"
        Me.SeparadorMov01.Size = New System.Drawing.Size(250, 6)
        '
        'menuLanctoContasPagar
        '
        Me.menuLanctoContasPagar.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuIncluirLanctoContasPagar, Me.menuLocalizarLanctoContaPagar})
        Me.menuLanctoContasPagar.Name = "menuLanctoContasPagar"
        Me.menuLanctoContasPagar.Size = New System.Drawing.Size(253, 22)
        Me.menuLanctoContasPagar.Text = "Lançamento de contas a pagar"
        '
        'menuIncluirLanctoContasPagar
        '
        Me.menuIncluirLanctoContasPagar.Name = "menuIncluirLanctoContasPagar"
        Me.menuIncluirLanctoContasPagar.Size = New System.Drawing.Size(120, 22)
        Me.menuIncluirLanctoContasPagar.Text = "Incluir"
        '
        'menuLocalizarLanctoContaPagar
        '
        Me.menuLocalizarLanctoContaPagar.Name = "menuLocalizarLanctoContaPagar"
        Me.menuLocalizarLanctoContaPagar.Size = New System.Drawing.Size(120, 22)
        Me.menuLocalizarLanctoContaPagar.Text = "Localizar"
        '
        'menuAjusteEstoque
        '
        Me.menuAjusteEstoque.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuIncluirAjusteEstoque, Me.menuLocalizarAjusteEstoque})
        Me.menuAjusteEstoque.Name = "menuAjusteEstoque"
        Me.menuAjusteEstoque.Size = New System.Drawing.Size(253, 22)
        Me.menuAjusteEstoque.Text = "Ajustes de estoque"
        '
        'menuIncluirAjusteEstoque
        '
        Me.menuIncluirAjusteEstoque.Name = "menuIncluirAjusteEstoque"
        Me.menuIncluirAjusteEstoque.Size = New System.Drawing.Size(120, 22)
        Me.menuIncluirAjusteEstoque.Text = "Incluir"
        '
        'menuLocalizarAjusteEstoque
        '
        Me.menuLocalizarAjusteEstoque.Name = "menuLocalizarAjusteEstoque"
        Me.menuLocalizarAjusteEstoque.Size = New System.Drawing.Size(120, 22)
        Me.menuLocalizarAjusteEstoque.Text = "Localizar"
        '
        'separadorBloqueioClientes
        '
        Me.separadorBloqueioClientes.Name = "separadorBloqueioClientes"
        Me.separadorBloqueioClientes.Size = New System.Drawing.Size(250, 6)
        '
        'menuBloquearClientes
        '
        Me.menuBloquearClientes.Name = "menuBloquearClientes"
        Me.menuBloquearClientes.Size = New System.Drawing.Size(253, 22)
        Me.menuBloquearClientes.Text = "Bloqueio de clientes"
        '
        's00001
        '
        Me.s00001.Name = "s00001"
        Me.s00001.Size = New System.Drawing.Size(250, 6)
        '
        'menuConfEstoque
        '
        Me.menuConfEstoque.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuIncluirConferenciaEstoque, Me.menuPesquisarConfEstoque})
        Me.menuConfEstoque.Name = "menuConfEstoque"
        Me.menuConfEstoque.Size = New System.Drawing.Size(253, 22)
        Me.menuConfEstoque.Text = "Conferência de estoque"
        '
        'menuIncluirConferenciaEstoque
        '
        Me.menuIncluirConferenciaEstoque.Name = "menuIncluirConferenciaEstoque"
        Me.menuIncluirConferenciaEstoque.Size = New System.Drawing.Size(124, 22)
        Me.menuIncluirConferenciaEstoque.Text = "Incluir"
        '
        'menuPesquisarConfEstoque
        '
        Me.menuPesquisarConfEstoque.Name = "menuPesquisarConfEstoque"
        Me.menuPesquisarConfEstoque.Size = New System.Drawing.Size(124, 22)
        Me.menuPesquisarConfEstoque.Text = "Pesquisar"
        '
        'menuMercadoriaComDefeito
        '
        Me.menuMercadoriaComDefeito.Name = "menuMercadoriaComDefeito"
        Me.menuMercadoriaComDefeito.Size = New System.Drawing.Size(253, 22)
        Me.menuMercadoriaComDefeito.Text = "Mercadorias com defeito"
        '
        'menuFinanceiros
        '
        Me.menuFinanceiros.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuFichaContasPendentes, Me.menuFichaContasPagas, Me.Separdor015, Me.menuContasPagar, Me.menuContasPagas, Me.Separador16, Me.menuLanctoCaixa, Me.menuConciliacaoBancaria, Me.menuMovimentacaoConta, Me.menuResumoSaldo, Me.Separa, Me.menuChequePreCliente, Me.Separador019, Me.menuTransferencia, Me.menuSaldoinicial, Me.menuFechamentoCaixa})
        Me.menuFinanceiros.Name = "menuFinanceiros"
        Me.menuFinanceiros.Size = New System.Drawing.Size(79, 16)
        Me.menuFinanceiros.Text = "&Financeiros"
        '
        'menuFichaContasPendentes
        '
        Me.menuFichaContasPendentes.Name = "menuFichaContasPendentes"
        Me.menuFichaContasPendentes.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.menuFichaContasPendentes.Size = New System.Drawing.Size(277, 22)
        Me.menuFichaContasPendentes.Text = "Ficha do cliente"
        '
        'menuFichaContasPagas
        '
        Me.menuFichaContasPagas.Name = "menuFichaContasPagas"
        Me.menuFichaContasPagas.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.G), System.Windows.Forms.Keys)
        Me.menuFichaContasPagas.Size = New System.Drawing.Size(277, 22)
        Me.menuFichaContasPagas.Text = "Ficha do cliente (Pagas)"
        Me.menuFichaContasPagas.Visible = False
        '
        'Separdor015
        '
        Me.Separdor015.Name = "Separdor015"
        Me.Separdor015.Size = New System.Drawing.Size(274, 6)
        '
        'menuContasPagar
        '
        Me.menuContasPagar.Name = "menuContasPagar"
        Me.menuContasPagar.Size = New System.Drawing.Size(277, 22)
        Me.menuContasPagar.Text = "Contas a pagar"
        '
        'menuContasPagas
        '
        Me.menuContasPagas.Name = "menuContasPagas"
        Me.menuContasPagas.Size = New System.Drawing.Size(277, 22)
        Me.menuContasPagas.Text = "Contas liquidadas"
        '
        'Separador16
        '
        Me.Separador16.Name = "Separador16"
        Me.Separador16.Size = New System.Drawing.Size(274, 6)
        '
        'menuLanctoCaixa
        '
        Me.menuLanctoCaixa.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuIncluirLanctoCaixa, Me.menuLocalizaLanctoCaixa})
        Me.menuLanctoCaixa.Name = "menuLanctoCaixa"
        Me.menuLanctoCaixa.Size = New System.Drawing.Size(277, 22)
        Me.menuLanctoCaixa.Text = "Lançamentos de caixa e contas"
        '
        'menuIncluirLanctoCaixa
        '
        Me.menuIncluirLanctoCaixa.Name = "menuIncluirLanctoCaixa"
        Me.menuIncluirLanctoCaixa.Size = New System.Drawing.Size(120, 22)
        Me.menuIncluirLanctoCaixa.Text = "Incluir"
        '
        'menuLocalizaLanctoCaixa
        '
        Me.menuLocalizaLanctoCaixa.Name = "menuLocalizaLanctoCaixa"
        Me.menuLocalizaLanctoCaixa.Size = New System.Drawing.Size(120, 22)
        Me.menuLocalizaLanctoCaixa.Text = "Localizar"
        '
        'menuConciliacaoBancaria
        '
        Me.menuConciliacaoBancaria.Name = "menuConciliacaoBancaria"
        Me.menuConciliacaoBancaria.Size = New System.Drawing.Size(277, 22)
        Me.menuConciliacaoBancaria.Text = "Conciliação de lançamentos bancários"
        '
        'menuMovimentacaoConta
        '
        Me.menuMovimentacaoConta.Name = "menuMovimentacaoConta"
        Me.menuMovimentacaoConta.Size = New System.Drawing.Size(277, 22)
        Me.menuMovimentacaoConta.Text = "Movimentação de contas"
        '
        'menuResumoSaldo
        '
        Me.menuResumoSaldo.Name = "menuResumoSaldo"
        Me.menuResumoSaldo.Size = New System.Drawing.Size(277, 22)
        Me.menuResumoSaldo.Text = "Resumo de saldo"
        '
        'Separa
        '
        Me.Separa.Name = "Separa"
        Me.Separa.Size = New System.Drawing.Size(274, 6)
        '
        'menuChequePreCliente
        '
        Me.menuChequePreCliente.Name = "menuChequePreCliente"
        Me.menuChequePreCliente.Size = New System.Drawing.Size(277, 22)
        Me.menuChequePreCliente.Text = "Cheques pré-datados de cliente"
        '
        'Separador019
        '
        Me.Separador019.Name = "Separador019"
        Me.Separador019.Size = New System.Drawing.Size(274, 6)
        '
        'menuTransferencia
        '
        Me.menuTransferencia.Name = "menuTransferencia"
        Me.menuTransferencia.Size = New System.Drawing.Size(277, 22)
        Me.menuTransferencia.Text = "Transferência entre contas"
        '
        'menuSaldoinicial
        '
        Me.menuSaldoinicial.Name = "menuSaldoinicial"
        Me.menuSaldoinicial.Size = New System.Drawing.Size(277, 22)
        Me.menuSaldoinicial.Text = "Saldo incial"
        '
        'menuFechamentoCaixa
        '
        Me.menuFechamentoCaixa.Name = "menuFechamentoCaixa"
        Me.menuFechamentoCaixa.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.menuFechamentoCaixa.Size = New System.Drawing.Size(277, 22)
        Me.menuFechamentoCaixa.Text = "Fechamento do caixa"
        '
        'menuConsultas
        '
        Me.menuConsultas.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuRelCliente, Me.Sep03, Me.menuHistoricoPeca, Me.menuLocalizarVendaPeca, Me.menuLocalizaConsignacaoPeca, Me.menuConsultaHistorioCondPeca, Me.toolStripMenuItem1, Me.Sep01, Me.MenuConsultaProdutoPorCodigo, Me.menuConsultaPeca, Me.sep02, Me.menuConsultaCusto, Me.menuconsultaAutenticacao})
        Me.menuConsultas.Name = "menuConsultas"
        Me.menuConsultas.Size = New System.Drawing.Size(71, 16)
        Me.menuConsultas.Text = "Co&nsultas"
        '
        'menuRelCliente
        '
        Me.menuRelCliente.Name = "menuRelCliente"
        Me.menuRelCliente.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.menuRelCliente.Size = New System.Drawing.Size(282, 22)
        Me.menuRelCliente.Text = "Referência de cliente"
        '
        'Sep03
        '
        Me.Sep03.Name = "Sep03"
        Me.Sep03.Size = New System.Drawing.Size(279, 6)
        '
        'menuHistoricoPeca
        '
        Me.menuHistoricoPeca.Name = "menuHistoricoPeca"
        Me.menuHistoricoPeca.Size = New System.Drawing.Size(282, 22)
        Me.menuHistoricoPeca.Text = "Histórico da peça"
        '
        'menuLocalizarVendaPeca
        '
        Me.menuLocalizarVendaPeca.Name = "menuLocalizarVendaPeca"
        Me.menuLocalizarVendaPeca.Size = New System.Drawing.Size(282, 22)
        Me.menuLocalizarVendaPeca.Text = "Localizar venda por peça"
        '
        'menuLocalizaConsignacaoPeca
        '
        Me.menuLocalizaConsignacaoPeca.Name = "menuLocalizaConsignacaoPeca"
        Me.menuLocalizaConsignacaoPeca.Size = New System.Drawing.Size(282, 22)
        Me.menuLocalizaConsignacaoPeca.Text = "Localizar condicional por peça"
        '
        'menuConsultaHistorioCondPeca
        '
        Me.menuConsultaHistorioCondPeca.Name = "menuConsultaHistorioCondPeca"
        Me.menuConsultaHistorioCondPeca.Size = New System.Drawing.Size(282, 22)
        Me.menuConsultaHistorioCondPeca.Text = "Histórico de condicional da peça"
        '
        'clientesClassificados
        '
        Me.clientesClassificados.Name = "clientesClassificados"
        Me.clientesClassificados.Size = New System.Drawing.Size(241, 22)
        Me.clientesClassificados.Text = "Clientes por classificação"
        '
        'FrmPrincipal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(852, 496)
        Me.Controls.Add(Me.Toolbar1)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.MainMenu1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Name = "FrmPrincipal"
        Me.Text = "Controle de lojas"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Toolbar1.ResumeLayout(False)
        Me.Toolbar1.PerformLayout()
        Me.StatusBar1.ResumeLayout(False)
        Me.StatusBar1.PerformLayout()
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
