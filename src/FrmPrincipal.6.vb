' Menu and toolbar handlers of the main form that open reports, export or cancel SAT records and
' set browser print margins, plus background routines for access-server synchronisation and SEFAZ
' message checks. Most report handlers follow one pattern: check permission with possuiPermissao,
' show the shared FrmSelecionaPeriodo dialog, and call a report routine only when both data_base
' and data_teto parse as dates. Lookup dialogs such as FrmConsulta and FrmConsultaFornecedores
' return the user's choice through nRetorno and cRetorno, which are read after the dialog closes.
' SEFAZ messages move from sale SAT returns into mensagem_sefaz through verificarMensagemSefazSat,
' and verificarMensagemSefazNaoLido then prompts when rows are still flagged unread.
Imports npgsql
Imports System.Net.Mail
Imports itextsharp.text
Imports itextsharp.text.pdf

Partial Public Class FrmPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The End statement stops the whole process at once, so form closing events and pending
    ''' Finally blocks elsewhere do not run.
    ''' </summary>
    Private Sub _Toolbar1_Button20Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _Toolbar1_Button20.Click
        'sair
        End
    End Sub

    ''' <summary>
    ''' The checkbox on the explanation dialog is read after that dialog closes and is passed on as
    ''' the inconsistency option, together with the logged-in user's code and name.
    ''' </summary>
    Private Sub ToolStripMenuItem2Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolStripMenuItem2.Click
        'relatório de vendas por funcionario
        FrmSelecionaPeriodo.ShowDialog()
        ' The report runs only when both period values parse as dates; otherwise the handler just
        ' disposes the dialog.
        If IsDate(FrmSelecionaPeriodo.data_base) And IsDate(FrmSelecionaPeriodo.data_teto) Then
            FrmExplicacaoInconsistenciasTotalizacaoFormasPagto.ShowDialog()
            Dim considerarInconsistencia As Boolean = FrmExplicacaoInconsistenciasTotalizacaoFormasPagto.checkBox1.Checked
            relatorioVendasPorFuncionario(FrmSelecionaPeriodo.data_base, FrmSelecionaPeriodo.data_teto, user.nCodigo, user.cNome, considerarInconsistencia)
        End If
        ' Disposing the default form instance makes the next FrmSelecionaPeriodo reference create
        ' a fresh form, so dates chosen here do not carry over to the next report.
        FrmSelecionaPeriodo.Dispose()
    End Sub

    ''' <summary>
    ''' Writes per-user page setup values for Internet Explorer printing after the user confirms.
    ''' </summary>
    Private Sub AjustarMargensDosRelatóriosToolStripMenuItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ajustarMargensDosRelatóriosToolStripMenuItem.Click
        If (MsgBox("Essa opção vai ajustar todas as margens de impressão do Internet Explorer para 1 centímetro(10mm) e remover os itens do cabeçalho. Deseja continuar? ", MsgBoxStyle.YesNo, "Controle de lojas") = MsgBoxResult.Yes) Then
            Dim endereco As String = "Software\Microsoft\Internet Explorer\PageSetup"
            ' CreateSubKey opens the key for writing, creating it when missing. The values are per user, under
            ' HKEY_CURRENT_USER.
            Dim registry As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(endereco)
            ' An empty header string removes the header items from printed pages.
            registry.SetValue("header", "")
            registry.SetValue("footer", "&d&bPágina &p de &P")
            ' Margins are stored in inches: 10 mm / 25.4 mm per inch = 0.39370, which matches the
            ' 1 cm promised in the confirmation message.
            registry.SetValue("margin_bottom", "0.39370")
            registry.SetValue("margin_left", "0.39370")
            registry.SetValue("margin_right", "0.39370")
            registry.SetValue("margin_top", "0.39370")
            registry.Close()
        End If
    End Sub

    Private Sub ToolStripMenuItem3Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolStripMenuItem3.Click
        If possuiPermissao("Relatórios", "Relatório de comissão por recebimento") Then
            FrmComissaoRecebimentos.ShowDialog()
            FrmComissaoRecebimentos.Dispose()
        End If
    End Sub
    Public Sub VendaporsexoToolStripMenuItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vendaporsexoToolStripMenuItem.Click
        If possuiPermissao("Relatórios", "Vendas por sexo e marca (por período)") Then
            FrmSelecionaPeriodo.ShowDialog()
            If IsDate(FrmSelecionaPeriodo.data_base) And IsDate(FrmSelecionaPeriodo.data_teto) Then
                relatorioVendaPorMarcaSexo(FrmSelecionaPeriodo.data_base, FrmSelecionaPeriodo.data_teto)
            End If
            FrmSelecionaPeriodo.Dispose()
        End If
    End Sub
    Public Sub ToolStripMenuItem4Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolStripMenuItem4.Click
        'relatório de clientes que mais compram
        If possuiPermissao("Relatórios", "Clientes que mais compram (por período)") Then
            FrmSelecionaPeriodo.ShowDialog()
            If IsDate(FrmSelecionaPeriodo.data_base) And IsDate(FrmSelecionaPeriodo.data_teto) Then
                relatorioClientesQueMaisCompram(FrmSelecionaPeriodo.data_base, FrmSelecionaPeriodo.data_teto)
            End If
            FrmSelecionaPeriodo.Dispose()
        End If
    End Sub
    Private Sub ToolStripMenuItem5Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolStripMenuItem5.Click
        If possuiPermissao("Relatórios", "Comparativo gráfico de vendas por período") Then
            FrmComparativoGraficoVendasPeriodo.ShowDialog()
            FrmComparativoGraficoVendasPeriodo.Dispose()
        End If
    End Sub

    Private Sub RelContaPagarFornecedorClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles relContaPagarFornecedor.Click
        If possuiPermissao("Relatórios", "Contas a pagar por fornecedor") Then
            FrmConsultaFornecedores.bChamadaDoCadastro = False
            FrmConsultaFornecedores.ShowDialog()
            ' A non-zero nRetorno means a supplier was picked; nRetorno is its code and cRetorno
            ' its name.
            If nRetorno <> 0 Then
                relatorioContasPagarPorFornecedor(nRetorno, cRetorno)
            End If
            FrmConsultaFornecedores.Dispose()
        End If
    End Sub

    Private Sub RelContaPagasFornecedorClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles relContaPagasFornecedor.Click
        If possuiPermissao("Relatórios", "Contas pagas por fornecedor") Then
            FrmConsultaFornecedores.bChamadaDoCadastro = False
            FrmConsultaFornecedores.ShowDialog()
            FrmConsultaFornecedores.Dispose()
            ' The supplier choice is taken first, and the period dialog is shown only when a
            ' supplier was picked.
            If nRetorno <> 0 Then
                FrmSelecionaPeriodo.ShowDialog()
                If IsDate(FrmSelecionaPeriodo.data_base) And IsDate(FrmSelecionaPeriodo.data_teto) Then
                    Dim data_base As String = FrmSelecionaPeriodo.data_base
                    Dim data_teto As String = FrmSelecionaPeriodo.data_teto
                    relatorioContasPagasPorFornecedor(nRetorno, cRetorno, data_base, data_teto)
                End If
            End If
        End If
    End Sub

    Private Sub MenuRelCompraMarcaPeriodoGrupoClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuRelCompraMarcaPeriodoGrupo.Click
        If possuiPermissao("Relatórios", "Compras por marcas, período e grupo") Then
            FrmSelecionaPeriodo.ShowDialog()
            If IsDate(FrmSelecionaPeriodo.data_base) And IsDate(FrmSelecionaPeriodo.data_teto) Then
                ' Dates are copied into locals before Dispose, because reading data_base
                ' afterwards would go to a new, empty form instance.
                Dim periodoInicial As String = FrmSelecionaPeriodo.data_base
                Dim periodoFinal As String = FrmSelecionaPeriodo.data_teto
                FrmSelecionaPeriodo.Dispose()
                FrmConsulta.cTipoConsulta = "Marcas"
                FrmConsulta.ShowDialog()
                FrmConsulta.Dispose()
                Dim marcas As Boolean
                ' No brand choice does not cancel this report: with nRetorno 0 it still runs, with
                ' marcas False, and receives 0 as the code. With nRetorno 7 it runs with marcas
                ' True for brand 7.
                If nRetorno <> 0 Then
                    marcas = True
                Else
                    marcas = False
                End If
                relatorioComprasPorMarcaPeriodoGrupo(nRetorno, cRetorno, periodoInicial, periodoFinal, marcas)
            End If
        End If
    End Sub

    Private Sub ToolStripMenuItem6Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolStripMenuItem6.Click 'Compras por período, marca e grupo resumido por subgrupo
        If possuiPermissao("Relatórios", "Compras por período, marca e grupo resumido por subgrupo") Then
            FrmSelecionaPeriodo.ShowDialog()
            If IsDate(FrmSelecionaPeriodo.data_base) And IsDate(FrmSelecionaPeriodo.data_teto) Then
                Dim periodoInicial As String = FrmSelecionaPeriodo.data_base
                Dim periodoFinal As String = FrmSelecionaPeriodo.data_teto
                FrmSelecionaPeriodo.Dispose()
                FrmConsulta.cTipoConsulta = "Marcas"
                FrmConsulta.ShowDialog()
                FrmConsulta.Dispose()
                Dim marcaCodigo As String
                Dim marcaNome As String
                Dim grupoCodigo As String
                Dim grupoNome As String
                ' Brand code and name are copied before the group lookup, because that second
                ' FrmConsulta call overwrites nRetorno and cRetorno. Both a brand and a group must
                ' be chosen, or no report is produced.
                If nRetorno <> 0 Then
                    marcaCodigo = nRetorno
                    marcaNome = cRetorno
                    FrmConsulta.cTipoConsulta = "Grupos"
                    FrmConsulta.ShowDialog()
                    FrmConsulta.Dispose()
                    If nRetorno <> 0 Then
                        grupoCodigo = nRetorno
                        grupoNome = cRetorno
                        relatorioComprasPeriodoMarcaGrupoResumidoSubgrupo(periodoInicial, periodoFinal, marcaCodigo, marcaNome, grupoCodigo, grupoNome)
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub ToolStripMenuItem7Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolStripMenuItem7.Click
        If possuiPermissao("Relatórios", "Vendas por marca resumido por subgrupo") Then
            FrmSelecionaPeriodo.ShowDialog()
            If IsDate(FrmSelecionaPeriodo.data_base) And IsDate(FrmSelecionaPeriodo.data_teto) Then
                Dim periodoInicial As String = FrmSelecionaPeriodo.data_base
                Dim periodoFinal As String = FrmSelecionaPeriodo.data_teto
                FrmSelecionaPeriodo.Dispose()
                FrmConsulta.cTipoConsulta = "Marcas"
                FrmConsulta.ShowDialog()
                FrmConsulta.Dispose()
                Dim marcaCodigo As String
                Dim marcaNome As String
                ' The report runs only when a brand was picked in the lookup.
                If nRetorno <> 0 Then
                    marcaCodigo = nRetorno
                    marcaNome = cRetorno
                    relatorioVendasPeriodoMarcaResumidoSubgrupo(periodoInicial, periodoFinal, marcaCodigo, marcaNome)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Wraps the synchronisation so any exception is discarded and never reaches the user.
    ''' </summary>
    Private Sub dispararSincronizadorServidorAcesso()
        Try
            realizarSincronizacaoServidorAcesso()
        Catch ex As Exception
            ' ignore
        End Try
    End Sub

    ''' <summary>
    ''' Order matters: the access count is added on the main connection first, and the second
    ''' connection is opened only if isPrecisaSincronizar says a sync is due. The Finally block
    ''' closes whichever connections were opened, even when an exception is rethrown to the caller.
    ''' </summary>
    Private Sub realizarSincronizacaoServidorAcesso()


        Dim con_servidor As Common.DbConnection = Nothing
        Dim con_sgl As Common.DbConnection = Nothing

        Try
            con_servidor = getConexao()
            somaQuantidadeAcessosCliente(con_servidor)
            If (isPrecisaSincronizar(con_servidor)) Then
                con_sgl = getConexaoComGarmeMexSGL()
                sincronizarServidor(con_servidor, con_sgl)
            End If

        Catch ex As Exception
            Throw ex
        Finally
            If Not IsNothing(con_servidor) Then
                con_servidor.Close()
            End If
            If Not IsNothing(con_sgl) Then
                con_sgl.Close()
            End If
        End Try

    End Sub

    Private Sub MenuCancelarCFeClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuCancelarCFe.Click
        Dim sql As String
        Dim leitor As Common.DbDataReader = Nothing
        Try
            ' Picks the highest sale code that has a SAT sale return and no cancellation return.
            ' If sales 10 and 12 both qualify, only 12 is offered; 10 becomes a candidate once 12
            ' is cancelled.
            sql = "select venda.ncodigo, venda.cretorno_venda_sat from venda" & _
                " where venda.cretorno_venda_sat is not null" & _
                    " and venda.cretorno_cancelamento_sat is null order by venda.ncodigo desc limit 1"
            leitor = selecionarSQL(sql)
            If (leitor.Read()) Then
                ' The cancellation form receives the sale code and its stored SAT return through
                ' its fields before it is shown.
                FrmCancelamentoCFeSAT.codigoVenda = leitor.Item("ncodigo").ToString()
                FrmCancelamentoCFeSAT.retornoVenda = leitor.Item("cretorno_venda_sat").ToString()
                FrmCancelamentoCFeSAT.ShowDialog()
                FrmCancelamentoCFeSAT.Dispose()
            Else
                MsgBox("Nenhum CF-e disponível para cancelamento.", MsgBoxStyle.Information, "Controle de lojas")
            End If
            leitor.Close()
        Catch ex As Exception
            mostrarErro(ex)
            If leitor IsNot Nothing Then
                leitor.Close()
            End If
        End Try
    End Sub

    Private Sub MenuExportarSatClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuExportarSat.Click
        If (possuiPermissao("Relatórios", "Exportar SATs em XML")) Then
            FrmSelecionaPeriodo.ShowDialog()
            If IsDate(FrmSelecionaPeriodo.data_base) And IsDate(FrmSelecionaPeriodo.data_teto) Then
                ' The export starts only when the folder dialog closes with OK; cancelling it
                ' leaves nothing written and shows no message.
                Dim diretorioDestino = folderBrowserDialogBackup.ShowDialog()
                If (diretorioDestino = Windows.Forms.DialogResult.OK) Then
                    ModuloExtratoSAT.exportarSATs(folderBrowserDialogBackup.SelectedPath, FrmSelecionaPeriodo.data_base, FrmSelecionaPeriodo.data_teto)
                    MsgBox("Processo de exportação concluído com sucesso!", MsgBoxStyle.Information, "Controle de lojas")
                End If
            End If
        End If
    End Sub

    Private Sub ToolStripMenuItem8Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolStripMenuItem8.Click
        If possuiPermissao("Relatórios", "Relatório de Vendas - Cancelamento de SAT") Then
            FrmSelecionaPeriodo.ShowDialog()
            If IsDate(FrmSelecionaPeriodo.data_base) And IsDate(FrmSelecionaPeriodo.data_teto) Then
                relatorioVendasSatCancelado(FrmSelecionaPeriodo.data_base, FrmSelecionaPeriodo.data_teto)
            End If
        End If
    End Sub

    Private Sub ToolStripMenuItem9Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolStripMenuItem9.Click
        If (possuiPermissao("Relatórios", "Exportar SATs cancelados em XML")) Then
            FrmSelecionaPeriodo.ShowDialog()
            If IsDate(FrmSelecionaPeriodo.data_base) And IsDate(FrmSelecionaPeriodo.data_teto) Then
                Dim diretorioDestino = folderBrowserDialogBackup.ShowDialog()
                If (diretorioDestino = Windows.Forms.DialogResult.OK) Then
                    ' Same flow as MenuExportarSatClick, but calls the export of cancelled SATs
                    ' for the chosen folder and period.
                    ModuloExtratoSAT.exportarSATsCancelados(folderBrowserDialogBackup.SelectedPath, FrmSelecionaPeriodo.data_base, FrmSelecionaPeriodo.data_teto)
                    MsgBox("Processo de exportação concluído com sucesso!", MsgBoxStyle.Information, "Controle de lojas")
                End If
            End If
        End If
    End Sub

    Private Sub menuRelVendasTotalizadasMes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuRelVendasTotalizadasMes.Click
        If (possuiPermissao("Relatórios", "Vendas totalizadas por mês")) Then
            FrmSelecionaPeriodo.ShowDialog()
            If IsDate(FrmSelecionaPeriodo.data_base) And IsDate(FrmSelecionaPeriodo.data_teto) Then
                relatorioVendasTotalizadasMes(FrmSelecionaPeriodo.data_base, FrmSelecionaPeriodo.data_teto)
            End If
        End If
    End Sub


    Private Sub verificarMensagemSefazSat()
        Dim leitor As Common.DbDataReader = Nothing
        Dim sql As String
        Try

            Dim ultimoCodigoVendaVerificado As String

            ' Config row 69 stores the highest sale code already scanned. If that row is missing,
            ' reading cvalor throws and mostrarErro reports it.
            sql = "select * from config where ncodigo = 69"
            leitor = selecionarSQL(sql)
            leitor.Read()
            ultimoCodigoVendaVerificado = leitor.Item("cvalor").ToString()
            leitor.Close()


            ' Only sales above the stored code that have a SAT return are read, in ascending
            ' order, so the last row read is the new high mark. With a stored 100 and qualifying
            ' sales 101 and 105, both are scanned and 105 is kept.
            sql = "select ncodigo, cretorno_venda_sat from venda where ncodigo > " & ultimoCodigoVendaVerificado & " and cretorno_venda_sat is not null order by ncodigo"
            leitor = selecionarSQL(sql)
            While (leitor.Read())
                ultimoCodigoVendaVerificado = leitor.Item("ncodigo").ToString()
                Dim retornoVendaSat = leitor.Item("cretorno_venda_sat").ToString()
                ' The fifth field of the SAT return is taken as the message text; Like "" is true
                ' only for an empty string, so only non-empty messages are stored.
                Dim mensagem As String = getCampo(retornoVendaSat, 5)
                If Not (mensagem Like "") Then
                    ' The new row gets the next id, the message with single quotes doubled for the
                    ' SQL literal, the unread flag 'F', the current date and the sale code.
                    sql = "insert into mensagem_sefaz values(" & _
                        nextId("mensagem_sefaz") & _
                        ", '" & Replace(mensagem, "'", "''") & "', 'F', '" & _
                        CvDataFB(dataAtual()) & "', " & _
                        leitor.Item("ncodigo").ToString() & ");"
                    executarSQL(sql)
                End If
            End While
            ' After the scan the high mark is written back to config 69, so the next run starts
            ' after it; with no new sales the same value is written again.
            leitor.Close()
            'Atualizar último codigo de venda verificado.
            executarSQL("update config set cvalor = '" & ultimoCodigoVendaVerificado & "' where ncodigo = 69;")
        Catch ex As Exception
            mostrarErro(ex)
            If leitor IsNot Nothing Then
                leitor.Close()
            End If
        End Try
    End Sub


    Private Sub verificarMensagemSefazNaoLido()
        Dim sql As String
        Dim leitor As Common.DbDataReader = Nothing
        Try

            ' Any row still flagged 'F' (the flag verificarMensagemSefazSat writes) is enough to
            ' prompt; only the first row is read.
            sql = "select * from mensagem_sefaz where clido = 'F';"
            leitor = selecionarSQL(sql)
            If (leitor.Read()) Then
                If (MsgBox("Você tem mensagens da Sefaz não lidas, deseja visualizar?", MsgBoxStyle.YesNo, "Controle de lojas") = MsgBoxResult.Yes) Then
                    chamarMensagemSefaz()
                End If
            End If
            leitor.Close()


        Catch ex As Exception
            mostrarErro(ex)
            If leitor IsNot Nothing Then
                leitor.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Shared by the menu item and the unread-message prompt, so both open the same message dialog
    ''' and dispose it afterwards.
    ''' </summary>
    Private Sub chamarMensagemSefaz()
        FrmMensagemSefaz.ShowDialog()
        FrmMensagemSefaz.Dispose()
    End Sub

    Private Sub menuVerificarMensagemSefaz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuVerificarMensagemSefaz.Click
        chamarMensagemSefaz()
    End Sub

    Private Sub clientesClassificados_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clientesClassificados.Click
        ' Without the permission the handler returns before the report is built.
        If Not possuiPermissao("Relatórios", "Clientes por classificação") Then
            Exit Sub
        End If
        relatorioClientesPorClassificacao()
    End Sub
End Class
