''' <summary>
''' The printed slips of a sale (statement, matrix and label-printer booklets by File.Copy to LPT1,
''' thermal booklet by cmd.exe), the payment receipt, the NF-e files of sales and of a purchase return, and the
''' collection letter's address label, opened through the program's own screens.
''' </summary>
<Collection("banco")>
Public Class ImpressosTests
    Implements IDisposable

    ' The issuer's fiscal data (the shop name is left alone), a city with IBGE codes, a client, two
    ' pieces, a sale of 3 items in 2 rows dated 10/05/2024 with 2 instalments, a cash sale, a
    ' purchase return, and the clients of the receipt and of the letter.
    Private Const dados As String =
        "insert into cidade values (6101, 'Recife', 'PE', '26', '2611606') on conflict do nothing;" &
        "update estabelecimento set ccnpj = '11.222.333/0001-81', cie = '0123456789', cim = '12345', ccnae = '4781400', cendereco = 'Rua A', cnumero = '10', cbairro = 'Centro', ncidade = 6101, ccep = '50000-000', cfone = '(81) 3333-4444' where ncodigo = 1;" &
        "insert into cliente (ncodigo, cfantasia, ccnpj, cendereco, cnumero, cbairro, ncidade, ccep) values (6101, 'Maria Impressa', '123.456.789-09', 'Rua B', '20', 'Boa Vista', 6101, '50100-000'), (6102, 'Cliente Do Recibo', '', 'Rua R', '1', 'Centro', 6101, ''), (6103, 'Cliente Da Carta', '', 'Rua C', '30', 'Derby', 6101, '50200-000') on conflict do nothing;" &
        "insert into grupo values (6101, 'Roupa') on conflict do nothing; insert into subgrupo values (6101, 6101, 'Calca') on conflict do nothing; insert into marca values (6101, 'Marca X') on conflict do nothing;" &
        "insert into produto (ncodigo, cmodelo, nsubgrupo, nmarca, cncm, ncsosn, norigem_mercadoria) values (6101, 'Reta', 6101, 6101, '62034200', 102, 0) on conflict do nothing;" &
        "insert into tabelancmibpt values (6101, 31.45, '62034200', 0, 0) on conflict do nothing;" &
        "insert into peca (ncodigo, nproduto, ccor, ctamanho, cidentificacao) values (6101, 6101, 'AZUL', '40', '7890000061011'), (6102, 6101, 'PRETA', '42', '7890000061028') on conflict do nothing;" &
        "insert into venda (ncodigo, ncliente, ncondicao, ddata, thora, cnumero, ccfop, nvalor, nvalor_corrigido, nfuncionario) values (6101, 6101, 1, '2024-05-10', '10:00', '6101', '5102', 250, 250, 1), (6102, 6101, 1, '2024-05-10', '11:00', '6102', '5102', 75, 75, 1) on conflict do nothing;" &
        "insert into item_da_venda (ncodigo, nvenda, npeca, nqtde, nunitario, ntotal, nbase_comissao) values (6101, 6101, 6101, 2, 75, 150, 150), (6102, 6101, 6102, 1, 100, 100, 100), (6103, 6102, 6101, 1, 75, 75, 75) on conflict do nothing;" &
        "insert into conta_receber (ncodigo, nvenda, cparcela, nvalor, nvalor_atual, dvencimento, ncliente, cnumero, demissao) values (6101, 6101, '1/2', 125, 125, '2024-06-10', 6101, '6101', '2024-05-10'), (6102, 6101, '2/2', 125, 125, '2024-07-10', 6101, '6101', '2024-05-10'), (6103, null, '1/1', 40, 40, current_date + 10, 6102, '6201', current_date), (6104, null, '1/1', 90, 90, current_date - 40, 6103, '6301', current_date - 70) on conflict do nothing;" &
        "insert into fornecedor (ncodigo, cfantasia, crazao, ccnpj, cie, cendereco, cnumero, cbairro, ncidade, ccep) values (6101, 'Fornecedor Nota', 'Fornecedor Nota Ltda', '11.444.777/0001-61', '0987654321', 'Rua F', '5', 'Centro', 6101, '50300-000') on conflict do nothing;" &
        "insert into compra (ncodigo, nfornecedor, ddata, cnumero, nvalor) values (6101, 6101, '2024-05-01', 'C6101', 120) on conflict do nothing;" &
        "insert into item_da_compra values (6101, 6101, 6101, 3, 40, 120) on conflict do nothing;" &
        "insert into devolucao_compra values (6101, 6101, '2024-05-10', '6109', '', '5202', 80) on conflict do nothing;" &
        "insert into peca_devolucao_compra values (6101, 6101, 2, 'defeito', 40, 6101, 80) on conflict do nothing;"

    ''' <summary>
    ''' The NF-e test points ModuloInicial.caminhoTempNFE at this folder and reads the nfeNNNN.txt
    ''' files from it.
    ''' </summary>
    Private ReadOnly pasta As String = Path.Combine(Path.GetTempPath(), "nfe-impressos")

    ''' <summary>
    ''' The fixture is created once per test, so the data script runs before every test. Its inserts
    ''' use on conflict do nothing, so later runs leave the first rows alone, while the issuer
    ''' update is applied each time.
    ''' </summary>
    Public Sub New(ByVal banco As BancoDeTeste)
        BancoDeTeste.consultar(dados)
        entrarComoAdministrador()
        ' CreateDirectory does nothing if the folder already exists, so every test can call it.
        Directory.CreateDirectory(pasta)
    End Sub

    ''' <summary>
    ''' After every test this clears the issuer's fiscal fields and sets config row 71 back to
    ''' 'Não', which the receipt test turns on. It then reloads the parameters so the values held in
    ''' memory match the table again.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        BancoDeTeste.consultar("update estabelecimento set ccnpj = null, cie = null, cim = null, ccnae = null, cendereco = null, cnumero = null, cbairro = null, ncidade = 1, ccep = null, cfone = null where ncodigo = 1; update config set cvalor = 'Não' where ncodigo = 71")
        carregarParametrosUsuario()
    End Sub

    ''' <summary>Opens the sale through Movimentação > Localizar vendas > Impressos and runs the step there.</summary>
    Private Shared Function impressosDaVenda(ByVal passo As Action(Of Form), Optional ByVal outros As Roteiro = Nothing) As List(Of String)
        ' If(outros, New Roteiro()) lets callers add handlers, such as FrmBrowser, to the same
        ' script. The search form finds sale 6101, and FrmImpressosVenda then runs the caller's
        ' step before it is closed. The function returns the messages that clicar collected.
        Return clicar(principal.menuLocalizarVendas, If(outros, New Roteiro()).Quando("FrmLocalizaVenda", Sub(j)
            digitar(j, "Text1", "6101")
            apertar(j, "Command4")
            j.Close()
        End Sub).Quando("FrmImpressosVenda", Sub(j)
            passo(j)
            j.Close()
        End Sub))
    End Function

    ''' <summary>
    ''' Each radio button chooses one printout, and CmdOk prints it.
    ''' </summary>
    Private Shared Sub imprimir(ByVal j As Form, ByVal opcao As String)
        Roteiro.Controle(Of RadioButton)(j, opcao).Checked = True
        apertar(j, "CmdOk")
    End Sub

    ''' <summary>The .prn jobs the cmd.exe stand-in writes run apart from the program: waits for a new one.</summary>
    Private Shared Function proximoTrabalho(ByVal antes As String()) As String
        ' This polls up to 100 times, 100 ms apart, so it waits about 10 s at most. When a new
        ' file appears, it waits another 300 ms so the writer can finish before the file is read.
        ' If nothing appears, it returns "", and the Contains checks that follow fail.
        For i As Integer = 1 To 100
            Dim novos = trabalhos().Except(antes).ToList()
            If novos.Any() Then
                Threading.Thread.Sleep(300)
                Return File.ReadAllText(novos.First(), Text.Encoding.Default)
            End If
            Threading.Thread.Sleep(100)
        Next
        Return ""
    End Function

    ''' <summary>The jobs sent to LPT1 by File.Copy since antes, in the order they were printed.</summary>
    Private Shared Function copiados(ByVal antes As String()) As List(Of String)
        ' The jobs are sorted by path, and the label test relies on this when it reads zebra(0) as
        ' instalment 1/2 and zebra(1) as 2/2.
        Return trabalhos().Except(antes).OrderBy(Function(f) f).Select(Function(f) File.ReadAllText(f, Text.Encoding.Default)).ToList()
    End Function

    Private Shared Function trabalhos() As String()
        ' The folder is relative to the current directory. An empty array on the first run lets
        ' Except treat every file as new.
        Return If(Directory.Exists("impressora"), Directory.GetFiles("impressora"), {})
    End Function

    <Fact>
    Public Sub VendaImprimeDemonstrativoCarnesPorLPT1ECarneTermicoPorCmd()
        ' Every result is taken inside the step while FrmImpressosVenda is open, and the asserts
        ' run after clicar returns.
        Dim html As String = "", matricial As List(Of String) = Nothing, jeans As List(Of String) = Nothing, zebra As List(Of String) = Nothing, termico As String = ""
        Dim mensagens = impressosDaVenda(Sub(j)
            ' The statement opens in FrmBrowser, and the handler below captures its HTML.
            imprimir(j, "radioButton2")
            ' A snapshot is taken before each print so that copiados and proximoTrabalho return
            ' only that print's jobs.
            Dim antes = trabalhos()
            imprimir(j, "radioButton3")
            matricial = copiados(antes)
            antes = trabalhos()
            ' The matrix model is switched to Jeans for one print only. It is set back to Toka at
            ' once, so the later prints and tests use Toka.
            config.modeloCarneMatricial = "Jeans"
            imprimir(j, "radioButton3")
            config.modeloCarneMatricial = "Toka"
            jeans = copiados(antes)
            antes = trabalhos()
            imprimir(j, "radioButton9")
            zebra = copiados(antes)
            antes = trabalhos()
            imprimir(j, "radioButton11")
            ' The thermal job is written by a separate process, so it is polled for rather than
            ' read at once.
            termico = proximoTrabalho(antes)
        End Sub, New Roteiro().Quando("FrmBrowser", Sub(j)
            html = CType(j, FrmBrowser).html
            j.Close()
        End Sub))
        Assert.Empty(mensagens)
        Assert.Contains("Cliente: Maria Impressa", html)
        ' Tabs are stripped so the fragments match whatever indentation the page uses. The values
        ' trace as 2 × 75 = 150, plus 100, making 250 over 3 pieces, shown as ">3 <".
        For Each parte In {"Calca \ Marca X \ Reta \ AZUL", "R$ 75,00", "R$ 150,00", "R$ 100,00", "R$ 250,00", ">3 <"}
            Assert.Contains(parte, html.Replace(vbTab, ""))
        Next
        ' Toka (config row 45): one job, a slip per instalment, the name on the stub and on the body.
        Assert.Single(matricial)
        ' 2 instalments × (stub + body) = 4 occurrences of the name.
        Assert.Equal(4, Text.RegularExpressions.Regex.Matches(matricial(0), "MARIA IMPRESSA").Count)
        ' 10/06/24 is the first due date, 2024-06-10, printed as dd/MM/yy.
        For Each parte In {"1/2", "2/2", "R$ 125,00", "10/06/24", "RUA B 20", "BOA VISTA"}
            Assert.Contains(parte, matricial(0))
        Next
        ' Each slip ends with the paper cut GS V 1, with no line break inside the command.
        Assert.Equal(2, Text.RegularExpressions.Regex.Matches(matricial(0), ChrW(29) & "V1").Count)
        ' Jeans: each field starts at its column, the client's code at column 12 after the date.
        Assert.Matches(ChrW(15) & "\d\d/\d\d/\d\d {4}6101 ", jeans.Single())
        ' The label printer: one job per instalment, each with its own due date and bar code.
        Assert.Equal(2, zebra.Count)
        ' The bar code carries the receivable's code: 6101 for the first instalment and 6102 for
        ' the second.
        For Each parte In {"N,""1/2""", "N,""10/06/24""", "N,""MARIA IMPRESSA""", "B200,1050,0,1,4,4,80,N,""6101"""}
            Assert.Contains(parte, zebra(0))
        Next
        For Each parte In {"N,""2/2""", "N,""10/07/24""", "B200,1050,0,1,4,4,80,N,""6102"""}
            Assert.Contains(parte, zebra(1))
        Next
        ' The job read here shows instalment 2/2 and its due date of 2024-07-10.
        For Each parte In {"NOME...: MARIA IMPRESSA", "CPF....: 123.456.789-09", "VALOR..: R$ 125,00", "PARCELA: 2/2", "VENCTO.: 10/07/24"}
            Assert.Contains(parte, termico)
        Next
    End Sub

    <Fact>
    Public Sub VendaImprimeContratoPromissoriasECarnesJatoDeTintaDosArquivosDeRelatorio()
        ' This fixes the client's nsexo so that the contract's sex field has a known value,
        ' checked below as Feminino.
        BancoDeTeste.consultar("update cliente set nsexo = 0 where ncodigo = 6101")
        Dim paginas As New List(Of String)
        Dim mensagens = impressosDaVenda(Sub(j)
            ' Each option opens one FrmBrowser page, and the pages are added in this order, so
            ' paginas(0) is the page from radioButton1.
            For Each opcao In {"radioButton1", "radioButton5", "radioButton6", "radioButton7"}
                imprimir(j, opcao)
            Next
        End Sub, New Roteiro().Quando("FrmBrowser", Sub(j)
            paginas.Add(CType(j, FrmBrowser).html)
            j.Close()
        End Sub))
        Assert.Empty(mensagens)
        Assert.Equal(4, paginas.Count)
        For Each pagina In paginas
            ' ToUpper lets the name match whatever case each page uses.
            Assert.Contains("MARIA IMPRESSA", pagina.ToUpper())
            ' The style files' rules stay inside their style blocks.
            Assert.DoesNotContain("{", Text.RegularExpressions.Regex.Replace(pagina, "<style[\s\S]*?</style>", ""))
        Next
        ' 250 split into 2 gives R$ 125,00 each. 10/07/2024 is the last due date.
        For Each parte In {"Feminino", "123.456.789-09", "2 parcela(s) de R$ 125,00", "10/07/2024"}
            Assert.Contains(parte, paginas(0))
        Next
        ' This captures the file names of the relatorio\*.bmp references in page order. The check
        ' then requires these exact three names and requires each one to exist under the relatorio
        ' folder.
        Dim imagens = Text.RegularExpressions.Regex.Matches(paginas(0), "relatorio\\(\w+\.bmp)").Cast(Of Text.RegularExpressions.Match)().Select(Function(m) m.Groups(1).Value).ToList()
        Assert.Equal({"financeiro.bmp", "totalplanos.bmp", "fiador.bmp"}, imagens)
        Assert.All(imagens, Sub(i) Assert.True(File.Exists(Path.Combine("relatorio", i)), i))
    End Sub

    <Fact>
    Public Sub BaixaNaFichaDoClienteImprimeORecibo()
        ' Row 71 is turned on and the parameters are reloaded, because the values held in memory
        ' would otherwise keep 'Não'. The second message asserted below depends on this.
        BancoDeTeste.consultar("update config set cvalor = 'Sim' where ncodigo = 71")
        carregarParametrosUsuario()
        Dim antes = trabalhos()
        ' Yes answers both questions, the confirmation of the payment and the offer to print the
        ' receipt.
        Dim mensagens = clicar(principal.menuFichaContasPendentes, New Roteiro With {.respostaMensagem = DialogResult.Yes}.Quando("FrmSelecionaCliente", Sub(j)
            apertar(j, "Command3")
            apertar(j, "CmdOk")
        End Sub).Quando("FrmConsultaClientes", Sub(j)
            digitar(j, "Text1", "Cliente Do Recibo")
            apertar(j, "CmdOk")
        End Sub).Quando("FrmFichaDoCliente", Sub(j)
            Dim g = Roteiro.Controle(Of DataGridView)(j, "Grid1")
            ' OnDoubleClick is protected, so it is invoked through reflection on the grid, with
            ' the first row selected.
            g.CurrentCell = g.Rows(0).Cells(2)
            GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(g, {EventArgs.Empty})
            apertar(j, "button1")
            j.Close()
        End Sub).Quando("FrmBaixaContaReceberSimples", Sub(j) apertar(j, "CmdOk")))
        ' The receipt goes through the separate-process printer, so it is polled like the thermal
        ' booklet.
        Dim recibo = proximoTrabalho(antes)
        Assert.Equal({"Confirma a baixa desta parcela?", "Deseja imprimir o recibo da baixa?"}, mensagens)
        ' Client 6102 has a single open account, number 6201, instalment 1/1 of R$ 40,00. The city
        ' comes from the issuer's Recife row, and the date is today because the payment is made
        ' today.
        For Each parte In {"* * * * R E C I B O * * * *", "6201 1/1", "VALOR CONTA : R$ 40,00", "VALOR PAGO  : R$ 40,00", "RECIFE, " & Today.ToString("dd/MM/yyyy")}
            Assert.Contains(parte, recibo.ToUpper())
        Next
    End Sub

    <Fact>
    Public Sub NFeDaVendaDeVariasVendasEDaDevolucaoDeCompra()
        ' The generated file lands in the test's temp folder rather than the program's default.
        ModuloInicial.caminhoTempNFE = pasta
        ' The dialog is answered OK without being shown.
        Dim mensagens = impressosDaVenda(Sub(j) imprimir(j, "radioButton8"), New Roteiro().Quando("DialogForm", Sub(j) j.DialogResult = DialogResult.OK))
        Assert.Equal({"Arquivo da NF-e gerado com sucesso (nfe6101.txt)"}, mensagens)
        Dim venda = File.ReadAllLines(Path.Combine(pasta, "nfe6101.txt"), Text.Encoding.Default)
        Assert.Equal("NOTA FISCAL|1|", venda(0))
        ' Following the NF-e access-key layout, the key holds state code 26 from the city row,
        ' 2405 from the sale date, the issuer's CNPJ digits, model 55, series 001 and the sale
        ' number 6101, zero-padded.
        Assert.Equal("A|3.10|NFe26240511222333000181550010000061011000061015||", venda(1))
        Assert.Equal(2, venda.Count(Function(l) l.StartsWith("I|") AndAlso l.Contains("|62034200|")))
        ' Quantity × unit price gives the totals: 2 × 75.00 = 150.00 for the first row and 1 ×
        ' 100.00 = 100.00 for the second.
        Assert.Contains(venda, Function(l) l.StartsWith("I|6101|") AndAlso l.Contains("|2.00|75.00|150.00|"))
        Assert.Contains(venda, Function(l) l.StartsWith("I|6102|") AndAlso l.Contains("|1.00|100.00|100.00|"))
        Assert.Contains(venda, Function(l) l.StartsWith("W02|") AndAlso l.Contains("|250.00|"))
        ' The instalments use ISO dates and dot decimals, unlike the printed slips.
        Assert.Equal({"Y07|1/2|2024-06-10|125.00|", "Y07|2/2|2024-07-10|125.00|"}, venda.Where(Function(l) l.StartsWith("Y07|")))

        ' Several sales in one batch: one block each, items numbered anew, each with its own key.
        Dim lote = ModuloVendaNFe.gerarNFeVenda(New ArrayList From {6101, 6102}).ToString().Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
        ' The generator is called directly with both sales. Its text is split on either line
        ' ending, with blank lines dropped, and the header counts 2 notes.
        Assert.Equal("NOTA FISCAL|2|", lote(0))
        Assert.Equal({"A|3.10|NFe26240511222333000181550010000061011000061015||", "A|3.10|NFe26240511222333000181550010000061021000061020||"}, lote.Where(Function(l) l.StartsWith("A|")))
        ' Item numbers restart in each note: 1 and 2 for sale 6101, then 1 for sale 6102.
        Assert.Equal({"H|1||", "H|2||", "H|1||"}, lote.Where(Function(l) l.StartsWith("H|")))
        Assert.Equal(2, lote.Count(Function(l) l.StartsWith("Z|")))

        ' codigoDevolucao is set on the My.Forms default instance, the same one that ShowDialog
        ' opens below.
        Dim formularios = jalrovan.My.MyProject.Forms
        formularios.FrmImpressosDevolucaoCompra.codigoDevolucao = "6101"
        Using roteiro = New Roteiro().Quando("FrmImpressosDevolucaoCompra", Sub(j)
            apertar(j, "CmdOk")
            j.Close()
        End Sub).Quando("DialogForm", Sub(j) j.DialogResult = DialogResult.OK)
            formularios.FrmImpressosDevolucaoCompra.ShowDialog()
            ' After Dispose, the next access to the default instance builds a new form.
            formularios.FrmImpressosDevolucaoCompra.Dispose()
            ' The file name and key take the return's own number, 6109, not its code.
            Assert.Equal({"Arquivo da NF-e gerado com sucesso (nfe6109.txt)"}, roteiro.mensagens)
        End Using
        Dim devolucao = File.ReadAllLines(Path.Combine(pasta, "nfe6109.txt"), Text.Encoding.Default)
        Assert.Equal("NOTA FISCAL|1|", devolucao(0))
        Assert.Equal("A|3.10|NFe26240511222333000181550010000061091000061099||", devolucao(1))
        ' 2 returned pieces × 40.00 = 80.00.
        Assert.Contains(devolucao, Function(l) l.StartsWith("I|6101|") AndAlso l.Contains("|2.00|40.00|80.00|"))
        ' The recipient is named by the supplier's crazao, not by cfantasia.
        Assert.Contains(devolucao, Function(l) l.StartsWith("E|Fornecedor Nota Ltda|"))
    End Sub

    <Fact>
    Public Sub CartaDeCobrancaGravaAEtiquetaDoCliente()
        ' The tests' folder is not built by the program's project, which makes temp beside the program.
        Directory.CreateDirectory("temp")
        ' The file is deleted so that the read below sees only this run's label. File.Delete does
        ' not fail on a missing file, but it does need the folder created above.
        File.Delete(Path.Combine("temp", "etiqueta.html"))
        Dim carta As String = "", terceira As String = ""
        ' The letter of the collection menu and the third letter are both run for client 6103.
        Dim mensagens = clicar(principal.menuCartaCobrança, New Roteiro().Quando("FrmConsultaClientes", Sub(j)
            digitar(j, "Text1", "Cliente Da Carta")
            apertar(j, "CmdOk")
        End Sub).Quando("FrmBrowser", Sub(j)
            carta = CType(j, FrmBrowser).html
            j.Close()
        End Sub))
        mensagens.AddRange(clicar(principal.menuCarta3, New Roteiro().Quando("FrmConsultaClientes", Sub(j)
            digitar(j, "Text1", "Cliente Da Carta")
            apertar(j, "CmdOk")
        End Sub).Quando("FrmBrowser", Sub(j)
            terceira = CType(j, FrmBrowser).html
            j.Close()
        End Sub)))
        Assert.Contains("prote&ccedil;&atilde;o ao cr&eacute;dito. Caso o pagamento j&aacute; tenha sido feito", terceira)
        Assert.Contains("<b>Cliente Da Carta</b>", carta)
        ' Client 6103's only account fell due 40 days ago.
        Assert.Contains("vencidas em " & Today.AddDays(-40).ToString("dd/MM/yyyy"), carta)
        Dim etiqueta = File.ReadAllText(Path.Combine("temp", "etiqueta.html"), Text.Encoding.Default)
        ' The sender is the issuer: its shop name and Rua A 10. Two spaces separate the city from
        ' its state.
        For Each parte In {"MINHA LOJA", "Rua A 10", "Cliente Da Carta", "Rua C 30", "50200-000", "Recife  PE"}
            Assert.Contains(parte, etiqueta)
        Next
        ' Nothing opens HTML files here, so Process.Start's refusal is the only message.
        Assert.Equal({"Access denied", "Access denied"}, mensagens)
    End Sub

End Class
