' Handles the main form's menu commands for lookups, financial screens, reports and login. Each
' report or screen handler first calls possuiPermissao with a menu group and a caption, and does
' nothing when it returns False. After that check it either opens a modal form and disposes it, or
' gathers inputs and passes them to a relatorio* routine. Inputs come from FrmConsulta (a record
' lookup whose mode is set through cTipoConsulta), FrmSelecionaPeriodo (a start and end date) and
' a few other dialogs. A chosen record's id and text come back through the shared nRetorno and
' ModuloInicial.cRetorno, and a zero id stops the handler. Dialog values are always read after
' ShowDialog returns and before Dispose.
Imports System.Windows.Forms.DataVisualization.Charting
Imports Npgsql
Imports jalrovan.ModuloInicial
Imports jalrovan.ModuloFuncoesGrid
Imports System.Windows.Forms

Partial Public Class FrmPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The seller lookup opens only for the "Cadastros" group and this caption. ShowDialog blocks,
    ''' so Dispose runs only after the user closes the lookup.
    ''' </summary>
    Private Sub MenuLocalizarVendedoresClick(sender As System.Object, e As System.EventArgs) Handles menuLocalizarVendedores.Click
        Dim nome As String = "Cadastros"
        Dim formulario As String = "Consultar vendedores"
        If possuiPermissao(nome, formulario) Then
            FrmConsultaVendedores.ShowDialog()
            FrmConsultaVendedores.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Picks one group in the shared lookup, then prints the stock report for it. The group text
    ''' comes from ModuloInicial.cRetorno rather than from the form, so it is still available after
    ''' the Dispose.
    ''' </summary>
    Private Sub RelatorioGeralGrupoCorridoClick(sender As System.Object, e As System.EventArgs) Handles RelatorioGeralGrupoCorrido.Click
        Dim nome As String = "Relatórios"
        Dim formulario As String = "Relatório geral do estoque (por grupo)"
        If possuiPermissao(nome, formulario) Then
            ' cTipoConsulta is set before ShowDialog so the lookup opens in "Grupos" mode. Other
            ' handlers here pass "Funcionarios", "Marcas" or "Colecoes" in the same way.
            FrmConsulta.cTipoConsulta = "Grupos"
            FrmConsulta.ShowDialog()
            FrmConsulta.Dispose()
            ' A zero nRetorno after the lookup closes ends the handler, so the report only runs
            ' with a nonzero id.
            If nRetorno = 0 Then Exit Sub
            relatorioGeralEstoquePorGrupo(ModuloInicial.cRetorno)
        End If
    End Sub

    ''' <summary>
    ''' Opens the balance summary with no inputs of its own, guarded by the "Financeiros" permission
    ''' group.
    ''' </summary>
    Private Sub MenuResumoSaldoClick(sender As System.Object, e As System.EventArgs) Handles menuResumoSaldo.Click
        Dim nome As String = "Financeiros"
        Dim formulario As String = "Consultar resumo de saldo"
        If possuiPermissao(nome, formulario) Then
            FrmResumoDeSaldo.ShowDialog()
            FrmResumoDeSaldo.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Chains three dialogs: employee lookup, period selection, then a form whose checkbox picks
    ''' the summarized variant. Each step runs only when the previous one produced a usable value.
    ''' </summary>
    Private Sub MenuRelVendasFuncionarioClick(sender As System.Object, e As System.EventArgs) Handles menuRelVendasFuncionario.Click
        Dim nome As String = "Relatórios"
        Dim formulario As String = "Vendas por funcionário"
        If possuiPermissao(nome, formulario) Then
            FrmConsulta.cTipoConsulta = "Funcionarios"
            FrmConsulta.ShowDialog()
            FrmConsulta.Dispose()
            If nRetorno = 0 Then Exit Sub
            FrmSelecionaPeriodo.ShowDialog()
            ' And evaluates both IsDate calls. The report runs only when both period ends are
            ' dates; otherwise only the Dispose below executes.
            If IsDate(FrmSelecionaPeriodo.data_base) And IsDate(FrmSelecionaPeriodo.data_teto) Then
                FrmExplicacaoInconsistenciasTotalizacaoFormasPagto.ShowDialog()
                ' The checkbox is read from the explanation form after it closes, and its Checked
                ' state becomes the last report argument.
                Dim relatorio_sintetico_contador As Boolean = FrmExplicacaoInconsistenciasTotalizacaoFormasPagto.checkBox1.Checked
                ' Arguments go as start date, end date, employee id as text, employee name, flag.
                ' CStr turns an id such as 12 into "12".
                relatorioVendasPorFuncionario(FrmSelecionaPeriodo.data_base, FrmSelecionaPeriodo.data_teto, CStr(nRetorno),
                                           ModuloInicial.cRetorno, relatorio_sintetico_contador)
            End If
            ' Dispose runs whether or not the dates were valid, so the next handler that shows the
            ' period form gets a fresh one.
            FrmSelecionaPeriodo.Dispose()

        End If
    End Sub

    ''' <summary>
    ''' Needs no filter or dialog: the report runs as soon as permission is granted.
    ''' </summary>
    Private Sub RelClientesCredoresClick(sender As System.Object, e As System.EventArgs) Handles relClientesCredores.Click
        Dim nome As String = "Relatórios"
        Dim formulario As String = "Relação de clientes credores"
        If possuiPermissao(nome, formulario) Then
            relatorioClientesCredores()
        End If
    End Sub

    Private Sub RelClientesInativosClick(sender As System.Object, e As System.EventArgs) Handles relClientesInativos.Click
        Dim nome As String = "Relatórios"
        Dim formulario As String = "Clientes que não compram a n dias e que não possuem débitos"
        If possuiPermissao(nome, formulario) Then
            ' Cancel or any non-numeric text skips everything. IsNumeric also accepts fractions
            ' and very large values. CInt rounds halves to even, so seven and a half becomes 8,
            ' and it throws OverflowException above Integer.MaxValue.
            Dim n As String = InputBox("Informe a quantidade de dias:", "Relatório de clientes que não compram a ""n"" dias", "")
            If IsNumeric(n) Then
                FrmSelecionarSituacaoCliente.ShowDialog()
                ' cStituacao is read after the situation dialog closes and before its Dispose,
                ' pairing the chosen situation with the day count.
                relatorioClientesQueNaoCompramPorDias(CInt(n), FrmSelecionarSituacaoCliente.cStituacao)
                FrmSelecionarSituacaoCliente.Dispose()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Period-only report on cleared post-dated cheques. If either date fails IsDate, no report is
    ''' produced.
    ''' </summary>
    Private Sub RelChePreClienteCompensadoClick(sender As System.Object, e As System.EventArgs) Handles RelChePreClienteCompensado.Click
        Dim nome As String = "Relatórios"
        Dim formulario As String = "Cheques pré datados - compensados"
        If possuiPermissao(nome, formulario) Then
            FrmSelecionaPeriodo.ShowDialog()
            If IsDate(FrmSelecionaPeriodo.data_base) And IsDate(FrmSelecionaPeriodo.data_teto) Then
                relatorioChequePreDatadosCompensados(FrmSelecionaPeriodo.data_base, FrmSelecionaPeriodo.data_teto)
            End If
            FrmSelecionaPeriodo.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the cleared-cheque handler, with its own caption and report routine for cheques
    ''' not yet cleared.
    ''' </summary>
    Private Sub RelChePredatadosNaoCompensadosClick(sender As System.Object, e As System.EventArgs) Handles RelChePredatadosNaoCompensados.Click
        Dim nome As String = "Relatórios"
        Dim formulario As String = "Cheques pré datados - não compensados"
        If possuiPermissao(nome, formulario) Then
            FrmSelecionaPeriodo.ShowDialog()
            If IsDate(FrmSelecionaPeriodo.data_base) And IsDate(FrmSelecionaPeriodo.data_teto) Then
                relatorioChequePreDatadosNaoCompensados(FrmSelecionaPeriodo.data_base, FrmSelecionaPeriodo.data_teto)
            End If
            FrmSelecionaPeriodo.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Period-only report of bills paid with post-dated cheques. Its permission caption differs
    ''' from the two cheque handlers above.
    ''' </summary>
    Private Sub RelChequePreFornecedorClick(sender As System.Object, e As System.EventArgs) Handles relChequePreFornecedor.Click
        Dim nome As String = "Relatórios"
        Dim formulario As String = "Contas pagas com pré datados (não compensados)"
        If possuiPermissao(nome, formulario) Then
            FrmSelecionaPeriodo.ShowDialog()
            If IsDate(FrmSelecionaPeriodo.data_base) And IsDate(FrmSelecionaPeriodo.data_teto) Then
                relatorioContasPagasPreDatados(FrmSelecionaPeriodo.data_base, FrmSelecionaPeriodo.data_teto)
            End If
            FrmSelecionaPeriodo.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Birth-year client report, opened as its own form rather than through a relatorio* routine.
    ''' </summary>
    Private Sub RelClientesPorAnoNascimentoClick(sender As System.Object, e As System.EventArgs) Handles relClientesPorAnoNascimento.Click
        Dim nome As String = "Relatórios"
        Dim formulario As String = "Clientes por ano de nascimento"
        If possuiPermissao(nome, formulario) Then
            ' impressoEtiquetas is set to False before ShowDialog so the form already holds the
            ' value when it loads.
            FrmRelClientePorAnoNascimento.impressoEtiquetas = False
            FrmRelClientePorAnoNascimento.ShowDialog()
            FrmRelClientePorAnoNascimento.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Birthday report form. It takes no parameters from this handler.
    ''' </summary>
    Private Sub RelClienteAniversariantesClick(sender As System.Object, e As System.EventArgs) Handles relClienteAniversariantes.Click
        Dim nome As String = "Relatórios"
        Dim formulario As String = "Clientes aniversariantes"
        If possuiPermissao(nome, formulario) Then
            FrmRelClienteAniversariante.ShowDialog()
            FrmRelClienteAniversariante.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Sales analysis by seller lives entirely in its own form. This handler only checks permission
    ''' and disposes the form afterwards.
    ''' </summary>
    Private Sub RelAnaliseVendaVendedorClick(sender As System.Object, e As System.EventArgs) Handles relAnaliseVendaVendedor.Click
        Dim nome As String = "Relatórios"
        Dim formulario As String = "Análise de vendas por vendedor"
        If possuiPermissao(nome, formulario) Then
            FrmAnaliseVendaVendedor.ShowDialog()
            FrmAnaliseVendaVendedor.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Account transfer entry, guarded by the "Financeiros" group.
    ''' </summary>
    Private Sub MenuTransferenciaClick(sender As System.Object, e As System.EventArgs) Handles menuTransferencia.Click
        Dim nome As String = "Financeiros"
        Dim formulario As String = "Incluir tranferência"
        If possuiPermissao(nome, formulario) Then
            FrmTransferenciaContas.ShowDialog()
            FrmTransferenciaContas.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Two lookups in sequence, brand then collection, each able to stop the handler. The report
    ''' runs only when both return a nonzero id.
    ''' </summary>
    Private Sub RelatorioEstoqueValoresColecaoMarcaClick(sender As System.Object, e As System.EventArgs) Handles relatorioEstoqueValoresColecaoMarca.Click
        Dim nome As String = "Relatórios"
        Dim formulario As String = "Relatório geral do estoque com valores por coleção e marca"
        If possuiPermissao(nome, formulario) Then
            FrmConsulta.cTipoConsulta = "Marcas"
            FrmConsulta.ShowDialog()
            FrmConsulta.Dispose()
            ' The brand id and text are copied into locals because the collection lookup below
            ' overwrites nRetorno and cRetorno.
            Dim idMarca As Integer = nRetorno
            Dim cMarca As String = ModuloInicial.cRetorno
            ' The check comes after the copy. A zero brand id exits before the collection lookup
            ' is ever shown.
            If nRetorno = 0 Then Exit Sub
            ' cTipoConsulta must be set again: the Dispose above discarded the default instance, so
            ' this ShowDialog runs on a new form that never saw the earlier "Marcas" value.
            FrmConsulta.cTipoConsulta = "Colecoes"
            FrmConsulta.ShowDialog()
            FrmConsulta.Dispose()
            ' The collection id and text are captured the same way. The zero check below ends the
            ' handler when no collection was returned.
            Dim idColecao As Integer = nRetorno
            Dim cColecao As String = ModuloInicial.cRetorno
            If nRetorno = 0 Then Exit Sub
            ' Brand and collection ids are passed as text, for example 3 and 7 become "3" and "7",
            ' each followed by its description.
            relatorioGeralEstoquePrecoCustoVendaPorMarcaColecao(CStr(idMarca), cMarca, CStr(idColecao), cColecao)

        End If
    End Sub

    ''' <summary>
    ''' Period-only detailed sales report.
    ''' </summary>
    Private Sub MenuVendasDetalhadasClick(sender As System.Object, e As System.EventArgs) Handles menuVendasDetalhadas.Click
        Dim nome As String = "Relatórios"
        Dim formulario As String = "Vendas detalhado"
        If possuiPermissao(nome, formulario) Then
            FrmSelecionaPeriodo.ShowDialog()
            If IsDate(FrmSelecionaPeriodo.data_base) And IsDate(FrmSelecionaPeriodo.data_teto) Then
                relatorioVendasDetalhado(FrmSelecionaPeriodo.data_base, FrmSelecionaPeriodo.data_teto)
            End If
            FrmSelecionaPeriodo.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Opens the login dialog through entrarComNovoUsuario.
    ''' </summary>
    Private Sub MenuLoginClick(sender As System.Object, e As System.EventArgs) Handles menuLogin.Click
        entrarComNovoUsuario()
    End Sub

    ''' <summary>
    ''' Shows the login form and, only on success, refreshes the displayed user and enables the
    ''' menu. On failure nothing here changes the display or menu state.
    ''' </summary>
    Private Sub entrarComNovoUsuario()
        FrmLogin.ShowDialog()
        ' conseguiu_logar is copied to a local before Dispose, because later access to FrmLogin
        ' would reach a new default instance.
        Dim logou As Boolean = FrmLogin.conseguiu_logar
        FrmLogin.Dispose()
        If logou Then
            mostrarUsuarioAtual()
            habilita_menu()
        End If
    End Sub

    ''' <summary>
    ''' Ends the session through fecharContaAtual.
    ''' </summary>
    Private Sub MenuLogOnClick(sender As System.Object, e As System.EventArgs) Handles menuLogOn.Click
        fecharContaAtual()
    End Sub

    ''' <summary>
    ''' Clears the current user's login, code and name, then disables the menu and refreshes the
    ''' user display. The display is updated after the fields are cleared, so it reflects the reset
    ''' values.
    ''' </summary>
    Private Sub fecharContaAtual()
        ' Login and name become empty strings and the code becomes zero. After this, permission
        ' checks run against that reset user.
        user.clogin = ""
        user.nCodigo = 0
        user.cNome = ""
        desabilita_menu()
        mostrarUsuarioAtual()
    End Sub

    ''' <summary>
    ''' Period-only report of average sales per active employee.
    ''' </summary>
    Private Sub MenuMediaDeVendaPorCadaFuncionarioAtivoClick(sender As System.Object, e As System.EventArgs) Handles menuMediaDeVendaPorCadaFuncionarioAtivo.Click
        Dim nome As String = "Relatórios"
        Dim formulario As String = "Média de venda por cada funcionário ativo"
        If possuiPermissao(nome, formulario) Then
            FrmSelecionaPeriodo.ShowDialog()
            If IsDate(FrmSelecionaPeriodo.data_base) And IsDate(FrmSelecionaPeriodo.data_teto) Then
                relatorioMediaVendaFuncionarioAtivo(FrmSelecionaPeriodo.data_base, FrmSelecionaPeriodo.data_teto)
            End If
            FrmSelecionaPeriodo.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Account movement lookup, guarded by the "Financeiros" group.
    ''' </summary>
    Private Sub MenuMovimentacaoContaClick(sender As System.Object, e As System.EventArgs) Handles menuMovimentacaoConta.Click
        Dim nome As String = "Financeiros"
        Dim formulario As String = "Consultar movimento de conta"
        If possuiPermissao(nome, formulario) Then
            FrmMovimentacao.ShowDialog()
            FrmMovimentacao.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Opening balance entry form, guarded by the "Financeiros" group.
    ''' </summary>
    Private Sub MenuSaldoinicialClick(sender As System.Object, e As System.EventArgs) Handles menuSaldoinicial.Click
        Dim nome As String = "Financeiros"
        Dim formulario As String = "Incluir saldo inicial"
        If possuiPermissao(nome, formulario) Then
            FrmSaldo.ShowDialog()
            FrmSaldo.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Defective-goods lookup, guarded by the "Movimentação" group.
    ''' </summary>
    Private Sub MenuMercadoriaComDefeitoClick(sender As System.Object, e As System.EventArgs) Handles menuMercadoriaComDefeito.Click
        Dim nome As String = "Movimentação"
        Dim formulario As String = "Consultar mercadoria com defeito"
        If possuiPermissao(nome, formulario) Then
            FrmMercadoriaComDefeito.ShowDialog()
            FrmMercadoriaComDefeito.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Opens the stock-check search form under the "Movimentação" group.
    ''' </summary>
    Private Sub MenuPesquisarConfEstoqueClick(sender As System.Object, e As System.EventArgs) Handles menuPesquisarConfEstoque.Click
        Dim nome As String = "Movimentação"
        Dim formulario As String = "Consultar conferência de estoque"
        If possuiPermissao(nome, formulario) Then
            FrmLocalizaConferenciaEstoque.ShowDialog()
            FrmLocalizaConferenciaEstoque.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Brand lookup, then a period, then the brand sales report.
    ''' </summary>
    Private Sub MenuVendaMarcaClick(sender As System.Object, e As System.EventArgs) Handles menuVendaMarca.Click
        Dim nome As String = "Relatórios"
        Dim formulario As String = "Vendas por marcas"
        If possuiPermissao(nome, formulario) Then
            FrmConsulta.cTipoConsulta = "Marcas"
            FrmConsulta.ShowDialog()
            FrmConsulta.Dispose()
            ' Without a brand id the period form is never shown.
            If nRetorno = 0 Then Exit Sub
            FrmSelecionaPeriodo.ShowDialog()
            If IsDate(FrmSelecionaPeriodo.data_base) And IsDate(FrmSelecionaPeriodo.data_teto) Then
                ' Here the brand id and name come before the dates, the reverse of the supplier
                ' and employee reports.
                relatorioVendasPorMarca(CStr(nRetorno), ModuloInicial.cRetorno, FrmSelecionaPeriodo.data_base, FrmSelecionaPeriodo.data_teto)
            End If
            FrmSelecionaPeriodo.Dispose()

        End If
    End Sub

    ''' <summary>
    ''' Same lookup and period flow as the brand sales report, but it calls the brand-and-client
    ''' routine with the same argument order.
    ''' </summary>
    Private Sub MenuresumoVendaMarcaClick(sender As System.Object, e As System.EventArgs) Handles menuresumoVendaMarca.Click
        Dim nome As String = "Relatórios"
        Dim formulario As String = "Vendas por marca e cliente"
        If possuiPermissao(nome, formulario) Then
            FrmConsulta.cTipoConsulta = "Marcas"
            FrmConsulta.ShowDialog()
            FrmConsulta.Dispose()
            If nRetorno = 0 Then Exit Sub
            FrmSelecionaPeriodo.ShowDialog()
            If IsDate(FrmSelecionaPeriodo.data_base) And IsDate(FrmSelecionaPeriodo.data_teto) Then
                relatorioVendasMarcaCliente(CStr(nRetorno), ModuloInicial.cRetorno, FrmSelecionaPeriodo.data_base, FrmSelecionaPeriodo.data_teto)
            End If
            FrmSelecionaPeriodo.Dispose()

        End If
    End Sub

    ''' <summary>
    ''' Period-only summary of sales per employee. Unlike the per-employee report, it uses no
    ''' employee lookup.
    ''' </summary>
    Private Sub MenuRelResumoVendaFuncionarioClick(sender As System.Object, e As System.EventArgs) Handles menuRelResumoVendaFuncionario.Click
        Dim nome As String = "Relatórios"
        Dim formulario As String = "Resumo de vendas por funcionário"
        If possuiPermissao(nome, formulario) Then
            FrmSelecionaPeriodo.ShowDialog()
            If IsDate(FrmSelecionaPeriodo.data_base) And IsDate(FrmSelecionaPeriodo.data_teto) Then
                relatorioResumoDeVendasPorFuncionario(FrmSelecionaPeriodo.data_base, FrmSelecionaPeriodo.data_teto)
            End If
            FrmSelecionaPeriodo.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' The supplier list needs no filter and runs right after the permission check.
    ''' </summary>
    Private Sub MenuRelFornecedorCadastradoClick(sender As System.Object, e As System.EventArgs) Handles menuRelFornecedorCadastrado.Click
        Dim nome As String = "Relatórios"
        Dim formulario As String = "Fornecedores cadastrados"
        If possuiPermissao(nome, formulario) Then
            relatorioFornecedoresCadastrados()
        End If
    End Sub

    ''' <summary>
    ''' Period-only accounts payable report.
    ''' </summary>
    Private Sub MenuRelContasPagarClick(sender As System.Object, e As System.EventArgs) Handles menuRelContasPagar.Click
        Dim nome As String = "Relatórios"
        Dim formulario As String = "Contas a pagar (por período)"
        If possuiPermissao(nome, formulario) Then
            FrmSelecionaPeriodo.ShowDialog()
            If IsDate(FrmSelecionaPeriodo.data_base) And IsDate(FrmSelecionaPeriodo.data_teto) Then
                relatorioContasPagar(FrmSelecionaPeriodo.data_base, FrmSelecionaPeriodo.data_teto)
            End If
            FrmSelecionaPeriodo.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Period-only paid bills report. It is the counterpart of the payable report above, with a
    ''' separate caption.
    ''' </summary>
    Private Sub MenuRelContasPagasClick(sender As System.Object, e As System.EventArgs) Handles menuRelContasPagas.Click
        Dim nome As String = "Relatórios"
        Dim formulario As String = "Contas pagas (por período)"
        If possuiPermissao(nome, formulario) Then
            FrmSelecionaPeriodo.ShowDialog()
            If IsDate(FrmSelecionaPeriodo.data_base) And IsDate(FrmSelecionaPeriodo.data_teto) Then
                relatorioContasPagas(FrmSelecionaPeriodo.data_base, FrmSelecionaPeriodo.data_teto)
            End If
            FrmSelecionaPeriodo.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' The caption is "Contas a receber", and the handler calls the receivables routine with the
    ''' chosen period.
    ''' </summary>
    Private Sub MenuRelClienteAtrasoPeriodoClick(sender As System.Object, e As System.EventArgs) Handles menuRelClienteAtrasoPeriodo.Click
        Dim nome As String = "Relatórios"
        Dim formulario As String = "Contas a receber"
        If possuiPermissao(nome, formulario) Then
            FrmSelecionaPeriodo.ShowDialog()
            If IsDate(FrmSelecionaPeriodo.data_base) And IsDate(FrmSelecionaPeriodo.data_teto) Then
                relatorioContasReceber(FrmSelecionaPeriodo.data_base, FrmSelecionaPeriodo.data_teto)
            End If
            FrmSelecionaPeriodo.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' The stock statement by collection runs without any dialog.
    ''' </summary>
    Private Sub MenuRelEstoqueColecaoClick(sender As System.Object, e As System.EventArgs) Handles menuRelEstoqueColecao.Click
        Dim nome As String = "Relatórios"
        Dim formulario As String = "Extrato de estoque por coleção"
        If possuiPermissao(nome, formulario) Then
            relatorioExtratoEstoqueColecao()
        End If
    End Sub

    ''' <summary>
    ''' The zero-cost pieces report runs without any dialog.
    ''' </summary>
    Private Sub MenuRelCustoZeradoClick(sender As System.Object, e As System.EventArgs) Handles menuRelCustoZerado.Click
        Dim nome As String = "Relatórios"
        Dim formulario As String = "Relatório de peças com preço de custo zerado"
        If possuiPermissao(nome, formulario) Then
            relatorioPecasCustoZerado()
        End If
    End Sub

    ''' <summary>
    ''' Period-only spending summary by classification.
    ''' </summary>
    Private Sub MenuRelClassificacaoGastosClick(sender As System.Object, e As System.EventArgs) Handles menuRelClassificacaoGastos.Click
        Dim nome As String = "Relatórios"
        Dim formulario As String = "Resumo de gastos por classificação"
        If possuiPermissao(nome, formulario) Then
            FrmSelecionaPeriodo.ShowDialog()
            If IsDate(FrmSelecionaPeriodo.data_base) And IsDate(FrmSelecionaPeriodo.data_teto) Then
                relatorioClassificacaoGastos(FrmSelecionaPeriodo.data_base, FrmSelecionaPeriodo.data_teto)
            End If
            FrmSelecionaPeriodo.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Period-only summarized purchases report.
    ''' </summary>
    Private Sub MenuRelComprasClick(sender As System.Object, e As System.EventArgs) Handles menuRelCompras.Click
        Dim nome As String = "Relatórios"
        Dim formulario As String = "Compras por período resumido"
        If possuiPermissao(nome, formulario) Then
            FrmSelecionaPeriodo.ShowDialog()
            If IsDate(FrmSelecionaPeriodo.data_base) And IsDate(FrmSelecionaPeriodo.data_teto) Then
                relatorioComprasResumidoPeriodo(FrmSelecionaPeriodo.data_base, FrmSelecionaPeriodo.data_teto)
            End If
            FrmSelecionaPeriodo.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Period-only detailed spending report by classification and supplier. It shares the period
    ''' flow with the summary above.
    ''' </summary>
    Private Sub MenuRelClassificacaoGastosFornecedorClick(sender As System.Object, e As System.EventArgs) Handles menuRelClassificacaoGastosFornecedor.Click
        Dim nome As String = "Relatórios"
        Dim formulario As String = "Relação de gastos por classificação e fornecedor"
        If possuiPermissao(nome, formulario) Then
            FrmSelecionaPeriodo.ShowDialog()
            If IsDate(FrmSelecionaPeriodo.data_base) And IsDate(FrmSelecionaPeriodo.data_teto) Then
                relatorioClassificacaoGastosDetalhado(FrmSelecionaPeriodo.data_base, FrmSelecionaPeriodo.data_teto)
            End If
            FrmSelecionaPeriodo.Dispose()
        End If

    End Sub


    ''' <summary>
    ''' Client reference form, guarded by the "Consultas" group rather than "Relatórios".
    ''' </summary>
    Private Sub MenuRelClienteClick(sender As System.Object, e As System.EventArgs) Handles menuRelCliente.Click
        Dim nome As String = "Consultas"
        Dim formulario As String = "Referencia do cliente"
        If possuiPermissao(nome, formulario) Then
            FrmReferenciaCliente.ShowDialog()
            FrmReferenciaCliente.Dispose()

        End If
    End Sub

    ''' <summary>
    ''' Period-only detailed purchases report that includes cost prices.
    ''' </summary>
    Private Sub MenuRelComprasDetalhadasClick(sender As System.Object, e As System.EventArgs) Handles menuRelComprasDetalhadas.Click
        Dim nome As String = "Relatórios"
        Dim formulario As String = "Compras por periodo detalhado"
        If possuiPermissao(nome, formulario) Then
            FrmSelecionaPeriodo.ShowDialog()
            If IsDate(FrmSelecionaPeriodo.data_base) And IsDate(FrmSelecionaPeriodo.data_teto) Then
                relatorioComprasDetalhadoComPrecoCusto(FrmSelecionaPeriodo.data_base, FrmSelecionaPeriodo.data_teto)
            End If
            FrmSelecionaPeriodo.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Supplier lookup, then a period, then the purchases report for that supplier.
    ''' </summary>
    Private Sub MenuRelComprasFornecedorClick(sender As System.Object, e As System.EventArgs) Handles menuRelComprasFornecedor.Click
        Dim nome As String = "Relatórios"
        Dim formulario As String = "Compras por fornecedor"
        If possuiPermissao(nome, formulario) Then
            ' bChamadaDoCadastro is set to False before ShowDialog. The chosen supplier comes back
            ' through nRetorno and cRetorno like the other lookups.
            FrmConsultaFornecedores.bChamadaDoCadastro = False
            FrmConsultaFornecedores.ShowDialog()
            FrmConsultaFornecedores.Dispose()
            If nRetorno = 0 Then Exit Sub
            FrmSelecionaPeriodo.ShowDialog()
            If IsDate(FrmSelecionaPeriodo.data_base) And IsDate(FrmSelecionaPeriodo.data_teto) Then
                ' Dates come first here, followed by the supplier id as text and its name.
                relatorioComprasPorFornecedor(FrmSelecionaPeriodo.data_base, FrmSelecionaPeriodo.data_teto, CStr(nRetorno), ModuloInicial.cRetorno)
            End If
            FrmSelecionaPeriodo.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Period report on conditionals, handled like the other period-only reports apart from how the
    ''' dates are passed.
    ''' </summary>
    Private Sub MenuRelProvasClick(sender As System.Object, e As System.EventArgs) Handles menuRelProvas.Click
        Dim nome As String = "Relatórios"
        Dim formulario As String = "Condicionais"
        If possuiPermissao(nome, formulario) Then
            FrmSelecionaPeriodo.ShowDialog()
            If IsDate(FrmSelecionaPeriodo.data_base) And IsDate(FrmSelecionaPeriodo.data_teto) Then
                ' This call alone passes the period ends through ToString, while the other period
                ' reports pass the values as they are.
                relatorioCondicionais(FrmSelecionaPeriodo.data_base.ToString, FrmSelecionaPeriodo.data_teto.ToString)
            End If
            FrmSelecionaPeriodo.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Period-only analysis of sales from conditionals. It shares the caption group and dialog flow
    ''' of the handler above.
    ''' </summary>
    Private Sub MenuRelAnaliseVendaCondicionalClick(sender As System.Object, e As System.EventArgs) Handles menuRelAnaliseVendaCondicional.Click
        Dim nome As String = "Relatórios"
        Dim formulario As String = "Análise de vendas por condicionais"
        If possuiPermissao(nome, formulario) Then
            FrmSelecionaPeriodo.ShowDialog()
            If IsDate(FrmSelecionaPeriodo.data_base) And IsDate(FrmSelecionaPeriodo.data_teto) Then
                relatorioAnaliseVendaCondicional(FrmSelecionaPeriodo.data_base, FrmSelecionaPeriodo.data_teto)
            End If
            FrmSelecionaPeriodo.Dispose()
        End If
    End Sub
End Class
