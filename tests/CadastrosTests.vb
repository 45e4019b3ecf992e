''' <summary>
''' The registers, searches, utilities and reports of the main window's first menus, opened through
''' its own menu handlers as the logged-in administrator.
''' </summary>
<Collection("banco")>
Public Class CadastrosTests
    Implements IDisposable

    ''' <summary>
    ''' Asking for the collection fixture makes xUnit build the tests' database once, before the
    ''' first test of the collection runs. xUnit makes a new instance of this class for each test,
    ''' so every test starts logged in as the administrator.
    ''' </summary>
    Public Sub New(ByVal banco As BancoDeTeste)
        entrarComoAdministrador()
    End Sub

    ''' <summary>
    ''' The menus keep these forms between openings. Disposed here, since Mono's finalizer fails on a
    ''' form left with an owner and ends the run.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' In VB's My.Forms, setting a form property to Nothing disposes the form it holds, so the
        ' next test's menu click opens a fresh one.
        With jalrovan.My.MyProject.Forms
            .FrmAgenda = Nothing
            .FrmLimiteCreditoCliente = Nothing
            .FrmCadContaBancaria = Nothing
            .FrmPainelInformacoes = Nothing
        End With
    End Sub

    <Fact>
    Public Sub AberturaMostraUsuarioEServidorEOPainelComAContaVencida()
        ' A client, a sale five days ago and a bill that fell due yesterday, so there is an
        ' overdue bill for the information panel to list.
        Dim cliente = inserir("cliente", "cfantasia, ncidade", "'Cliente Do Painel', 1")
        Dim venda = inserir("venda", "ncliente, ddata", cliente & ", current_date - 5")
        inserir("conta_receber", "nvenda, ncliente, dvencimento, nvalor, nvalor_atual, cnumero, cparcela", venda & ", " & cliente & ", current_date - 1, 50, 50, 'PAINEL', '1/1'")
        ' The test expects the panel at start-up with config 16 set to 'Sim'. The Finally puts
        ' back 'Não' even when the login fails, so later tests open the main window without the
        ' panel.
        BancoDeTeste.consultar("update config set cvalor = 'Sim' where ncodigo = 16")
        Dim status As String = "", painel As New List(Of String)
        Dim roteiro As Roteiro
        Try
            ' Handlers keyed by form name: log in as admin/admin, copy the panel's grid and close
            ' it, then read the status bar of the main window and cancel it so that Main returns.
            roteiro = New Roteiro().Quando("FrmLogin", Sub(j)
                digitar(j, "Text1", "admin", "Text2", "admin")
                apertar(j, "CmdOk")
            End Sub).Quando("FrmPainelInformacoes", Sub(j)
                painel.AddRange(grade(j))
                j.Close()
            End Sub).Quando("FrmPrincipal", Sub(j)
                status = String.Join("|", CType(j, FrmPrincipal).StatusBar1.Items.Cast(Of ToolStripItem)().Select(Function(i) i.Text))
                ' Shown while its Load still waits on the panel, where Close would be lost.
                j.DialogResult = DialogResult.Cancel
            End Sub)
            ' Main runs inside the Using, so the script answers every form of the whole start-up.
            Using roteiro
                ModuloInicial.Main()
            End Using
        Finally
            BancoDeTeste.consultar("update config set cvalor = 'Não' where ncodigo = 16")
        End Try
        ' No message box may have come up during the start-up.
        Assert.Empty(roteiro.mensagens)
        Assert.Contains("Usuário atual: ADMINISTRADOR", status)
        ' The status bar must name the server and the database that BancoDeTeste created.
        Assert.Contains("Banco de dados: " & ModuloDataBase.servidor & " - " & BancoDeTeste.nome, status)
        Assert.Contains("Cliente Do Painel", painel)
    End Sub

    <Fact>
    Public Sub MarcaIncluidaAchadaAlteradaEExcluidaComOsErrosDoUsuario()
        ' The name is typed in lower case, and the query that follows finds it in title case, so
        ' saving capitalises each word.
        Assert.Empty(clicar(principal.menuCadastrarMarcas, New Roteiro().Quando("FrmCadMarca", Sub(j)
            digitar(j, "Text2", "marca do cadastro")
            apertar(j, "CmdOk")
        End Sub)))
        Dim codigo = valor("select ncodigo from marca where cnome = 'Marca Do Cadastro'")
        ' An empty name, then the same name again.
        Dim erros = clicar(principal.menuCadastrarMarcas, New Roteiro().Quando("FrmCadMarca", Sub(j)
            ' The first OK with the name empty gives the required-fields error. The same name in
            ' upper case is then refused as a duplicate of the capitalised one.
            apertar(j, "CmdOk")
            digitar(j, "Text2", "MARCA DO CADASTRO")
            apertar(j, "CmdOk")
            j.Close()
        End Sub))
        Assert.Equal(2, erros.Count)
        Assert.StartsWith("Verifique se os campos obrigatórios", erros(0))
        Assert.StartsWith("Este registro já existe", erros(1))

        ' A product tied to the brand makes the first delete attempt fail as "in use".
        inserir("produto", "cmodelo, nmarca", "'Produto Da Marca', " & codigo)
        Dim achada As New List(Of String)
        ' Every confirmation is answered Yes. Command4 opens FrmCadMarca for the rename, and
        ' Command5 tries the delete.
        Dim mensagens = clicar(principal.menuAlterarMarcas, New Roteiro With {.respostaMensagem = DialogResult.Yes}.Quando("FrmConsultaMarca", Sub(j)
            digitar(j, "Text1", "do cadastro")
            achada.AddRange(grade(j))
            apertar(j, "Command4")
            digitar(j, "Text1", "renomeada")
            ' This first delete is refused while the product still points at the brand.
            apertar(j, "Command5")
            ' Removing the product lets the second Command5 delete the renamed brand.
            BancoDeTeste.consultar("delete from produto where nmarca = " & codigo)
            apertar(j, "Command5")
            j.Close()
        End Sub).Quando("FrmCadMarca", Sub(j)
            digitar(j, "Text2", "marca renomeada")
            apertar(j, "CmdOk")
        End Sub))
        Assert.Contains(codigo, achada)
        Assert.Contains(mensagens, Function(m) m.StartsWith("Este registro já está sendo usado"))
        ' A count of zero proves both steps: the old name was changed, and the new name was
        ' deleted.
        Assert.Equal("0", valor("select count(*) from marca where cnome in ('Marca Do Cadastro', 'Marca Renomeada')"))
    End Sub

    <Fact>
    Public Sub CadaCadastroIncluiPeloMenuEASuaConsultaOAcha()
        ' These rows give the register forms' combos at least one entry each, so that selecting
        ' index 0 can always fill them.
        Dim grupo = inserir("grupo", "cdescricao", "'Grupo Da Lista'")
        inserir("subgrupo", "ngrupo, cdescricao", grupo & ", 'Subgrupo Da Lista'")
        inserir("marca", "cnome", "'Marca Da Lista'")
        inserir("colecao", "cnome", "'Colecao Da Lista'")
        inserir("unidade", "cdescricao", "'Unidade Da Lista'")
        inserir("banco", "cnome", "'Banco Da Lista'")
        Dim p = principal
        ' Each tuple holds the insert menu, its form, the field and value pairs to type, the text
        ' to search for, the search menu and the search form.
        Dim casos = {
            (p.menuCadastrarProdutos, "FrmCadastroDeProdutos", {"Text2", "Produto Da Lista"}, "Produto Da Lista", p.menuAlterarProduto, "FrmConsultaProduto"),
            (p.menuCadastrarFornecedores, "FrmCadFornecedores", {"Text2", "Fornecedor Da Lista"}, "Fornecedor Da Lista", p.menuAlterarFornecedores, "FrmConsultaFornecedores"),
            (p.menuCadastrarGrupo, "FrmCadGrupo", {"Text2", "Outro Grupo Da Lista"}, "Outro Grupo Da Lista", p.menuAlterarGrupo, "FrmConsultaGrupo"),
            (p.menuCadastrarSubGrupos, "FrmCadSubGrupo", {"Text2", "Outro Subgrupo Da Lista"}, "Outro Subgrupo Da Lista", p.menuAlterarSubGrupos, "FrmConsultaSubGrupo"),
            (p.MenuCadastrarCidades, "FrmCadCidades", {"Text2", "Cidade Da Lista", "Text3", "SP"}, "Cidade Da Lista", p.menuAlterarCidade, "FrmConsultaCidades"),
            (p.MenuCadastrarCondicaoPagto, "FrmCadCondicaoPagto", {"Text2", "Entrada\45\75"}, "Entrada\45\75", p.MenuAlterarCondicaoPago, "FrmConsultaCondicaoPagto"),
            (p.MenuCadastarFormasPagto, "FrmCadFormaPagto", {"Text2", "Vale Da Lista"}, "Vale Da Lista", p.MenuAlterarFormaPagto, "FrmConsultaFormaPagto"),
            (p.menuCadastarConta, "FrmCadContaBancaria", {"Text3", "4321-LISTA"}, "4321-LISTA", p.menuAlterarConta, "FrmConsultaContaBancaria")}
        Dim faltas As New List(Of String)
        For Each caso In casos
            Dim achou As Boolean = False
            ' FrmPecasDoProduto is closed whenever it follows the saving of a product.
            Dim incluir = New Roteiro().Quando("FrmPecasDoProduto", Sub(j) j.Close()).Quando(caso.Item2, Sub(j)
                digitar(j, caso.Item3)
                ' Find with True also searches nested containers. Any combo still unselected gets
                ' its first item, so required choices are filled.
                For Each combo In {"Combo1", "Combo2", "Combo3", "Combo4"}.SelectMany(Function(n) j.Controls.Find(n, True)).Cast(Of ComboBox)()
                    If combo.SelectedIndex = -1 Then combo.SelectedIndex = 0
                Next
                apertar(j, "CmdOk")
            End Sub)
            Dim achar = New Roteiro().Quando(caso.Item6, Sub(j)
                digitar(j, "Text1", caso.Item4)
                ' achou is set only inside this handler, so it stays False if the search form
                ' never opens.
                achou = grade(j).Contains(caso.Item4)
                j.Close()
            End Sub)
            ' Both clicks run before Concat, in order: the insert first, then the search.
            Dim mensagens = clicar(caso.Item1, incluir).Concat(clicar(caso.Item5, achar)).ToList()
            ' Failures are gathered instead of asserted one by one, so a single run reports every
            ' register that fails.
            If Not achou OrElse mensagens.Any() Then faltas.Add(caso.Item2 & ": " & String.Join(" / ", mensagens))
        Next
        Assert.Empty(faltas)
    End Sub

    <Fact>
    Public Sub FuncionarioClassificacaoEBancoIncluidosTiposDeLancamentoEClienteAchados()
        ' FrmSolicitaSenha comes before the employee form and is answered with senhaManutencao.
        ' Text4 and Text5 hold the password and its confirmation.
        Dim mensagens = clicar(principal.menuCadastrarFuncionário, New Roteiro().Quando("FrmSolicitaSenha", senhaManutencao).Quando("FrmCadFuncionario", Sub(j)
            digitar(j, "Text2", "vendedora nova", "Text3", "vnova", "Text4", "s1", "Text5", "s1")
            apertar(j, "CmdOk")
        End Sub)).Concat(clicar(principal.menuCadastrarClassificacao, New Roteiro().Quando("FrmCadClassificacao", Sub(j)
            digitar(j, "Text2", "aluguel do cadastro")
            apertar(j, "CmdOk")
        End Sub))).Concat(clicar(principal.menuCadastrarBanco, New Roteiro().Quando("FrmCadBanco", Sub(j)
            digitar(j, "Text2", "banco do cadastro")
            apertar(j, "CmdOk")
        End Sub))).ToList()
        Assert.Empty(mensagens)
        ' Stored as the login checks it: the MD5 of the password.
        Assert.Equal("1", valor("select count(*) from funcionario where cnome = 'Vendedora Nova' and clogin = 'vnova' and csenha = md5('s1')"))
        ' Like the brand, the classification and the bank are stored with each word capitalised.
        Assert.Equal("1", valor("select count(*) from classificacao where cnome = 'Aluguel Do Cadastro'"))
        Assert.Equal("1", valor("select count(*) from banco where cnome = 'Banco Do Cadastro'"))

        ' The launch type is inserted directly. Only its search goes through the menu.
        inserir("tipo_lancamento", "cdescricao, ctipo", "'Tarifa Do Cadastro', 'D'")
        Dim tipos As New List(Of String)
        clicar(principal.MenuAlterarTipoLancamento, New Roteiro().Quando("FrmConsultaTipoLancamento", Sub(j)
            digitar(j, "Text1", "tarifa do cadastro")
            tipos.AddRange(grade(j))
            j.Close()
        End Sub))
        Assert.Contains("Tarifa Do Cadastro", tipos)

        Dim cliente = inserir("cliente", "cfantasia, ncidade", "'Cliente Da Consulta', 1")
        Dim aberto As String = Nothing
        ' Command4 opens FrmCadClientes, whose handler records the code it was given and closes.
        ' Command5 then deletes the client, with Yes to the confirmation.
        clicar(principal.menuAlterarCliente, New Roteiro With {.respostaMensagem = DialogResult.Yes}.Quando("FrmConsultaClientes", Sub(j)
            digitar(j, "Text1", "cliente da consulta")
            apertar(j, "Command4")
            apertar(j, "Command5")
            j.Close()
        End Sub).Quando("FrmCadClientes", Sub(j)
            aberto = CType(j, FrmCadClientes).codigo_cliente
            j.Close()
        End Sub))
        Assert.Equal(CStr(cliente), aberto)
        Assert.Equal("0", valor("select count(*) from cliente where ncodigo = " & cliente))
    End Sub

    <Fact>
    Public Sub LimiteDeCreditoDoClienteEBloqueioDosAtrasados()
        Dim cliente = inserir("cliente", "cfantasia, ncidade", "'Cliente Do Limite', 1")
        ' Code 999999 is not found, which gives the only message. Command1 then opens the client
        ' search to pick the client, and 250,00 is typed with a comma as the decimal separator.
        Dim mensagens = clicar(principal.menuAlterarLimiteCredito, New Roteiro().Quando("FrmLimiteCreditoCliente", Sub(j)
            digitar(j, "Text4", "999999")
            CType(j, FrmLimiteCreditoCliente).localizarCliente()
            apertar(j, "Command1")
            digitar(j, "Text3", "250,00")
            apertar(j, "CmdOk")
        End Sub).Quando("FrmConsultaClientes", Sub(j)
            digitar(j, "Text1", "cliente do limite")
            apertar(j, "CmdOk")
        End Sub))
        Assert.Equal({"Registro não localizado!"}, mensagens)
        Assert.Equal(250D, CDec(BancoDeTeste.consultar("select nlimite from cliente where ncodigo = " & cliente)))

        ' Overdue long enough to fall past a cut-off no other test's bills reach.
        Dim venda = inserir("venda", "ncliente, ddata", cliente & ", current_date - 4000")
        ' The bill falls due 4000 days ago, past the 3650-day limit that the block typed below
        ' uses.
        inserir("conta_receber", "nvenda, ncliente, dvencimento, nvalor, nvalor_atual", venda & ", " & cliente & ", current_date - 4000, 30, 30")
        mensagens = clicar(principal.menuBloquearClientes, New Roteiro().Quando("FrmBloqueioCliente", Sub(j)
            ' Option2 makes the block use the number of days typed in Text1.
            CType(j, FrmBloqueioCliente).Option2.Checked = True
            digitar(j, "Text1", "3650")
            apertar(j, "CmdOk")
            j.Close()
        End Sub))
        Assert.Contains(mensagens, Function(m) m.StartsWith("O Bloqueio foi realizado com sucesso!"))
        Assert.Equal("2", valor("select nsituacao from cliente where ncodigo = " & cliente))
    End Sub

    <Fact>
    Public Sub SenhaAdministrativaAgendaEAnotacoes()
        Dim mensagens As List(Of String)
        Try
            ' The wrong current password is refused first. Text1 is then retyped as MANUTENCAO
            ' while Text2 and Text3 keep "nova", and it is accepted against the value that the
            ' Finally puts back in lower case.
            mensagens = clicar(principal.menuAlterarSenha, New Roteiro().Quando("FrmAlterarSenhaMaster", Sub(j)
                digitar(j, "Text1", "errada", "Text2", "nova", "Text3", "nova")
                apertar(j, "CmdOk")
                digitar(j, "Text1", "MANUTENCAO")
                apertar(j, "CmdOk")
            End Sub))
            Assert.Equal({"Senha atual inválida!", "Senha alterada com sucesso!"}, mensagens)
            Assert.Equal("nova", valor("select cvalor from config where ncodigo = 24"))
        Finally
            ' Restores config 24, so later tests meet the same password whatever the asserts
            ' found.
            BancoDeTeste.consultar("update config set cvalor = 'manutencao' where ncodigo = 24")
        End Try

        Dim agenda As New List(Of String)
        ' The contact is saved and then searched by part of its phone number. Command3 deletes it,
        ' with Yes to the question, which the count of zero afterwards confirms.
        clicar(principal.menuAgenda, New Roteiro With {.respostaMensagem = DialogResult.Yes}.Quando("FrmAgenda", Sub(j)
            digitar(j, "Text2", "contato da agenda", "Text3", "(11) 5555-0101")
            apertar(j, "CmdOk")
            digitar(j, "Text1", "5555-0101")
            agenda.AddRange(grade(j))
            apertar(j, "Command3")
            j.Close()
        End Sub))
        Assert.Contains("Contato Da Agenda", agenda)
        Assert.Equal("0", valor("select count(*) from agenda where ctelefone = '(11) 5555-0101'"))

        Dim editor As Boolean = False
        ' A wrong password gives "Senha inválida!", and the editor's handler never runs.
        mensagens = clicar(principal.menuAnotacoes, New Roteiro().Quando("FrmSolicitaSenha", Sub(j)
            digitar(j, "Text1", "errada")
            apertar(j, "CmdOk")
        End Sub).Quando("FrmEditorTexto", Sub(j) editor = True))
        Assert.Equal({"Senha inválida!"}, mensagens)
        Assert.False(editor)
        clicar(principal.menuAnotacoes, New Roteiro().Quando("FrmSolicitaSenha", senhaManutencao).Quando("FrmEditorTexto", Sub(j)
            digitar(j, "Text1", "ligar para o fornecedor")
            apertar(j, "CmdOk")
        End Sub))
        ' The saved note lands in anotacoes.txt in the program's folder.
        Assert.Equal("ligar para o fornecedor", File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "anotacoes.txt")))
    End Sub

    <Fact>
    Public Sub RelatoriosMostramOsDadosDoPeriodo()
        ' One chain of data, all dated in March 2001, the period that the FrmSelecionaPeriodo
        ' handler picks, so each report has rows to show.
        Dim grupo = inserir("grupo", "cdescricao", "'Grupo Do Relatorio'")
        Dim subgrupo = inserir("subgrupo", "ngrupo, cdescricao", grupo & ", 'Subgrupo Do Relatorio'")
        Dim marca = inserir("marca", "cnome", "'Marca Do Relatorio'")
        Dim colecao = inserir("colecao", "cnome", "'Colecao Do Relatorio'")
        Dim produto = inserir("produto", "cmodelo, nsubgrupo, nmarca, ncolecao", "'Modelo Do Relatorio', " & subgrupo & ", " & marca & ", " & colecao)
        Dim peca = inserir("peca", "nproduto, nqtde_atual, npreco_custo", produto & ", 3, 40")
        Dim cliente = inserir("cliente", "cfantasia, ncidade", "'Cliente Do Relatorio', 1")
        Dim venda = inserir("venda", "ncliente, ddata, ctipo", cliente & ", '2001-03-05', 'V'")
        inserir("item_da_venda", "nvenda, npeca, nqtde, nbase_comissao", venda & ", " & peca & ", 2, 150")
        Dim compra = inserir("compra", "ddata", "'2001-03-01'")
        ' A purchase of 5 units totalling 200 is what the collection report must show as 200,00.
        inserir("item_da_compra", "ncompra, npeca, nqtde, ntotal", compra & ", " & peca & ", 5, 200")
        Dim forma = inserir("forma_pagto", "cdescricao", "'Pix Do Relatorio'")
        ' A bill of 80, paid on 6 March with the new payment form, for the report by payment form.
        Dim conta = inserir("conta_receber", "nvenda, ncliente, dvencimento, nvalor, npago", venda & ", " & cliente & ", '2001-03-05', 80, 1")
        inserir("baixa_conta_receber", "nconta_receber, nvalor_baixa, nforma_pagto, ddata_baixa, cnumero_docto", conta & ", 80, " & forma & ", '2001-03-06', 'DOC-REL'")
        ' A closing balance of 678.90, which the cash-closing report shows as 678,90.
        inserir("saldo", "ninicial, nfinal, ddata, nfuncionario", "123.45, 678.90, '2001-03-05', 1")

        ' Each tuple holds the menu, the text for FrmConsulta's filter (empty means nothing typed)
        ' and the text the report's HTML must contain.
        Dim relatorios = {
            (principal.contasReceberFormaPagamento, "Pix Do Relatorio", "80,00"),
            (principal.DemonstrativoFechamentoCaixa, "", "678,90"),
            (principal.DemostrativoGraficoVendasGrupos, "", "Grupo Do Relatorio"),
            (principal.relColecaoPeriodo, "Colecao Do Relatorio", "200,00"),
            (principal.MenuAnaliseVendaMarca, "Marca Do Relatorio", "Subgrupo Do Relatorio")}
        Dim faltas As New List(Of String)
        For Each relatorio In relatorios
            Dim html As String = ""
            ' Each report opens only some of these forms, and the handlers of forms that never
            ' appear simply don't run.
            Dim mensagens = clicar(relatorio.Item1, New Roteiro().Quando("FrmConsulta", Sub(j)
                Dim consulta = CType(j, FrmConsulta)
                consulta.Text1.Text = relatorio.Item2
                consulta.Command1.PerformClick()
                consulta.CmdOk.PerformClick()
            End Sub).Quando("FrmSelecionaPeriodo", Sub(j)
                Dim periodo = CType(j, FrmSelecionaPeriodo)
                periodo.DTPicker1.Value = #3/1/2001#
                periodo.DTPicker2.Value = #3/31/2001#
                periodo.CmdOk.PerformClick()
            End Sub).Quando("FrmBrowser", Sub(j)
                html = CType(j, FrmBrowser).html
                j.Close()
            End Sub))
            ' A failure records the messages and the whole HTML to help find what the report
            ' lacked.
            If mensagens.Any() OrElse Not html.Contains(relatorio.Item3) Then faltas.Add(relatorio.Item1.Name & ": " & String.Join(" / ", mensagens) & html)
        Next
        Assert.Empty(faltas)
    End Sub

End Class
