Imports System.Data.Common

Partial Public Class FrmFichaDoCliente
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the renegotiation form for the client's selected accounts. It runs only if the user
    ''' has the "Incluir reparcelamento" permission. Text5 holds the count of selected rows, so zero
    ''' stops with a message. Text6 holds the selected total.
    ''' </summary>
    Private Sub Button2Click(ByVal sender As Object, ByVal e As EventArgs) Handles button2.Click

        If possuiPermissao("Ficha do cliente", "Incluir reparcelamento") Then

            If CType(Text5.Text, Integer) = 0 Then
                MsgBox("Você deve selecionar os itens que vai fazer parte do parcelamento!", MsgBoxStyle.Information, "Controle de lojas")
                Exit Sub
            End If

            ' FrmReparcelamentoContas is used through its default instance. Calling Dispose after
            ' ShowDialog means the next access builds a fresh form, so no leftover state carries
            ' over.
            With FrmReparcelamentoContas

                .codigoCliente = Me.codigo_cliente

                ' Text6 must parse as a Double. If it holds text that does not parse, CType
                ' throws, and nothing here catches it.
                .valorContas = CType(Text6.Text, Double)

                .ShowDialog()

                .Dispose()

            End With

        End If

    End Sub

    ''' <summary>
    ''' Opens the client registration form in edit mode for the client shown on this sheet.
    ''' </summary>
    Private Sub ConsultarCadastroDoClienteToolStripMenuItemClick(ByVal sender As Object, ByVal e As EventArgs) Handles consultarCadastroDoClienteToolStripMenuItem.Click

        With FrmCadClientes

            ' binclusao = False makes the form load the existing client by codigo_cliente instead
            ' of starting a new record.
            .binclusao = False
            .codigo_cliente = Me.codigo_cliente
            .ShowDialog()
            .Dispose()

        End With

    End Sub

    ''' <summary>
    ''' Rebuilds the client's stored credit balance from its movements. It sums the 'C' rows, then
    ''' the 'D' rows, and writes credit minus debit into cliente.nsaldo_credor. For example, credits
    ''' of 150 and debits of 40 store 110.
    ''' </summary>
    Private Sub RecalcularSaldoCredorDoClienteToolStripMenuItemClick(ByVal sender As Object, ByVal e As EventArgs) Handles recalcularSaldoCredorDoClienteToolStripMenuItem.Click

        Dim Rst As DbDataReader = Nothing

        Try

            If Not possuiPermissao("Ficha do cliente", "Recalcular saldo") Then Exit Sub

            Dim credito, debito As Double

            instrucaoSQL = "select sum(valor) from view_movimento_credito_cliente where cliente = " & Me.codigo_cliente & " and tipo = 'C'"

            Rst = selecionarSQL(instrucaoSQL)

            ' An aggregate query returns one row even when nothing matches, so Read is not
            ' checked. When there are no movements, the sum is NULL, which the DBNull test maps to
            ' 0.
            Rst.Read()

            If Not IsDBNull(Rst("Sum")) Then
                credito = CType(Rst("Sum"), Double)
            Else
                credito = 0
            End If

            ' Each reader is closed before the next query reuses the Rst variable, so only one is
            ' open at a time.
            Rst.Close()

            instrucaoSQL = "select sum(valor) from view_movimento_credito_cliente where cliente = " & Me.codigo_cliente & " and tipo = 'D'"

            Rst = selecionarSQL(instrucaoSQL)

            Rst.Read()

            If Not IsDBNull(Rst("Sum")) Then
                debito = CType(Rst("Sum"), Double)
            Else
                debito = 0
            End If

            Rst.Close()

            ' The difference is converted with CStr and passed through CvMoedaFB before being
            ' joined into the update text.
            instrucaoSQL = "update cliente set nsaldo_credor = " & CvMoedaFB(CStr(credito - debito)) & " where ncodigo = " & Me.codigo_cliente
            executarSQL(instrucaoSQL)

        Catch ex As Exception

            mostrarErro(ex)

            ' On failure, this closes whichever reader was open when the exception happened. The
            ' update is not run in that case.
            If Rst IsNot Nothing Then Rst.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Shows the payments recorded against the account selected in Grid1. Both account grids are
    ''' reloaded only when the payment form reports a change.
    ''' </summary>
    Private Sub VisualizarBaixasDaContaSelecionadaToolStripMenuItemClick(ByVal sender As Object, ByVal e As EventArgs) Handles visualizarBaixasDaContaSelecionadaToolStripMenuItem.Click

        If Grid1.CurrentRow.Cells(0).Value.ToString <> "" Then

            With FrmMostraBaixaContaRecebida

                .codigo_conta = Grid1.CurrentRow.Cells(0).Value.ToString
                .ShowDialog()

                ' fezAlteracao is read before Dispose. After Dispose, the default instance would
                ' be rebuilt and the flag would be lost.
                Dim alterou As Boolean = .fezAlteracao

                .Dispose()

                If alterou Then
                    mostrarContasReceber()
                    mostrarContasRecebidas()
                End If

            End With

        Else
            MsgBox("Selecione um registro para visualizar suas baixas!", MsgBoxStyle.Information, "Controle de lojas")
        End If

    End Sub

    ''' <summary>
    ''' Opens the notes of the selected account, identified by the code in column 0. The
    ''' open-accounts grid is always reloaded afterwards, whether or not anything was edited.
    ''' </summary>
    Private Sub VisualizarObservacoesDaContaToolStripMenuItemClick(ByVal sender As Object, ByVal e As EventArgs) Handles visualizarObservacoesDaContaToolStripMenuItem.Click

        If Grid1.CurrentRow.Cells(0).Value.ToString <> "" Then

            With FrmMostraObs

                .nCodigoConta = Grid1.CurrentRow.Cells(0).Value.ToString
                .ShowDialog()
                .Dispose()

                mostrarContasReceber()

            End With

        Else

            MsgBox("Selecione uma parcela para visualizar suas observações!", MsgBoxStyle.Information, "Controle de lojas")

        End If

    End Sub

    ''' <summary>
    ''' Finds the sale behind the selected account by joining conta_receber.nvenda to venda. Only a
    ''' sale whose ctipo is "V" is opened. Any other type, or a missing sale, ends silently.
    ''' </summary>
    Private Sub VisualizarAOrigemDesteLancamentoToolStripMenuItemClick(ByVal sender As Object, ByVal e As EventArgs) Handles visualizarAOrigemDesteLancamentoToolStripMenuItem.Click

        Dim Rst As DbDataReader = Nothing

        Try

            If Grid1.CurrentRow.Cells(0).Value.ToString <> "" Then

                instrucaoSQL = "select venda.ncodigo,ctipo from venda,conta_receber where conta_receber.nvenda = venda.ncodigo and conta_receber.ncodigo = " & Grid1.CurrentRow.Cells(0).Value.ToString

                Rst = selecionarSQL(instrucaoSQL)

                If Rst.Read Then
                    If Rst("ctipo").ToString = "V" Then
                        With FrmVendas
                            .binclusao = False
                            .ncodigo_da_venda = Rst("ncodigo").ToString
                            ' These controls of the sale form are disabled before ShowDialog, so
                            ' the sale opens for viewing without them.
                            .Command6.Enabled = False
                            .Command1.Enabled = False
                            .Command3.Enabled = False
                            .Command4.Enabled = False
                            .Command5.Enabled = False
                            .Combo1.Enabled = False
                            .Text2.Enabled = False
                            .Text3.Enabled = False
                            .Text7.Enabled = False
                            .Text13.Enabled = False
                            .Check1.Enabled = False
                            .ShowDialog()
                            .Dispose()
                        End With
                    End If
                End If

                ' This close runs only on the normal path. The Catch block closes the reader when
                ' the query or the form fails.
                Rst.Close()

            Else
                MsgBox("Selecione um registro para visualizar sua origem!", MsgBoxStyle.Information, "Controle de lojas")
            End If

        Catch ex As Exception

            mostrarErro(ex)

            If Rst IsNot Nothing Then Rst.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Sets the values of the selected rows to zero in Grid1 only, with no database write. It then
    ''' recomputes the two totals shown in Text7 and Text3.
    ''' </summary>
    Private Sub ExcluirJurosToolStripMenuItemClick(ByVal sender As Object, ByVal e As EventArgs) Handles excluirJurosToolStripMenuItem.Click

        If possuiPermissao("Ficha do cliente", "Excluir juros") Then

            If CType(Text5.Text, Double) > 0 Then

                ' Both totals are reset before the loop, because each row adds onto the previous
                ' text value.
                Text7.Text = CStr(0)
                Text3.Text = CStr(0)

                For ni = 0 To Grid1.Rows.Count - 1

                    ' A blank code in column 0 marks the end of the filled rows, so the loop stops
                    ' there.
                    If Grid1.Rows(ni).Cells(0).Value.ToString = "" Then Exit For

                    If Grid1.Rows(ni).Cells(1).Value.ToString = "Sim" Then

                        ' For a selected row, column 7 becomes zero and column 8 takes column 6's
                        ' value. For example, a row with 100 in column 6, 5 in column 7 and 105 in
                        ' column 8 ends with 0 and 100.
                        Grid1.Rows(ni).Cells(7).Value = FormatCurrency(0, 2)
                        Grid1.Rows(ni).Cells(8).Value = Grid1.Rows(ni).Cells(6).Value

                    End If

                    ' Every filled row adds to the totals, not just the selected ones. Column 8
                    ' sums into Text7 and column 7 into Text3, so the totals cover the whole grid
                    ' after the change.
                    Text7.Text = FormatCurrency(CType(Text7.Text, Double) + CType(Grid1.Rows(ni).Cells(8).Value.ToString, Double), 2)
                    Text3.Text = FormatCurrency(CType(Text3.Text, Double) + CType(Grid1.Rows(ni).Cells(7).Value.ToString, Double), 2)

                Next

                totalizarSelecaoGridContasReceber()

            Else

                MsgBox("Selecione um ou vários itens para excluir os juros!", MsgBoxStyle.Information, "Controle de lojas")

            End If

        End If

    End Sub

    ''' <summary>
    ''' Deletes every account marked "Sim" in Grid1, after a yes/no confirmation, together with its
    ''' rows in situacao_conta_fechamento_venda.
    ''' </summary>
    Private Sub ExcluirContasSelecionadasToolStripMenuItemClick(ByVal sender As Object, ByVal e As EventArgs) Handles excluirContasSelecionadasToolStripMenuItem.Click

        Try

            If Not possuiPermissao("Ficha do cliente", "Excluir conta") Then Exit Sub

            If CType(Text5.Text, Integer) > 0 Then

                If MsgBox("Se você excluir os registros selecionados todos os movimentos relacionados a eles também serão excluídos. " & _
                          "Mesmo assim deseja excluir o(s) registro(s) selecionado(s)?", MsgBoxStyle.YesNo, "Controle de lojas") = MsgBoxResult.Yes Then

                    For ni = 0 To Grid1.Rows.Count - 1

                        If Grid1.Rows(ni).Cells(1).Value.ToString = "Sim" Then

                            ' The rows that point at the account through nconta_receber are
                            ' deleted before the account itself.
                            instrucaoSQL = "delete from situacao_conta_fechamento_venda where nconta_receber = " & Grid1.Rows(ni).Cells(0).Value.ToString
                            ' Each statement runs on its own. If one fails, the deletions already
                            ' done stay in place, the error is shown, and the grids are not
                            ' reloaded.
                            executarSQL(instrucaoSQL)

                            instrucaoSQL = "delete from conta_receber where ncodigo = " & Grid1.Rows(ni).Cells(0).Value.ToString
                            executarSQL(instrucaoSQL)

                        End If

                    Next

                    ' Both grids are reloaded, since a deleted account may have had payments shown
                    ' in the received list.
                    mostrarContasReceber()
                    mostrarContasRecebidas()

                End If

            Else

                MsgBox("Selecione um ou vários itens para serem excluídos!", MsgBoxStyle.Information, "Controle de lojas")

            End If

        Catch ex As Exception

            mostrarErro(ex)

        End Try

    End Sub

    ''' <summary>
    ''' Marks every filled row of Grid1 as selected by writing "Sim" into column 1. It stops at the
    ''' first blank code, then recounts the selection.
    ''' </summary>
    Private Sub SelecionarTudoToolStripMenuItemClick(ByVal sender As Object, ByVal e As EventArgs) Handles selecionarTudoToolStripMenuItem.Click

        For ni = 0 To Grid1.Rows.Count - 1

            If Grid1.Rows(ni).Cells(0).Value.ToString = "" Then Exit For

            Grid1.Rows(ni).Cells(1).Value = "Sim"

        Next

        totalizarSelecaoGridContasReceber()

    End Sub

    Private Sub AtualizarToolStripMenuItemClick(ByVal sender As Object, ByVal e As EventArgs) Handles atualizarToolStripMenuItem.Click
        mostrarContasReceber()
    End Sub

    ''' <summary>
    ''' Edits an account only when exactly one row is selected, as counted in Text5. A count above
    ''' one or of zero gets its own message.
    ''' </summary>
    Private Sub AlterarAContaSelecionadaToolStripMenuItemClick(ByVal sender As Object, ByVal e As EventArgs) Handles alterarAContaSelecionadaToolStripMenuItem.Click

        If possuiPermissao("Ficha do cliente", "Alterar conta") Then

            If CType(Text5.Text, Integer) = 1 Then

                ' The loop finds the single "Sim" row. The count check above is what keeps the
                ' edit form from opening more than once.
                For ni = 0 To Grid1.Rows.Count - 1

                    If Grid1.Rows(ni).Cells(1).Value.ToString = "Sim" Then

                        With FrmLancaContasFicha

                            .codigoConta = Grid1.Rows(ni).Cells(0).Value.ToString
                            .inclusao = False
                            .codigoCliente = Me.codigo_cliente
                            .ShowDialog()
                            .Dispose()
                            ' The grid is reloaded right after the form closes, even if no change
                            ' was saved.
                            mostrarContasReceber()

                        End With

                    End If

                Next

            ElseIf CType(Text5.Text, Integer) > 1 Then

                MsgBox("Só é permitido alterar uma conta de cada vez!", MsgBoxStyle.Information, "Controle de lojas")

            Else

                MsgBox("Selecione uma parcela!", MsgBoxStyle.Information, "Controle de lojas")

            End If

        End If

    End Sub

    Private Sub VisualizarReparcelamentoDeContasDoClienteToolStripMenuItemClick(ByVal sender As Object, ByVal e As EventArgs) Handles visualizarReparcelamentoDeContasDoClienteToolStripMenuItem.Click

        With FrmReparcelamento

            ' The client code is taken from Text1's text, not from codigo_cliente.
            .codigoCliente = Text1.Text
            .ShowDialog()
            .Dispose()

        End With

    End Sub

    ''' <summary>
    ''' Collects the codes of the selected accounts into a comma-separated list and opens a new
    ''' collection notice for them. For example, accounts 12 and 15 give "12,15,", with the trailing
    ''' comma kept.
    ''' </summary>
    Private Sub CriarNotificacaoDeCobrancaDasContasSelecionadasToolStripMenuItemClick(ByVal sender As Object, ByVal e As EventArgs) Handles criarNotificacaoDeCobrancaDasContasSelecionadasToolStripMenuItem.Click

        Dim Rst As DbDataReader = Nothing

        Try

            Dim parcelas As String = ""

            For ni = 0 To Grid1.Rows.Count - 1

                If Grid1.Rows(ni).Cells(1).Value.ToString = "Sim" Then

                    instrucaoSQL = "select * from conta_notificada where nconta_receber = " & Grid1.Rows(ni).Cells(0).Value.ToString

                    Rst = selecionarSQL(instrucaoSQL)

                    ' If any selected account already exists in conta_notificada, the whole
                    ' operation stops. The message names the instalment number from column 10, and
                    ' no notice is created.
                    If Rst.Read Then

                        ' The reader is closed in both branches before the next row's query reuses
                        ' Rst.
                        Rst.Close()

                        MsgBox("A parcela nº " & Grid1.Rows(ni).Cells(10).Value.ToString & " já foi notificada!", MsgBoxStyle.Information, "Controle de lojas")

                        Exit Sub

                    Else

                        Rst.Close()

                    End If

                    parcelas = parcelas & Grid1.Rows(ni).Cells(0).Value.ToString & ","

                End If

            Next

            If parcelas <> "" Then

                With FrmNotificacaoDeCobranca

                    .binclusao = True
                    .codigo_cliente = Text1.Text
                    .numero_parcelas = parcelas
                    ' Copies this sheet's Text2 straight into the notice form's Text2 before it is
                    ' shown.
                    .Text2.Text = Text2.Text
                    .ShowDialog()
                    .Dispose()

                End With

            Else

                MsgBox("Selecione um ou varios registros!", MsgBoxStyle.Information, "Controle de lojas")

            End If

        Catch ex As Exception

            mostrarErro(ex)

            If Rst IsNot Nothing Then Rst.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Lists the collection notices already issued for this client.
    ''' </summary>
    Private Sub VisualizarNotificacoesDeCobrancaDesseClienteToolStripMenuItemClick(ByVal sender As Object, ByVal e As EventArgs) Handles visualizarNotificacoesDeCobrancaDesseClienteToolStripMenuItem.Click

        With FrmNotificacoes

            .codigoCliente = Me.codigo_cliente
            .ShowDialog()
            .Dispose()

        End With

    End Sub

    ''' <summary>
    ''' Opens the account form in insert mode for this client and reloads the open-accounts grid
    ''' when it closes.
    ''' </summary>
    Private Sub Button4Click(ByVal sender As Object, ByVal e As EventArgs) Handles button4.Click

        If possuiPermissao("Ficha do cliente", "Incluir conta a receber") Then

            With FrmLancaContasFicha

                .inclusao = True
                .codigoCliente = Me.codigo_cliente
                .ShowDialog()
                .Dispose()
                mostrarContasReceber()

            End With

        End If

    End Sub

    ''' <summary>
    ''' Shows the details of the payment selected in Grid2, but only when its code in column 0 is
    ''' not blank.
    ''' </summary>
    Private Sub Button6Click(ByVal sender As Object, ByVal e As EventArgs) Handles button6.Click

        If Grid2.CurrentRow.Cells(0).Value.ToString <> "" Then

            With FrmMostrarBaixa

                .codigoDaBaixa = Grid2.CurrentRow.Cells(0).Value.ToString
                .ShowDialog()
                .Dispose()

            End With

        End If

    End Sub

    ''' <summary>
    ''' Reverses the payment selected in Grid2 after a yes/no confirmation. The grids are refreshed
    ''' only when estornarBaixa returns True.
    ''' </summary>
    Private Sub Button5Click(ByVal sender As Object, ByVal e As EventArgs) Handles button5.Click

        If possuiPermissao("Ficha do cliente", "Estornar pagamentos") Then

            If Grid2.CurrentRow.Cells(0).Value.ToString <> "" Then

                If MsgBox("Deseja realmente excluir essa baixa?", MsgBoxStyle.YesNo, "Controle de lojas") = MsgBoxResult.Yes Then

                    If estornarBaixa(Grid2.CurrentRow.Cells(0).Value.ToString) Then

                        ' The received, open and credit-movement grids are all reloaded, because a
                        ' reversal can change all three.
                        mostrarContasRecebidas()
                        mostrarContasReceber()
                        mostrarMovimentoCredito()

                    End If

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Walks from the payment selected in Grid2, through its account, to the sale that created it,
    ''' and opens that sale with some controls disabled. If the join finds no sale, a message says
    ''' the account did not come from one.
    ''' </summary>
    Private Sub Button7Click(ByVal sender As Object, ByVal e As EventArgs) Handles button7.Click

        Dim Rst As DbDataReader = Nothing

        Try

            If Grid2.CurrentRow.Cells(0).Value.ToString <> "" Then

                instrucaoSQL = "select v.ncodigo from venda v,conta_receber cr,baixa_conta_receber bcr where v.ncodigo = cr.nvenda and cr.ncodigo = bcr.nconta_receber and bcr.ncodigo = " & Grid2.CurrentRow.Cells(0).Value.ToString

                Rst = selecionarSQL(instrucaoSQL)

                If Rst.Read Then

                    With FrmVendas

                        .binclusao = False
                        ' The column is read as "nCodigo" here and as "ncodigo" in the other
                        ' origin lookup. Both refer to venda.ncodigo from the select list.
                        .ncodigo_da_venda = Rst("nCodigo").ToString
                        .Command6.Enabled = False
                        .Command1.Enabled = False
                        .Command3.Enabled = False
                        .Command4.Enabled = False
                        .Command5.Enabled = False
                        .ShowDialog()
                        .Dispose()

                    End With

                Else

                    MsgBox("Essa conta não teve origem direta de uma venda!", MsgBoxStyle.Information, "Controle de lojas")

                End If

                Rst.Close()

            End If

        Catch ex As Exception

            mostrarErro(ex)

            If Rst IsNot Nothing Then Rst.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Opens the credit-movement form in insert mode. The credit and open-accounts grids are
    ''' reloaded only when concluiuOperacao reports that the entry was saved.
    ''' </summary>
    Private Sub Button8Click(ByVal sender As Object, ByVal e As EventArgs) Handles button8.Click

        If possuiPermissao("Ficha do cliente", "Incluir saldo credor") Then

            With FrmLancamentoCredito

                .inclusao = True
                .codigoDoCliente = Me.codigo_cliente
                .ShowDialog()

                Dim concluiu As Boolean = .concluiuOperacao

                .Dispose()

                If concluiu Then
                    mostrarMovimentoCredito()
                    mostrarContasReceber()
                End If

            End With

        End If

    End Sub

    ''' <summary>
    ''' Acts on the type letter in column 1 of the selected Grid4 row. "M" entries open the
    ''' credit-movement editor. "B" entries are refused with a message. "D" entries open the
    ''' sale-return form. Any other letter does nothing.
    ''' </summary>
    Private Sub Button9Click(ByVal sender As Object, ByVal e As EventArgs) Handles button9.Click

        If possuiPermissao("Ficha do cliente", "Alterar saldo credor") Then

            If Grid4.CurrentRow.Cells(1).Value.ToString = "M" Then

                With FrmLancamentoCredito

                    .codigoMovimentoCredito = Grid4.CurrentRow.Cells(0).Value.ToString
                    .codigoDoCliente = Me.codigo_cliente
                    .inclusao = False
                    .ShowDialog()

                    ' The outcome flag is copied before Dispose, so the refresh decision survives
                    ' the form being discarded.
                    Dim concluiu As Boolean = .concluiuOperacao

                    .Dispose()

                    If concluiu Then
                        mostrarMovimentoCredito()
                        mostrarContasReceber()
                    End If

                End With

            ElseIf Grid4.CurrentRow.Cells(1).Value.ToString = "B" Then

                MsgBox("Esse lançamento foi realizado pelo sistema e por isso não pode ser alterado!", MsgBoxStyle.Information, "Controle de lojas")

            ElseIf Grid4.CurrentRow.Cells(1).Value.ToString = "D" Then

                With FrmAberturaDevolucaoVenda

                    .binclusao = False
                    .codigoDevolucaoVenda = Grid4.CurrentRow.Cells(0).Value.ToString
                    ' The return form's Text6 and Command1 are disabled before it is shown.
                    .Text6.Enabled = False
                    .Command1.Enabled = False
                    .ShowDialog()
                    .Dispose()

                End With

            End If

        End If

    End Sub

    ''' <summary>
    ''' Deletes the credit movement selected in Grid4 according to its type in column 1. "B" entries
    ''' are handled by reversing the payment behind them. "M" entries are removed directly, and the
    ''' client balance is then adjusted.
    ''' </summary>
    Private Sub Button10Click(ByVal sender As Object, ByVal e As EventArgs) Handles button10.Click

        Try

            If Not possuiPermissao("Ficha do cliente", "Excluir saldo credor") Then Exit Sub

            If Grid4.CurrentRow.Cells(1).Value.ToString = "B" Then

                If MsgBox("Esse lançamento é uma baixa de pagamento, se você estornar esse lançamento automaticamente o sistema vai tentar estornar " & _
                          "a baixa que deu origem a esse lançamento. Mesmo assim, deseja excluir esse registro?", MsgBoxStyle.YesNo, "Controle de lojas") = MsgBoxResult.Yes Then

                    ' The code in column 0 of a "B" row is passed to estornarBaixa as a payment
                    ' code. The three grids are reloaded only when it succeeds.
                    If estornarBaixa(Grid4.CurrentRow.Cells(0).Value.ToString) Then
                        mostrarMovimentoCredito()
                        mostrarContasReceber()
                        mostrarContasRecebidas()
                    End If

                End If

            ElseIf Grid4.CurrentRow.Cells(1).Value.ToString = "M" Then

                ' exclui() gates the deletion. Nothing is removed unless it returns True.
                If exclui() Then

                    instrucaoSQL = "delete from movimento_credito where ncodigo = " & Grid4.CurrentRow.Cells(0).Value.ToString

                    executarSQL(instrucaoSQL)

                    ' The amount in column 5 is posted back with the opposite letter to column 6:
                    ' "C" becomes "D", and anything else becomes "C". For example, deleting a 50
                    ' credit posts a 50 "D". These cells are read before mostrarMovimentoCredito
                    ' reloads Grid4 and moves CurrentRow.
                    movimentarSaldoCredorCliente(Text1.Text, Grid4.CurrentRow.Cells(5).Value.ToString, IIf(Grid4.CurrentRow.Cells(6).Value.ToString = "C", "D", "C").ToString)

                    mostrarMovimentoCredito()

                End If

            End If

        Catch ex As Exception

            mostrarErro(ex)

        End Try

    End Sub

    ''' <summary>
    ''' Opens the contact form in insert mode, stamping the logged-in user's nCodigo as the
    ''' employee. The contacts grid is reloaded only when the form reports that it finished.
    ''' </summary>
    Private Sub Button13Click(ByVal sender As Object, ByVal e As EventArgs) Handles button13.Click

        If possuiPermissao("Ficha do cliente", "Incluir contato cliente") Then

            With FrmContatoCliente

                .inclusao = True
                .codigoDoCliente = Me.codigo_cliente
                .codigoDoFuncionario = CStr(user.nCodigo)
                .ShowDialog()

                Dim concluiu As Boolean = .concluiuOperacao

                .Dispose()

                If concluiu Then mostrarContatos()

            End With

        End If

    End Sub

    ''' <summary>
    ''' Edits the contact selected in Grid5 when its code is not blank. The contacts grid is
    ''' reloaded only if the form reports a completed save.
    ''' </summary>
    Private Sub Button12Click(ByVal sender As Object, ByVal e As EventArgs) Handles button12.Click

        If possuiPermissao("Ficha do cliente", "Editar contato cliente") Then

            If Grid5.CurrentRow.Cells(0).Value.ToString <> "" Then

                With FrmContatoCliente

                    .inclusao = False
                    .codigoDoContato = Grid5.CurrentRow.Cells(0).Value.ToString
                    .ShowDialog()

                    Dim concluiu As Boolean = .concluiuOperacao

                    .Dispose()

                    If concluiu Then mostrarContatos()

                End With

            End If

        End If

    End Sub

End Class
