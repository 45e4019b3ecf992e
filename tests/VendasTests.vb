Imports System.Reflection

''' <summary>
''' Sales, conditional sales and sale returns, opened through the main window's own menu handlers:
''' the stock the triggers move, the receivables and payments the closings write.
''' </summary>
<Collection("banco")>
Public Class VendasTests

    ''' <summary>
    ''' Each test gets a new instance, so every test starts as user 1 with the settings read again.
    ''' The database object is supplied by the "banco" collection, which xUnit shares among the
    ''' classes in that collection.
    ''' </summary>
    Public Sub New(ByVal banco As BancoDeTeste)
        entrarComoAdministrador()
    End Sub

    ''' <summary>A piece with its product, group, brand and unit; returns the piece code.</summary>
    Private Shared Function peca(ByVal codigoDeBarras As String, ByVal quantidade As Integer, ByVal preco As Integer) As Integer
        ' The chain is built from the bottom up: a group, then a subgroup that points to it, then
        ' a brand and a unit. Each row takes the next free code from inserir, and the barcode text
        ' keeps the descriptions of one test apart from those of another.
        Dim subgrupo = inserir("subgrupo", "ngrupo, cdescricao", inserir("grupo", "cdescricao", "'Grupo " & codigoDeBarras & "'") & ", 'Subgrupo " & codigoDeBarras & "'")
        Dim produto = inserir("produto", "cmodelo, nsubgrupo, nmarca, nunidade", "'Modelo " & codigoDeBarras & "', " & subgrupo & ", " & inserir("marca", "cnome", "'Marca " & codigoDeBarras & "'") & ", " & inserir("unidade", "cdescricao, cabreviacao", "'Unidade " & codigoDeBarras & "', 'UN'"))
        ' The stock goes into nqtde_atual and the cash price into npreco_venda_vista. The barcode
        ' is stored as cidentificacao, which the search by piece later reads back.
        Return inserir("peca", "nproduto, nqtde_atual, npreco_venda_vista, cidentificacao", produto & ", " & quantidade & ", " & preco & ", '" & codigoDeBarras & "'")
    End Function

    Private Shared Sub escolherCondicao(ByVal j As Form, ByVal condicao As String)
        Dim g = Roteiro.Controle(Of DataGridView)(j, "Grid1")
        ' First throws if no row's second column matches the text, so a missing condition fails
        ' the test here rather than confirming another condition.
        g.CurrentCell = g.Rows.Cast(Of DataGridViewRow)().First(Function(l) Convert.ToString(l.Cells(1).Value) = condicao).Cells(1)
        apertar(j, "CmdOk")
    End Sub

    ''' <summary>Closing in cash: the amount missing is already filled in, paid in cash.</summary>
    Private Shared Function fecharAVista(ByVal roteiro As Roteiro) As Roteiro
        ' Command1 is pressed before CmdOk, so the cash closing is confirmed with the amount
        ' already filled in.
        Return roteiro.Quando("FrmMostraCondicoesPagamento", Sub(j) escolherCondicao(j, "A VISTA")).Quando("FrmFechamentoVendaVista", Sub(j)
            apertar(j, "Command1")
            apertar(j, "CmdOk")
        End Sub)
    End Function

    <Fact>
    Public Sub VendasAVistaEAPrazoBaixamOEstoqueGeramAsContasERecusamPecaSemEstoque()
        Dim cliente = inserir("cliente", "cfantasia, ncidade", "'Cliente Da Venda', 1")
        Dim a = peca("VENDA-A", 5, 100), b = peca("VENDA-B", 5, 50), semEstoque = peca("VENDA-C", 0, 10)
        ' The condition is named with a backslash, and escolherCondicao later matches that text
        ' exactly.
        inserir("condicao_pagto", "cdescricao, ncorrecao, nsituacao", "'30\60', 0, 0")
        inserir("funcionario", "cnome", "'Vendedora Da Edicao'")
        Dim impressos = 0, itens As New List(Of String)
        ' vender builds a new Roteiro for each sale. It answers Yes to every message box, so both
        ' refusals and confirmations end up in mensagens without halting the run.
        Dim vender = Function(condicao As String) fecharAVista(New Roteiro With {.respostaMensagem = DialogResult.Yes}).Quando("FrmAberturaVenda", Sub(j)
            digitar(j, "Text4", cliente.ToString(), "Text8", "Cliente Da Venda")
            apertar(j, "CmdOk")
        End Sub).Quando("FrmVendas", Sub(j)
            ' semEstoque is added first, with a stock of 0, so each sale draws the stock refusal
            ' before the two stocked pieces are added.
            For Each p In {semEstoque, a, b}
                digitar(j, "Text10", p.ToString(), "Combo1", "ADMINISTRADOR")
                apertar(j, "Command3")
            Next
            ' The first item's seller is changed after another row is selected.
            Dim g = Roteiro.Controle(Of DataGridView)(j, "Grid1")
            g.CurrentCell = g.Rows(0).Cells(1)
            ' OnDoubleClick is protected, so it is invoked through reflection to open row 0 for
            ' editing.
            GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g, {EventArgs.Empty})
            g.CurrentCell = g.Rows(1).Cells(1)
            digitar(j, "Combo1", "Vendedora Da Edicao")
            apertar(j, "Command3")
            ' The label is read after the seller change, which shows that Command3 did not add a
            ' third row.
            itens.Add(Roteiro.Controle(Of Label)(j, "Label3").Text)
            apertar(j, "Command6")
        End Sub).Quando("FrmMostraCondicoesPagamento", Sub(j) escolherCondicao(j, condicao)).Quando("FrmFechamentoVendaPrazo", Sub(j) apertar(j, "CmdOk")).Quando("FrmImpressosVenda", Sub(j)
            ' Each closing opens one print window; closing it lets the flow return.
            impressos += 1
            j.Close()
        End Sub)
        ' The first sale goes through the menu handler. clicar disposes that Roteiro and returns
        ' its list, and the same list then collects the second sale's messages as well.
        Dim mensagens = clicar(principal.menuIncluirVendas, vender("A VISTA"))
        ' The second through the toolbar's sale button.
        Using aPrazo = vender("30\60")
            ' The click runs inside the Using, so the Roteiro is still active while the toolbar
            ' handler runs. Its messages are copied before it is disposed.
            principal._Toolbar1_Button8.PerformClick()
            mensagens.AddRange(aPrazo.mensagens)
        End Using

        ' Each sale yields the stock refusal and then the closing confirmation, so the expected
        ' list is that pair repeated twice.
        Assert.Equal(Enumerable.Repeat({"A quantidade dessa peça no estoque não é suficiente!", "Confirma o fechamento desta venda?"}, 2).SelectMany(Function(m) m), mensagens)
        Assert.Equal({"2 peça(s) adicionada(s)", "2 peça(s) adicionada(s)"}, itens)
        Assert.Equal(2, impressos)
        ' Each stocked piece is sold once in each sale, so 5 − 1 − 1 = 3. The refused piece stays
        ' at 0.
        Assert.Equal("3,3,0", valor("select string_agg(nqtde_atual::int::text, ',' order by ncodigo) from peca where ncodigo in (" & a & "," & b & "," & semEstoque & ")"))
        ' The codes are ordered, so vendas(0) is the cash sale, made first, and vendas(1) is the
        ' instalment sale.
        Dim vendas = valor("select string_agg(ncodigo::text, ',' order by ncodigo) from venda where ncliente = " & cliente).Split(","c)
        Assert.Equal(2, vendas.Length)
        ' Cash: one paid receivable with its cash payment. Instalments: two open receivables.
        Assert.Equal("1|1|150.00|1", valor("select count(*) || '|' || min(cr.npago) || '|' || sum(b.nvalor_baixa) || '|' || min(b.nforma_pagto) from conta_receber cr join baixa_conta_receber b on b.nconta_receber = cr.ncodigo where cr.nvenda = " & vendas(0)))
        ' The 30\60 condition has a correction of 0, so its two open instalments add up to 100 +
        ' 50 = 150.00.
        Assert.Equal("2|0|150.00", valor("select count(*) || '|' || max(npago) || '|' || sum(nvalor_atual) from conta_receber where nvenda = " & vendas(1)))
        Assert.Equal("V|V", valor("select string_agg(ctipo, '|') from venda where ncliente = " & cliente))
        ' In each sale, a's item was added before b's, and only a's seller was changed. Ordering
        ' by item code therefore gives the alternating names.
        Assert.Equal("Vendedora Da Edicao,ADMINISTRADOR,Vendedora Da Edicao,ADMINISTRADOR", valor("select string_agg(f.cnome, ',' order by iv.ncodigo) from item_da_venda iv join funcionario f on f.ncodigo = iv.nfuncionario where iv.npeca in (" & a & "," & b & ")"))
    End Sub

    <Fact>
    Public Sub VendaLocalizadaReabrePeloClienteEPelaPecaEEntraNoResumo()
        Dim cliente = inserir("cliente", "cfantasia, ncidade", "'Cliente Do Localizar', 1")
        Dim p = peca("LOCALIZAR-A", 4, 70)
        ' A condition whose name holds a backslash, which the summary report looks up by name.
        Dim condicao = inserir("condicao_pagto", "cdescricao, ncorrecao, nsituacao", "'15\30', 0, 0")
        ' The sale is dated 2002-04-10, so it falls inside the April 2002 range that the report is
        ' given below.
        Dim venda = inserir("venda", "ncliente, ncondicao, nautorizado, ddata, ctipo, nvalor, cnumero, ccfop", cliente & ", " & condicao & ", 0, '2002-04-10', 'V', 70, '', '5102'")
        inserir("item_da_venda", "nvenda, npeca, nqtde, nunitario, ntotal, nfuncionario", venda & ", " & p & ", 1, 70, 70, 1")
        Dim achadas As New List(Of String), aberta As String = "", itens As New List(Of String), porPeca As New List(Of String), html As String = ""

        ' The three clicar calls are evaluated as arguments, in order. The search, the search by
        ' piece and the report therefore all run before Concat joins their messages.
        Dim mensagens = clicar(principal.menuLocalizarVendas, New Roteiro().Quando("FrmLocalizaVenda", Sub(j)
            ' The text is lowercase, yet the assertion below requires the search to find the
            ' client anyway.
            digitar(j, "Text1", "do localizar")
            achadas.AddRange(grade(j))
            ' CmdOk opens the selected sale, which runs the FrmAberturaVenda and FrmVendas
            ' handlers before the search window is closed here.
            apertar(j, "CmdOk")
            j.Close()
        End Sub).Quando("FrmAberturaVenda", Sub(j)
            aberta = Roteiro.Controle(Of TextBox)(j, "Text8").Text
            apertar(j, "CmdOk")
        End Sub).Quando("FrmVendas", Sub(j)
            itens.AddRange(grade(j))
            apertar(j, "CmdSair")
        End Sub)).Concat(clicar(principal.menuLocalizarVendaPeca, New Roteiro().Quando("FrmLocalizarVendaPeca", Sub(j)
            ' ler presses Enter after setting the text, the way a reader would. The lowercase
            ' barcode must still find the piece.
            ler(j, "Text13", "localizar-a")
            porPeca.AddRange(grade(j))
            apertar(j, "Command1")
        End Sub))).Concat(clicar(principal.relVendas, New Roteiro().Quando("FrmSelecionaTipoVenda", Sub(j)
            Dim tela = CType(j, FrmSelecionaTipoVenda)
            tela.DTPicker1.Value = #4/1/2002#
            tela.DTPicker2.Value = #4/30/2002#
            ' The condition is chosen by its name, backslash included.
            tela.Combo2.SelectedItem = "15\30"
            tela.Command1.PerformClick()
            j.Close()
        End Sub).Quando("FrmBrowser", Sub(j)
            html = CType(j, FrmBrowser).html
            j.Close()
        End Sub))).ToList()

        Assert.Empty(mensagens)
        Assert.Contains(venda.ToString(), achadas)
        Assert.Equal("Cliente Do Localizar", aberta)
        Assert.Contains(p.ToString(), itens)
        ' The first two cells of the first row must be the sale code and the client name.
        Assert.Equal({venda.ToString(), "Cliente Do Localizar"}, porPeca.Take(2))
        Assert.Contains("Cliente Do Localizar", html)
        Assert.Contains("70,00", html)
    End Sub

    <Fact>
    Public Sub CondicionalSaiDoEstoqueEVoltaUmaPecaDevolvidaEOutraVendida()
        Dim cliente = inserir("cliente", "cfantasia, ncidade", "'Cliente Da Condicional', 1")
        Dim a = peca("PROVA-A", 5, 30), b = peca("PROVA-B", 5, 40)
        Dim impressos = 0
        Dim mensagens = clicar(principal.menuIncluirProvas, New Roteiro().Quando("FrmAberturaDeCondicional", Sub(j)
            digitar(j, "Text4", cliente.ToString(), "Text8", "Cliente Da Condicional", "Text12", "1", "Text11", "ADMINISTRADOR")
            apertar(j, "CmdOk")
        End Sub).Quando("FrmProva", Sub(j)
            For Each p In {a, b}
                digitar(j, "Text10", p.ToString())
                apertar(j, "Command3")
            Next
            apertar(j, "CmdOk")
        End Sub).Quando("FrmImpressosCondicional", Sub(j)
            impressos += 1
            j.Close()
        End Sub))
        Assert.Empty(mensagens)
        Assert.Equal(1, impressos)
        Dim prova = valor("select ncodigo from prova where ncliente = " & cliente)
        ' Both pieces carry nconsignacao = 1 while they are out on the conditional.
        Assert.Equal("1,1", valor("select string_agg(nconsignacao::int::text, ',' order by ncodigo) from peca where ncodigo in (" & a & "," & b & ")"))

        ' Messages are answered Yes, and the sale that the return generates is closed in cash.
        mensagens = clicar(principal.menuDevolucao, fecharAVista(New Roteiro With {.respostaMensagem = DialogResult.Yes}).Quando("FrmDevolucaoConsignacao", Sub(j)
            Dim tela = CType(j, FrmDevolucaoConsignacao)
            digitar(j, "Text14", prova)
            ' localizarProva is called directly after the code is typed, so Grid1 fills with the
            ' conditional's pieces.
            tela.localizarProva()
            For Each linha In {0, 1}
                ' Each row is made current and marked "Sim" in column 1. Row 0 then gets button1
                ' and row 1 gets button3, and the assertions below show that a came back and b was
                ' sold.
                tela.Grid1.CurrentCell = tela.Grid1.Rows(linha).Cells(2)
                tela.Grid1.Rows(linha).Cells(1).Value = "Sim"
                If linha = 0 Then apertar(j, "button1") Else apertar(j, "button3")
            Next
        End Sub).Quando("FrmVendas", Sub(j) apertar(j, "Command6")).Quando("FrmImpressosVenda", Sub(j)
            impressos += 1
            j.Close()
        End Sub))
        ' The expected messages are the return confirmation, the question about generating a sale
        ' and the closing confirmation.
        Assert.Equal({"Confirma esta devolução ?", "Deseja gerar a venda?", "Confirma o fechamento desta venda?"}, mensagens)
        ' One print comes from the conditional and one from the generated sale.
        Assert.Equal(2, impressos)
        ' The returned piece is back in hand; the sold one has left stock.
        Assert.Equal("0|5,0|4", valor("select string_agg(nconsignacao::int || '|' || nqtde_atual::int, ',' order by ncodigo) from peca where ncodigo in (" & a & "," & b & ")"))
        ' The conditional is finished, and its sale is worth 40.00, which is b's price alone.
        Assert.Equal("1|40.00", valor("select p.nfinalizada || '|' || v.nvalor from prova p join venda v on v.ncodigo = p.nvenda where p.ncodigo = " & prova))
    End Sub

    <Fact>
    Public Sub DevolucaoDeVendaVoltaAoEstoqueCreditaOClienteEELocalizada()
        Dim cliente = inserir("cliente", "cfantasia, ncidade", "'Cliente Da Devolucao', 1")
        Dim p = peca("DEVOLVE-A", 5, 80)
        Dim venda = inserir("venda", "ncliente, ncondicao, ddata, ctipo, nvalor", cliente & ", 1, current_date, 'V', 160")
        ' The sale and its two-unit item are inserted directly, without going through the window.
        Dim item = inserir("item_da_venda", "nvenda, npeca, nqtde, nunitario, ntotal, nfuncionario, nbase_comissao", venda & ", " & p & ", 2, 80, 160, 1, 80")
        Dim mensagens = clicar(principal.menuIncluirDevVendas, New Roteiro().Quando("FrmAberturaDevolucaoVenda", Sub(j)
            digitar(j, "Text4", venda.ToString(), "Text6", cliente.ToString())
            apertar(j, "CmdOk")
        End Sub).Quando("FrmDevolucaoVenda", Sub(j)
            digitar(j, "Text10", item.ToString())
            ' button1 takes the typed item, and Command1 registers the return.
            apertar(j, "button1")
            apertar(j, "Command1")
        End Sub))
        Assert.Equal({"Ok! A devolução foi registrada com sucesso!"}, mensagens)
        ' The stock is 5 − 2 sold + 1 returned = 4. The credit of 80,00 is one unit at 80.
        Assert.Equal("4", valor("select nqtde_atual::int from peca where ncodigo = " & p))
        Assert.Equal("80,00", valor("select nsaldo_credor from cliente where ncodigo = " & cliente))

        Dim achadas As New List(Of String)
        ' The return must be found by the lowercase client text, showing its code and the value
        ' given by FormatCurrency(80, 2).
        Assert.Empty(clicar(principal.menuLocalizarDevVenda, New Roteiro().Quando("FrmLocalizaDevolucaoVenda", Sub(j)
            digitar(j, "Text1", "da devolucao")
            achadas.AddRange(grade(j))
            j.Close()
        End Sub)))
        Assert.Contains(valor("select ncodigo from devolucao_venda where nvenda = " & venda), achadas)
        Assert.Contains(FormatCurrency(80, 2), achadas)
    End Sub

    <Fact>
    Public Sub VendaAPrazoRecusaClienteSemLimiteDescontoProibidoECreditoInsuficiente()
        ' The limit of 100 is below the piece's price of 150, so the first attempt to close is
        ' refused.
        Dim cliente = inserir("cliente", "cfantasia, ncidade, nlimite", "'Cliente Do Limite', 1, 100")
        Dim p = peca("LIMITE-A", 5, 150)
        inserir("condicao_pagto", "cdescricao, ncorrecao, nsituacao", "'45', 0, 0")
        ' Setting 11 is changed for this test only. Finally restores it and reloads the settings
        ' even if the run throws, because the database is shared.
        BancoDeTeste.consultar("update config set cvalor = 'Não' where ncodigo = 11")
        Dim mensagens As List(Of String)
        Try
            mensagens = clicar(principal.menuIncluirVendas, New Roteiro With {.respostaMensagem = DialogResult.Yes}.Quando("FrmAberturaVenda", Sub(j)
                digitar(j, "Text4", cliente.ToString(), "Text8", "Cliente Do Limite")
                apertar(j, "CmdOk")
            End Sub).Quando("FrmVendas", Sub(j)
                digitar(j, "Text10", p.ToString(), "Combo1", "ADMINISTRADOR")
                apertar(j, "Command3")
                ' The first Command6 is refused over the limit. Clicking Label24 opens
                ' FrmLimiteCreditoCliente, whose handler raises the limit to 500.
                apertar(j, "Command6")
                ' The limit raised from the sale lets it reach the closing.
                GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Roteiro.Controle(Of Label)(j, "Label24"), {EventArgs.Empty})
                apertar(j, "Command6")
                j.Close()
            End Sub).Quando("FrmMostraCondicoesPagamento", Sub(j) escolherCondicao(j, "45")).Quando("FrmLimiteCreditoCliente", Sub(j)
                digitar(j, "Text3", "500,00")
                apertar(j, "CmdOk")
            End Sub).Quando("FrmFechamentoVendaPrazo", Sub(j)
                Dim g = Roteiro.Controle(Of DataGridView)(j, "Grid1")
                ' The instalment and Text6 are set to 120 against a total of 150. With setting 11
                ' at 'Não', this draws the discount refusal after the confirmation.
                g.Rows(0).Cells(2).Value = FormatCurrency(120)
                digitar(j, "Text6", FormatCurrency(120))
                apertar(j, "CmdOk")
                ' Paid in full with a credit the client doesn't have.
                g.Rows(0).Cells(2).Value = FormatCurrency(150)
                g.Rows(0).Cells(4).Value = ModuloInicial.config.formaDePagamentoCredito
                digitar(j, "Text6", FormatCurrency(150))
                apertar(j, "CmdOk")
                ' The closing window is closed without a finished sale. FrmVendas then closes
                ' after its second Command6.
                j.Close()
            End Sub).Quando("FrmImpressosVenda", Sub(j) j.Close()))
        Finally
            BancoDeTeste.consultar("update config set cvalor = 'Sim' where ncodigo = 11")
            carregarParametrosUsuario()
        End Try
        Assert.Equal({"O cliente não possui limite de crédito suficiente!", "Confirma o fechamento desta venda?", "Não é permitido dar descontos no valor total da venda!",
                      "Confirma o fechamento desta venda?", "O saldo credor do cliente não é suficiente para essa operação!"}, mensagens)
        ' No refusal closed the sale: no receivable, the condition still the opening one.
        Assert.Equal("0|1", valor("select count(c.ncodigo) || '|' || v.ncondicao from venda v left join conta_receber c on c.nvenda = v.ncodigo where v.ncliente = " & cliente & " group by v.ncondicao"))
    End Sub

End Class
