Imports System.Reflection

''' <summary>Conditional-sale searches and report, permissions, change of user and reminders, through the main window.</summary>
<Collection("banco")>
Public Class CondicionaisAcessoTests

    ''' <summary>
    ''' Every test starts logged in as the administrator; the permission and login tests log in as
    ''' administrator again before finishing.
    ''' </summary>
    Public Sub New(ByVal banco As BancoDeTeste)
        entrarComoAdministrador()
    End Sub

    ''' <summary>An employee whose password is "segredo".</summary>
    Private Shared Function funcionario(ByVal nome As String, ByVal login As String) As Integer
        ' Name and login go between single quotes in the SQL. The password is stored as the
        ' database's md5 of "segredo", which the login test types.
        Return inserir("funcionario", "cnome, clogin, csenha", "'" & nome & "', '" & login & "', md5('segredo')")
    End Function

    ''' <summary>Pieces of one new product, by barcode.</summary>
    Private Shared Function pecas(ByVal nome As String, ByVal ParamArray codigos() As String) As Integer()
        ' Builds a group, then a subgroup and a brand, then one product under them. The product's
        ' code ties all the pieces created below together.
        Dim subgrupo = inserir("subgrupo", "ngrupo, cdescricao", inserir("grupo", "cdescricao", "'Grupo " & nome & "'") & ", 'Subgrupo " & nome & "'")
        Dim produto = inserir("produto", "cmodelo, nsubgrupo, nmarca", "'Modelo " & nome & "', " & subgrupo & ", " & inserir("marca", "cnome", "'Marca " & nome & "'"))
        ' Each barcode becomes a piece of that product with a stock of 1. The codes are returned
        ' in the order the barcodes were given.
        Return codigos.Select(Function(c) inserir("peca", "nproduto, nqtde_atual, cidentificacao", produto & ", 1, '" & c & "'")).ToArray()
    End Function

    ''' <summary>A conditional of May 2003; items {piece, total, ndevolvido}, returned on 20/05.</summary>
    Private Shared Function prova(ByVal cliente As Integer, ByVal vendedor As Integer, ByVal finalizada As Integer, ByVal ParamArray itens()() As Integer) As Integer
        ' Dated 10/05/2003 and due 17/05/2003, with payment condition 1. finalizada is 0 for an
        ' open conditional and 1 for a finished one.
        Dim codigo = inserir("prova", "ncliente, nautorizado, ddata, dvencimento, nfuncionario, ncondicao_pagto, nfinalizada", cliente & ", 0, '2003-05-10', '2003-05-17', " & vendedor & ", 1, " & finalizada)
        For Each i In itens
            ' Quantity is 1, so the unit price equals the total. The return date is set only when
            ' ndevolvido is 1; for example {p(2), 50, 2} gets null.
            inserir("item_da_prova", "nprova, npeca, nqtde, nunitario, ntotal, ndevolvido, ddata_devolucao", codigo & ", " & i(0) & ", 1, " & i(1) & ", " & i(1) & ", " & i(2) & ", " & If(i(2) = 1, "'2003-05-20'", "null"))
        Next
        Return codigo
    End Function

    ''' <summary>Columns of the rows whose column 1 is the text.</summary>
    Private Shared Function linhas(ByVal janela As Form, ByVal grid As String, ByVal texto As String, ByVal ParamArray colunas() As Integer) As List(Of String)
        ' Only rows whose column 1 equals the text exactly are kept. The chosen columns are joined
        ' with "|", so columns 0 and 3 give values like "12|Aguardando".
        Return Roteiro.Controle(Of DataGridView)(janela, grid).Rows.Cast(Of DataGridViewRow)().Where(Function(l) Convert.ToString(l.Cells(1).Value) = texto).Select(Function(l) String.Join("|", colunas.Select(Function(c) Convert.ToString(l.Cells(c).Value)))).ToList()
    End Function

    <Fact>
    Public Sub CondicionaisDoVendedorNoRelatorioNasInconsistentesENoHistoricoDaPeca()
        Dim vendedor = funcionario("Vendedor Da Condicional", "vend.cond")
        Const nome = "Cliente Da Condicional Acesso"
        Dim cliente = inserir("cliente", "cfantasia, ncidade", "'" & nome & "', 1")
        Dim p = pecas("Condicional Acesso", "COND-A", "COND-B", "COND-C")
        ' Two open conditionals total 10 + 20 + 10 = 40. The two finished ones total 30 + 50 = 80,
        ' and all four together 120.
        Dim abertaUm = prova(cliente, vendedor, 0, {p(0), 10, 0}, {p(1), 20, 0}), abertaDois = prova(cliente, vendedor, 0, {p(0), 10, 0})
        Dim inconsistente = prova(cliente, vendedor, 1, {p(0), 10, 1}, {p(1), 20, 0})
        prova(cliente, vendedor, 1, {p(2), 50, 2})
        Dim htmls As New List(Of String), inconsistentes As New List(Of String), historico As New List(Of String)

        ' The message lists of the three menus are concatenated, so a single Assert.Empty covers
        ' them all.
        Dim mensagens = clicar(principal.menuCondicionalFuncionario, New Roteiro().Quando("FrmConsulta", Sub(j)
            digitar(j, "Text1", "vendedor da condicional")
            apertar(j, "Command1")
            apertar(j, "CmdOk")
        End Sub).Quando("FrmSelecionaSituacaoCondicional", Sub(j)
            Dim tela = CType(j, FrmSelecionaSituacaoCondicional)
            tela.DTPicker1.Value = #5/1/2003#
            tela.DTPicker2.Value = #5/31/2003#
            ' Each option is checked and then reported, so htmls holds open, finished and all, in
            ' that order, matching the cases below.
            For Each opcao In {tela.Option3, tela.Option2, tela.Option1}
                opcao.Checked = True
                tela.Command2.PerformClick()
            Next
            tela.Command1.PerformClick()
        End Sub).Quando("FrmBrowser", Sub(j)
            htmls.Add(CType(j, FrmBrowser).html)
            j.Close()
        End Sub)).Concat(clicar(principal.toolStripMenuItem1, New Roteiro().Quando("FrmCondicionaisInconsistentes", Sub(j)
            inconsistentes.AddRange(linhas(j, "Grid1", nome, 0))
            j.Close()
        End Sub))).Concat(clicar(principal.menuConsultaHistorioCondPeca, New Roteiro().Quando("FrmHistoricoCondicionalPeca", Sub(j)
            ' The barcode is read in lower case. Piece A lies in both open conditionals and in the
            ' inconsistent one, which gives the three history lines.
            ler(j, "Text13", "cond-a")
            historico.AddRange(linhas(j, "Grid1", nome, 0, 3))
            apertar(j, "CmdSair")
        End Sub))).ToList()

        Assert.Empty(mensagens)
        ' Open only, finished only, all: the totals of their items.
        For Each caso In {(0, 40), (1, 80), (2, 120)}
            Assert.Contains("Funcionário: Vendedor Da Condicional", htmls(caso.Item1))
            Assert.Contains("<b>" & FormatCurrency(caso.Item2, 2) & "</b>", htmls(caso.Item1))
        Next
        ' "Vendido" and the return date 20/05/2003 appear only in the report of finished
        ' conditionals.
        Assert.DoesNotContain("Vendido", htmls(0))
        Assert.Contains("Vendido", htmls(1))
        Assert.Contains("20/05/2003", htmls(1))
        ' Only the finished conditional with a piece still out is inconsistent.
        Assert.Equal({inconsistente.ToString()}, inconsistentes)
        ' The lines are sorted by their leading number, the conditional code. Open ones show
        ' Aguardando, while the finished one shows its return date.
        Assert.Equal({abertaUm & "|Aguardando", abertaDois & "|Aguardando", inconsistente & "|20/05/2003"}, historico.OrderBy(Function(l) Val(l)))
    End Sub

    <Fact>
    Public Sub LocalizarCondicionalPorPecaAbreADevolucaoOuDeixaEscolherEntreAsAbertas()
        Const nome = "Cliente Do Localizar Acesso"
        Dim cliente = inserir("cliente", "cfantasia, ncidade", "'" & nome & "', 1")
        Dim p = pecas("Localizar Acesso", "LOC-UM", "LOC-DOIS", "LOC-NADA")
        ' LOC-UM lies only in the first conditional, LOC-DOIS in both open ones, and LOC-NADA only
        ' in a finished one.
        Dim primeira = prova(cliente, 1, 0, {p(0), 10, 0}, {p(1), 10, 0}), segunda = prova(cliente, 1, 0, {p(1), 10, 0})
        prova(cliente, 1, 1, {p(2), 10, 1})
        Dim abertas As New List(Of String), escolha As New List(Of String)

        Dim mensagens = clicar(principal.menuLocalizaConsignacaoPeca, New Roteiro().Quando("FrmLocalizarProvaProduto", Sub(j)
            For Each codigo In {"loc-um", "loc-dois", "loc-nada"}
                ler(j, "Text13", codigo)
                ' After each scan, an open return window is looked for among the application's
                ' open forms. It is closed before the next scan so that scan starts without one.
                Dim devolucao = Application.OpenForms.OfType(Of FrmDevolucaoConsignacao)().FirstOrDefault()
                abertas.Add(If(devolucao Is Nothing, "", devolucao.Text14.Text & "|" & devolucao.Text8.Text))
                If devolucao IsNot Nothing Then devolucao.Close()
            Next
            ' Before this, LOC-UM opened the first conditional's return, LOC-DOIS the second's,
            ' and LOC-NADA none, which brought the single message asserted below.
            apertar(j, "Command1")
        End Sub).Quando("FrmConsultaClientePorPeca", Sub(j)
            escolha.AddRange(linhas(j, "Grid1", nome, 0, 4))
            Dim g = Roteiro.Controle(Of DataGridView)(j, "Grid1")
            ' Both open conditionals are listed as "Com o cliente". The second row is selected
            ' before Command4.
            g.CurrentCell = g.Rows(1).Cells(0)
            apertar(j, "Command4")
        End Sub))

        Assert.Equal({"Não foi localizada nehuma condicional aberta com essa peça!"}, mensagens)
        Assert.Equal({primeira & "|Com o cliente", segunda & "|Com o cliente"}, escolha)
        Assert.Equal({primeira & "|" & nome, segunda & "|" & nome, ""}, abertas)
    End Sub

    <Fact>
    Public Sub PermissaoTiradaRecusaOMenuAoUsuarioEDevolvidaOAbre()
        Dim vendedor = funcionario("Vendedor Da Permissao", "vend.perm")
        Const recurso = "Histórico de condicional da peça"
        ' The right is granted straight in the table, so the screen then has that row to delete.
        BancoDeTeste.consultar("insert into permissao select " & vendedor & ", ncodigo from processo where cnome = '" & recurso & "'")
        ' Every message gets Yes, the password window is answered with the maintenance password,
        ' and the user is selected. The given action then runs, and the consulting step picks the
        ' resource when the screen asks for one.
        Dim configurar = Function(acao As Action(Of FrmConfigurarPermissao)) New Roteiro With {.respostaMensagem = DialogResult.Yes}.Quando("FrmSolicitaSenha", senhaManutencao).Quando("FrmConfigurarPermissao", Sub(j)
            Dim tela = CType(j, FrmConfigurarPermissao)
            tela.List1.SelectedItem = "Vendedor Da Permissao"
            acao(tela)
            tela.CmdSair.PerformClick()
        End Sub).Quando("FrmConsulta", Sub(j)
            digitar(j, "Text1", recurso)
            apertar(j, "Command1")
            apertar(j, "CmdOk")
        End Sub)
        ' Counts how often the history window opens; only the call made after the right is
        ' restored should open it.
        Dim abriu = 0
        Dim usarMenu = Function() clicar(principal.menuConsultaHistorioCondPeca, New Roteiro().Quando("FrmHistoricoCondicionalPeca", Sub(j)
            abriu += 1
            j.Close()
        End Sub))
        ' As that user: only the maintenance password guards the permissions screen.
        ModuloValidacoes.user = New ModuloValidacoes.usuario With {.nCodigo = vendedor}
        Try
            ' Selects the row whose column 2 is the resource and deletes it. The only message is
            ' the confirmation, answered Yes.
            Assert.Equal({"Confirma a exclusão desse registro?"}, clicar(principal.menuiCadPermissões, configurar(Sub(tela)
                tela.Grid1.CurrentCell = tela.Grid1.Rows.Cast(Of DataGridViewRow)().First(Function(l) Convert.ToString(l.Cells(2).Value) = recurso).Cells(1)
                tela.button3.PerformClick()
            End Sub)))
            Assert.Equal({"Você não possui permissão para esta opção." & vbNewLine & "Módulo: Consultas" & vbNewLine & "Recurso: " & recurso}, usarMenu())
            ' Command8 adds the right back through the resource search and shows no message, after
            ' which the menu opens.
            Assert.Empty(clicar(principal.menuiCadPermissões, configurar(Sub(tela) tela.Command8.PerformClick())))
            Assert.Empty(usarMenu())
        Finally
            entrarComoAdministrador()
        End Try
        Assert.Equal(1, abriu)
    End Sub

    <Fact>
    Public Sub EntrarComOutroUsuarioEFecharAContaPeloMenuEPelaBarra()
        funcionario("Vendedor Do Login", "vend.login")
        ' Builds a script that types the login and password. When the login fails it presses Sair,
        ' so the window closes and the click returns.
        Dim entrar = Function(login As String, senha As String) New Roteiro().Quando("FrmLogin", Sub(j)
            digitar(j, "Text1", login, "Text2", senha)
            apertar(j, "CmdOk")
            If Not CType(j, FrmLogin).conseguiu_logar Then apertar(j, "CmdSair")
        End Sub)
        Dim estados As New List(Of String)
        Try
            ' A wrong password, given up: the user stays.
            Assert.Equal({"Login ou senha inválidos!"}, clicar(principal.menuLogin, entrar("vend.login", "errada")))
            Assert.Equal(1, ModuloValidacoes.user.nCodigo)
            ' Two pairs are checked: toolbar buttons 11 and 12, and the login and log-off menus.
            ' Each pair logs in with the first item and out with the second.
            For Each caso In {(CType(principal._Toolbar1_Button11, ToolStripItem), CType(principal._Toolbar1_Button12, ToolStripItem)), (principal.menuLogin, principal.menuLogOn)}
                Assert.Empty(clicar(caso.Item1, entrar("vend.login", "segredo")))
                estados.Add(ModuloValidacoes.user.clogin & "|" & principal.StatusBar1.Items(1).Text & "|" & principal.menuConsultas.Enabled)
                Assert.Empty(clicar(caso.Item2, New Roteiro()))
                estados.Add(ModuloValidacoes.user.nCodigo & "|" & principal.StatusBar1.Items(1).Text & "|" & principal.menuConsultas.Enabled)
            Next
        Finally
            ' Logging in again as admin keeps later tests running as the administrator even if an
            ' assert failed.
            clicar(principal.menuLogin, entrar("admin", "admin"))
        End Try
        ' Both pairs must give the same two states. After login, the user's name shows and
        ' Consultas is enabled; after log-off, the code is 0, the name is blank and Consultas is
        ' disabled.
        Assert.Equal(Enumerable.Repeat({"vend.login|Usuário atual: Vendedor Do Login|True", "0|Usuário atual: |False"}, 2).SelectMany(Function(e) e), estados)
    End Sub

    <Fact>
    Public Sub LembretesDaBarraMostramAContaAPagarVencidaENaoAFutura()
        Dim compra = inserir("compra", "nfornecedor", inserir("fornecedor", "cfantasia", "'Fornecedor Do Lembrete'").ToString())
        ' Two instalments of 30 each: one due yesterday and one due in ten days.
        For Each parcela In {"'1/2', current_date - 1", "'2/2', current_date + 10"}
            inserir("conta_pagar_compra", "ncompra, nvalor_parcela, cparcela, dvencimento", compra & ", 30, " & parcela)
        Next
        Dim parcelas As New List(Of String)
        Assert.Empty(clicar(principal._Toolbar1_Button15, New Roteiro().Quando("FrmPainelInformacoes", Sub(j)
            ' Column 4 of the supplier's rows holds the instalment label, and only the overdue
            ' "1/2" is listed.
            parcelas.AddRange(linhas(j, "Grid2", "Fornecedor Do Lembrete", 4))
            apertar(j, "Command1")
        End Sub)))
        Assert.Equal({"1/2"}, parcelas)
    End Sub

End Class
