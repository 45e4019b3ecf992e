''' <summary>
''' Financial and client queries of the main window: bank reconciliation, commission on receipts,
''' clients' cheques and authentication, client index and reference, payables search, opening
''' balance.
''' </summary>
<Collection("banco")>
Public Class ConsultasTests

    ''' <summary>
    ''' xUnit creates a new instance of the class for each test, so every test starts by logging in
    ''' as administrator; the BancoDeTeste instance comes from the "banco" collection that these
    ''' classes share.
    ''' </summary>
    Public Sub New(ByVal banco As BancoDeTeste)
        entrarComoAdministrador()
    End Sub

    ''' <summary>
    ''' Builds the FrmBrowser handler for a scenario: it adds the report's html to the given list
    ''' and closes the browser. The tests then call html.Single(), so the scenario must open exactly
    ''' one report.
    ''' </summary>
    Private Shared Function relatorio(ByVal html As List(Of String)) As Action(Of Form)
        Return Sub(j)
            html.Add(CType(j, FrmBrowser).html)
            j.Close()
        End Sub
    End Function

    ''' <summary>Selects only the grid row whose first cell holds the code.</summary>
    Private Shared Sub selecionar(ByVal j As Form, ByVal codigo As Integer)
        ' The first row whose column 0 reads as the code is used; First throws if no such row
        ' exists, which fails the test.
        Dim g = Roteiro.Controle(Of DataGridView)(j, "Grid1")
        Dim linha = g.Rows.Cast(Of DataGridViewRow)().First(Function(l) Convert.ToString(l.Cells(0).Value) = codigo.ToString)
        ' Moving the current cell changes the selection, so the selection is cleared after the
        ' move and only the target row is marked.
        g.CurrentCell = linha.Cells(1)
        g.ClearSelection()
        linha.Selected = True
    End Sub

    Private Shared Function textos(ByVal j As Form, ByVal ParamArray nomes() As String) As IEnumerable(Of String)
        ' ToList reads the texts right away, in the order the names are given, so the values
        ' survive when the form is closed afterwards.
        Return nomes.Select(Function(n) Roteiro.Controle(Of TextBox)(j, n).Text).ToList()
    End Function

    <Fact>
    Public Sub LancamentoNoBancoPelaBarraConciliadoEImpresso()
        Dim banco = inserir("banco", "cnome", "'Banco Da Conciliacao'")
        Dim conta = inserir("conta_bancaria", "nbanco, cnumero_conta", banco & ", 'CONC-1'")
        Dim tipo = inserir("tipo_lancamento", "cdescricao, ctipo", "'Deposito Da Conciliacao', 'C'")
        ' Amounts are typed with a decimal comma, "321,45", as the form expects. Because the
        ' launch type is 'C', this movement is the credit that the report totals later.
        Assert.Empty(clicar(principal._Toolbar1_Button18, New Roteiro().Quando("FrmLanctoCaixa", Sub(j)
            Roteiro.Controle(Of ComboBox)(j, "Combo1").SelectedValue = conta
            Roteiro.Controle(Of ComboBox)(j, "Combo2").SelectedValue = tipo
            digitar(j, "Text2", "321,45", "Text4", "deposito a conciliar")
            apertar(j, "CmdOk")
        End Sub)))
        ' The account is new and this movement is still uncleared, so the query finds exactly one
        ' row.
        Dim lancamento = CInt(valor("select ncodigo from movimento_conta where nconta = " & conta & " and ncompensado = 0"))
        ' A supplier paid by cheque from the same account: the cheque waits there to be cleared.
        Dim compra = inserir("compra", "nfornecedor, ddata", inserir("fornecedor", "cfantasia", "'Fornecedor Da Conciliacao'") & ", current_date")
        ' This cheque payment is on the same account and also has ncompensado 0, so the
        ' reconciliation screen must list it next to the deposit.
        Dim cheque = inserir("baixa_conta_pagar_compra", "nconta_pagar_compra, nvalor_baixa, ddata_baixa, nconta, ncompensado", inserir("conta_pagar_compra", "ncompra, cparcela", compra & ", '1/1'") & ", 100, now(), " & conta & ", 0")
        Dim compensacao = Today.AddDays(-1)
        Dim compensados As New List(Of String), html As New List(Of String)
        ' Every row is selected and yesterday is set as the clearing date before Command2, so both
        ' movements get that date. The grid is read after Combo2 index 1 and Command1, and it must
        ' show that date.
        Assert.Empty(clicar(principal.menuConciliacaoBancaria, New Roteiro().Quando("FrmConciliacaoBancaria", Sub(j)
            Dim tela = CType(j, FrmConciliacaoBancaria)
            apertar(j, "Command5")
            tela.Grid1.SelectAll()
            tela.DTPicker3.Value = compensacao
            apertar(j, "Command2")
            tela.Combo2.SelectedIndex = 1
            apertar(j, "Command1")
            compensados.AddRange(grade(j))
            apertar(j, "Command4")
            j.Close()
        End Sub).Quando("FrmConsulta", Sub(j)
            digitar(j, "Text1", "banco da conciliacao")
            apertar(j, "Command1")
            apertar(j, "CmdOk")
        End Sub).Quando("FrmBrowser", relatorio(html))))
        ' Concatenating the flag and the date lets one scalar query check both columns at once.
        Assert.Equal("1|" & compensacao.ToString("yyyy-MM-dd"), valor("select ncompensado || '|' || cast(ddata_compensacao as date) from movimento_conta where ncodigo = " & lancamento))
        Assert.Equal("1|" & compensacao.ToString("yyyy-MM-dd"), valor("select ncompensado || '|' || cast(ddata_compensacao as date) from baixa_conta_pagar_compra where ncodigo = " & cheque))
        Assert.Contains(formatarData(compensacao.ToString), compensados)
        Assert.Contains("Conta: Banco Da Conciliacao - CONC-1", html.Single())
        ' The credit total comes from the 321,45 deposit and the debit total from the 100 cheque.
        Assert.Contains("TOTAL DE CRÉDITOS: " & FormatCurrency(321.45), html.Single())
        Assert.Contains("TOTAL DE DÉBITOS: " & FormatCurrency(100), html.Single())
    End Sub

    <Fact>
    Public Sub ComissaoDoRecebimentoRepartidaPelosItensSemOPagoComCredito()
        Dim cliente = inserir("cliente", "cfantasia, ncidade", "'Cliente Da Comissao', 1")
        Dim venda = inserir("venda", "ncliente, ddata, nfaturamento", cliente & ", '2003-04-01', 250")
        Dim peca = inserir("peca", "nproduto", inserir("produto", "cmodelo", "'Produto Da Comissao'").ToString)
        Dim vendedora = inserir("funcionario", "cnome", "'Vendedora Da Comissao'")
        ' Each string supplies funcionario, base and rate. The first item is base 150 at 2 by
        ' employee 1, and the second is base 100 at 5 by the new saleswoman.
        For Each item In {"1, 150, 2", vendedora & ", 100, 5"}
            inserir("item_da_venda", "nvenda, npeca, nfuncionario, nbase_comissao, ncomissao", venda & ", " & peca & ", " & item)
        Next
        Dim conta = inserir("conta_receber", "nvenda, ncliente, nvalor", venda & ", " & cliente & ", 250")
        ' Form 1 is cash, form 2 the client's credit.
        For Each baixa In {"125, 1", "60, 2"}
            ' Both write-offs are dated 2003-04-10, inside the one-day period chosen below. Only
            ' the 125 in form 1 may count.
            inserir("baixa_conta_receber", "nconta_receber, nvalor_baixa, nforma_pagto, ddata_baixa", conta & ", " & baixa & ", '2003-04-10'")
        Next
        Dim total = "", html As New List(Of String)
        ' Worked figure: 125/250 = 0.5 of each base. That gives 75 × 2% = 1,50 plus 50 × 5% =
        ' 2,50, so 4,00 in total. The 60 paid with credit adds nothing.
        Assert.Empty(clicar(principal.toolStripMenuItem3, New Roteiro().Quando("FrmComissaoRecebimentos", Sub(j)
            Dim tela = CType(j, FrmComissaoRecebimentos)
            tela.DTPicker1.Value = #4/10/2003#
            tela.DTPicker2.Value = #4/10/2003#
            apertar(j, "Command1")
            total = tela.Text1.Text
            apertar(j, "Command3")
            j.Close()
        End Sub).Quando("FrmBrowser", relatorio(html))))
        ' 125 received of 250 billed: half of each item's base, at its own rate.
        Assert.Equal(FormatCurrency(4, 2), total)
        ' The saleswoman's row must show her halved base of 50,00 and her commission of 2,50, in
        ' that order after the client's name.
        Assert.Matches("Vendedora Da Comissao\s+</td>\s+<td[^>]*>\s+Cliente Da Comissao[\s\S]*?50,00[\s\S]*?2,50", html.Single())
        Assert.Contains("TOTAL: " & FormatCurrency(4, 2), html.Single())
    End Sub

    <Fact>
    Public Sub ChequeDoClienteCompensadoPeloMenuVistoPelaBarraEAchadoPelaAutenticacao()
        Dim cliente = inserir("cliente", "cfantasia, ncidade", "'Cliente Do Cheque', 1")
        Dim conta = inserir("conta_receber", "ncliente, nvalor, cnumero, cparcela", cliente & ", 210, 'CHQ-1', '1/1'")
        Dim cheque = inserir("forma_pagto", "cdescricao, ncheque", "'Cheque Do Cliente', 1")
        ' The cheque is expected five days from today under document 778899. Its write-off code
        ' also serves as the authentication number that is searched later.
        Dim baixa = inserir("baixa_conta_receber", "nconta_receber, nvalor_baixa, nforma_pagto, ddata_baixa, ddata_prevista, cnumero_docto", conta & ", 210, " & cheque & ", current_date, current_date + 5, '778899'")
        Dim compensacao = Today.AddDays(6)
        Dim pendentes As New List(Of String), depois As New List(Of String), compensados As New List(Of String)
        ' Once the row is selected and the date is set, Command3 must clear the cheque. Pending
        ' cheques listed again afterwards no longer include 778899.
        Assert.Empty(clicar(principal.menuChequePreCliente, New Roteiro().Quando("FrmLocalizaChequePreCliente", Sub(j)
            digitar(j, "Text1", "cliente do cheque")
            apertar(j, "Command1")
            pendentes.AddRange(grade(j))
            selecionar(j, baixa)
            CType(j, FrmLocalizaChequePreCliente).DTPicker3.Value = compensacao
            apertar(j, "Command3")
            depois.AddRange(grade(j))
            j.Close()
        End Sub)))
        ' The toolbar opens the same form. With Combo1 at index 2 the search lists cleared
        ' cheques, and the clearing date chosen above must appear in the list.
        Assert.Empty(clicar(principal._Toolbar1_Button14, New Roteiro().Quando("FrmLocalizaChequePreCliente", Sub(j)
            CType(j, FrmLocalizaChequePreCliente).Combo1.SelectedIndex = 2
            digitar(j, "Text1", "cliente do cheque")
            apertar(j, "Command1")
            compensados.AddRange(grade(j))
            j.Close()
        End Sub)))
        Assert.Contains("778899", pendentes)
        Assert.DoesNotContain("778899", depois)
        Assert.Contains(formatarData(compensacao.ToString), compensados)
        ' The cash closing counts a client's cheque on the day it clears by ncompensado = 2.
        Assert.Equal("2", valor("select ncompensado from baixa_conta_receber where ncodigo = " & baixa))

        Dim achado As New List(Of String)
        ' An unknown number, 999999, must raise exactly the one message asserted below. Searching
        ' for the write-off code then fills the four fields.
        Dim mensagens = clicar(principal.menuconsultaAutenticacao, New Roteiro().Quando("FrmConsulaAutenticacao", Sub(j)
            digitar(j, "Text1", "999999")
            apertar(j, "Command1")
            digitar(j, "Text1", baixa.ToString)
            apertar(j, "Command1")
            achado.AddRange(textos(j, "Text2", "Text3", "Text7", "Text10"))
            j.Close()
        End Sub))
        Assert.Equal({"Nenhum pagamento possui essa autenticação!"}, mensagens)
        ' The fields show the client as "code - name", the receivable's cnumero, the amount with a
        ' comma and the payment form's description.
        Assert.Equal({cliente & " - Cliente Do Cheque", "CHQ-1", "210,00", "Cheque Do Cliente"}, achado)
    End Sub

    <Fact>
    Public Sub IndiceDeClientesSoDaSituacaoEscolhida()
        Dim situacao = inserir("status", "cdescricao", "'Situacao Do Indice'")
        inserir("cliente", "cfantasia, ncidade, nsituacao", "'Cliente Do Indice', 1, " & situacao)
        inserir("cliente", "cfantasia, ncidade", "'Outro Cliente Do Indice', 1")
        Dim html As New List(Of String)
        Assert.Empty(clicar(principal.menuIndiceCliente, New Roteiro().Quando("FrmSelecionaIndiceCliente", Sub(j)
            ' Only the first client carries this situation. The report filtered by it must leave
            ' out the second client, who has none.
            Roteiro.Controle(Of ComboBox)(j, "ComboSituacao").SelectedValue = situacao
            apertar(j, "OKButton")
        End Sub).Quando("FrmBrowser", relatorio(html))))
        Assert.Contains("Situação: Situacao Do Indice", html.Single())
        Assert.Contains("Cliente Do Indice", html.Single())
        Assert.DoesNotContain("Outro Cliente Do Indice", html.Single())
    End Sub

    <Fact>
    Public Sub ReferenciaDoClienteContaComprasAtrasoEAberto()
        Dim cliente = inserir("cliente", "cfantasia, ncidade", "'Cliente Da Referencia Comercial', 1")
        ' Only the sale of type 'V' counts: the asserts expect one purchase totalling 300, and the
        ' 999 sale of type 'P' is ignored.
        inserir("venda", "ncliente, ctipo, nvalor_corrigido", cliente & ", 'V', 300")
        inserir("venda", "ncliente, ctipo, nvalor_corrigido", cliente & ", 'P', 999")
        ' This account was paid 13 days ago and fell due 20 days ago, so it was settled 7 days
        ' late; that is the "7" expected below.
        inserir("conta_receber", "ncliente, nvalor, npago, dvencimento, ddata_ultimo_pagamento", cliente & ", 100, 1, current_date - 20, current_date - 13")
        ' The two open accounts add up to 80 + 40 = 120 open. Only the 80 is past due, so 80 is
        ' the overdue figure.
        inserir("conta_receber", "ncliente, nvalor_atual, dvencimento", cliente & ", 80, current_date - 3")
        inserir("conta_receber", "ncliente, nvalor_atual, dvencimento", cliente & ", 40, current_date + 30")
        Dim figuras As New List(Of String)
        ' Command1 opens FrmConsultaClientes to pick the client, and the figures are read once
        ' that picker returns.
        Assert.Empty(clicar(principal.menuRelCliente, New Roteiro().Quando("FrmReferenciaCliente", Sub(j)
            apertar(j, "Command1")
            figuras.AddRange(textos(j, "Text1", "Text7", "Text8", "Text10", "Text11", "Text12", "Text13"))
            j.Close()
        End Sub).Quando("FrmConsultaClientes", Sub(j)
            digitar(j, "Text1", "cliente da referencia comercial")
            apertar(j, "CmdOk")
        End Sub)))
        Assert.Equal({"Cliente Da Referencia Comercial", "1", FormatCurrency(300, 2), "1", "7", FormatCurrency(120, 2), FormatCurrency(80, 2)}, figuras)
    End Sub

    <Fact>
    Public Sub ContaAPagarAchadaPeloDocumentoAbreOLancamento()
        Dim fornecedor = inserir("fornecedor", "cfantasia", "'Fornecedor Da Localizacao'")
        Dim entrada = inserir("entradacp", "nfornecedor, ddata_entrada, chistorico, ncondicao_pagto, nvalor, cnumero_documento", fornecedor & ", current_date, 'Aluguel da localizacao', 1, 880, 'LOC-55'")
        Dim achados As New List(Of String), aberto As New List(Of String)
        Assert.Empty(clicar(principal.menuLocalizarLanctoContaPagar, New Roteiro().Quando("FrmLocalizaContaPagar", Sub(j)
            ' The document number is typed in lower case against 'LOC-55', and the grid is read
            ' without any button, so the search runs as the text is typed.
            digitar(j, "Text1", "loc-55")
            achados.AddRange(grade(j))
            selecionar(j, entrada)
            apertar(j, "CmdOk")
            j.Close()
        End Sub).Quando("FrmLancamentoContasPagar", Sub(j)
            aberto.AddRange(textos(j, "Text7", "Text4", "Text3"))
            j.Close()
        End Sub)))
        Assert.Contains("Fornecedor Da Localizacao", achados)
        ' The entry form opened from the grid must show the entry's own code, its history and its
        ' value formatted as currency.
        Assert.Equal({entrada.ToString, "Aluguel da localizacao", FormatCurrency(880, 2)}, aberto)
    End Sub

    <Fact>
    Public Sub SaldoInicialIncluidoEDepoisAlteradoNaMesmaData()
        Dim lidos As New List(Of String)
        ' The same date is saved twice. Each pass first records what the form shows for that date,
        ' and then types the new balance.
        For Each novo In {"150,00", "175,50"}
            Assert.Empty(clicar(principal.menuSaldoinicial, New Roteiro().Quando("FrmSaldo", Sub(j)
                CType(j, FrmSaldo).DTPicker1.Value = #6/15/2002#
                lidos.Add(Roteiro.Controle(Of TextBox)(j, "Text2").Text)
                digitar(j, "Text2", novo)
                apertar(j, "Command1")
            End Sub)))
        Next
        ' The first pass sees zero because no balance exists yet; the second pass sees the 150
        ' that was just saved.
        Assert.Equal({FormatCurrency(0, 2), FormatCurrency(150, 2)}, lidos)
        ' A count of 1 with 175.50 proves that the second save replaced the row for that date
        ' instead of adding another.
        Assert.Equal("1|175.50", valor("select count(*) || '|' || max(ninicial) from saldo where ddata = '2002-06-15'"))
    End Sub

End Class
