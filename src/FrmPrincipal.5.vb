' Connects the main form's report menu items and toolbar buttons to report and screen routines.
' Most report handlers follow the same path: check possuiPermissao with a category and item label,
' then open one or more modal selection dialogs, then validate what they returned, then call the
' report routine and dispose each dialog. FrmConsulta returns its pick through the shared nRetorno
' and cRetorno variables rather than through its own properties, so a handler that chains two
' lookups must copy the first result before opening the second. The period, classification and
' client-selection dialogs are read through their own members, so those reads must happen before
' Dispose. A timer tick also checks for billing notifications dated today, and the toolbar buttons
' call routines that menu items share, such as acessarContasPagar.
Partial Public Class FrmPrincipal
    Inherits Form

    ''' <summary>
    ''' Asks for a sex code as free text and passes only M or F to relatorioClientesPorSexo.
    ''' </summary>
    Private Sub RelClientesSexoClick(sender As Object, e As EventArgs) Handles relClientesSexo.Click
        If possuiPermissao("Relatórios", "Clientes por sexo") Then
            ' UCase lets lowercase input through, so typing "f" becomes "F" and runs the report.
            ' Input with spaces, such as " M", does not match and gets the invalid-option message.
            cRetorno = UCase(InputBox("Para selecionar somente os clientes do sexo masculino digite M. Para selecionar somente os clientes do sexo feminimo digite F. Em seguida clique no botão ok"))
            ' An empty reply, which is also what InputBox returns on Cancel, exits silently
            ' without the invalid-option message.
            If cRetorno <> "" Then
                If cRetorno = "M" Or cRetorno = "F" Then
                    relatorioClientesPorSexo(cRetorno)
                Else
                    MsgBox("Opção inválida!", vbInformation, "Controle de lojas")
                End If
            End If
        End If
    End Sub

    Private Sub MenuAnaliseComprasVendasColecaoClick(sender As Object, e As EventArgs) Handles menuAnaliseComprasVendasColecao.Click
        If possuiPermissao("Relatórios", "Análise de compras e vendas por marca") Then
            FrmSelecionaPeriodo.ShowDialog()
            ' The report runs only if both period bounds are valid dates, so closing the dialog
            ' without filling them skips it. The dialog is disposed in either case, and the next
            ' handler that uses it gets a fresh default instance.
            If IsDate(FrmSelecionaPeriodo.data_base) And IsDate(FrmSelecionaPeriodo.data_teto) Then
                relatorioAnaliseComprasVendasPorMarca(FrmSelecionaPeriodo.data_base, FrmSelecionaPeriodo.data_teto)
            End If
            FrmSelecionaPeriodo.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Same period flow as the other period reports. Only the permission label and the report
    ''' routine differ.
    ''' </summary>
    Private Sub RelComprasDetalhadoSemPrecoCustoClick(sender As Object, e As EventArgs) Handles RelComprasDetalhadoSemPrecoCusto.Click
        If possuiPermissao("Relatórios", "Compras por periodo detalhado sem preço de custo") Then
            FrmSelecionaPeriodo.ShowDialog()
            If IsDate(FrmSelecionaPeriodo.data_base) And IsDate(FrmSelecionaPeriodo.data_teto) Then
                relatorioComprasDetalhadoSemPrecoCusto(FrmSelecionaPeriodo.data_base, FrmSelecionaPeriodo.data_teto)
            End If
            FrmSelecionaPeriodo.Dispose()
        End If
    End Sub


    ''' <summary>
    ''' Chains two dialogs: client selection first, then the period. Cancelling the client step
    ''' skips the period dialog entirely.
    ''' </summary>
    Private Sub RelContasReceberSelecaoClientesClick(sender As Object, e As EventArgs) Handles relContasReceberSelecaoClientes.Click
        If possuiPermissao("Relatórios", "Contas a receber por seleção de clientes") Then
            FrmSelecionaClienteCobranca.ShowDialog()
            ' The period dialog opens only when realizouSelecao is true, so no empty client list
            ' ever reaches the report.
            If FrmSelecionaClienteCobranca.realizouSelecao Then
                FrmSelecionaPeriodo.ShowDialog()
                If IsDate(FrmSelecionaPeriodo.data_base) And IsDate(FrmSelecionaPeriodo.data_teto) Then
                    ' clientesSelecionados is still readable here because
                    ' FrmSelecionaClienteCobranca is disposed only after the period step finishes.
                    relatorioContasReceberSelecaoClientes(FrmSelecionaClienteCobranca.clientesSelecionados, FrmSelecionaPeriodo.data_base, FrmSelecionaPeriodo.data_teto)
                End If
                FrmSelecionaPeriodo.Dispose()
            End If
            ' Disposed whether or not a selection was made, so the next use starts with no
            ' leftover selection on the form.
            FrmSelecionaClienteCobranca.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Standard period flow: permission check, period dialog, report only when both bounds are
    ''' dates.
    ''' </summary>
    Private Sub RelContasRecebidasVencimentoClick(sender As Object, e As EventArgs) Handles relContasRecebidasVencimento.Click
        If possuiPermissao("Relatórios", "Contas recebidas por vencimento") Then
            FrmSelecionaPeriodo.ShowDialog()
            If IsDate(FrmSelecionaPeriodo.data_base) And IsDate(FrmSelecionaPeriodo.data_teto) Then
                relatorioContasRecebidasPorVencimento(FrmSelecionaPeriodo.data_base, FrmSelecionaPeriodo.data_teto)
            End If
            FrmSelecionaPeriodo.Dispose()
        End If
    End Sub

    Private Sub RelDevolucaoComprasClick(sender As Object, e As EventArgs) Handles relDevolucaoCompras.Click
        If possuiPermissao("Relatórios", "Devolução de compras") Then
            FrmSelecionaPeriodo.ShowDialog()
            If IsDate(FrmSelecionaPeriodo.data_base) And IsDate(FrmSelecionaPeriodo.data_teto) Then
                relatorioDevolucaoCompras(FrmSelecionaPeriodo.data_base, FrmSelecionaPeriodo.data_teto)
            End If
            FrmSelecionaPeriodo.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' cTipoConsulta is set before every ShowDialog because the form is disposed after each use.
    ''' </summary>
    Private Sub RelEstoqueColecaoClick(sender As Object, e As EventArgs) Handles RelEstoqueColecao.Click
        If possuiPermissao("Relatórios", "Relatório do estoque por coleção") Then
            FrmConsulta.cTipoConsulta = "Colecoes"
            FrmConsulta.ShowDialog()
            ' Disposing before reading nRetorno works because the lookup result lives in the
            ' shared variable, not on the form.
            FrmConsulta.Dispose()
            ' Comparing with Nothing treats the default value, zero for a number, as no selection.
            ' A chosen code such as 7 passes, and the report gets the code with its name from
            ' cRetorno.
            If nRetorno <> Nothing Then
                relatorioEstoquePorColecao(nRetorno, cRetorno)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same lookup flow as the collection report, but with cTipoConsulta "Marcas", so nRetorno
    ''' holds a brand code.
    ''' </summary>
    Private Sub RelEstoqueMarcasClick(sender As Object, e As EventArgs) Handles RelEstoqueMarcas.Click
        If possuiPermissao("Relatórios", "Relatório do estoque por marcas") Then
            FrmConsulta.cTipoConsulta = "Marcas"
            FrmConsulta.ShowDialog()
            FrmConsulta.Dispose()
            If nRetorno <> Nothing Then
                relatorioEstoquePorMarca(nRetorno, cRetorno)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Uses the same brand lookup as RelEstoqueMarcasClick and feeds it to
    ''' relatorioEstoquePorMarcamEmModelos under its own permission label. This handler is Public
    ''' while the others are Private.
    ''' </summary>
    Public Sub RelatorioDeEstoquePorMarcaEmModelosToolStripMenuItemClick(sender As Object, e As EventArgs) Handles relatorioDeEstoquePorMarcaEmModelosToolStripMenuItem.Click
        If possuiPermissao("Relatórios", "Relatório de estoque por marca em modelos") Then
            FrmConsulta.cTipoConsulta = "Marcas"
            FrmConsulta.ShowDialog()
            FrmConsulta.Dispose()
            If nRetorno <> Nothing Then
                relatorioEstoquePorMarcamEmModelos(nRetorno, cRetorno)
            End If
        End If

    End Sub


    ''' <summary>
    ''' Needs no input, so it calls the report routine directly after the permission check.
    ''' </summary>
    Private Sub RelExtratoEstoqueClick(sender As Object, e As EventArgs) Handles RelExtratoEstoque.Click
        If possuiPermissao("Relatórios", "Extrato de estoque por marcas") Then
            relatorioExtratoEstoqueMarca()
        End If
    End Sub
    Private Sub RelExtratoEstoqueSubGrupoClick(sender As Object, e As EventArgs) Handles RelExtratoEstoqueSubGrupo.Click
        If possuiPermissao("Relatórios", "Extrato de estoque por subgrupo") Then
            FrmConsultaClassificacao.ShowDialog()
            ' nCodigoSubGrupo and cNomeSubGrupo are members of the classification form, so they
            ' are read here, before the Dispose further down.
            If FrmConsultaClassificacao.nCodigoSubGrupo <> Nothing Then
                relatorioExtratoEstoqueSubGrupo(FrmConsultaClassificacao.nCodigoSubGrupo, FrmConsultaClassificacao.cNomeSubGrupo)
            End If
            FrmConsultaClassificacao.Dispose()
        End If
    End Sub


    ''' <summary>
    ''' Chains a subgroup pick and a brand pick. The classification form stays undisposed until the
    ''' end because its nCodigoSubGrupo is still needed when the report is called.
    ''' </summary>
    Private Sub RelExtratoEtoqueMarcaSubgrupoClick(sender As Object, e As EventArgs) Handles relExtratoEtoqueMarcaSubgrupo.Click
        If possuiPermissao("Relatórios", "Extrato de estoque por subgrupo e marca") Then
            FrmConsultaClassificacao.ShowDialog()
            If FrmConsultaClassificacao.nCodigoSubGrupo <> Nothing Then
                ' The brand lookup opens only after a subgroup was chosen. Cancelling either step
                ' produces no report.
                FrmConsulta.cTipoConsulta = "Marcas"
                FrmConsulta.ShowDialog()
                FrmConsulta.Dispose()
                If nRetorno <> Nothing Then
                    ' Only the brand code from nRetorno is passed. The brand name in cRetorno is
                    ' not used by this report call.
                    relatorioExtratoEstoqueSubGrupoMarca(FrmConsultaClassificacao.nCodigoSubGrupo, nRetorno)
                End If
            End If
            FrmConsultaClassificacao.Dispose()
        End If
    End Sub

    Private Sub RelGeralEstoqueClick(sender As Object, e As EventArgs) Handles relGeralEstoque.Click
        If possuiPermissao("Relatórios", "Relatório geral do estoque") Then
            relatorioGeralEstoque()
        End If
    End Sub
    ''' <summary>
    ''' The permission check sits inside acessarContasPagar, so this menu item and the toolbar
    ''' button that calls it are gated by the same "Financeiros" label.
    ''' </summary>
    Private Sub MenuContasPagarClick(sender As Object, e As EventArgs) Handles menuContasPagar.Click
        acessarContasPagar()
    End Sub
    Private Sub acessarContasPagar()
        If possuiPermissao("Financeiros", "Consultar contas a pagar") Then
            ' The payables screen opens modally and is disposed after it closes, so each access
            ' starts from a new default instance.
            FrmContasPagar.ShowDialog()
            FrmContasPagar.Dispose()
        End If
    End Sub


    ''' <summary>
    ''' Separate permission label from the plain general stock report, so the version with cost and
    ''' sale prices can be allowed independently.
    ''' </summary>
    Private Sub RelGeralEstoquePrecoClick(sender As Object, e As EventArgs) Handles relGeralEstoquePreco.Click
        If possuiPermissao("Relatórios", "Relatório geral do estoque com preço de custo e venda") Then
            relatorioGeralEstoquePrecoCustoVenda()
        End If
    End Sub

    Private Sub RelGrupoCadastradoClick(sender As Object, e As EventArgs) Handles RelGrupoCadastrado.Click
        If possuiPermissao("Relatórios", "Grupos cadastrados") Then
            relatorioGruposCadastrados()
        End If
    End Sub

    ''' <summary>
    ''' Takes no selection. Any filtering of the items is left to
    ''' relatorioItensNegativadosCondicional.
    ''' </summary>
    Private Sub RelItensNegativadosClick(sender As Object, e As EventArgs) Handles RelItensNegativados.Click
        If possuiPermissao("Relatórios", "Relatório de itens negativados na condicional") Then
            relatorioItensNegativadosCondicional()
        End If
    End Sub
    ''' <summary>
    ''' Picks a bank account through FrmConsulta with cTipoConsulta "Contas", then a period. The
    ''' account code and name stay in nRetorno and cRetorno while the period dialog is open.
    ''' </summary>
    Private Sub RelLanctoContaBancariaClick(sender As Object, e As EventArgs) Handles RelLanctoContaBancaria.Click
        If possuiPermissao("Relatórios", "Lançamentos em contas bancárias") Then
            FrmConsulta.cTipoConsulta = "Contas"
            FrmConsulta.ShowDialog()
            FrmConsulta.Dispose()
            ' The period dialog opens only after an account was chosen, so cancelling the account
            ' lookup skips the period step.
            If nRetorno <> Nothing Then
                FrmSelecionaPeriodo.ShowDialog()
                If IsDate(FrmSelecionaPeriodo.data_base) And IsDate(FrmSelecionaPeriodo.data_teto) Then
                    relatorioLancamentoConta(FrmSelecionaPeriodo.data_base, FrmSelecionaPeriodo.data_teto, nRetorno, cRetorno)
                End If
                FrmSelecionaPeriodo.Dispose()
            End If
        End If
    End Sub

    Private Sub RelMarcasCadastradasClick(sender As Object, e As EventArgs) Handles RelMarcasCadastradas.Click
        If possuiPermissao("Relatórios", "Marcas cadastradas") Then
            relatorioMarcasCadastradas()
        End If
    End Sub



    ''' <summary>
    ''' Collection lookup followed by a period. The collection code and name from the shared
    ''' variables go to the report together with both dates.
    ''' </summary>
    Private Sub RelProdutosColecaoClick(sender As Object, e As EventArgs) Handles relProdutosColecao.Click
        If possuiPermissao("Relatórios", "Produtos vendidos por coleção") Then
            FrmConsulta.cTipoConsulta = "Colecoes"
            FrmConsulta.ShowDialog()
            FrmConsulta.Dispose()
            If nRetorno <> Nothing Then
                FrmSelecionaPeriodo.ShowDialog()
                If IsDate(FrmSelecionaPeriodo.data_base) And IsDate(FrmSelecionaPeriodo.data_teto) Then
                    relatorioProdutosVendidosPorColecao(nRetorno, cRetorno, FrmSelecionaPeriodo.data_base, FrmSelecionaPeriodo.data_teto)
                End If
                FrmSelecionaPeriodo.Dispose()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Chains two FrmConsulta lookups, brand then collection, both of which write to nRetorno and
    ''' cRetorno.
    ''' </summary>
    Private Sub RelProdutosCompradosMarcaColecaoClick(sender As Object, e As EventArgs) Handles relProdutosCompradosMarcaColecao.Click
        If possuiPermissao("Relatórios", "Produtos comprados por marca e coleção") Then
            FrmConsulta.cTipoConsulta = "Marcas"
            FrmConsulta.ShowDialog()
            FrmConsulta.Dispose()
            If nRetorno <> Nothing Then
                Dim nCodigoMarca As Integer
                Dim cNomeMarca As String
                Dim nCodigoColecao As Integer
                Dim cNomeColecao As String
                ' The brand pick is copied into locals here because the collection lookup that
                ' follows overwrites nRetorno and cRetorno.
                nCodigoMarca = nRetorno
                cNomeMarca = cRetorno
                FrmConsulta.cTipoConsulta = "Colecoes"
                FrmConsulta.ShowDialog()
                FrmConsulta.Dispose()
                ' Checked again for the collection pick. Cancelling at this step discards the
                ' brand already chosen, and no report runs.
                If nRetorno <> Nothing Then
                    nCodigoColecao = nRetorno
                    cNomeColecao = cRetorno
                    relatorioProdutosCompradosPorMarcaColecao(nCodigoMarca, cNomeMarca, nCodigoColecao, cNomeColecao)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Standard period flow feeding relatorioResumoMovimento.
    ''' </summary>
    Private Sub RelResumoMovimentoClick(sender As Object, e As EventArgs) Handles relResumoMovimento.Click
        If possuiPermissao("Relatórios", "Resumo do movimento") Then
            FrmSelecionaPeriodo.ShowDialog()
            If IsDate(FrmSelecionaPeriodo.data_base) And IsDate(FrmSelecionaPeriodo.data_teto) Then
                relatorioResumoMovimento(FrmSelecionaPeriodo.data_base, FrmSelecionaPeriodo.data_teto)
            End If
            FrmSelecionaPeriodo.Dispose()
        End If
    End Sub

    Private Sub RelResumoVendaMarcaClick(sender As Object, e As EventArgs) Handles RelResumoVendaMarca.Click
        If possuiPermissao("Relatórios", "Resumo de vendas por marca") Then
            FrmSelecionaPeriodo.ShowDialog()
            If IsDate(FrmSelecionaPeriodo.data_base) And IsDate(FrmSelecionaPeriodo.data_teto) Then
                relatorioResumoVendasMarcas(FrmSelecionaPeriodo.data_base, FrmSelecionaPeriodo.data_teto)
            End If
            FrmSelecionaPeriodo.Dispose()
        End If
    End Sub
    Private Sub RelSubGrupoCadastradoClick(sender As Object, e As EventArgs) Handles RelSubGrupoCadastrado.Click
        If possuiPermissao("Relatórios", "Subgrupos cadastrados") Then
            relatorioSubGruposCadastrados()
        End If
    End Sub

    ''' <summary>
    ''' After a valid period, a Yes/No prompt chooses between two routines over the same dates.
    ''' </summary>
    Private Sub RelVendaProdutoClick(sender As Object, e As EventArgs) Handles RelVendaProduto.Click
        If possuiPermissao("Relatórios", "Produtos vendidos por subgrupo") Then
            FrmSelecionaPeriodo.ShowDialog()
            If IsDate(FrmSelecionaPeriodo.data_base) And IsDate(FrmSelecionaPeriodo.data_teto) Then
                ' Yes runs the summarized routine. No, or closing the prompt without choosing Yes,
                ' runs the full detailed one.
                If MsgBox("Deseja exibir a versão resumida desse relatório?", MsgBoxStyle.YesNo, "Controle de lojas") = vbYes Then
                    relatorioProdutosVendidosSubGrupoResumido(FrmSelecionaPeriodo.data_base, FrmSelecionaPeriodo.data_teto)
                Else
                    relatorioProdutosVendidosSubGrupo(FrmSelecionaPeriodo.data_base, FrmSelecionaPeriodo.data_teto)
                End If
            End If
            FrmSelecionaPeriodo.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' The handler calls no report itself. Whatever happens after the permission check is left to
    ''' FrmSelecionaTipoVenda.
    ''' </summary>
    Private Sub RelVendasClick(sender As Object, e As EventArgs) Handles relVendas.Click
        If possuiPermissao("Relatórios", "Vendas resumido") Then
            FrmSelecionaTipoVenda.ShowDialog()
            FrmSelecionaTipoVenda.Dispose()
        End If
    End Sub

    Private Sub RelVendasAbaixoPrecoVendaClick(sender As Object, e As EventArgs) Handles RelVendasAbaixoPrecoVenda.Click
        If possuiPermissao("Relatórios", "Vendas abaixo do preço (promoções)") Then
            FrmSelecionaPeriodo.ShowDialog()
            If IsDate(FrmSelecionaPeriodo.data_base) And IsDate(FrmSelecionaPeriodo.data_teto) Then
                relatorioVendasAbaixoPreco(FrmSelecionaPeriodo.data_base, FrmSelecionaPeriodo.data_teto)
            End If
            FrmSelecionaPeriodo.Dispose()
        End If
    End Sub

    Private Sub RelVendasFuncionarioMarcaClick(sender As Object, e As EventArgs) Handles relVendasFuncionarioMarca.Click
        ' The "(todas as marcas)" label is distinct from the "(por marca)" one used below, so the
        ' all-brands and single-brand versions are granted separately.
        If possuiPermissao("Relatórios", "Resumo de vendas por funcionário e marcas (todas as marcas)") Then
            FrmSelecionaPeriodo.ShowDialog()
            If IsDate(FrmSelecionaPeriodo.data_base) And IsDate(FrmSelecionaPeriodo.data_teto) Then
                relatorioResumoVendasFuncionarioTodasMarcas(FrmSelecionaPeriodo.data_base, FrmSelecionaPeriodo.data_teto)
            End If
            FrmSelecionaPeriodo.Dispose()
        End If
    End Sub

    Private Sub ResumoEstoquePeriodoClick(sender As Object, e As EventArgs)
        If possuiPermissao("Relatórios", "Relatório do estoque por período") Then
            FrmSelecionaPeriodo.ShowDialog()
            If IsDate(FrmSelecionaPeriodo.data_base) And IsDate(FrmSelecionaPeriodo.data_teto) Then
            End If
            FrmSelecionaPeriodo.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Standard period flow feeding relatorioResumoVendasFuncionarioTodasColecoes.
    ''' </summary>
    Private Sub ResumoVendaColecaoClick(sender As Object, e As EventArgs) Handles ResumoVendaColecao.Click
        If possuiPermissao("Relatórios", "Resumo de vendas por funcionário e coleção") Then
            FrmSelecionaPeriodo.ShowDialog()
            If IsDate(FrmSelecionaPeriodo.data_base) And IsDate(FrmSelecionaPeriodo.data_teto) Then
                relatorioResumoVendasFuncionarioTodasColecoes(FrmSelecionaPeriodo.data_base, FrmSelecionaPeriodo.data_teto)
            End If
            FrmSelecionaPeriodo.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Brand lookup first, then a period, matching the single-brand permission label.
    ''' </summary>
    Private Sub ResumoVendasfuncionarioMarcaClick(sender As Object, e As EventArgs) Handles ResumoVendasfuncionarioMarca.Click
        If possuiPermissao("Relatórios", "Resumo de vendas por funcionário e marca (por marca)") Then
            FrmConsulta.cTipoConsulta = "Marcas"
            FrmConsulta.ShowDialog()
            FrmConsulta.Dispose()
            If nRetorno <> Nothing Then
                FrmSelecionaPeriodo.ShowDialog()
                If IsDate(FrmSelecionaPeriodo.data_base) And IsDate(FrmSelecionaPeriodo.data_teto) Then
                    ' Passes the brand code and name still held in nRetorno and cRetorno, which
                    ' the period dialog did not change.
                    relatorioResumoVendasFuncionarioMarca(nRetorno, cRetorno, FrmSelecionaPeriodo.data_base, FrmSelecionaPeriodo.data_teto)
                End If
                FrmSelecionaPeriodo.Dispose()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Polls for billing notifications dated today and shows FrmNotificacoes when at least one
    ''' matching row exists.
    ''' </summary>
    Private Sub Timer2Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Dim oDataReader As Data.Common.DbDataReader = Nothing
        Try
            ' Runs only when exactly one form is open. While any modal dialog is up, including
            ' FrmNotificacoes itself, the count is above one, so ticks are skipped and
            ' notifications never stack.
            If Windows.Forms.Application.OpenForms.Count = 1 Then
                ' The date comes from dataAtual, formatted by CvDataFB and concatenated into the
                ' SQL literal. The filter also requires nnotificado = 1.
                oDataReader = selecionarSQL("select count(*) from notificacao_cobranca where ddata_notificacao = '" & CvDataFB(dataAtual) & "' and nnotificado = 1")
                oDataReader.Read()
                ' Reads the aggregate by the column name "Count", so this depends on the database
                ' naming count(*) that way. Two matching rows, for example, still open the dialog
                ' only once.
                If CInt(oDataReader.Item("Count")) > 0 Then
                    ' The date is set on the dialog before ShowDialog so the form has it when it
                    ' loads.
                    FrmNotificacoes.data = dataAtual()
                    FrmNotificacoes.ShowDialog()
                    FrmNotificacoes.Dispose()
                End If
                ' The reader is closed only after the notification dialog has closed.
                oDataReader.Close()
            End If
        Catch excpt As Exception
            mostrarErro(excpt)
            ' The Nothing test covers a failure inside selecionarSQL itself, when no reader was
            ' ever assigned.
            If oDataReader IsNot Nothing Then oDataReader.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Opens FrmCondicionaisInconsistentes directly. This handler makes no possuiPermissao call of
    ''' its own.
    ''' </summary>
    Private Sub ToolStripMenuItem1Click(sender As Object, e As EventArgs) Handles toolStripMenuItem1.Click
        FrmCondicionaisInconsistentes.ShowDialog()
        FrmCondicionaisInconsistentes.Dispose()
    End Sub

    Private Sub menuRelClienteBloqueado_Click(sender As Object, e As EventArgs) Handles menuRelClienteBloqueado.Click
        If possuiPermissao("Relatórios", "Clientes bloqueados") Then
            relatorioClientesBloqueados()
        End If
    End Sub

    ''' <summary>
    ''' Standard period flow feeding relatorioContatoClientes. This handler is Public and uses
    ''' eventSender/eventArgs parameter names.
    ''' </summary>
    Public Sub menuRelContatoCliente_Click(eventSender As Object, eventArgs As EventArgs) Handles menuRelContatoCliente.Click
        If possuiPermissao("Relatórios", "Contato com clientes por período") Then
            FrmSelecionaPeriodo.ShowDialog()
            If IsDate(FrmSelecionaPeriodo.data_base) And IsDate(FrmSelecionaPeriodo.data_teto) Then
                relatorioContatoClientes(FrmSelecionaPeriodo.data_base, FrmSelecionaPeriodo.data_teto)
            End If
            FrmSelecionaPeriodo.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Toolbar buttons delegate to the same routines the menus use, so any permission checks live
    ''' in those routines and not here.
    ''' </summary>
    Private Sub _Toolbar1_Button1Click(sender As Object, e As EventArgs) Handles _Toolbar1_Button1.Click
        chamarCadastroEstabelecimento()
    End Sub

    Private Sub _Toolbar1_Button3Click(sender As Object, e As EventArgs) Handles _Toolbar1_Button3.Click
        chamarCadastroCliente()
    End Sub

    Private Sub _Toolbar1_Button4Click(sender As Object, e As EventArgs) Handles _Toolbar1_Button4.Click
        chamarCadastroFornecedor()
    End Sub

    Private Sub _Toolbar1_Button5Click(sender As Object, e As EventArgs) Handles _Toolbar1_Button5.Click
        chamarCadastroProduto()
    End Sub

    Private Sub _Toolbar1_Button6Click(sender As Object, e As EventArgs) Handles _Toolbar1_Button6.Click
        localizarCadastroPeca()
    End Sub

    Private Sub _Toolbar1_Button8Click(sender As Object, e As EventArgs) Handles _Toolbar1_Button8.Click
        chamarCadastroVenda()
    End Sub

    Private Sub _Toolbar1_Button9Click(sender As Object, e As EventArgs) Handles _Toolbar1_Button9.Click
        chamarFichaCliente()
    End Sub

    ''' <summary>
    ''' Calls entrarComNovoUsuario. Button 12 next calls fecharContaAtual.
    ''' </summary>
    Private Sub _Toolbar1_Button11Click(sender As Object, e As EventArgs) Handles _Toolbar1_Button11.Click
        entrarComNovoUsuario()
    End Sub

    Private Sub _Toolbar1_Button12Click(sender As Object, e As EventArgs) Handles _Toolbar1_Button12.Click
        fecharContaAtual()
    End Sub

    Private Sub _Toolbar1_Button14Click(sender As Object, e As EventArgs) Handles _Toolbar1_Button14.Click
        acessarChequesPreDatados()
    End Sub

    ''' <summary>
    ''' Opens the information panel modally with no permission check in this handler, and disposes
    ''' it afterwards.
    ''' </summary>
    Private Sub _Toolbar1_Button15Click(sender As Object, e As EventArgs) Handles _Toolbar1_Button15.Click
        FrmPainelInformacoes.ShowDialog()
        FrmPainelInformacoes.Dispose()
    End Sub
    ''' <summary>
    ''' Shares acessarContasPagar with the menu item, so the toolbar path goes through the same
    ''' "Consultar contas a pagar" permission check.
    ''' </summary>
    Private Sub _Toolbar1_Button17Click(sender As Object, e As EventArgs) Handles _Toolbar1_Button17.Click
        acessarContasPagar()
    End Sub

    Private Sub _Toolbar1_Button18Click(sender As Object, e As EventArgs) Handles _Toolbar1_Button18.Click
        acessarLancamentoCaixaConta()
    End Sub


End Class
