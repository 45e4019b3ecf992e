''' <summary>
''' Every report menu of the main window, answered the way a user would for June 2012, where the
''' rows below lie: each must show its report, with no message but the program's own questions;
''' asked for 1990, each with a period says it has nothing to show.
''' </summary>
<Collection("banco")>
Public Class RelatoriosMenusTests

    ''' <summary>
    ''' The fixture rows use codes from 8001 up, and their sums agree with one another. Sale 8001's
    ''' items are 90 + 110 = 200, its nvalor. Sale 8002's items are 100 + 150 = 250, split into two
    ''' receivable parcels of 125. Purchase 8001's items are 400 + 400 = 800, owed in two parcels of
    ''' 400. Every statement sits in one string and is sent by one call to BancoDeTeste.consultar.
    ''' </summary>
    Private Const dados As String =
        "insert into cidade values (8001,'Cidade T7','PR','41','4113700');insert into classificacao values (8001,'Gastos T7');insert into tipo_documento (ncodigo,cdescricao) values (8001,'Docto T7');" &
        "insert into cliente (ncodigo,cfantasia,crazao,nfisica_juridica,cendereco,cnumero,cbairro,ncidade,dnascimento,nsexo,cclassificacao,ddata_cadastro,ddata_ultima_compra,nlimite,npercentual_juros,ncobrar_juros,nsair_relatorio,nsaldo_credor,nsituacao,csituacao_registro) values " &
        "(8001,'Ana T7','Ana T7',0,'Rua A','10','Centro',8001,'1980-06-10',1,'A','2012-01-01','2012-06-10',1000,0,0,1,50,1,'D'),(8002,'Bruno T7','Bruno T7',0,'Rua B','20','Centro',8001,'1975-06-20',0,'B','2012-01-01','2012-06-12',1000,0,0,1,0,1,'D'),(8003,'Carla T7','Carla T7',0,'Rua C','30','Vila',8001,'1990-06-15',1,'A','2012-01-01','2012-06-15',1000,0,0,1,0,2,'D');" &
        "insert into funcionario values (8001,'Joao T7','joaot7','x',0,2,'2012-06-15'),(8002,'Maria T7','mariat7','x',0,3,'2012-06-15');insert into forma_pagto values (8001,'Cheque T7',1,'02'),(8002,'Cartao T7',0,'03');" &
        "insert into grupo values (8001,'Roupas T7'),(8002,'Calcados T7');insert into subgrupo values (8001,8001,'Camisas T7'),(8002,8001,'Calcas T7'),(8003,8002,'Tenis T7');insert into unidade values (8001,'Unidade T7','UN');" &
        "insert into marca values (8001,'Marca T7'),(8002,'Outra Marca T7');insert into colecao values (8001,'Colecao T7'),(8002,'Inverno T7');" &
        "insert into produto (ncodigo,creferencia,cmodelo,nsubgrupo,nmarca,ncolecao,nunidade,cusar_ean_peca) values (8001,'R1','Camisa T7',8001,8001,8001,8001,'N'),(8002,'R2','Calca T7',8002,8002,8001,8001,'N'),(8003,'R3','Tenis T7',8003,8001,8002,8001,'N');" &
        "insert into peca (ncodigo,nproduto,ccor,ctamanho,nqtde_inicial,nqtde_atual,npreco_venda_vista,cidentificacao,npreco_custo,nconsignacao,ddata_ultima_compra) values (8001,8001,'Azul','M',10,8,100,'T7-1',40,0,'2012-06-01'),(8002,8001,'Verde','G',10,9,100,'T7-2',40,0,'2012-06-01'),(8003,8002,'Azul','42',5,4,150,'T7-3',60,-1,'2012-06-01'),(8004,8003,'Preto','40',5,5,300,'T7-4',0,0,'2012-06-01');" &
        "insert into fornecedor (ncodigo,cfantasia,crazao,ncidade,nclassificacao) values (8001,'Fornecedor T7','Alfa T7',8001,8001),(8002,'Outro Fornecedor T7','Beta T7',8001,8001);insert into vendedor values (8001,'Representante T7');" &
        "insert into compra values (8001,8001,8001,1,'2012-06-01','10:00','NF8001',800,0,0,null),(8002,8002,8001,1,'2012-06-02','11:00','NF8002',300,0,0,null);insert into item_da_compra values (8001,8001,8001,10,40,400),(8002,8001,8002,10,40,400),(8003,8002,8003,5,60,300);" &
        "insert into conta_pagar_compra values (8001,8001,'1/2',400,1,'2012-06-10',400,null,'D1',8001),(8002,8001,'2/2',400,0,'2012-06-20',0,null,'D2',8001),(8003,8002,'1/1',300,1,'2012-06-25',300,null,'D3',8001);" &
        "insert into baixa_conta_pagar_compra (ncodigo,nconta_pagar_compra,nvalor_baixa,nforma_pagto,nacrescimo,ndesconto,ctipo_baixa,ddata_baixa,nconta,ncompensado,nfuncionario_baixa,ddata_prevista) values (8001,8001,400,1,0,0,'T','2012-06-10 10:00',1,1,1,'2012-06-10'),(8002,8003,300,8001,0,0,'T','2012-06-25 10:00',1,0,1,'2012-06-28');" &
        "insert into entradacp values (8001,8002,'2012-06-05','Aluguel T7',1,500,0,'A1'),(8002,8001,'2012-06-06','Energia T7',1,200,0,'E1');insert into conta_pagar_diverso values (8001,8001,'1/1',500,1,'2012-06-11',500,'DA',8001),(8002,8002,'1/1',200,0,'2012-06-21',0,'DE',8001);" &
        "insert into baixa_conta_pagar_diverso (ncodigo,nconta_pagar,nvalor_baixa,nforma_pagto,nacrescimo,ndesconto,ctipo_baixa,ddata_baixa,nconta,ncompensado,nfuncionario_baixa) values (8001,8001,500,1,0,0,'T','2012-06-11 10:00',1,1,1);" &
        "insert into venda (ncodigo,ncliente,ncondicao,ddata,thora,ncorrecao,ctipo,cnumero,nvalor,nvalor_corrigido,ncredito_cliente,nfaturamento,nfuncionario,cforma_pagto,cretorno_cancelamento_sat) values (8001,8001,1,'2012-06-10','10:00',0,'V','8001',200,200,0,200,8001,'Dinheiro',null),(8002,8002,1,'2012-06-12','11:00',0,'V','8002',250,250,0,250,8002,'Prazo',null),(8003,8003,1,'2012-06-15','12:00',0,'V','8003',300,300,0,300,8001,'Cartao','06000|ok');" &
        "insert into item_da_venda (ncodigo,nvenda,npeca,nqtde,nunitario,ntotal,nsituacao,nfuncionario,cdevolucao,nbase_comissao,nvalor_comissao,ncomissao) values (8001,8001,8001,1,90,90,1,8001,'N',90,2,2),(8002,8001,8002,1,110,110,1,8001,'N',110,2,2),(8003,8002,8001,1,100,100,1,8002,'N',100,3,3),(8004,8002,8003,1,150,150,1,8002,'N',150,4.5,3),(8005,8003,8004,1,300,300,1,1,'N',300,6,2);insert into movimento_credito values (8001,8001,50,'Credito T7','2012-06-10','C');" &
        "insert into conta_receber (ncodigo,nvenda,cparcela,nvalor,npago,dvencimento,nvalor_pago,nvalor_atual,ncliente,cnumero,demissao,ddata_ultimo_pagamento) values (8001,8002,'1/2',125,1,'2012-06-20',125,0,8002,'8002','2012-06-12','2012-06-20 09:00'),(8002,8002,'2/2',125,0,'2012-06-27',0,125,8002,'8002','2012-06-12',null),(8003,null,'1/1',80,0,'2012-06-25',0,80,8003,'X8003','2012-06-01',null),(8004,null,'1/1',60,1,'2012-06-18',60,0,8001,'X8004','2012-06-01','2012-06-18');" &
        "insert into baixa_conta_receber (ncodigo,nconta_receber,nvalor_baixa,nforma_pagto,nacrescimo,ndesconto,ctipo_baixa,ddata_baixa,nconta,ncompensado,nvalor_recebido,nfuncionario_baixa,ddata_prevista,ddata_compensacao) values (8001,8001,125,8001,0,0,'T','2012-06-20 09:00',1,1,125,1,'2012-06-22','2012-06-22'),(8002,8004,60,8001,0,0,'T','2012-06-18 09:00',1,0,60,1,'2012-06-28',null);insert into banco values (8001,'Banco T7');insert into conta_bancaria values (8001,8001,'0001','12345',1);" &
        "insert into situacao_conta_fechamento_venda values (8001,8001,null,200,1),(8002,8002,8001,125,null),(8003,8002,8002,125,null),(8004,8003,null,300,8002);insert into saldo values (8001,0,200,'2012-06-10',1),(8002,200,500,'2012-06-15',1);" &
        "insert into tipo_lancamento values (8001,'Suprimento T7','C',null),(8002,'Despesa T7','D',8001);insert into movimento_conta values (8001,1,8001,'2012-06-10 08:00','2012-06-10 08:00',100,1,'2012-06-10','M1','troco',1),(8002,8001,8002,'2012-06-14 08:00','2012-06-14 08:00',50,1,'2012-06-14','M2','lanche',1);" &
        "insert into prova (ncodigo,ncliente,ddata,thora,nvalor,dvencimento,nfuncionario,ncondicao_pagto,nfinalizada,nvenda) values (8001,8001,'2012-06-09','09:00',200,'2012-06-12',8001,1,1,8001),(8002,8002,'2012-06-11','09:00',100,'2012-06-14',8002,1,0,0);" &
        "insert into item_da_prova values (8001,8001,8001,1,100,100,0,null,8001),(8002,8001,8002,1,100,100,0,null,8001),(8003,8002,8001,1,100,100,0,null,8002);insert into contato values (8001,'2012-06-10','Ligou T7',8002,1),(8002,'2012-06-16','Avisou T7',8001,1);" &
        "insert into devolucao_compra values (8001,8001,'2012-06-05','DV1',null,'5202',40),(8002,8002,'2012-06-06','DV2',null,'5202',60);insert into peca_devolucao_compra values (8001,8001,1,'defeito',40,8001,40),(8002,8002,1,'defeito',60,8003,60);"

    ''' <summary>
    ''' Taking the BancoDeTeste fixture ties the instance to the collection's shared database. The
    ''' administrator login comes first, then the seeding check.
    ''' </summary>
    Public Sub New(ByVal banco As BancoDeTeste)
        entrarComoAdministrador()
        ' Seeds only when client 8001 is missing, so a database that already holds the rows from
        ' an earlier run is not given the same codes a second time.
        If valor("select count(*) from cliente where ncodigo = 8001") = "0" Then BancoDeTeste.consultar(dados)
    End Sub

    ''' <summary>What the user picks in each FrmConsulta, by its kind.</summary>
    Private Shared ReadOnly escolhas As New Dictionary(Of String, String) From {
        {"Formas de pagamento", "Cheque T7"}, {"Colecoes", "Colecao T7"}, {"Marcas", "Marca T7"}, {"Funcionarios", "Joao T7"},
        {"Status", "Normal"}, {"Contas", "Banco T7"}, {"Cidades", "Cidade T7"}, {"Grupos", "Roupas T7"}}

    ''' <summary>Fields typed and buttons pressed in each parameter screen, after its dates are set to the month asked.</summary>
    Private Shared ReadOnly telas As New Dictionary(Of String, String()) From {
        {"FrmSelecionaPeriodo", {"CmdOk"}}, {"FrmConsultaFornecedores", {"Text1", "Fornecedor T7", "CmdOk"}},
        {"FrmConsultaClassificacao", {"Text1", "Camisas T7", "CmdOk"}}, {"FrmExplicacaoInconsistenciasTotalizacaoFormasPagto", {"CmdOk"}},
        {"FrmSelecionaSituacaoCondicional", {"Command2"}}, {"FrmSelecionaIndiceCliente", {"OKButton"}}, {"FrmSelecionarSituacaoCliente", {"OKButton"}},
        {"FrmRelClientePorAnoNascimento", {"anoInicialText", "1970", "anoFinalText", "1995", "CmdOk"}}, {"FrmRelClienteAniversariante", {"Combo1", "Junho", "CmdOk"}},
        {"FrmAnaliseVendaVendedor", {"Text1", "100", "Text3", "100", "Text4", "200", "Text5", "200", "Text6", "300", "Text7", "300", "CmdOk"}}, {"FrmSelecionaClienteCobranca", {"Command1", "CmdOk"}}, {"FrmSelecionaTipoVenda", {"Command1"}},
        {"FrmComissaoRecebimentos", {"Command1", "Command3"}}}

    ''' <summary>
    ''' State shared between the test loop and responder, which Roteiro calls as a Shared step.
    ''' inicio is the first day of the month the date pickers are set to. comPeriodo turns true once
    ''' any screen of the current menu shows a date picker. The loop resets both before each menu's
    ''' first opening, and comPeriodo decides whether the empty period is tried.
    ''' </summary>
    Private Shared inicio As Date, comPeriodo As Boolean

    ''' <summary>
    ''' Answers one parameter screen of a report: first its date range, then, by kind of form, the
    ''' pick in a FrmConsulta, the text of an InputBox or the steps listed in telas. It runs on the
    ''' UI thread through the BeginInvoke in Roteiro. A step that throws makes Roteiro close the
    ''' form.
    ''' </summary>
    Private Shared Sub responder(ByVal j As Form)
        For Each campo In {"DTPicker1", "DTPicker2"}
            Dim achado = j.Controls.Find(campo, True)
            ' DTPicker1 gets the month's first day and DTPicker2 its last. Starting on day 1 of a
            ' 30-day month, AddMonths(1) gives day 1 of the next month, and AddDays(-1) brings it
            ' back to day 30. Find with True also searches nested containers.
            If achado.Length > 0 Then CType(achado(0), DateTimePicker).Value = If(campo = "DTPicker1", inicio, inicio.AddMonths(1).AddDays(-1))
            ' OrElse keeps the flag set once any picker is found, across all the screens one menu
            ' opens.
            comPeriodo = comPeriodo OrElse achado.Length > 0
        Next
        If TypeOf j Is FrmConsulta Then
            ' The pick is chosen by the screen's cTipoConsulta, so a kind missing from escolhas
            ' throws KeyNotFoundException. The name is typed into Text1, then Command1 and CmdOk
            ' are pressed in that order.
            digitar(j, "Text1", escolhas(CType(j, FrmConsulta).cTipoConsulta))
            apertar(j, "Command1")
            apertar(j, "CmdOk")
        ElseIf j.GetType() Is GetType(Form) Then
            ' An InputBox: days without buying, or the sex of the clients.
            j.Controls.OfType(Of TextBox)().First().Text = If(j.Text.Contains("dias"), "30", "F")
            ' The exact type check above matches only a plain Form, not a subclass. Setting
            ' DialogResult on the modal box ends it with OK, so the program reads the typed text.
            ' A caption containing "dias" gets 30; any other caption gets F.
            j.DialogResult = DialogResult.OK
        Else
            ' Every form reaching this branch was registered by abrir from the keys of telas, so
            ' the lookup by type name finds its list.
            Dim passos = telas(j.GetType().Name)
            Dim i = 0
            While i < passos.Length
                ' An entry naming a control whose exact type is Button is pressed and uses one
                ' entry. Any other entry names a field and uses two: the field and the text to
                ' type, so a field name must be followed by its text. For
                ' FrmRelClientePorAnoNascimento, i runs 0, 2, 4, 5: both year fields are filled,
                ' then CmdOk is pressed.
                If j.Controls.Find(passos(i), True)(0).GetType() Is GetType(Button) Then
                    apertar(j, passos(i))
                    i += 1
                Else
                    digitar(j, passos(i), passos(i + 1))
                    i += 2
                End If
            End While
        End If
        ' A screen still shown with no DialogResult after its steps is closed, so the program's
        ' modal call returns and clicar can go on. A screen hidden or given a DialogResult by its
        ' own button is left alone.
        If j.Visible AndAlso j.DialogResult = DialogResult.None Then j.Close()
    End Sub

    ''' <summary>Clicks the menu answering every screen; gives the messages shown, but questions, and the reports' html.</summary>
    Private Shared Function abrir(ByVal menu As ToolStripMenuItem) As Tuple(Of List(Of String), List(Of String))
        ' Collects the html of each FrmBrowser in the order the reports open; one menu may open
        ' more than one report.
        Dim relatorios As New List(Of String)
        Dim cena = New Roteiro().Quando("FrmBrowser", Sub(j)
            relatorios.Add(CType(j, FrmBrowser).html)
            j.Close()
        End Sub)
        ' responder is registered for each screen in telas, for FrmConsulta and for the plain Form
        ' of an InputBox. Roteiro matches the runtime type name exactly, so any other form that
        ' opens gets no answer from this roteiro.
        For Each tela In telas.Keys.Concat({"FrmConsulta", "Form"})
            cena.Quando(tela, AddressOf responder)
        Next
        ' Messages ending in "?" are the program's questions, which Roteiro answers with its
        ' default No. Dropping them leaves only notices and errors in Item1, with the reports'
        ' html in Item2.
        Return Tuple.Create(clicar(menu, cena).Where(Function(m) Not m.EndsWith("?")).ToList(), relatorios)
    End Function

    <Fact>
    Public Sub CadaMenuDeRelatorioMostraSeuRelatorio()
        Dim p = principal
        ' Every menu is opened for the month of the fixture rows. Those also listed in
        ' semprePreenchidos are not tried with the empty period.
        Dim menus = {p.contasReceberFormaPagamento, p.DemonstrativoFechamentoCaixa, p.DemostrativoGraficoVendasGrupos, p.relColecaoPeriodo, p.MenuAnaliseVendaMarca,
            p.menuClientesCidade, p.menuCondicionalFuncionario, p.menuContaReceberStatus, p.menuContasRecebidas, p.menuIndiceCliente, p.RelatorioGeralGrupoCorrido,
            p.menuRelVendasFuncionario, p.relClientesCredores, p.relClientesInativos, p.RelChePreClienteCompensado, p.RelChePredatadosNaoCompensados,
            p.relChequePreFornecedor, p.relClientesPorAnoNascimento, p.relClienteAniversariantes, p.relAnaliseVendaVendedor, p.relatorioEstoqueValoresColecaoMarca,
            p.menuVendasDetalhadas, p.menuMediaDeVendaPorCadaFuncionarioAtivo, p.menuVendaMarca, p.menuresumoVendaMarca, p.menuRelResumoVendaFuncionario,
            p.menuRelFornecedorCadastrado, p.menuRelContasPagar, p.menuRelContasPagas, p.menuRelClienteAtrasoPeriodo, p.menuRelEstoqueColecao, p.menuRelCustoZerado,
            p.menuRelClassificacaoGastos, p.menuRelCompras, p.menuRelClassificacaoGastosFornecedor, p.menuRelComprasDetalhadas, p.menuRelComprasFornecedor,
            p.menuRelProvas, p.menuRelAnaliseVendaCondicional, p.relClientesSexo, p.menuAnaliseComprasVendasColecao, p.RelComprasDetalhadoSemPrecoCusto,
            p.relContasReceberSelecaoClientes, p.relContasRecebidasVencimento, p.relDevolucaoCompras, p.RelEstoqueColecao, p.RelEstoqueMarcas,
            p.relatorioDeEstoquePorMarcaEmModelosToolStripMenuItem, p.RelExtratoEstoque, p.RelExtratoEstoqueSubGrupo, p.relExtratoEtoqueMarcaSubgrupo,
            p.relGeralEstoque, p.relGeralEstoquePreco, p.RelGrupoCadastrado, p.RelItensNegativados, p.RelLanctoContaBancaria, p.RelMarcasCadastradas,
            p.relProdutosColecao, p.relProdutosCompradosMarcaColecao, p.relResumoMovimento, p.RelResumoVendaMarca, p.RelSubGrupoCadastrado, p.RelVendaProduto,
            p.relVendas, p.RelVendasAbaixoPrecoVenda, p.relVendasFuncionarioMarca, p.ResumoVendaColecao, p.ResumoVendasfuncionarioMarca, p.menuRelClienteBloqueado,
            p.menuRelContatoCliente, p.toolStripMenuItem2, p.toolStripMenuItem3, p.vendaporsexoToolStripMenuItem, p.toolStripMenuItem4, p.relContaPagarFornecedor,
            p.relContaPagasFornecedor, p.menuRelCompraMarcaPeriodoGrupo, p.toolStripMenuItem6, p.toolStripMenuItem7, p.toolStripMenuItem8,
            p.menuRelVendasTotalizadasMes, p.clientesClassificados}
        ' These list every brand, classification or employee, with zeros when the period is empty.
        Dim semprePreenchidos = {p.relAnaliseVendaVendedor, p.menuMediaDeVendaPorCadaFuncionarioAtivo, p.menuRelClassificacaoGastos, p.menuRelAnaliseVendaCondicional,
            p.menuAnaliseComprasVendasColecao, p.relResumoMovimento, p.vendaporsexoToolStripMenuItem}
        ' Problems are gathered for all menus and asserted once at the end, so one run names every
        ' failing menu rather than only the first.
        Dim faltas As New List(Of String)
        For Each menu In menus
            ' inicio is reset for each menu because the empty-period pass below moves it to an
            ' earlier year.
            inicio = #6/1/2012#
            comPeriodo = False
            Dim cheio = abrir(menu)
            ' A menu fails when it shows any message that is not a question, opens no report, or
            ' opens one whose html is empty. The messages shown go into the failure text.
            If cheio.Item1.Count > 0 OrElse cheio.Item2.Count = 0 OrElse cheio.Item2.Contains("") Then faltas.Add(menu.Name & ": " & String.Join(" / ", cheio.Item1))
            ' The shared style sheet's rules belong inside a style block, not in the page's text.
            If cheio.Item2.Any(Function(h) Text.RegularExpressions.Regex.Replace(h, "<style[\s\S]*?</style>", "").Contains(".titulo {")) Then faltas.Add(menu.Name & ": estilo no texto")
            ' In VB the string needs no escaping, so the pattern matches a literal backslash. Text
            ' such as relatorio\logo.bmp is found, and group 1 holds logo.bmp, which must exist in
            ' the relatorio folder under the working directory.
            If cheio.Item2.Any(Function(h) Text.RegularExpressions.Regex.Matches(h, "relatorio\\(\w+\.bmp)").Cast(Of Text.RegularExpressions.Match)().Any(Function(m) Not File.Exists(Path.Combine("relatorio", m.Groups(1).Value)))) Then faltas.Add(menu.Name & ": imagem ausente")
            ' Only for the inactive-clients menu: a left-aligned cell holding just 0, with any
            ' whitespace around it, is reported as "cliente 0".
            If menu Is p.relClientesInativos AndAlso cheio.Item2.Any(Function(h) Text.RegularExpressions.Regex.IsMatch(h, "<td align='left'>\s*0\s*</td>")) Then faltas.Add(menu.Name & ": cliente 0")
            ' The empty-period pass runs only when a date picker was seen and the report is not
            ' one that lists every row with zeros.
            If Not comPeriodo OrElse semprePreenchidos.Contains(menu) Then Continue For
            ' A month years before any fixture row, so a report limited to the period has nothing
            ' to show.
            inicio = #6/1/1990#
            Dim vazio = abrir(menu)
            ' An empty period must give exactly one message, one of the two texts listed, and open
            ' no report. Any other count, any other text or any opened report is a failure.
            If vazio.Item1.Count <> 1 OrElse Not {"Relatório inexistente!", "Não existe vendas no período!"}.Contains(vazio.Item1(0)) OrElse vazio.Item2.Count > 0 Then faltas.Add(menu.Name & " em 1990: " & String.Join(" / ", vazio.Item1))
        Next
        ' All gathered problems form the assertion's message, one per line.
        Assert.True(faltas.Count = 0, String.Join(vbLf, faltas))
    End Sub

End Class
