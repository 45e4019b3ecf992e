Imports System.Reflection

''' <summary>
''' The stock jobs of the main window (pieces, adjustments, counts, piece lookups, cost survey,
''' defective goods, NCM table) and a sample of its reports, as the logged-in administrator.
''' </summary>
<Collection("banco")>
Public Class EstoqueRelatoriosTests

    ''' <summary>
    ''' As in the other test class, each test gets a fresh instance that logs in as administrator
    ''' first.
    ''' </summary>
    Public Sub New(ByVal banco As BancoDeTeste)
        entrarComoAdministrador()
    End Sub

    ''' <summary>A product of its own brand with one piece; returns the piece code.</summary>
    Private Shared Function peca(ByVal nome As String, ByVal barras As String, ByVal qtde As Integer, ByVal custo As String) As Integer
        Dim grupo = inserir("grupo", "cdescricao", "'Grupo " & nome & "'")
        Dim subgrupo = inserir("subgrupo", "ngrupo, cdescricao", grupo & ", 'Subgrupo " & nome & "'")
        Dim marca = inserir("marca", "cnome", "'Marca " & nome & "'")
        Dim colecao = inserir("colecao", "cnome", "'Colecao " & nome & "'")
        Dim produto = inserir("produto", "cmodelo, nsubgrupo, nmarca, ncolecao", "'Modelo " & nome & "', " & subgrupo & ", " & marca & ", " & colecao)
        Return inserir("peca", "nproduto, ccor, ctamanho, nqtde_atual, npreco_custo, npreco_venda_vista, cidentificacao", produto & ", 'Azul', 'M', " & qtde & ", " & custo & ", 99, '" & barras & "'")
    End Function

    Private Shared Sub configurar(ByVal ean13 As String, ByVal incrementar As String)
        ' A single update sets both settings: row 70 gets the ean13 value and row 58 the
        ' incrementar value. The parameters are then reloaded so the running program sees them.
        BancoDeTeste.consultar("update config set cvalor = case ncodigo when 70 then '" & ean13 & "' else '" & incrementar & "' end where ncodigo in (70, 58)")
        carregarParametrosUsuario()
    End Sub

    <Fact>
    Public Sub PecasIncluidasComEan13EDuplicadaComOCodigoNovo()
        Dim codigo = peca("Das Pecas", "PECAS-0", 0, "10")
        ' The piece is deleted again, so the product exists with no pieces, and the two new pieces
        ' plus the duplicate are the only ones it has.
        BancoDeTeste.consultar("delete from peca where ncodigo = " & codigo)
        Dim barras As New List(Of String), lista As New List(Of String), total As String = ""
        ' The first two FrmCadPeca openings get sizes P and G. The third, "", is the duplicate,
        ' which is saved with whatever the form already holds.
        Dim tamanhos As New Queue(Of String)({"P", "G", ""})
        configurar("Sim", "Sim")
        ' Finally turns the barcode setting back off even when an assert inside the scenario
        ' throws, so later tests do not run with it on.
        Try
            Assert.Empty(clicar(principal.menuAlterarProduto, New Roteiro().Quando("FrmConsultaProduto", Sub(j)
                digitar(j, "Text1", "Modelo Das Pecas")
                apertar(j, "Command4")
                j.Close()
            End Sub).Quando("FrmCadastroDeProdutos", Sub(j)
                apertar(j, "Command1")
                j.Close()
            End Sub).Quando("FrmPecasDoProduto", Sub(j)
                apertar(j, "Command4")
                apertar(j, "Command4")
                ' The setting is switched off while the form is still open, so the duplicate made
                ' by Command7 gets a barcode equal to its own code, as the assert on duplicada
                ' checks.
                configurar("Não", "Sim")
                Dim g = Roteiro.Controle(Of DataGridView)(j, "Grid1")
                g.CurrentCell = g.Rows(0).Cells(1)
                apertar(j, "Command7")
                lista.AddRange(grade(j))
                total = Roteiro.Controle(Of TextBox)(j, "Text3").Text
                j.Close()
            End Sub).Quando("FrmCadPeca", Sub(j)
                Dim tamanho = tamanhos.Dequeue()
                If tamanho <> "" Then digitar(j, "Combo1", "azul", "Combo2", tamanho, "Text9", "2", "Text2", "10,00", "Text13", "25,00")
                ' Each entry is stored as "barcode=code" so the checks below can split the two
                ' values apart.
                barras.Add(Roteiro.Controle(Of TextBox)(j, "Text1").Text & "=" & Roteiro.Controle(Of TextBox)(j, "Text5").Text)
                apertar(j, "CmdOk")
            End Sub)))
        Finally
            configurar("Não", "Sim")
        End Try
        Assert.Equal(3, barras.Count)
        ' Only the two pieces saved while the setting was on must have 13 digits, with the piece
        ' code as the first 12 digits.
        For Each par In barras.Take(2).Select(Function(b) b.Split("="c))
            Assert.Equal(13, par(0).Length)
            Assert.Equal(CLng(par(1)), CLng(par(0).Substring(0, 12)))
            ' This is the EAN-13 check: digits are weighted 1,3,1,3… from the left, and the sum
            ' must be a multiple of 10.
            Assert.Equal(0, Enumerable.Range(0, 13).Sum(Function(i) CInt(par(0).Substring(i, 1)) * If(i Mod 2 = 0, 1, 3)) Mod 10)
        Next
        Dim duplicada = barras(2).Split("="c)
        Assert.Equal(duplicada(1), duplicada(0))
        Assert.Contains(duplicada(0), lista)
        ' The total is 4 because the two new pieces have 2 each and the duplicate has 0, as the
        ' last assert confirms.
        Assert.Equal("4", total)
        Assert.Equal("0", valor("select nqtde_atual::int from peca where ncodigo = " & duplicada(1)))
    End Sub

    <Fact>
    Public Sub AjusteDeEstoqueMoveOEstoqueRecusaSaidaMaiorEEAchado()
        Dim codigo = peca("Do Ajuste", "AJUSTE-1", 5, "10")
        inserir("motivo_ajuste_estoque", "cnome", "'Motivo Do Ajuste'")
        ' Stock starts at 5. The first adjustment of 3 takes it to 8. The second, of 9, is refused
        ' with the single message, so stock stays at 8.
        Dim mensagens = clicar(principal.menuIncluirAjusteEstoque, New Roteiro().Quando("FrmAjusteEstoque", Sub(j)
            digitar(j, "Text10", CStr(codigo))
            Roteiro.Controle(Of ComboBox)(j, "Combo1").SelectedIndex = 1
            digitar(j, "Combo2", "Motivo Do Ajuste", "Text5", "3")
            apertar(j, "Command1")
            digitar(j, "Text10", CStr(codigo), "Combo2", "Motivo Do Ajuste", "Text5", "9")
            apertar(j, "Command1")
            apertar(j, "Command2")
        End Sub))
        Assert.Equal({"A quantidade dessa peça no estoque não é suficiente!"}, mensagens)
        Assert.Equal("8.00", valor("select nqtde_atual::text from peca where ncodigo = " & codigo))
        Dim achados As New List(Of String)
        Assert.Empty(clicar(principal.menuLocalizarAjusteEstoque, New Roteiro().Quando("FrmConsultaAjusteEstoque", Sub(j)
            digitar(j, "Text1", "do ajuste")
            achados.AddRange(grade(j))
            j.Close()
        End Sub)))
        Assert.Contains("AJUSTE-1", achados)
        Assert.Contains("Entrada", achados)
    End Sub

    <Fact>
    Public Sub ConferenciaGravaOQueFoiLidoEAchadaNaPesquisa()
        Dim codigo = peca("Da Conferencia", "CONF-1", 3, "10")
        Dim conferencia = ""
        Dim mensagens = clicar(principal.menuIncluirConferenciaEstoque, New Roteiro().Quando("FrmConferenciaEstoque", Sub(j)
            conferencia = Roteiro.Controle(Of TextBox)(j, "Text4").Text
            ' The barcode is read twice with different case. Both reads count, so 2 units are
            ' registered against the 3 expected.
            ler(j, "Text13", "conf-1")
            ler(j, "Text13", "CONF-1")
            apertar(j, "CmdOk")
        End Sub))
        Assert.Equal({"Conferência gravada! Deseja imprimir as inconsistências no estoque?"}, mensagens)
        Assert.Equal("2.00|3.00", valor("select nqtde_registrada || '|' || nqtde_esperada from peca_conferencia_estoque where npeca = " & codigo))
        Dim linhas As New List(Of String)
        Assert.Empty(clicar(principal.menuPesquisarConfEstoque, New Roteiro().Quando("FrmLocalizaConferenciaEstoque", Sub(j)
            linhas.AddRange(grade(j))
            j.Close()
        End Sub)))
        Assert.Contains(conferencia, linhas)
    End Sub

    <Fact>
    Public Sub PecaLocalizadaConsultadaEComHistoricoPeloCodigoDeBarras()
        Dim codigo = peca("Da Consulta", "CONSULTA-1", 6, "10")
        ' This stock adjustment of 1 gives the history screen a motive to show, and it also raises
        ' the stock from 6 to 7 for the second case.
        inserir("ajuste_estoque", "npeca, ddata, cmotivo, ntipo, nqtde", codigo & ", current_date, 'Motivo Do Historico', 1, 1")
        Dim p = principal
        ' Each tuple holds the menu, the form that reads the barcode, its field, the form that
        ' shows the result, the field read there and the text expected.
        Dim casos = {
            (p.MenuConsultaProdutoPorCodigo, "FrmConsultaProdutoPorCodigo", "Text4", "FrmPecasDoProduto", "Text1", "Modelo Da Consulta"),
            (p.menuConsultaPeca, "FrmConsultaSituacaoProduto", "Text13", "FrmConsultaSituacaoProduto", "Text12", "7,00"),
            (p.menuHistoricoPeca, "FrmHistoricoPeca", "Text13", "FrmHistoricoPeca", "Text1", "Motivo: Motivo Do Historico")}
        For Each caso In casos
            Dim visto As String = ""
            Dim cena = New Roteiro().Quando(caso.Item2, Sub(j)
                ler(j, caso.Item3, "consulta-1")
                ' When the result appears on the same form that read the barcode, it is read there
                ' directly. Otherwise the second handler below reads it.
                If caso.Item4 = caso.Item2 Then visto = Roteiro.Controle(Of TextBox)(j, caso.Item5).Text
                j.Close()
            End Sub)
            ' The product lookup opens FrmPecasDoProduto over FrmCadastroDeProdutos, and both have
            ' to be closed so that clicar can return.
            If caso.Item4 <> caso.Item2 Then cena.Quando(caso.Item4, Sub(j)
                visto = Roteiro.Controle(Of TextBox)(j, caso.Item5).Text
                j.Close()
                Application.OpenForms("FrmCadastroDeProdutos").Close()
            End Sub)
            Assert.Empty(clicar(caso.Item1, cena))
            Assert.Contains(caso.Item6, visto)
        Next
    End Sub

    <Fact>
    Public Sub LevantamentoDeCustoEMercadoriaComDefeitoImpressos()
        Dim codigo = peca("Do Custo", "CUSTO-1", 4, "12.50")
        Dim cliente = inserir("cliente", "cfantasia, ncidade", "'Cliente Do Defeito', 1")
        Dim venda = inserir("venda", "ncliente, ddata", cliente & ", current_date")
        Dim item = inserir("item_da_venda", "nvenda, npeca, nqtde", venda & ", " & codigo & ", 1")
        Dim devolucao = inserir("devolucao_venda", "nvenda, ddata", venda & ", current_date")
        inserir("peca_devolucao_venda", "ndevolucao_venda, nqtde, cmotivo, nitem_da_venda", devolucao & ", 1, 'Costura aberta', " & item)
        Dim total = "", relatorios As New List(Of String), linhas As New List(Of String)
        Dim cena = New Roteiro().Quando("FrmLevantamentoDeCusto", Sub(j)
            ' The barcode is read twice, so the cost is 2 × 12.50 = 25,00. The piece's stock of 4
            ' plays no part in it.
            ler(j, "Text13", "custo-1")
            ler(j, "Text13", "CUSTO-1")
            total = Roteiro.Controle(Of TextBox)(j, "Text2").Text
            apertar(j, "Command1")
            j.Close()
        End Sub).Quando("FrmMercadoriaComDefeito", Sub(j)
            apertar(j, "Command1")
            linhas.AddRange(grade(j))
            apertar(j, "Command3")
            j.Close()
        End Sub).Quando("FrmBrowser", Sub(j)
            relatorios.Add(CType(j, FrmBrowser).html)
            j.Close()
        End Sub)
        ' Both menus run under one scenario, so relatorios holds the cost report first and the
        ' defects report second, the order the index-based asserts depend on.
        Using cena
            principal.menuConsultaCusto.PerformClick()
            principal.menuMercadoriaComDefeito.PerformClick()
        End Using
        Assert.Empty(cena.mensagens)
        Assert.Equal(FormatCurrency(25, 2), total)
        Assert.Contains("Costura aberta", linhas)
        Assert.Contains("Na loja", linhas)
        Assert.Equal(2, relatorios.Count)
        Assert.Contains("25,00", relatorios(0))
        Assert.Contains("Costura aberta", relatorios(1))
    End Sub

    <Fact>
    Public Sub TabelaNcmIbptCarregadaDoArquivoSemAsLinhasDeExcecao()
        ' The same temporary file is rewritten for each load, and the file dialog is pointed at
        ' it.
        Dim arquivo = Path.Combine(Path.GetTempPath(), "ncm_ibpt_teste.csv")
        Dim carregar = Function(linhas As String())
            File.WriteAllLines(arquivo, linhas)
            Return clicar(principal.menuAtualizarTabelaNCMIBPT, New Roteiro().Quando("FrmAtualizarTabelaNCMIBPT", Sub(j)
                apertar(j, "Command1")
                apertar(j, "CmdAtualizar")
                j.Close()
            End Sub).Quando("DialogForm", Sub(j)
                Dim dialogo = jalrovan.My.MyProject.Forms.FrmAtualizarTabelaNCMIBPT.cdOpen
                ' The dialog's file-name box and open button are reached through non-public
                ' FileDialog fields, because the dialog is modal and has no public handle for the
                ' test to use.
                Dim campo = Function(nome As String) CType(GetType(FileDialog).GetField(nome, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialogo), Control)
                campo("fileNameComboBox").Text = arquivo
                CType(campo("openSaveButton"), Button).PerformClick()
            End Sub))
        End Function
        Dim tabela = "select string_agg(cncm || ' ' || naliqnac || ' ' || naliqest || ' ' || naliqmun, '|' order by ncodigo) from tabelancmibpt"
        ' The row with ex "01" must be skipped. Of the four rates, only nacionalfederal, estadual
        ' and municipal are stored, in that order.
        Dim mensagens = carregar({"codigo;ex;tipo;descricao;nacionalfederal;importadosfederal;estadual;municipal",
                                  "61091000;;0;Camisetas de malha;13.45;20.10;18.00;0",
                                  "61091000;01;0;Excecao;99;99;99;99",
                                  "64029990;;0;Calcados;15.20;21.00;17.50;1.25"})
        Assert.Equal({"Atualização realizada com sucesso!"}, mensagens)
        Assert.Equal("61091000 13.45 18.00 0.00|64029990 15.20 17.50 1.25", valor(tabela))
        ' A number that fails to parse on the second row stops the load and leaves the table as it was.
        mensagens = carregar({"codigo;ex;tipo;descricao;nacionalfederal;importadosfederal;estadual;municipal",
                              "62034200;;0;Calcas;31.45;0;0;0",
                              "62046200;;0;Saias;trinta;0;0;0"})
        Assert.DoesNotContain("Atualização realizada com sucesso!", mensagens)
        ' The table is unchanged after the failed load, which means even the well-formed Calcas
        ' row read before the failure was not kept.
        Assert.Equal("61091000 13.45 18.00 0.00|64029990 15.20 17.50 1.25", valor(tabela))
    End Sub

    <Fact>
    Public Sub RelatoriosDeCadaModuloMostramOsDadosEOPeriodoVazioNenhum()
        Dim codigo = peca("Do Relatorio Estoque", "RELEST-1", 7, "10")
        Dim cidade = inserir("cidade", "cnome, cuf", "'Cidade Do Relatorio', 'PR'")
        Dim cliente = inserir("cliente", "cfantasia, ncidade, nsair_relatorio", "'Cliente Da Cidade', " & cidade & ", 1")
        Dim venda = inserir("venda", "ncliente, ncondicao, ddata, ctipo", cliente & ", 1, '2002-04-05', 'V'")
        inserir("item_da_venda", "nvenda, npeca, nqtde, nunitario, ntotal", venda & ", " & codigo & ", 1, 321.09, 321.09")
        inserir("conta_receber", "nvenda, ncliente, dvencimento, nvalor, nvalor_atual, npago, cnumero, cparcela", venda & ", " & cliente & ", '2002-04-20', 77.66, 77.66, 0, 'REL-2', '1/1'")
        Dim p = principal
        ' Each case gives the menu, the text searched in FrmConsulta ("" when none is asked for),
        ' the first day of the month and the text expected in the report or as the only message.
        Dim casos = {
            (p.menuClientesCidade, "Cidade Do Relatorio", #4/1/2002#, "Cliente Da Cidade"),
            (p.RelEstoqueMarcas, "Marca Do Relatorio Estoque", #4/1/2002#, "R$ 60,00"),
            (p.menuRelClienteAtrasoPeriodo, "", #4/1/2002#, "77,66"),
            (p.menuVendasDetalhadas, "", #4/1/2002#, "321,09"),
            (p.menuVendasDetalhadas, "", #4/1/1990#, "Relatório inexistente!")}
        Dim faltas As New List(Of String)
        For Each caso In casos
            Dim html As String = ""
            Dim mensagens = clicar(caso.Item1, New Roteiro().Quando("FrmConsulta", Sub(j)
                digitar(j, "Text1", caso.Item2)
                apertar(j, "Command1")
                apertar(j, "CmdOk")
            End Sub).Quando("FrmSelecionaPeriodo", Sub(j)
                Dim periodo = CType(j, FrmSelecionaPeriodo)
                periodo.DTPicker1.Value = caso.Item3
                ' The period runs from the first day to the last day of that month, e.g. 4/1/2002
                ' to 4/30/2002, which covers the sale on the 5th and the due date on the 20th.
                periodo.DTPicker2.Value = caso.Item3.AddMonths(1).AddDays(-1)
                periodo.CmdOk.PerformClick()
            End Sub).Quando("FrmBrowser", Sub(j)
                html = CType(j, FrmBrowser).html
                j.Close()
            End Sub))
            ' A case passes if the expected text is in the html or is the one message shown.
            ' Failures are collected so that a single run reports every failing menu together.
            If Not html.Contains(caso.Item4) AndAlso Not mensagens.SequenceEqual({caso.Item4}) Then faltas.Add(caso.Item1.Name & ": " & String.Join(" / ", mensagens) & html)
        Next
        Assert.Empty(faltas)
    End Sub

    <Fact>
    Public Sub GraficoComparativoSomaAsVendasDoMesEMostraAImagem()
        Dim cliente = inserir("cliente", "cfantasia", "'Cliente Do Grafico'")
        ' Both sales fall in February 2003, so the chart's first point must be 40.5 + 59.5 = 100.
        inserir("venda", "ncliente, ncondicao, ddata, ctipo, nfaturamento", cliente & ", 1, '2003-02-10', 'V', 40.5")
        inserir("venda", "ncliente, ncondicao, ddata, ctipo, nfaturamento", cliente & ", 1, '2003-02-20', 'V', 59.5")
        ' The image referenced by the report is written under "temp", so the folder must exist
        ' before button2 prints.
        Directory.CreateDirectory("temp")
        Dim total As Double = -1, html As String = ""
        Assert.Empty(clicar(principal.toolStripMenuItem5, New Roteiro().Quando("FrmComparativoGraficoVendasPeriodo", Sub(j)
            Dim grafico = CType(j, FrmComparativoGraficoVendasPeriodo)
            grafico.comboBox1.SelectedIndex = 1
            grafico.comboBox2.Text = "2003"
            grafico.button1.PerformClick()
            grafico.button2.PerformClick()
            total = grafico.chart1.Series(0).Points(0).YValues(0)
            j.Close()
        End Sub).Quando("FrmBrowser", Sub(j)
            html = CType(j, FrmBrowser).html
            j.Close()
        End Sub)))
        Assert.Equal(100.0, total)
        Dim imagem = Text.RegularExpressions.Regex.Match(html, "src=(\S+\.bmp)").Groups(1).Value
        ' The src path is read from the html and its backslashes are turned into slashes before
        ' the check that the image file exists.
        Assert.True(File.Exists(imagem.Replace("\", "/")), html)
    End Sub

    <Fact>
    Public Sub MargensDosRelatoriosGravadasAindaSemAChave()
        ' The key is removed first, so the menu has to create it. False keeps the call from
        ' throwing when the key is already absent.
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\Microsoft\Internet Explorer\PageSetup", False)
        ' The Yes answer goes to the single confirmation message. The values checked afterwards
        ' are the ones written after that answer.
        Dim mensagens = clicar(principal.ajustarMargensDosRelatóriosToolStripMenuItem, New Roteiro With {.respostaMensagem = DialogResult.Yes})
        Assert.Single(mensagens)
        Using chave = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Internet Explorer\PageSetup")
            Assert.Equal("0.39370", chave.GetValue("margin_top"))
            Assert.Equal("", chave.GetValue("header"))
        End Using
    End Sub

End Class
