Partial Class FrmPrincipal
    Inherits System.Windows.Forms.Form

    Friend WithEvents relClienteAniversariantes As ToolStripMenuItem
    Friend WithEvents relProdutosCompradosMarcaColecao As ToolStripMenuItem
    Friend WithEvents relClientesPorAnoNascimento As ToolStripMenuItem
    Friend WithEvents menuRelComprasFornecedor As ToolStripMenuItem
    Friend WithEvents relDevolucaoCompras As ToolStripMenuItem
    Friend WithEvents relResumoMovimento As ToolStripMenuItem
    Friend WithEvents RelLanctoContaBancaria As ToolStripMenuItem
    Friend WithEvents relClientesCredores As ToolStripMenuItem
    Friend WithEvents DemonstrativoFechamentoCaixa As ToolStripMenuItem
    Friend WithEvents Separador024 As ToolStripSeparator
    Friend WithEvents RelChePreClienteCompensado As ToolStripMenuItem
    Friend WithEvents RelChePredatadosNaoCompensados As ToolStripMenuItem
    Friend WithEvents Separador022 As ToolStripSeparator
    Friend WithEvents relContasRecebidasVencimento As ToolStripMenuItem
    Friend WithEvents contasReceberFormaPagamento As ToolStripMenuItem
    Friend WithEvents menuContasRecebidas As ToolStripMenuItem
    Friend WithEvents menuRelContasPagar As ToolStripMenuItem
    Friend WithEvents menuRelFinanceiros As ToolStripMenuItem
    Friend WithEvents menuRelContasPagas As ToolStripMenuItem
    Friend WithEvents relClientesInativos As ToolStripMenuItem
    Friend WithEvents menuRelContatoCliente As ToolStripMenuItem
    Friend WithEvents relChequePreFornecedor As ToolStripMenuItem
    Friend WithEvents menuRelClienteBloqueado As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents relContasReceberSelecaoClientes As ToolStripMenuItem
    Friend WithEvents menuRelClassificacaoGastos As ToolStripMenuItem
    Friend WithEvents menuRelClienteAtrasoPeriodo As ToolStripMenuItem
    Friend WithEvents menuContaReceberStatus As ToolStripMenuItem
    Friend WithEvents menuRelClassificacaoGastosFornecedor As ToolStripMenuItem
    Friend WithEvents Separador021 As ToolStripSeparator
    Friend WithEvents separadorRelMovimento01 As ToolStripSeparator
    Friend WithEvents relContaPagarFornecedor As ToolStripMenuItem
    Friend WithEvents ResumoVendaColecao As ToolStripMenuItem
    Friend WithEvents relColecaoPeriodo As ToolStripMenuItem
    Friend WithEvents ResumoVendasfuncionarioMarca As ToolStripMenuItem
    Friend WithEvents menuRelResumoVendaFuncionario As ToolStripMenuItem
    Friend WithEvents Separador01 As ToolStripSeparator
    Friend WithEvents relVendasFuncionarioMarca As ToolStripMenuItem
    Friend WithEvents menuMediaDeVendaPorCadaFuncionarioAtivo As ToolStripMenuItem
    Friend WithEvents menuRelVendasFuncionario As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuAnaliseComprasVendasColecao As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeparadorAnalise As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents relAnaliseVendaVendedor As ToolStripMenuItem
End Class
