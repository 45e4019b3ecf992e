''' <summary>
''' The client register with its authorised buyers, children and references, and the client's
''' account (ficha): payments one by one and in a group with the interest of the overdue ones,
''' the receipt, accounts launched by hand, reparcelling and collection notices.
''' </summary>
<Collection("banco")>
Public Class ClientesTests

    ''' <summary>
    ''' Each test starts logged in as the administrator, after the collection fixture has built the
    ''' database.
    ''' </summary>
    Public Sub New(ByVal banco As BancoDeTeste)
        entrarComoAdministrador()
    End Sub

    <Fact>
    Public Sub ClienteCadastradoComAutorizadoCriancaEReferenciaAlteradoEExcluido()
        ' Each of the three toolbar buttons opens one of the sub-forms handled below. Each
        ' sub-form is filled and saved before the client's own OK.
        Dim mensagens = clicar(principal.menuCadastraClientes, New Roteiro().Quando("FrmCadClientes", Sub(j)
            Dim cadastro = CType(j, FrmCadClientes)
            digitar(j, "Text1", "Cliente Do Cadastro", "Text4", "Rua Das Flores")
            cadastro._Toolbar2_Button1.PerformClick()
            cadastro._Toolbar3_Button1.PerformClick()
            cadastro._Toolbar1_Button1.PerformClick()
            apertar(j, "CmdOk")
        End Sub).Quando("FrmCadAutorizado", Sub(j)
            digitar(j, "Text2", "Autorizada Do Cadastro", "Text6", "Filha")
            apertar(j, "CmdOk")
        End Sub).Quando("FrmCadCrianca", Sub(j)
            ' The birth date is typed day first, so 05/06/2015 is stored as 2015-06-05.
            digitar(j, "Text2", "Crianca Do Cadastro", "Text3", "05/06/2015")
            apertar(j, "CmdOk")
        End Sub).Quando("FrmCadReferencia", Sub(j)
            digitar(j, "Text2", "Referencia Do Cadastro", "Text3", "(11) 5555-0202")
            apertar(j, "CmdOk")
        End Sub))
        Assert.Empty(mensagens)
        Dim codigo = valor("select ncodigo from cliente where cfantasia = 'Cliente Do Cadastro' and csituacao_registro = 'D' and ncidade = 1")
        Assert.NotEqual("", codigo)
        ' The query joins the buyer, child and reference by client. One row of each gives a single
        ' string.
        Assert.Equal("Autorizada Do Cadastro|Filha|Crianca Do Cadastro|2015-06-05|Referencia Do Cadastro|(11) 5555-0202",
                     valor("select a.cnome || '|' || a.cparentesco || '|' || d.cnome || '|' || d.dnascimento || '|' || r.cnome || '|' || r.cfone" &
                           " from autorizado a, dependente d, referencia_cliente r where a.ncliente = " & codigo & " and d.ncliente = " & codigo & " and r.ncliente = " & codigo))

        Dim grades As New List(Of String)
        ' Command4 opens the register for the rename, and Command5 deletes the client. Its
        ' confirmation must be the only message.
        mensagens = clicar(principal.menuAlterarCliente, New Roteiro With {.respostaMensagem = DialogResult.Yes}.Quando("FrmConsultaClientes", Sub(j)
            digitar(j, "Text1", "cliente do cadastro")
            apertar(j, "Command4")
            digitar(j, "Text1", "cliente alterado")
            ' The grid is read after searching for the new name, so it shows that the rename was
            ' saved.
            grades.AddRange(grade(j))
            apertar(j, "Command5")
            j.Close()
        End Sub).Quando("FrmCadClientes", Sub(j)
            ' The saved buyer, child and reference are shown again.
            For Each nome In {"Grid1", "Grid2", "Grid3"}
                ' Column 1 of each grid holds the name.
                grades.AddRange(Roteiro.Controle(Of DataGridView)(j, nome).Rows.Cast(Of DataGridViewRow)().Select(Function(l) Convert.ToString(l.Cells(1).Value)))
            Next
            digitar(j, "Text1", "Cliente Alterado")
            apertar(j, "CmdOk")
        End Sub))
        Assert.Equal({"Confirma a exclusão desse registro?"}, mensagens)
        Assert.Contains("Referencia Do Cadastro", grades)
        Assert.Contains("Autorizada Do Cadastro", grades)
        Assert.Contains("Crianca Do Cadastro", grades)
        Assert.Contains("Cliente Alterado", grades)
        Assert.Equal("0", valor("select count(*) from cliente where ncodigo = " & codigo))
        ' Deleting the client also removes its authorised buyers.
        Assert.Equal("0", valor("select count(*) from autorizado where ncliente = " & codigo))
    End Sub

    <Fact>
    Public Sub CpfExigidoEVazioNaoSalvaOCliente()
        ' The highest code before the attempt; any client saved afterwards would have a higher
        ' one.
        Dim ultimo = valor("select max(ncodigo) from cliente")
        ' The test expects config 72 set to 'Sim' to make the CPF required.
        ' carregarParametrosUsuario reloads the settings, both here and in the Finally, so the
        ' form sees each change.
        BancoDeTeste.consultar("update config set cvalor = 'Sim' where ncodigo = 72")
        carregarParametrosUsuario()
        Dim mensagens As List(Of String)
        Try
            mensagens = clicar(principal.menuCadastraClientes, New Roteiro().Quando("FrmCadClientes", Sub(j)
                digitar(j, "Text1", "Cliente Sem Cpf")
                apertar(j, "CmdOk")
                j.Close()
            End Sub))
        Finally
            BancoDeTeste.consultar("update config set cvalor = 'Não' where ncodigo = 72")
            carregarParametrosUsuario()
        End Try
        Assert.Equal(1, mensagens.Count)
        Assert.StartsWith("Verifique se os campos obrigatórios", mensagens(0))
        Assert.Equal("0", valor("select count(*) from cliente where ncodigo > " & ultimo))
    End Sub

    ''' <summary>Marks the rows of the ficha's bills with these numbers, as a double-click does.</summary>
    Private Shared Sub marcar(ByVal ficha As FrmFichaDoCliente, ByVal ParamArray numeros() As String)
        ' Column 9 holds the bill's number and column 1 its mark. Rows not named are cleared, so
        ' each call replaces the previous selection.
        For Each linha As DataGridViewRow In ficha.Grid1.Rows
            linha.Cells(1).Value = If(numeros.Contains(Convert.ToString(linha.Cells(9).Value)), "Sim", "")
        Next
        ' Recomputes the selected total, as the double-click does after marking.
        ficha.totalizarSelecaoGridContasReceber()
    End Sub

    ''' <summary>Opens the ficha of the client through the main window's menu and its client search.</summary>
    Private Shared Function abrirFicha(ByVal nome As String, ByVal roteiro As Roteiro) As List(Of String)
        ' Command3 opens the client search, which picks the named client. CmdOk then opens the
        ' ficha.
        Return clicar(principal.menuFichaContasPendentes, roteiro.Quando("FrmSelecionaCliente", Sub(j)
            apertar(j, "Command3")
            apertar(j, "CmdOk")
        End Sub).Quando("FrmConsultaClientes", Sub(j)
            digitar(j, "Text1", nome)
            apertar(j, "CmdOk")
        End Sub))
    End Function

    <Fact>
    Public Sub FichaLancaContasEBaixaUmaParcialEDuasVencidasComJuros()
        ' 1% a day of interest on the overdue bills.
        BancoDeTeste.consultar("insert into cliente (ncodigo, cfantasia, ncidade, ncobrar_juros, npercentual_juros) select max(ncodigo) + 1, 'Cliente Da Ficha', 1, 1, 1 from cliente")
        ' Each opening of FrmLancaContasFicha takes the next bill from the queue: A due 10 days
        ' ago, B 5 days ago and C in 30 days, each for 100,00.
        Dim contas = New Queue(Of (String, Integer))({("FICHA-A", -10), ("FICHA-B", -5), ("FICHA-C", 30)})
        Dim recibo As String = "", juros As String = ""
        Dim baixasDaParcial As New List(Of String)
        Dim mensagens = abrirFicha("cliente da ficha", New Roteiro With {.respostaMensagem = DialogResult.Yes}.Quando("FrmFichaDoCliente", Sub(j)
            Dim ficha = CType(j, FrmFichaDoCliente)
            ' Each click opens the launch form once, so the three clicks empty the queue.
            For i = 1 To 3
                ficha.button4.PerformClick()
            Next
            ' At 1% a day on 100, A has 10 and B has 5 of interest, 15 in all. C is not yet due.
            juros = ficha.Text3.Text
            ' With C alone marked, payment takes the single-bill form, which pays 40 as a partial.
            ' A and B together then take the group form.
            marcar(ficha, "FICHA-C")
            ficha.button1.PerformClick()
            marcar(ficha, "FICHA-A", "FICHA-B")
            ficha.button1.PerformClick()
            ' On the payments tab, C's payment row is selected so that button6 shows its receipt.
            ficha.SSTab1.SelectedTab = ficha._SSTab1_TabPage1
            ficha.Grid2.CurrentCell = ficha.Grid2.Rows.Cast(Of DataGridViewRow)().First(Function(l) Convert.ToString(l.Cells(3).Value) = "FICHA-C").Cells(1)
            ficha.button6.PerformClick()
            ficha.SSTab1.SelectedTab = ficha._SSTab1_TabPage0
            ' Back on the bills tab, selecting C lets the menu item list the payments made on it.
            ficha.Grid1.CurrentCell = ficha.Grid1.Rows.Cast(Of DataGridViewRow)().First(Function(l) Convert.ToString(l.Cells(9).Value) = "FICHA-C").Cells(2)
            ficha.visualizarBaixasDaContaSelecionadaToolStripMenuItem.PerformClick()
            j.Close()
        End Sub).Quando("FrmLancaContasFicha", Sub(j)
            Dim conta = contas.Dequeue()
            digitar(j, "Text2", conta.Item1, "Text3", "1/1", "Text4", "100,00")
            CType(j, FrmLancaContasFicha).DTPicker2.Value = Today.AddDays(conta.Item2)
            apertar(j, "CmdOk")
        End Sub).Quando("FrmBaixaContaReceberSimples", Sub(j)
            CType(j, FrmBaixaContaReceberSimples).Option2.Checked = True
            digitar(j, "Text1", "40,00")
            apertar(j, "CmdOk")
        End Sub).Quando("FrmBaixaContaReceberGrupo", Sub(j) apertar(j, "CmdOk")).Quando("FrmMostrarBaixa", Sub(j)
            recibo = String.Join("|", {"Text2", "Text7", "Text8", "Text9"}.Select(Function(n) Roteiro.Controle(Of TextBox)(j, n).Text))
            j.Close()
        End Sub).Quando("FrmMostraBaixaContaRecebida", Sub(j)
            baixasDaParcial.AddRange(grade(j))
            j.Close()
        End Sub))
        Assert.Equal({"Confirma a baixa desta parcela?", "Confirma a baixa das 2 parcelas selecionadas?"}, mensagens)
        Assert.Equal(FormatCurrency(15), juros)
        Assert.Equal("FICHA-C|Parcial|Dinheiro|" & FormatCurrency(40), recibo)
        ' The first four cells are skipped. The next three are the partial payment's value, type
        ' and payment form.
        Assert.Equal({FormatCurrency(40), "Parcial", "Dinheiro"}, baixasDaParcial.Skip(4).Take(3))
        ' Each overdue bill is paid with its interest; the partial payment leaves the rest open.
        Assert.Equal("FICHA-A 1 110.00 0.00 I 110.00 10.00|FICHA-B 1 105.00 0.00 I 105.00 5.00|FICHA-C 0 40.00 60.00 P 40.00 0.00",
                     valor("select string_agg(c.cnumero || ' ' || c.npago || ' ' || c.nvalor_pago || ' ' || c.nvalor_atual || ' ' || b.ctipo_baixa || ' ' || b.nvalor_baixa || ' ' || b.nacrescimo, '|' order by c.cnumero)" &
                           " from conta_receber c join baixa_conta_receber b on b.nconta_receber = c.ncodigo where c.cnumero like 'FICHA-_'"))
    End Sub

    <Fact>
    Public Sub FichaReparcelaENotificaAsContas()
        ' "returning ncodigo" gives the new client's code in a single query.
        Dim cliente = CInt(BancoDeTeste.consultar("insert into cliente (ncodigo, cfantasia, ncidade) select max(ncodigo) + 1, 'Cliente Do Reparcelamento', 1 from cliente returning ncodigo"))
        For Each numero In {"REPARC-A", "REPARC-B"}
            ' Two bills of 45 each, due in 10 days, are what the reparcelling will replace.
            BancoDeTeste.consultar("insert into conta_receber (ncodigo, cparcela, nvalor, dvencimento, nvalor_atual, ncliente, cnumero, demissao)" &
                                   " select coalesce(max(ncodigo), 0) + 1, '1/1', 45, current_date + 10, 45, " & cliente & ", '" & numero & "', current_date from conta_receber")
        Next
        ' No to every question, so the promissory notes are not printed.
        Dim roteiro As New Roteiro With {.respostaMensagem = DialogResult.No}
        Dim notificacoes As New List(Of String), escritas As String = ""
        Dim mensagens = abrirFicha("cliente do reparcelamento", roteiro.Quando("FrmFichaDoCliente", Sub(j)
            Dim ficha = CType(j, FrmFichaDoCliente)
            marcar(ficha, "REPARC-A", "REPARC-B")
            ficha.button2.PerformClick()
            ' The new bills are marked and the notice is asked for twice. Only one set of three
            ' notified bills is stored, and one refusal starting "A parcela nº" comes up.
            marcar(ficha, "NOVO")
            ficha.criarNotificacaoDeCobrancaDasContasSelecionadasToolStripMenuItem.PerformClick()
            ficha.criarNotificacaoDeCobrancaDasContasSelecionadasToolStripMenuItem.PerformClick()
            ficha.visualizarNotificacoesDeCobrancaDesseClienteToolStripMenuItem.PerformClick()
            j.Close()
        End Sub).Quando("FrmReparcelamentoContas", Sub(j)
            Dim reparcelamento = CType(j, FrmReparcelamentoContas)
            digitar(j, "Text1", "NOVO")
            reparcelamento.Option1.Checked = True
            ' With this choice the new bills come out as three instalments, as the asserts check.
            reparcelamento.Combo2.SelectedIndex = 3
            ' An amount too large for its column fails on the second instalment and writes no part
            ' of the renegotiation.
            Dim valorParcela = reparcelamento.Grid1.Rows(1).Cells(2)
            Dim digitado = valorParcela.Value
            ' The figure is formatted with two decimals in the currency format.
            valorParcela.Value = FormatCurrency(100000000000000.0, 2)
            apertar(j, "CmdOk")
            ' The snapshot is taken right after the failed save, while the form is still open: the
            ' count of renegotiations, the largest npago of the old bills and the count of new
            ' bills.
            escritas = valor("select (select count(*) from reparcelamento where ncliente = " & cliente & ") || ' ' || (select max(npago) from conta_receber where cnumero like 'REPARC-_') || ' ' || (select count(*) from conta_receber where cnumero = 'NOVO')")
            ' Puts back the amount the form had worked out, so the second OK saves.
            valorParcela.Value = digitado
            apertar(j, "CmdOk")
        End Sub).Quando("FrmNotificacaoDeCobranca", Sub(j)
            digitar(j, "Text3", "avisado por telefone")
            apertar(j, "Command1")
        End Sub).Quando("FrmNotificacoes", Sub(j)
            notificacoes.AddRange(grade(j))
            j.Close()
        End Sub))
        Assert.Equal("0 0 0", escritas)
        ' The first message carries the database's own error text.
        Assert.Contains("numeric field overflow", mensagens(0))
        Assert.Equal("O processo de reparcelamento foi realizado com sucesso! Deseja imprimir as promissórias?", mensagens(1))
        Assert.StartsWith("A parcela nº", mensagens(2))
        Assert.Equal(3, mensagens.Count)
        ' The two bills close as reparcelled and three new ones share their 90,00.
        Assert.Equal("2 2", valor("select min(npago) || ' ' || max(npago) from conta_receber where cnumero like 'REPARC-_'"))
        Assert.Equal("3 90.00", valor("select count(*) || ' ' || sum(nvalor_atual) from conta_receber where cnumero = 'NOVO' and npago = 0 and ncliente = " & cliente))
        ' The renegotiation is worth 2 × 45 = 90. The two old bills are its 'E' rows and the three
        ' new ones its 'S' rows.
        Assert.Equal("90.00 2 3", valor("select r.nvalor || ' ' || count(*) filter (where ctipo = 'E') || ' ' || count(*) filter (where ctipo = 'S') from reparcelamento r join conta_reparcelamento c on c.nreparcelamento = r.ncodigo where r.ncliente = " & cliente & " group by r.nvalor"))
        Assert.Equal("3", valor("select count(*) from conta_notificada c join notificacao_cobranca n on n.ncodigo = c.nnotificacao_cobranca where n.ncliente = " & cliente))
        Assert.Contains("Avisado Por Telefone", notificacoes)
    End Sub

    <Fact>
    Public Sub AutorizacaoImpressaDoCadastroComOAutorizadoEOCliente()
        ' valor gives the code as text, ready to be joined into the SQL below.
        Dim cliente = valor("insert into cliente (ncodigo, cfantasia, ncidade) select max(ncodigo) + 1, 'Cliente Da Autorizacao', 1 from cliente returning ncodigo")
        BancoDeTeste.consultar("insert into autorizado (ncodigo, ncliente, cnome) select coalesce(max(ncodigo), 0) + 1, " & cliente & ", 'Comprador Da Autorizacao' from autorizado")
        Dim html As String = ""
        Dim mensagens = clicar(principal.menuAlterarCliente, New Roteiro().Quando("FrmConsultaClientes", Sub(j)
            digitar(j, "Text1", "cliente da autorizacao")
            apertar(j, "Command4")
            j.Close()
        End Sub).Quando("FrmCadClientes", Sub(j)
            ' Label37 has no public click. Invoking Control.OnClick by reflection raises its Click
            ' event, which prints the authorisation to FrmBrowser before CmdSair leaves the
            ' register.
            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Roteiro.Controle(Of Label)(j, "Label37"), {EventArgs.Empty})
            apertar(j, "CmdSair")
        End Sub).Quando("FrmBrowser", Sub(j)
            html = CType(j, FrmBrowser).html
            j.Close()
        End Sub))
        Assert.Empty(mensagens)
        Assert.Contains("Comprador Da Autorizacao", html)
        Assert.Contains("Cliente Da Autorizacao", html)
    End Sub

    <Fact>
    Public Sub FichaLancaCreditoEContatoDoCliente()
        Dim cliente = valor("insert into cliente (ncodigo, cfantasia, ncidade) select max(ncodigo) + 1, 'Cliente Do Credito', 1 from cliente returning ncodigo")
        Dim creditos As New List(Of String), contatos As New List(Of String)
        Dim mensagens = abrirFicha("cliente do credito", New Roteiro().Quando("FrmFichaDoCliente", Sub(j)
            Dim ficha = CType(j, FrmFichaDoCliente)
            ' On tab 3, button8 opens the credit form. On tab 4, button13 opens the contact form.
            ' Both grids are read after the two forms have saved.
            ficha.SSTab1.SelectedTab = ficha._SSTab1_TabPage3
            ficha.button8.PerformClick()
            ficha.SSTab1.SelectedTab = ficha._SSTab1_TabPage4
            ficha.button13.PerformClick()
            creditos.AddRange(ficha.Grid4.Rows.Cast(Of DataGridViewRow)().Select(Function(l) Convert.ToString(l.Cells(4).Value) & "|" & Convert.ToString(l.Cells(5).Value)))
            contatos.AddRange(ficha.Grid5.Rows.Cast(Of DataGridViewRow)().Select(Function(l) Convert.ToString(l.Cells(3).Value)))
            j.Close()
        End Sub).Quando("FrmLancamentoCredito", Sub(j)
            digitar(j, "Text4", "Credito Da Ficha", "Text5", "25,00")
            apertar(j, "CmdOk")
        End Sub).Quando("FrmContatoCliente", Sub(j)
            digitar(j, "Text4", "Ligou Para A Loja")
            apertar(j, "CmdOk")
        End Sub))
        Assert.Empty(mensagens)
        Assert.Equal("25,00", valor("select nsaldo_credor from cliente where ncodigo = " & cliente))
        Assert.Contains("Credito Da Ficha|" & FormatCurrency(25), creditos)
        ' Column 3 of the contacts grid holds the text typed in the contact form.
        Assert.Contains("Ligou Para A Loja", contatos)
    End Sub

End Class
