Partial Class FrmPrincipal
    Inherits System.Windows.Forms.Form

    Friend WithEvents _Toolbar1_Button2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _Toolbar1_Button1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Toolbar1 As System.Windows.Forms.ToolStrip
    Friend WithEvents _StatusBar1_Panel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents menuRelEstoqueColecao As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RelExtratoEstoqueSubGrupo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RelExtratoEstoque As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents relExtratoEtoqueMarcaSubgrupo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuRelCustoZerado As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RelEstoqueMarcas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RelEstoqueColecao As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RelItensNegativados As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RelatorioGeralGrupoCorrido As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents relGeralEstoque As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents relatorioEstoqueValoresColecaoMarca As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents relGeralEstoquePreco As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuRelEstoque As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RelComprasDetalhadoSemPrecoCusto As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuRelComprasDetalhadas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents relProdutosColecao As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RelVendaProduto As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RelResumoVendaMarca As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DemostrativoGraficoVendasGrupos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RelVendasAbaixoPrecoVenda As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuresumoVendaMarca As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuVendaMarca As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuVendasDetalhadas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents relVendas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menurelmovimentacao As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuRelatorios As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuconsultaAutenticacao As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RelMarcasCadastradas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuRelCad As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuConsultaPeca As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuConsultaCusto As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuRelFornecedorCadastrado As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sep02 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RelGrupoCadastrado As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuIndiceCliente As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuClientesCidade As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RelSubGrupoCadastrado As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents relClientesSexo As System.Windows.Forms.ToolStripMenuItem
End Class
