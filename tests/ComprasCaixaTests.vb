Imports System.Reflection

''' <summary>
''' Purchases and their returns, payables and the cash: the main window's menus of the
''' purchases-cash jobs, driven as the logged-in administrator.
''' </summary>
<Collection("banco")>
Public Class ComprasCaixaTests

    ''' <summary>
    ''' Every test starts logged in as the administrator, so the menus and permission checks it
    ''' drives run with that user's rights.
    ''' </summary>
    Public Sub New(ByVal banco As BancoDeTeste)
        entrarComoAdministrador()
    End Sub

    ''' <summary>
    ''' Inserts a supplier with only its fantasy name set and returns its code. The name goes
    ''' between single quotes in the SQL text, so the names passed here contain no apostrophe.
    ''' </summary>
    Private Shared Function fornecedor(ByVal nome As String) As Integer
        Return inserir("fornecedor", "cfantasia", "'" & nome & "'")
    End Function

    <Fact>
    Public Sub CompraComPecaNovaAPrazoEntraNoEstoqueEDevolvidaSai()
        ' The condition text 30\45 is what yields two instalments. The closing window later shows
        ' 2, and the payables get two distinct due dates, both after today.
        Dim forn = fornecedor("Fornecedor Das Compras")
        Dim condicao = inserir("condicao_pagto", "cdescricao, nsituacao", "'30\45', 1")
        Dim grupo = inserir("grupo", "cdescricao", "'Grupo Das Compras'")
        ' The order is subgroup, brand, collection, then unit, because the loop below puts
        ' codigos(i) into Combo(i+1).
        Dim codigos = {inserir("subgrupo", "ngrupo, cdescricao", grupo & ", 'Subgrupo Das Compras'"), inserir("marca", "cnome", "'Marca Das Compras'"),
                       inserir("colecao", "cnome", "'Colecao Das Compras'"), inserir("unidade", "cdescricao, cabreviacao", "'Unidade Das Compras', 'UC'")}
        Dim parcelas As String = "", anteriores As String = ""
        ' Answering Yes to every message box accepts generating the payables and confirms the
        ' closing. The texts of the boxes come back in the order shown, and the asserts after the
        ' script check them.
        Dim mensagens = clicar(principal.menuIncluirCompras, New Roteiro With {.respostaMensagem = DialogResult.Yes}.Quando("FrmAberturaCompra", Sub(j)
            digitar(j, "Text4", CStr(forn), "Text8", "Fornecedor Das Compras", "Text6", CStr(condicao), "Text7", "30\45", "Text1", "NF-COMPRAS", "Text3", FormatCurrency(90, 2))
            apertar(j, "CmdOk")
        End Sub).Quando("FrmCompra", Sub(j)
            ' F11 in the piece field opens a new product, whose pieces come into the purchase.
            GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Roteiro.Controle(Of TextBox)(j, "Text13"), {New KeyEventArgs(Keys.F11)})
            apertar(j, "Command6")
        End Sub).Quando("FrmCadastroDeProdutos", Sub(j)
            digitar(j, "Text2", "Modelo Das Compras")
            ' i runs from 0 to 3, so Combo1 to Combo4 get subgroup, brand, collection and unit.
            For i = 0 To 3
                Roteiro.Controle(Of ComboBox)(j, "Combo" & (i + 1)).SelectedValue = codigos(i)
            Next
            apertar(j, "CmdOk")
        End Sub).Quando("FrmProdutosDaCompra", Sub(j)
            apertar(j, "Command4")
            apertar(j, "button1")
        End Sub).Quando("FrmCadPeca", Sub(j)
            ' Three pieces at a cost of 30 give the item total of 90 asserted below. That total
            ' matches the invoice value of 90 typed in the opening window, and the stock of 3.00
            ' also comes from these pieces.
            digitar(j, "Combo1", "Azul", "Combo2", "M", "Text6", "100", "Text9", "3", "Text2", FormatCurrency(30, 2), "Text13", FormatCurrency(60, 2))
            apertar(j, "CmdOk")
        End Sub).Quando("FrmFechamentoCompraPrazo", Sub(j)
            ' This value is read before any change and is asserted to be "2", the number of
            ' instalments of 30\45.
            parcelas = Roteiro.Controle(Of TextBox)(j, "Text4").Text
            ' An amount too large for its column fails on the second row and keeps the entries the
            ' purchase already had.
            Dim compraAberta = jalrovan.My.MyProject.Forms.FrmCompra.Text14.Text
            inserir("conta_pagar_compra", "ncompra, cparcela", compraAberta & ", 'ANTERIOR'")
            Dim valorParcela = Roteiro.Controle(Of DataGridView)(j, "Grid1").Rows(1).Cells(2)
            Dim digitado = valorParcela.Value
            ' The second row's amount is set far beyond what the column holds, so saving raises
            ' "numeric field overflow". That error is the third captured message, at index 2.
            valorParcela.Value = FormatCurrency(100000000000000.0, 2)
            apertar(j, "CmdOk")
            ' The query returns the row count and whether every row is ANTERIOR. "1 true" means
            ' the failed save wrote no instalment and did not remove the row inserted just above.
            anteriores = valor("select count(*) || ' ' || bool_and(cparcela = 'ANTERIOR') from conta_pagar_compra where ncompra = " & compraAberta)
            ' Putting back the amount the window computed lets the second OK save the normal 45 +
            ' 45 split.
            valorParcela.Value = digitado
            apertar(j, "CmdOk")
        End Sub))
        Assert.Equal("2", parcelas)
        Assert.Equal("1 true", anteriores)
        ' Four messages appear: the payables question, the first closing confirmation, the
        ' overflow error, and the confirmation of the retried closing.
        Assert.Equal(4, mensagens.Count)
        Assert.Contains("numeric field overflow", mensagens(2))
        ' The indexed Where drops message 2, the overflow text checked above, so only the three
        ' fixed texts are compared.
        Assert.Equal({"Deseja gerar o contas a pagar dessa compra?", "Confirma o fechamento desta compra?", "Confirma o fechamento desta compra?"}, mensagens.Where(Function(m, i) i <> 2))
        Dim compra = valor("select ncodigo from compra where cnumero = 'NF-COMPRAS'")
        Dim peca = valor("select p.ncodigo from peca p join produto pr on pr.ncodigo = p.nproduto where pr.cmodelo = 'Modelo Das Compras'")
        Assert.Equal("3.00", valor("select nqtde_atual::text from peca where ncodigo = " & peca))
        Assert.Equal("90.00", valor("select sum(ntotal)::text from item_da_compra where ncompra = " & compra))
        ' The 90 of the purchase is split into two instalments of 45.00, listed by due date.
        Assert.Equal("45.00|45.00", valor("select string_agg(nvalor_parcela::text, '|' order by dvencimento) from conta_pagar_compra where ncompra = " & compra))
        Assert.Equal("2", valor("select count(distinct dvencimento) from conta_pagar_compra where ncompra = " & compra & " and dvencimento > current_date"))

        Dim achadas As New List(Of String)
        ' The search text is typed in lower case, yet the purchase is still found, together with
        ' its code and invoice number.
        Assert.Empty(clicar(principal.menuLocalizarCompra, New Roteiro().Quando("FrmLocalizaCompra", Sub(j)
            digitar(j, "Text1", "das compras")
            achadas.AddRange(grade(j))
            j.Close()
        End Sub)))
        Assert.Contains(compra, achadas)
        Assert.Contains("NF-COMPRAS", achadas)

        ' The return picks the purchase through its search and one piece of its item.
        mensagens = clicar(principal.menuDevolucaoCompra, New Roteiro().Quando("FrmAberturaDevolucaoCompra", Sub(j)
            apertar(j, "Command3")
            digitar(j, "Text6", "5202", "Text7", "Devolução de compra", "textBox1", "DV-COMPRAS")
            apertar(j, "CmdOk")
        End Sub).Quando("FrmLocalizaCompra", Sub(j)
            digitar(j, "Text1", compra)
            apertar(j, "CmdOk")
        End Sub).Quando("FrmDevolucaoCompra", Sub(j)
            ' One piece of the purchase's only item is returned with the reason "Defeito". Stock
            ' therefore goes from 3 to 2, and the return is worth 30, the cost of one piece.
            digitar(j, "Text10", valor("select ncodigo from item_da_compra where ncompra = " & compra), "Text1", "Defeito")
            apertar(j, "button1")
            apertar(j, "Command1")
        End Sub).Quando("FrmImpressosDevolucaoCompra", Sub(j) j.Close()))
        ' The return yields only its success message; the printing window that follows is just
        ' closed.
        Assert.Equal({"Ok! A devolução foi registrada com sucesso!"}, mensagens)
        Assert.Equal("2.00", valor("select nqtde_atual::text from peca where ncodigo = " & peca))
        Assert.Equal("30.00", valor("select nvalor::text from devolucao_compra where ncompra = " & compra))
        achadas.Clear()
        ' Searching by the return's number lists the purchase code and the returned value of 30.
        Assert.Empty(clicar(principal.menuLocalizarDevolucaoCompra, New Roteiro().Quando("FrmLocalizaDevolucaoCompra", Sub(j)
            digitar(j, "Text1", "DV-COMPRAS")
            achadas.AddRange(grade(j))
            j.Close()
        End Sub)))
        Assert.Contains(compra, achadas)
        Assert.Contains(FormatCurrency(30, 2), achadas)
    End Sub

    <Fact>
    Public Sub ContaLancadaPagaEmParteAlteradaEQuitadaApareceNasLiquidadas()
        Dim forn = fornecedor("Fornecedor Das Contas")
        ' The entry is for document value 100 with 1 in Text5. Its instalments then have to add up
        ' to the document value for OK to save.
        Dim lancamento As Action(Of Form) = Sub(j)
            digitar(j, "Text10", CStr(forn), "Text15", "Fornecedor Das Contas", "Text1", "CP-CONTAS", "Text3", FormatCurrency(100, 2), "Text5", "1")
            ' Setting the text from code does not raise Validating, so the handler is called
            ' directly to build the instalments for the value 100 before saving.
            CType(j, FrmLancamentoContasPagar).Text5_Validating(j, New System.ComponentModel.CancelEventArgs())
            ' A document value that no longer matches the instalments is refused.
            digitar(j, "Text3", FormatCurrency(120, 2))
            apertar(j, "CmdOk")
            digitar(j, "Text3", FormatCurrency(100, 2))
            apertar(j, "CmdOk")
            j.Close()
        End Sub
        ' Only the mismatch message appears, and afterwards the saved instalments add up to 100.
        Assert.Equal({"O valor do parcelamento não confere com o valor do documento!"}, clicar(principal.menuIncluirLanctoContasPagar, New Roteiro().Quando("FrmLancamentoContasPagar", lancamento)))
        Assert.Equal("100.00", valor("select sum(c.nvalor_parcela)::text from conta_pagar_diverso c join entradacp e on e.ncodigo = c.nentradacp where e.cnumero_documento = 'CP-CONTAS'"))

        ' Without the right to change payables, saving the opened entry keeps its instalments.
        BancoDeTeste.consultar("delete from permissao where nfuncionario = 1 and nprocesso = (select ncodigo from processo where cnome = 'Alterar contas a pagar')")
        Try
            ' Only the permission refusal appears. The sum check right after this shows the
            ' instalments are still 100.
            Assert.Equal({"Você não possui permissão para esta opção." & vbNewLine & "Módulo: Movimentação" & vbNewLine & "Recurso: Alterar contas a pagar"}, clicar(principal.menuLocalizarLanctoContaPagar, New Roteiro().Quando("FrmLocalizaContaPagar", Sub(j)
                digitar(j, "Text1", "CP-CONTAS")
                apertar(j, "CmdOk")
                j.Close()
            End Sub).Quando("FrmLancamentoContasPagar", Sub(j)
                apertar(j, "CmdOk")
                j.Close()
            End Sub)))
        Finally
            ' The Finally grants the right again, so the tests that follow on the shared database
            ' keep it even if an assert fails.
            BancoDeTeste.consultar("insert into permissao select 1, ncodigo from processo where cnome = 'Alterar contas a pagar'")
        End Try
        Assert.Equal("100.00", valor("select sum(c.nvalor_parcela)::text from conta_pagar_diverso c join entradacp e on e.ncodigo = c.nentradacp where e.cnumero_documento = 'CP-CONTAS'"))

        ' Counts the visits to the payment window: the first visit pays partly, the second settles
        ' what is left.
        Dim baixas As Integer = 0
        Dim saldos As New List(Of String), restou As New List(Of String)
        Dim mensagens = clicar(principal.menuContasPagar, New Roteiro().Quando("FrmContasPagar", Sub(j)
            Roteiro.Controle(Of ComboBox)(j, "Combo1").SelectedIndex = 0
            digitar(j, "txtNumero", "CP-CONTAS")
            apertar(j, "Command1")
            apertar(j, "Command2")
            ' Column 7 of the first row is read after the partial payment, so it holds the
            ' remaining balance: 100 − 40 = 60.
            saldos.Add(CStr(Roteiro.Controle(Of DataGridView)(j, "Grid1").Rows(0).Cells(7).Value))
            ' The change menu opens the change window, which gives the account the document number
            ' DOC-ALTERADO. The later query looks the account up under that number.
            CType(j, FrmContasPagar).alterarAContaSelecionadaToolStripMenuItem.PerformClick()
            apertar(j, "Command2")
            restou.AddRange(grade(j))
            j.Close()
        End Sub).Quando("FrmBaixaContasPagar", Sub(j)
            baixas += 1
            If baixas = 1 Then
                ' A partial payment must stay below the balance.
                Roteiro.Controle(Of ComboBox)(j, "Combo1").SelectedIndex = 1
                ' 100,00 is the whole balance and is refused with the message asserted further
                ' down; 40,00 is then accepted.
                digitar(j, "Text3", "100,00")
                apertar(j, "CmdOk")
                digitar(j, "Text3", "40,00")
            End If
            apertar(j, "CmdOk")
        End Sub).Quando("FrmAlteracaoContaPagar", Sub(j)
            digitar(j, "Text4", "DOC-ALTERADO")
            apertar(j, "CmdOk")
        End Sub))
        Assert.Equal({"O valor da baixa parcial não pode ser maior do que o saldo da parcela!"}, mensagens)
        Assert.Equal({FormatCurrency(60, 2)}, saldos)
        ' Once it is fully paid, the account no longer appears among the open payables.
        Assert.DoesNotContain("Fornecedor Das Contas", restou)
        ' Ordered by payment code, the partial 40 comes before the 60 that settled the account.
        ' Both are found through the changed document number.
        Assert.Equal("P 40.00|I 60.00", valor("select string_agg(b.ctipo_baixa || ' ' || b.nvalor_baixa, '|' order by b.ncodigo) from baixa_conta_pagar_diverso b join conta_pagar_diverso c on c.ncodigo = b.nconta_pagar where c.cdocto = 'DOC-ALTERADO'"))

        Dim pagas As New List(Of String)
        Assert.Empty(clicar(principal.menuContasPagas, New Roteiro().Quando("FrmContasPagas", Sub(j)
            apertar(j, "Command1")
            pagas.AddRange(grade(j))
            j.Close()
        End Sub)))
        ' The paid list has one row per payment, so the document appears twice, once with 40 and
        ' once with 60.
        Assert.Equal(2, pagas.Where(Function(c) c = "DOC-ALTERADO").Count())
        Assert.Contains(FormatCurrency(40, 2), pagas)
        Assert.Contains(FormatCurrency(60, 2), pagas)
    End Sub

    ''' <summary>The cash balance of today as the account statement and the cash closing show it.</summary>
    Private Function saldosDoCaixa() As Decimal()
        ' Index 0 holds the statement balance and index 1 the cash-closing balance. The test
        ' compares each one with its own earlier value.
        Dim saldos(1) As Decimal
        Assert.Empty(clicar(principal.menuMovimentacaoConta, New Roteiro().Quando("FrmMovimentacao", Sub(j)
            ' Selects account 1, the same account the transfer test uses as its origin.
            Roteiro.Controle(Of ComboBox)(j, "Combo1").SelectedValue = 1
            apertar(j, "Command1")
            ' CDec reads the formatted text with the current culture.
            saldos(0) = CDec(Roteiro.Controle(Of TextBox)(j, "Text4").Text)
            j.Close()
        End Sub)))
        Assert.Empty(clicar(principal.menuFechamentoCaixa, New Roteiro().Quando("FrmFechamentoCaixa", Sub(j)
            apertar(j, "Command3")
            saldos(1) = CDec(Roteiro.Controle(Of TextBox)(j, "Text2").Text)
            j.Close()
        End Sub)))
        Return saldos
    End Function

    <Fact>
    Public Sub LancamentoETransferenciaMovemCaixaResumoEFechamento()
        ' The type is entered with ctipo 'C'. A 150 entry of this type raises the balances, as the
        ' +100 check below shows.
        Dim tipo = inserir("tipo_lancamento", "cdescricao, ctipo", "'Receita Do Caixa', 'C'")
        Dim banco = inserir("banco", "cnome", "'Banco Do Caixa'")
        Dim conta = inserir("conta_bancaria", "nbanco, cnumero_conta", banco & ", 'CX-777'")
        Dim antes = saldosDoCaixa()

        Assert.Empty(clicar(principal.menuIncluirLanctoCaixa, New Roteiro().Quando("FrmLanctoCaixa", Sub(j)
            Roteiro.Controle(Of ComboBox)(j, "Combo2").SelectedValue = tipo
            digitar(j, "Text2", "150,00", "Text4", "suprimento do caixa")
            apertar(j, "CmdOk")
        End Sub)))
        Dim achados As New List(Of String)
        Assert.Empty(clicar(principal.menuLocalizaLanctoCaixa, New Roteiro().Quando("FrmLocalizaLanctoCaixa", Sub(j)
            digitar(j, "Text1", "suprimento do caixa")
            apertar(j, "Command1")
            achados.AddRange(grade(j))
            j.Close()
        End Sub)))
        Assert.Contains("Receita Do Caixa", achados)
        Assert.Contains(FormatNumber(150, 2), achados)

        Dim mensagens = clicar(principal.menuTransferencia, New Roteiro().Quando("FrmTransferenciaContas", Sub(j)
            ' Origin and destination both set to account 1 bring the refusal message. The second
            ' OK, with the new bank account as destination, carries out the transfer.
            Roteiro.Controle(Of ComboBox)(j, "Combo1").SelectedValue = 1
            Roteiro.Controle(Of ComboBox)(j, "Combo2").SelectedValue = 1
            digitar(j, "Text1", "50,00")
            apertar(j, "CmdOk")
            Roteiro.Controle(Of ComboBox)(j, "Combo2").SelectedValue = conta
            apertar(j, "CmdOk")
        End Sub))
        Assert.Equal({"A conta de destino deve ser diferente da conta de origem!"}, mensagens)

        Dim depois = saldosDoCaixa()
        ' The 150 entered, less the 50 transferred out, is +100. The refused transfer moved
        ' nothing, and both screens agree.
        Assert.Equal(antes(0) + 100, depois(0))
        Assert.Equal(antes(1) + 100, depois(1))

        ' A cheque received and cleared today enters the closing once when pre-dated receipts count.
        Dim cliente = inserir("cliente", "cfantasia, ncidade", "'Cliente Do Cheque', 1")
        Dim cheque = inserir("forma_pagto", "cdescricao, ncheque", "'Cheque Do Caixa', 1")
        Dim parcela = inserir("conta_receber", "nvalor, ncliente, dvencimento", "70, " & cliente & ", current_date")
        ' The 70 cheque payment is recorded with payment and clearing dated now, into account 1.
        inserir("baixa_conta_receber", "nconta_receber, nvalor_baixa, nforma_pagto, ddata_baixa, ddata_compensacao, nconta, ncompensado, nvalor_recebido", parcela & ", 70, " & cheque & ", now(), now(), 1, 2, 70")
        ' Setting config 18 to 'Sim' only takes effect after the user parameters are reloaded. The
        ' Finally writes 'Não' and reloads again for the other tests.
        BancoDeTeste.consultar("update config set cvalor = 'Sim' where ncodigo = 18")
        carregarParametrosUsuario()
        Try
            ' The closing grows by the cheque's 70 exactly once.
            Assert.Equal(depois(1) + 70, saldosDoCaixa()(1))
        Finally
            BancoDeTeste.consultar("update config set cvalor = 'Não' where ncodigo = 18")
            carregarParametrosUsuario()
        End Try

        ' The bank side of the transfer waits for the reconciliation.
        Dim resumo As New List(Of String)
        Assert.Empty(clicar(principal.menuResumoSaldo, New Roteiro().Quando("FrmResumoDeSaldo", Sub(j)
            resumo.AddRange(grade(j))
            j.Close()
        End Sub)))
        ' The three entries after the row's label are compared: the first stays 0, and the 50
        ' transferred shows in the other two.
        Dim linha = resumo.IndexOf("Banco Do Caixa - conta CX-777")
        Assert.Equal({FormatCurrency(0, 2), FormatCurrency(50, 2), FormatCurrency(50, 2)}, resumo.Skip(linha + 1).Take(3))
    End Sub

End Class
