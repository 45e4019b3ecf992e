' Menu click handlers of the main form that open modal dialogs and, for some items, print reports.
' Most handlers first call possuiPermissao with a menu group and an action label. The settings,
' permission and employee screens are gated by verificaSenhaManutencao instead, and a few items
' open with no check at all. Each dialog runs through ShowDialog and is disposed as soon as it
' returns. Where a result is needed, the shared nRetorno and cRetorno values or the dialog's own
' properties are read after it closes and passed on to a report function or a follow-up dialog.
Imports Npgsql
Imports jalrovan.ModuloInicial
Imports jalrovan.ModuloValidacoes
Imports System.IO.Ports
Imports System.Data.OleDb

Partial Public Class FrmPrincipal
    Inherits Form

    Private Sub MenuCadastrarTipoLancamentoClick(sender As Object, e As EventArgs) Handles menuCadastrarTipoLancamento.Click
        ' The first argument of possuiPermissao is the menu group and the second is the action
        ' label. On a False result nothing opens and no message is shown here.
        If possuiPermissao("Cadastros", "Cadastrar tipo de lançamento") Then
            ' binclusao is set before ShowDialog, so it is already True for the whole time the
            ' modal dialog is open.
            FrmCadTipoLancamento.binclusao = True
            FrmCadTipoLancamento.ShowDialog()
            ' Dispose runs right after the modal call returns, so every menu click works with a
            ' dialog that has just been shown and is then released.
            FrmCadTipoLancamento.Dispose()
        End If
    End Sub

    Private Sub MenuCadColecaoClick(sender As Object, e As EventArgs) Handles menuCadColecao.Click
        If possuiPermissao("Cadastros", "Cadastrar coleções") Then
            FrmCadColecao.binclusao = True
            FrmCadColecao.ShowDialog()
            FrmCadColecao.Dispose()
        End If
    End Sub

    Private Sub MenuCadEmpresaClick(sender As Object, e As EventArgs) Handles MenuCadEmpresa.Click
        ' The body is kept in a separate private method so the same permission-checked opening can
        ' be reused without going through the click event.
        chamarCadastroEstabelecimento()
    End Sub

    Private Sub chamarCadastroEstabelecimento()
        If possuiPermissao("Cadastros", "Cadastrar empresa") Then
            ' This screen gets no binclusao flag, unlike the other registration dialogs in this
            ' file.
            FrmEstabelecimento.ShowDialog()
            FrmEstabelecimento.Dispose()
        End If
    End Sub

    Private Sub MenuCadStatusClick(sender As Object, e As EventArgs) Handles menuCadStatus.Click
        If possuiPermissao("Cadastros", "Cadastrar status") Then
            FrmCadStatus.binclusao = True
            FrmCadStatus.ShowDialog()
            FrmCadStatus.Dispose()
        End If
    End Sub

    Private Sub MenuCarta3Click(sender As Object, e As EventArgs) Handles menuCarta3.Click
        If possuiPermissao("Impressos", "Cartas de cobrança modelo 3") Then
            ' The flag is set to False on every open instead of relying on whatever value a
            ' previous caller left behind.
            FrmConsultaClientes.bChamadaDoCadastro = False
            FrmConsultaClientes.ShowDialog()
            FrmConsultaClientes.Dispose()
            ' nRetorno is a shared value read only after the search dialog has closed. Zero is
            ' treated as no client chosen, so neither a letter nor a label is printed.
            If nRetorno <> 0 Then
                ' The report function returns a Boolean. True also triggers the sender/recipient
                ' label for the same client, while False is reported to the user as the client
                ' having no overdue accounts.
                If relatorioCartaCobrancaTerceiroModelo(nRetorno) Then
                    ' The label is printed only after the letter report returned True, so no label
                    ' is produced for a client without a letter.
                    relatorioEtiquetaEmitenteDestinatario(nRetorno)
                Else
                    MsgBox("O cliente não possui contas em atraso!", MsgBoxStyle.Information, "Controle de lojas")
                End If
            End If
        End If
    End Sub

    Private Sub MenuCartaCobrançaClick(sender As Object, e As EventArgs) Handles menuCartaCobrança.Click
        If possuiPermissao("Impressos", "Cartas de cobrança modelo 1") Then
            FrmConsultaClientes.bChamadaDoCadastro = False
            FrmConsultaClientes.ShowDialog()
            FrmConsultaClientes.Dispose()
            If nRetorno <> 0 Then
                ' Same flow as the third-model letter, but it calls the first-model report; only
                ' the permission label and the report function differ.
                If relatorioCartaCobrancaPrimeiroModelo(nRetorno) Then
                    relatorioEtiquetaEmitenteDestinatario(nRetorno)
                Else
                    MsgBox("O cliente não possui contas em atraso!", MsgBoxStyle.Information, "Controle de lojas")
                End If
            End If
        End If
    End Sub

    Private Sub MenuCartaCobranca2Click(sender As Object, e As EventArgs) Handles menuCartaCobranca2.Click
        If possuiPermissao("Impressos", "Cartas de cobrança modelo 2") Then
            FrmConsultaClientes.bChamadaDoCadastro = False
            FrmConsultaClientes.ShowDialog()
            FrmConsultaClientes.Dispose()
            If nRetorno <> 0 Then
                ' Same flow again, with the second-model report; the three letter handlers differ
                ' only in their permission label and report function.
                If relatorioCartaCobrancaSegundoModelo(nRetorno) Then
                    relatorioEtiquetaEmitenteDestinatario(nRetorno)
                Else
                    MsgBox("O cliente não possui contas em atraso!", MsgBoxStyle.Information, "Controle de lojas")
                End If
            End If
        End If
    End Sub

    Private Sub MenuChequePreClienteClick(sender As Object, e As EventArgs) Handles menuChequePreCliente.Click
        ' Delegates to a private method so the permission check and dialog opening live in one
        ' place.
        acessarChequesPreDatados()
    End Sub

    Private Sub acessarChequesPreDatados()
        If possuiPermissao("Financeiros", "Consultar cheque pré-datado do cliente") Then
            FrmLocalizaChequePreCliente.ShowDialog()
            FrmLocalizaChequePreCliente.Dispose()
        End If
    End Sub

    Private Sub MenuClientesCidadeClick(sender As Object, e As EventArgs) Handles menuClientesCidade.Click
        If possuiPermissao("Relatórios", "Clientes por cidade") Then
            ' cTipoConsulta tells the shared FrmConsulta search dialog what to list. The same
            ' dialog is reused below with "Funcionarios" and "Status", so it must be set on every
            ' call.
            FrmConsulta.cTipoConsulta = "Cidades"
            FrmConsulta.ShowDialog()
            FrmConsulta.Dispose()
            ' Both the numeric code in nRetorno and the text in cRetorno are passed to the report.
            ' The report runs only when a non-zero code came back.
            If nRetorno <> 0 Then relatorioClientesPorCidade(nRetorno, cRetorno)
        End If
    End Sub

    Private Sub MenuConciliacaoBancariaClick(sender As Object, e As EventArgs) Handles menuConciliacaoBancaria.Click
        If possuiPermissao("Financeiros", "Consultar conciliação") Then
            FrmConciliacaoBancaria.ShowDialog()
            FrmConciliacaoBancaria.Dispose()
        End If
    End Sub

    Private Sub MenuCondicionalFuncionarioClick(sender As Object, e As EventArgs) Handles menuCondicionalFuncionario.Click
        If possuiPermissao("Relatórios", "Condicional por funcionário") Then
            FrmConsulta.cTipoConsulta = "Funcionarios"
            FrmConsulta.ShowDialog()
            FrmConsulta.Dispose()
            If nRetorno <> 0 Then
                ' The employee code and name chosen in FrmConsulta are handed over before
                ' ShowDialog, because the situation dialog is opened as a separate step after the
                ' search closes.
                FrmSelecionaSituacaoCondicional.codigoFuncionario = nRetorno
                FrmSelecionaSituacaoCondicional.nomeFuncionario = cRetorno
                FrmSelecionaSituacaoCondicional.ShowDialog()
                FrmSelecionaSituacaoCondicional.Dispose()
            End If
        End If
    End Sub

    Private Sub MenuConfiguracaoClick(sender As Object, e As EventArgs) Handles menuConfiguracao.Click
        ' The configuration screen is gated by the maintenance password check rather than by
        ' possuiPermissao.
        If verificaSenhaManutencao() Then
            FrmParametros.ShowDialog()
            FrmParametros.Dispose()
        End If
    End Sub

    Private Sub MenuConfiguracaoLocalClick(sender As Object, e As EventArgs) Handles menuConfiguracaoLocal.Click
        ' No permission or password check is made before the local configuration screen opens.
        FrmConfiguracao.ShowDialog()
        FrmConfiguracao.Dispose()
    End Sub

    Private Sub MenuImportarTabelaNCMIBPTClick(sender As Object, e As EventArgs) Handles menuAtualizarTabelaNCMIBPT.Click
        ' Opens with no permission or password check, like the local configuration item.
        FrmAtualizarTabelaNCMIBPT.ShowDialog()
        FrmAtualizarTabelaNCMIBPT.Dispose()
    End Sub

    Private Sub MenuconsultaAutenticacaoClick(sender As Object, e As EventArgs) Handles menuconsultaAutenticacao.Click
        If possuiPermissao("Consultas", "Consultar número de autenticação") Then
            ' A plain open-and-dispose handler gated only by the permission label.
            FrmConsulaAutenticacao.ShowDialog()
            FrmConsulaAutenticacao.Dispose()
        End If
    End Sub

    Private Sub MenuConsultaColecaoClick(sender As Object, e As EventArgs) Handles menuConsultaColecao.Click
        If possuiPermissao("Cadastros", "Consultar coleções") Then
            FrmConsultaColecao.ShowDialog()
            FrmConsultaColecao.Dispose()
        End If
    End Sub

    Private Sub MenuConsultaCustoClick(sender As Object, e As EventArgs) Handles menuConsultaCusto.Click
        If possuiPermissao("Consultas", "Consultar levantamento de custo de mercadoria") Then
            FrmLevantamentoDeCusto.ShowDialog()
            FrmLevantamentoDeCusto.Dispose()
        End If
    End Sub

    Private Sub MenuConsultaHistorioCondPecaClick(sender As Object, e As EventArgs) Handles menuConsultaHistorioCondPeca.Click
        If possuiPermissao("Consultas", "Histórico de condicional da peça") Then
            FrmHistoricoCondicionalPeca.ShowDialog()
            FrmHistoricoCondicionalPeca.Dispose()
        End If
    End Sub

    Private Sub MenuConsultaPecaClick(sender As Object, e As EventArgs) Handles menuConsultaPeca.Click
        If possuiPermissao("Consultas", "Consultar dados da peça") Then
            FrmConsultaSituacaoProduto.ShowDialog()
            FrmConsultaSituacaoProduto.Dispose()
        End If
    End Sub

    Private Sub MenuConsultaProdutoPorCodigoClick(sender As Object, e As EventArgs) Handles MenuConsultaProdutoPorCodigo.Click
        ' The private method below holds the permission check so the lookup can be started from
        ' other paths as well.
        localizarCadastroPeca()
    End Sub

    Private Sub localizarCadastroPeca()
        If possuiPermissao("Consultas", "Consultar cadastro da peça") Then
            FrmConsultaProdutoPorCodigo.ShowDialog()
            FrmConsultaProdutoPorCodigo.Dispose()
        End If
    End Sub

    Private Sub MenuConsultarBancoClick(sender As Object, e As EventArgs) Handles menuConsultarBanco.Click
        If possuiPermissao("Cadastros", "Consultar bancos") Then
            FrmConsultaBanco.ShowDialog()
            FrmConsultaBanco.Dispose()
        End If
    End Sub

    Private Sub MenuContaReceberStatusClick(sender As Object, e As EventArgs) Handles menuContaReceberStatus.Click
        If possuiPermissao("Relatórios", "Contas a receber por status de cliente") Then
            FrmConsulta.cTipoConsulta = "Status"
            FrmConsulta.ShowDialog()
            FrmConsulta.Dispose()
            ' The period dialog opens only after a status was chosen. If the search returned 0, no
            ' period is asked for at all.
            If nRetorno <> 0 Then
                FrmSelecionaPeriodo.ShowDialog()
                ' The report runs only when both period bounds pass IsDate. If the dialog is
                ' closed without valid dates, the handler silently does nothing. With And, both
                ' IsDate calls are evaluated even when the first is False.
                If IsDate(FrmSelecionaPeriodo.data_base) And IsDate(FrmSelecionaPeriodo.data_teto) Then
                    relatorioContasReceberPorStatus(nRetorno, cRetorno, FrmSelecionaPeriodo.data_base, FrmSelecionaPeriodo.data_teto)
                End If
                ' Dispose is called only after data_base and data_teto have been read, so the
                ' report receives the values from the dialog that was just shown.
                FrmSelecionaPeriodo.Dispose()
            End If
        End If
    End Sub

    Private Sub MenuContasPagasClick(sender As Object, e As EventArgs) Handles menuContasPagas.Click
        If possuiPermissao("Financeiros", "Consultar contas pagas") Then
            FrmContasPagas.ShowDialog()
            FrmContasPagas.Dispose()
        End If
    End Sub
    Private Sub MenuContasRecebidasClick(sender As Object, e As EventArgs) Handles menuContasRecebidas.Click
        If possuiPermissao("Relatórios", "Contas recebidas por período") Then
            FrmSelecionaPeriodo.ShowDialog()
            ' Same period check as the status report. For example, if data_base holds a valid date
            ' but data_teto is empty, IsDate fails on the second value and no report is produced.
            If IsDate(FrmSelecionaPeriodo.data_base) And IsDate(FrmSelecionaPeriodo.data_teto) Then
                relatorioContasRecebidas(FrmSelecionaPeriodo.data_base, FrmSelecionaPeriodo.data_teto)
            End If
            ' Disposal comes after the dates have been consumed by the report call.
            FrmSelecionaPeriodo.Dispose()
        End If
    End Sub

    Private Sub MenuDevolucaoClick(sender As Object, e As EventArgs) Handles menuDevolucao.Click
        If possuiPermissao("Movimentação", "Devolver condicional") Then
            ' When the configuration asks for the employee to be identified on condicional
            ' returns, a login is required before the returns screen opens.
            If config.identificarFuncionarioDevolucaoCondicional Then
                FrmLogin.ShowDialog()
                ' conseguiu_logar is copied to a local before Dispose, so the result comes from
                ' the login dialog that was just closed.
                Dim logou As Boolean = FrmLogin.conseguiu_logar
                FrmLogin.Dispose()
                ' A failed or cancelled login ends the handler, so the returns screen is never
                ' opened.
                If Not logou Then Exit Sub
                ' Runs only after a successful login, before the returns dialog opens.
                mostrarUsuarioAtual()
            End If
            FrmDevolucaoConsignacao.ShowDialog()
            FrmDevolucaoConsignacao.Dispose()
        End If
    End Sub

    Private Sub MenuDevolucaoCompraClick(sender As Object, e As EventArgs) Handles menuDevolucaoCompra.Click
        If possuiPermissao("Movimentação", "Incluir devolução de compra") Then
            FrmAberturaDevolucaoCompra.binclusao = True
            FrmAberturaDevolucaoCompra.ShowDialog()
            FrmAberturaDevolucaoCompra.Dispose()
        End If
    End Sub

    Private Sub MenuFechamentoCaixaClick(sender As Object, e As EventArgs) Handles menuFechamentoCaixa.Click
        If possuiPermissao("Financeiros", "Consultar fechamento do caixa") Then
            FrmFechamentoCaixa.ShowDialog()
            FrmFechamentoCaixa.Dispose()
        End If
    End Sub

    Private Sub MenuFichaContasPendentesClick(sender As Object, e As EventArgs) Handles menuFichaContasPendentes.Click
        chamarFichaCliente()
    End Sub

    Private Sub chamarFichaCliente()
        ' No possuiPermissao or password check is made on this path before the client selection
        ' opens.
        FrmSelecionaCliente.ShowDialog()
        ' nCodigo is a String here, not a number like nRetorno. An empty string means no client
        ' was selected.
        Dim codigo_cliente As String = FrmSelecionaCliente.nCodigo
        FrmSelecionaCliente.Dispose()
        ' The client record is opened only for a non-empty code, and the code is assigned before
        ' ShowDialog so the record dialog has it when it opens.
        If codigo_cliente <> "" Then
            FrmFichaDoCliente.codigo_cliente = codigo_cliente
            FrmFichaDoCliente.ShowDialog()
            FrmFichaDoCliente.Dispose()
        End If
    End Sub

    Private Sub MenuHistoricoPecaClick(sender As Object, e As EventArgs) Handles menuHistoricoPeca.Click
        If possuiPermissao("Consultas", "Consultar histórico da peça") Then
            FrmHistoricoPeca.ShowDialog()
            FrmHistoricoPeca.Dispose()
        End If
    End Sub

    Private Sub MenuiCadPermissõesClick(sender As Object, e As EventArgs) Handles menuiCadPermissões.Click
        ' The permissions screen is gated by the maintenance password instead of possuiPermissao,
        ' so access to it does not depend on the permissions it edits.
        If verificaSenhaManutencao() Then
            FrmConfigurarPermissao.ShowDialog()
            FrmConfigurarPermissao.Dispose()
        End If
    End Sub
    Private Sub MenuIncluirAjusteEstoqueClick(sender As Object, e As EventArgs) Handles menuIncluirAjusteEstoque.Click
        If possuiPermissao("Movimentação", "Incluir ajuste de estoque") Then
            ' This form uses a flag named inclusao rather than binclusao; it is set before the
            ' modal call in the same way.
            FrmAjusteEstoque.inclusao = True
            FrmAjusteEstoque.ShowDialog()
            FrmAjusteEstoque.Dispose()
        End If
    End Sub

    Private Sub MenuIncluirComprasClick(sender As Object, e As EventArgs) Handles menuIncluirCompras.Click
        If possuiPermissao("Movimentação", "Cadastrar compra") Then
            FrmAberturaCompra.binclusao = True
            FrmAberturaCompra.ShowDialog()
            FrmAberturaCompra.Dispose()
        End If
    End Sub

    Private Sub MenuIncluirConferenciaEstoqueClick(sender As Object, e As EventArgs) Handles menuIncluirConferenciaEstoque.Click
        If possuiPermissao("Movimentação", "Incluir conferência de estoque") Then
            FrmConferenciaEstoque.binclusao = True
            FrmConferenciaEstoque.ShowDialog()
            FrmConferenciaEstoque.Dispose()
        End If
    End Sub

    Private Sub MenuIncluirDevVendasClick(sender As Object, e As EventArgs) Handles menuIncluirDevVendas.Click
        If possuiPermissao("Movimentação", "Incluir devolução de venda") Then
            FrmAberturaDevolucaoVenda.binclusao = True
            FrmAberturaDevolucaoVenda.ShowDialog()
            FrmAberturaDevolucaoVenda.Dispose()
        End If
    End Sub

    Private Sub MenuIncluirLanctoCaixaClick(sender As Object, e As EventArgs) Handles menuIncluirLanctoCaixa.Click
        ' A thin wrapper; the permission check and the inclusion flag live in
        ' acessarLancamentoCaixaConta.
        acessarLancamentoCaixaConta()
    End Sub

    Private Sub acessarLancamentoCaixaConta()
        If possuiPermissao("Financeiros", "Incluir lançamento de caixa e conta") Then
            ' Opening from this method always starts the cash entry screen with binclusao set to
            ' True.
            FrmLanctoCaixa.binclusao = True
            FrmLanctoCaixa.ShowDialog()
            FrmLanctoCaixa.Dispose()
        End If
    End Sub

    Private Sub MenuIncluirLanctoContasPagarClick(sender As Object, e As EventArgs) Handles menuIncluirLanctoContasPagar.Click
        ' The check uses the "Movimentação" group even though the item concerns payables; the
        ' group string must match exactly what possuiPermissao expects.
        If possuiPermissao("Movimentação", "Incluir contas a pagar") Then
            FrmLancamentoContasPagar.binclusao = True
            FrmLancamentoContasPagar.ShowDialog()
            FrmLancamentoContasPagar.Dispose()
        End If
    End Sub

    Private Sub MenuIncluirMotivosAjusteEstoqueClick(sender As Object, e As EventArgs) Handles menuIncluirMotivosAjusteEstoque.Click
        If possuiPermissao("Cadastros", "Cadastrar motivos de ajuste de estoque") Then
            FrmCadMotivoAjusteEstoque.binclusao = True
            FrmCadMotivoAjusteEstoque.ShowDialog()
            FrmCadMotivoAjusteEstoque.Dispose()
        End If
    End Sub

    Private Sub MenuIncluirProvasClick(sender As Object, e As EventArgs) Handles menuIncluirProvas.Click
        If possuiPermissao("Movimentação", "Incluir condicional") Then
            FrmAberturaDeCondicional.binclusao = True
            FrmAberturaDeCondicional.ShowDialog()
            FrmAberturaDeCondicional.Dispose()
        End If
    End Sub

    Private Sub MenuIncluirTipoDocumentoClick(sender As Object, e As EventArgs) Handles menuIncluirTipoDocumento.Click
        If possuiPermissao("Cadastros", "Cadastrar tipos de documento") Then
            FrmCadTipoDocumento.binclusao = True
            FrmCadTipoDocumento.ShowDialog()
            FrmCadTipoDocumento.Dispose()
        End If
    End Sub

    Private Sub MenuIncluirVendasClick(sender As Object, e As EventArgs) Handles menuIncluirVendas.Click
        ' Delegates to chamarCadastroVenda so the sale-inclusion flow can be started without a
        ' click event.
        chamarCadastroVenda()
    End Sub

    Private Sub chamarCadastroVenda()
        If possuiPermissao("Movimentação", "Incluir venda") Then
            ' The sale screen always opens here with binclusao set to True.
            FrmAberturaVenda.binclusao = True
            FrmAberturaVenda.ShowDialog()
            FrmAberturaVenda.Dispose()
        End If
    End Sub

    Private Sub MenuIncluirVendedoresClick(sender As Object, e As EventArgs) Handles menuIncluirVendedores.Click
        If possuiPermissao("Cadastros", "Cadastrar vendedores") Then
            FrmCadVendedor.binclusao = True
            FrmCadVendedor.ShowDialog()
            FrmCadVendedor.Dispose()
        End If
    End Sub

    Private Sub MenuIndiceClienteClick(sender As Object, e As EventArgs) Handles menuIndiceCliente.Click
        If possuiPermissao("Relatórios", "Índice de clientes") Then
            FrmSelecionaIndiceCliente.ShowDialog()
            FrmSelecionaIndiceCliente.Dispose()
        End If
    End Sub

    Private Sub MenuLocalizaConsignacaoPecaClick(sender As Object, e As EventArgs) Handles menuLocalizaConsignacaoPeca.Click
        If possuiPermissao("Consultas", "Consultar condicional por peça") Then
            ' This handler uses the same identification setting and login sequence as the
            ' condicional return handler: the lookup opens only after a successful login.
            If config.identificarFuncionarioDevolucaoCondicional Then
                FrmLogin.ShowDialog()
                ' The login result is read into a local before the dialog is disposed, in the same
                ' order as in the returns handler.
                Dim logou As Boolean = FrmLogin.conseguiu_logar
                FrmLogin.Dispose()
                If Not logou Then Exit Sub
                mostrarUsuarioAtual()
            End If
            FrmLocalizarProvaProduto.ShowDialog()
            FrmLocalizarProvaProduto.Dispose()
        End If
    End Sub

    Private Sub MenuLocalizaLanctoCaixaClick(sender As Object, e As EventArgs) Handles menuLocalizaLanctoCaixa.Click
        If possuiPermissao("Financeiros", "Consultar lançamento do caixa") Then
            FrmLocalizaLanctoCaixa.ShowDialog()
            FrmLocalizaLanctoCaixa.Dispose()
        End If
    End Sub

    Private Sub MenuLocalizarMotivosAjusteEstoqueClick(sender As Object, e As EventArgs) Handles menuLocalizarMotivosAjusteEstoque.Click
        If possuiPermissao("Cadastros", "Consultar motivos ajuste de estoque") Then
            FrmConsultaMotivoAjusteEstoque.ShowDialog()
            FrmConsultaMotivoAjusteEstoque.Dispose()
        End If
    End Sub

    Private Sub MenuLocalizarClassificacaoClick(sender As Object, e As EventArgs) Handles menuLocalizarClassificacao.Click
        If possuiPermissao("Cadastros", "Consultar classificação") Then
            FrmConsultaClassificacaoGasto.ShowDialog()
            FrmConsultaClassificacaoGasto.Dispose()
        End If
    End Sub

    Private Sub MenuLocalizarCompraClick(sender As Object, e As EventArgs) Handles menuLocalizarCompra.Click
        If possuiPermissao("Movimentação", "Consultar compra") Then
            ' chamadaDevolucao is explicitly set to False before each open, so a value left over
            ' from another caller does not carry into this menu's use of the same form.
            FrmLocalizaCompra.chamadaDevolucao = False
            FrmLocalizaCompra.ShowDialog()
            FrmLocalizaCompra.Dispose()
        End If
    End Sub

    Private Sub MenuLocalizarDevolucaoCompraClick(sender As Object, e As EventArgs) Handles menuLocalizarDevolucaoCompra.Click
        If possuiPermissao("Movimentação", "Consultar devolução de compra") Then
            FrmLocalizaDevolucaoCompra.ShowDialog()
            FrmLocalizaDevolucaoCompra.Dispose()
        End If
    End Sub

    Private Sub MenuLocalizarDevVendaClick(sender As Object, e As EventArgs) Handles menuLocalizarDevVenda.Click
        If possuiPermissao("Movimentação", "Consultar devolução de venda") Then
            FrmLocalizaDevolucaoVenda.ShowDialog()
            FrmLocalizaDevolucaoVenda.Dispose()
        End If
    End Sub

    Private Sub MenuLocalizarFuncionarioClick(sender As Object, e As EventArgs) Handles menuLocalizarFuncionario.Click
        ' The employee lookup is gated by the maintenance password, like the configuration and
        ' permission screens.
        If verificaSenhaManutencao() Then
            FrmLocalizaFuncionario.ShowDialog()
            FrmLocalizaFuncionario.Dispose()
        End If
    End Sub

    Private Sub MenuLocalizarLanctoContaPagarClick(sender As Object, e As EventArgs) Handles menuLocalizarLanctoContaPagar.Click
        If possuiPermissao("Movimentação", "Consultar lançamento de contas a pagar") Then
            FrmLocalizaContaPagar.ShowDialog()
            FrmLocalizaContaPagar.Dispose()
        End If
    End Sub

    Private Sub MenuLocalizarAjusteEstoqueClick(sender As Object, e As EventArgs) Handles menuLocalizarAjusteEstoque.Click
        If possuiPermissao("Movimentação", "Consultar ajuste de estoque") Then
            FrmConsultaAjusteEstoque.ShowDialog()
            FrmConsultaAjusteEstoque.Dispose()
        End If
    End Sub

    Private Sub MenuLocalizarProvasClick(sender As Object, e As EventArgs) Handles menuLocalizarProvas.Click
        If possuiPermissao("Movimentação", "Consultar condicional") Then
            FrmLocalizaProva.ShowDialog()
            FrmLocalizaProva.Dispose()
        End If
    End Sub

    Private Sub MenuLocalizarStatusClick(sender As Object, e As EventArgs) Handles menuLocalizarStatus.Click
        If possuiPermissao("Cadastros", "Consultar status") Then
            FrmConsultaStatus.ShowDialog()
            FrmConsultaStatus.Dispose()
        End If
    End Sub

    Private Sub MenuLocalizarTipoDocumentoClick(sender As Object, e As EventArgs) Handles menuLocalizarTipoDocumento.Click
        If possuiPermissao("Cadastros", "Consultar tipos de documento") Then
            FrmConsultaTipoDocumento.ShowDialog()
            FrmConsultaTipoDocumento.Dispose()
        End If
    End Sub

    Private Sub MenuLocalizarVendaPecaClick(sender As Object, e As EventArgs) Handles menuLocalizarVendaPeca.Click
        If possuiPermissao("Consultas", "Consultar vendas por peça") Then
            FrmLocalizarVendaPeca.ShowDialog()
            FrmLocalizarVendaPeca.Dispose()
        End If
    End Sub

    Private Sub MenuLocalizarVendasClick(sender As Object, e As EventArgs) Handles menuLocalizarVendas.Click
        If possuiPermissao("Movimentação", "Consultar venda") Then
            ' chamadaCadastro is set to True on every open from this menu, so the form never keeps
            ' a value set elsewhere.
            FrmLocalizaVenda.chamadaCadastro = True
            FrmLocalizaVenda.ShowDialog()
            ' Disposed as soon as the modal dialog returns, following the same open-then-dispose
            ' order as every other handler here.
            FrmLocalizaVenda.Dispose()
        End If
    End Sub

End Class
