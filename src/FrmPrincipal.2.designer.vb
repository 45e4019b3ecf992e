Partial Class FrmPrincipal
    Inherits System.Windows.Forms.Form

    Friend WithEvents toolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuExportarSat As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuCancelarCFe As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents relatorioDeEstoquePorMarcaEmModelosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents relContaPagasFornecedor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuAtualizarTabelaNCMIBPT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuRelCompraMarcaPeriodoGrupo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuRelCompras As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents vendaporsexoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents folderBrowserDialogBackup As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ajustarMargensDosRelatóriosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents toolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents menuConsultaHistorioCondPeca As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuLocalizaConsignacaoPeca As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuLocalizarVendaPeca As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuHistoricoPeca As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Sep03 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuRelCliente As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuConsultas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuFechamentoCaixa As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuSaldoinicial As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuTransferencia As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separador019 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuChequePreCliente As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separa As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuResumoSaldo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuMovimentacaoConta As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuConciliacaoBancaria As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuLocalizaLanctoCaixa As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuIncluirLanctoCaixa As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuLanctoCaixa As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separador16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuContasPagas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuContasPagar As System.Windows.Forms.ToolStripMenuItem
End Class
