''' <summary>
''' Shows and edits one sale whose key the caller must put in ncodigo_da_venda before the form
''' loads. Load fills the header from the sale, client and authorised rows, lists the items in Grid1
''' through mostra_dados, and fills the client panel through mostra_dados_cliente. incluirItem
''' inserts or updates an item depending on inclusaoItem, Command4 deletes one, and each change
''' re-runs mostra_dados so the count and total come from the database. When binclusao is False,
''' changes need a permission and are refused once satEmitido is set; when it is True, leaving the
''' form offers to delete the sale.
''' </summary>
Public Class FrmVendas
    ''' <summary>
    ''' Sale key, concatenated into the sale and item queries; mostra_dados_venda reads it as soon
    ''' as the form loads.
    ''' </summary>
    Public ncodigo_da_venda As String
    ''' <summary>
    ''' True makes incluirItem insert a new row; False, set by a grid double-click, makes it update
    ''' codigoItemEdicao. Load and limpaItem set it back to True, and verifica_quantidade checks
    ''' stock only while it is True.
    ''' </summary>
    Public inclusaoItem As Boolean
    Public dataVenda, correcao, limite_cliente As String
    ''' <summary>
    ''' binclusao is set by the caller: True skips the permission and satEmitido checks and makes
    ''' closing offer to delete the sale. Load resets concluiuVenda to False, and Command6 closes
    ''' the form only if it is True once the closing dialog returns.
    ''' </summary>
    Public binclusao, concluiuVenda As Boolean

    Private instrucaoSQL As String
    ''' <summary>
    ''' Set once during Load by analisarEmissaoSAT; while True, incluirItem, Command4 and Command6
    ''' refuse changes to a sale opened with binclusao False.
    ''' </summary>
    Private satEmitido As Boolean
    ''' <summary>
    ''' Item key of the row picked by double-click; incluirItem uses it as the WHERE key of the
    ''' update when inclusaoItem is False.
    ''' </summary>
    Private codigoItemEdicao As String

    ''' <summary>
    ''' Kept as fields so each method's Catch can close whichever reader was open when the error
    ''' occurred; each method sets its own reader to Nothing first, so the Catch never closes one
    ''' left from an earlier call.
    ''' </summary>
    Private readerCliente, readerVenda, readerAutorizado, readerItemVenda, readerProduto, readerFuncionario As System.Data.Common.DbDataReader

    ''' <summary>
    ''' AutoSize is turned off first because a TextBox with AutoSize on keeps a font-based height;
    ''' this lets the four boxes match Combo1's height.
    ''' </summary>
    Private Sub ajustarTamanhoCampos()
        Text2.AutoSize = False
        Text3.AutoSize = False
        Text7.AutoSize = False
        Text13.AutoSize = False

        Text2.Height = Combo1.Height
        Text3.Height = Combo1.Height
        Text7.Height = Combo1.Height
        Text13.Height = Combo1.Height
    End Sub

    ''' <summary>
    ''' Empty-state texts for the client panel; Load runs this before mostra_dados_venda so the
    ''' panel still shows defaults if loading fails.
    ''' </summary>
    Private Sub limpa_painel()
        Label21.Text = "Sem vendas"
        Label22.Text = FormatCurrency(0)
        Label23.Text = FormatCurrency(0)
        Label25.Text = FormatCurrency(0)
        Label7.Text = "Não definida..."
    End Sub

    ''' <summary>
    ''' Needs Text4.Text to already hold the client key, which mostra_dados_venda sets. Four queries
    ''' run in turn, each reader closed before the next opens: all unpaid receivables (Label22),
    ''' unpaid receivables due by dataAtual (Label23), latest sale date (Label21) and credit limit
    ''' (Label25). An error stops the sequence and leaves later labels unchanged.
    ''' </summary>
    Private Sub mostra_dados_cliente()
        readerCliente = Nothing
        Try
            instrucaoSQL = "select sum(nvalor_atual) from conta_receber where npago = 0 and ncliente = " & Text4.Text
            readerCliente = ModuloDataBase.selecionarSQL(instrucaoSQL)
            readerCliente.Read()
            ' The aggregate is read by the column name "Sum"; it is DBNull when the client has no
            ' unpaid rows, shown as zero.
            If Not IsDBNull(readerCliente.Item("Sum")) Then
                Label22.Text = FormatCurrency(readerCliente.Item("Sum"))
            Else
                Label22.Text = FormatCurrency(0)
            End If
            readerCliente.Close()

            instrucaoSQL = "select sum(nvalor_atual) from conta_receber where " & " dvencimento <= '" & CvDataFB(dataAtual) & "'  and npago = 0 and ncliente = " & Text4.Text
            readerCliente = ModuloDataBase.selecionarSQL(instrucaoSQL)
            readerCliente.Read()
            If Not IsDBNull(readerCliente.Item("Sum")) Then
                ' A digit count of -1 uses the regional default, so this formats like the other
                ' calls.
                Label23.Text = FormatCurrency(readerCliente.Item("Sum"), -1)
            Else
                Label23.Text = FormatCurrency(0)
            End If
            readerCliente.Close()

            instrucaoSQL = "select max(ddata) from venda where ncliente = " & Text4.Text
            readerCliente = ModuloDataBase.selecionarSQL(instrucaoSQL)
            readerCliente.Read()
            ' MAX over no sales is DBNull, which shows "Sem vendas" as limpa_painel does.
            If Not IsDBNull(readerCliente.Item("max")) Then
                Label21.Text = formatarData(readerCliente.Item("max").ToString)
            Else
                Label21.Text = "Sem vendas"
            End If
            readerCliente.Close()

            instrucaoSQL = "select nlimite from cliente where ncodigo = " & Text4.Text
            readerCliente = ModuloDataBase.selecionarSQL(instrucaoSQL)
            readerCliente.Read()
            ' Command6 parses Label25 back with CDbl for its credit check, so it must stay a
            ' currency string.
            Label25.Text = FormatCurrency(readerCliente.Item("nlimite"))
            readerCliente.Close()
        Catch ex As Exception
            mostrarErro(ex)
            If Not readerCliente Is Nothing Then
                readerCliente.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' satEmitido is True exactly when ModuloUteisSAT.getRetornoSatVenda returns non-empty text for
    ''' this sale. It runs only in Load, so the flag does not change while the form stays open.
    ''' </summary>
    Private Sub analisarEmissaoSAT()
        Dim cupomFiscal As String = ModuloUteisSAT.getRetornoSatVenda(ncodigo_da_venda)
        If String.IsNullOrEmpty(cupomFiscal) Then
            satEmitido = False
        Else
            satEmitido = True
        End If
    End Sub

    ''' <summary>
    ''' Reads the sale joined to its client and payment condition. If no row matches, the first
    ''' field access throws and the Catch reports it. Text4 must be filled here before
    ''' mostra_dados_cliente runs, and readerVenda is closed before mostra_dados and
    ''' mostra_dados_cliente open their own readers.
    ''' </summary>
    Private Sub mostra_dados_venda()
        readerVenda = Nothing : readerAutorizado = Nothing
        Try
            instrucaoSQL = "select ctipo,cforma_pagto,v.ddata,c.nlimite,v.cnumero,c.ncodigo as codcliente,c.cfantasia as cliente,c.cclassificacao as classificacao ,nautorizado,v.cobs,cd.cdescricao " & "from cliente c,venda v,condicao_pagto cd where c.ncodigo = v.ncliente and cd.ncodigo = v.ncondicao and v.ncodigo = " & ncodigo_da_venda
            readerVenda = ModuloDataBase.selecionarSQL(instrucaoSQL)
            readerVenda.Read()
            Text14.Text = ncodigo_da_venda
            Label8.Text = readerVenda!cnumero.ToString
            limite_cliente = readerVenda.Item("nlimite").ToString
            dataVenda = formatarData(readerVenda!ddata.ToString)
            Text4.Text = readerVenda!codcliente.ToString
            Text8.Text = readerVenda!cliente.ToString
            Text6.Text = readerVenda!cobs.ToString
            TextBox1.Text = readerVenda!classificacao.ToString
            ' ctipo "P" is the same value Command6 writes when Check1 is checked; this line only
            ' ever sets Check1, never clears it.
            If readerVenda!ctipo.ToString = "P" Then
                Check1.Checked = True
            End If
            ' Both DBNull and 0 mean no authorised person, and Text17 and Text16 stay as they
            ' were.
            If Not IsDBNull(readerVenda.Item("nautorizado")) Then
                If CInt(readerVenda.Item("nautorizado")) <> 0 Then
                    instrucaoSQL = "select ncodigo,cnome from autorizado where ncodigo = " & readerVenda.Item("nautorizado").ToString
                    readerAutorizado = ModuloDataBase.selecionarSQL(instrucaoSQL)
                    readerAutorizado.Read()
                    Text17.Text = readerAutorizado.Item("nCodigo").ToString
                    Text16.Text = readerAutorizado.Item("cnome").ToString
                    readerAutorizado.Close()
                End If
            End If
            Label7.Text = readerVenda.Item("cdescricao").ToString & " " & readerVenda.Item("cforma_pagto").ToString
            readerVenda.Close()
            mostra_dados()   'mostra itens
            mostra_dados_cliente()
        Catch ex As Exception
            mostrarErro(ex)
            If Not readerVenda Is Nothing Then
                readerVenda.Close()
            End If
            If Not readerAutorizado Is Nothing Then
                readerAutorizado.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Styles the eight columns that mostra_dados fills: 0 item key, 1 description, 2 quantity, 3
    ''' list price, 4 unit price, 5 total, 6 seller, 7 piece key. Columns 0 and 7 are set to their
    ''' minimum width. The grid is then padded with 15 blank rows.
    ''' </summary>
    Private Sub formata_Grid()
        Grid1.Rows.Clear()

        Grid1.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid1.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(6).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid1.Columns(7).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        Grid1.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid1.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid1.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        Grid1.Columns(0).Width = Grid1.Columns(0).MinimumWidth
        Grid1.Columns(1).Width = 293
        Grid1.Columns(2).Width = 55
        Grid1.Columns(3).Width = 81
        Grid1.Columns(4).Width = 81
        Grid1.Columns(5).Width = 104
        Grid1.Columns(6).Width = 110
        Grid1.Columns(7).Width = Grid1.Columns(7).MinimumWidth
        criarLinhasBranco(Grid1, 15)
    End Sub

    ''' <summary>
    ''' Rebuilds Grid1 for the current sale and recomputes the piece count (Label3) and total
    ''' (Text12). The inner joins list an item only if its piece, product, brand, unit, subgroup and
    ''' employee rows all match. It runs after every insert, update and delete.
    ''' </summary>
    Sub mostra_dados()
        readerItemVenda = Nothing
        Try
            Dim linha As Integer = 0
            ' Saves the current row index before clearing so selectRow can restore it afterwards.
            If Grid1.CurrentRow IsNot Nothing Then
                linha = Grid1.CurrentRow.Index
            End If

            Grid1.Rows.Clear()
            instrucaoSQL = "select ctamanho,peca.cidentificacao,peca.npreco_venda_vista as valorOriginal,funcionario.cnome as funcionario,peca.ncodigo as codpeca,peca.ccor,item_da_venda.ncodigo,subgrupo.cdescricao as descsub, unidade.cabreviacao,produto.cmodelo,marca.cnome," & "cmodelo,item_da_venda.nqtde,item_da_venda.nunitario,item_da_venda.ntotal from  " & "venda,item_da_venda,peca,produto,marca,unidade,subgrupo,funcionario where venda.ncodigo = item_da_venda.nvenda and item_da_venda.npeca =peca.ncodigo and item_da_venda.nfuncionario = funcionario.ncodigo and peca.nproduto = produto.ncodigo and produto.nmarca = marca.ncodigo and produto.nunidade = unidade.ncodigo and produto.nsubgrupo = subgrupo.ncodigo and venda.ncodigo = " & ncodigo_da_venda

            readerItemVenda = ModuloDataBase.selecionarSQL(instrucaoSQL)
            Dim ntotal As Double = 0
            ' Label3 serves as the running count: each row parses it with CDbl, adds nqtde and
            ' writes it back, so quantities 2 and 1 give 3 before the suffix is added.
            Label3.Text = "0"
            While (readerItemVenda.Read())
                Dim dadosLinha(8) As String
                dadosLinha(0) = readerItemVenda!nCodigo.ToString
                ' Builds the description from six fields joined by " \ ".
                dadosLinha(1) = readerItemVenda!cidentificacao.ToString & " \ " & readerItemVenda!descsub.ToString & " \ " & readerItemVenda!cnome.ToString & " \ " & readerItemVenda!cmodelo.ToString & " \ " & readerItemVenda!ccor.ToString & " \ " & readerItemVenda!ctamanho.ToString
                dadosLinha(2) = readerItemVenda!nqtde.ToString
                dadosLinha(3) = FormatCurrency(readerItemVenda!valorOriginal)
                dadosLinha(4) = FormatCurrency(readerItemVenda!nunitario)
                dadosLinha(5) = FormatCurrency(readerItemVenda!ntotal)
                dadosLinha(6) = readerItemVenda!funcionario.ToString
                ' Grid1_DblClick copies this piece key back into Text10 when an item is edited.
                dadosLinha(7) = readerItemVenda!codPeca.ToString
                Label3.Text = CDbl(Label3.Text) + CDbl(readerItemVenda!nqtde)
                ntotal += CDbl(readerItemVenda!ntotal)
                Grid1.Rows.Add(dadosLinha)
            End While
            readerItemVenda.Close()
            Label3.Text = Label3.Text + " peça(s) adicionada(s)"
            Text12.Text = FormatCurrency(ntotal)
            criarLinhasBranco(Grid1, 15)
            ' Command4, Grid1_DblClick and Command6 act only on rows whose first cell text is not
            ' empty.
            selecionarLinhaGrid(Grid1, linha, 1)
        Catch ex As Exception
            mostrarErro(ex)
            If readerItemVenda IsNot Nothing Then
                readerItemVenda.Close()
            End If
        End Try
    End Sub


    ''' <summary>
    ''' Enter in the seller combo submits the item, the same as Command3.
    ''' </summary>
    Private Sub Combo1_KeyPress(eventSender As System.Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Combo1.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        If KeyAscii = 13 Then
            eventArgs.Handled = True
            incluirItem()
        End If
    End Sub

    ''' <summary>
    ''' Opens the client record for Text4 with some of its actions disabled, then disposes it so the
    ''' next call gets a fresh instance.
    ''' </summary>
    Private Sub Command1_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles Command1.Click
        My.Forms.FrmFichaDoCliente.codigo_cliente = Text4.Text
        My.Forms.FrmFichaDoCliente.button7.Visible = False
        My.Forms.FrmFichaDoCliente.Grid3.Enabled = False
        My.Forms.FrmFichaDoCliente.visualizarAOrigemDesteLancamentoToolStripMenuItem.Enabled = False
        My.Forms.FrmFichaDoCliente.ShowDialog()
        My.Forms.FrmFichaDoCliente.Dispose()
    End Sub

    Private Sub Command10_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles Command10.Click
        chamarPesquisaProdutos()
    End Sub

    ''' <summary>
    ''' Shared by Command10 and F12 in Text13. After the dialog closes, any cRetorno other than
    ''' "cancelada" goes into Text10, whose TextChanged loads the piece, and Tab moves focus on.
    ''' </summary>
    Private Sub chamarPesquisaProdutos()
        My.Forms.FrmConsultaProduto.bChamadaDoCadastro = False
        My.Forms.FrmConsultaProduto.ShowDialog()
        My.Forms.FrmConsultaProduto.Dispose()
        If cRetorno <> "cancelada" Then
            Text10.Text = cRetorno
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub CmdSairClick(sender As Object, e As EventArgs) Handles CmdSair.Click
        If chamarFecharTela() Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Returns True when the form may close. For a sale opened with binclusao, Yes deletes the
    ''' venda row and returns True, and No returns False. If the delete throws, the error is shown
    ''' and the function returns its default, False.
    ''' </summary>
    Private Function chamarFecharTela() As Boolean
        Try
            If binclusao Then
                If (MsgBox("Deseja realmente cancelar essa venda?", MsgBoxStyle.YesNo, "Controle de lojas") = MsgBoxResult.Yes) Then
                    instrucaoSQL = "delete from venda where ncodigo =" & ncodigo_da_venda
                    ModuloDataBase.executarSQL(instrucaoSQL)
                    Return True
                Else
                    Return False
                End If
            Else
                Return True
            End If
        Catch ex As Exception
            mostrarErro(ex)
        End Try
    End Function

    Private Sub Command3_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles Command3.Click
        incluirItem()
    End Sub

    ''' <summary>
    ''' Deletes the selected item after exclui() confirms, then reloads the grid and clears the
    ''' entry fields. The permission and satEmitido checks apply only when binclusao is False.
    ''' </summary>
    Private Sub Command4_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles Command4.Click
        Try
            If Not binclusao Then
                If Not possuiPermissao("Movimentação", "Excluir item da venda") Then
                    Return
                End If
                If satEmitido Then
                    MsgBox("Esta venda não pode ser alterada porque o CF-e foi emitido pelo SAT!", MsgBoxStyle.Information, "Controle de lojas")
                    Return
                End If
            End If

            If Grid1.CurrentRow.Cells(0).Value.ToString <> "" Then
                If exclui() Then
                    ' The key comes from column 0, which holds item_da_venda.ncodigo.
                    instrucaoSQL = "delete from item_da_venda where ncodigo = " & Grid1.CurrentRow.Cells(0).Value.ToString
                    ModuloDataBase.executarSQL(instrucaoSQL)
                    mostra_dados()
                    limpaItem()
                End If
            End If
        Catch ex As Exception
            mostrarErro(ex)
        End Try
    End Sub

    Private Sub Command5_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles Command5.Click
        limpaItem()
    End Sub

    ''' <summary>
    ''' Closes the sale. Text4 and Text8 must be filled and the first grid row must hold an item.
    ''' With Check1 unchecked, the payment-condition dialog receives the total; an empty
    ''' condicaoPagto.codigo means none was chosen. With Check1 checked, the sale is marked ctipo
    ''' 'P' and the form closes without dialogs.
    ''' </summary>
    Private Sub Command6_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles Command6.Click
        Try
            If Not binclusao Then
                If Not possuiPermissao("Movimentação", "Alterar venda") Then
                    Return
                End If
                If satEmitido Then
                    MsgBox("Esta venda não pode ser alterada porque o CF-e foi emitido pelo SAT!", MsgBoxStyle.Information, "Controle de lojas")
                    Return
                End If
            End If

            If Text4.Text <> "" And Text8.Text <> "" Then
                ' Checking row 0 is enough because mostra_dados adds item rows before the blank
                ' padding.
                If Grid1.Rows(0).Cells(0).Value.ToString <> "" Then
                    If Check1.CheckState = CheckState.Unchecked Then
                        My.Forms.FrmMostraCondicoesPagamento.valorTotal = Text12.Text
                        My.Forms.FrmMostraCondicoesPagamento.ShowDialog()
                        My.Forms.FrmMostraCondicoesPagamento.Dispose()
                        If condicaoPagto.codigo <> "" Then
                            ' Matches "A Vista" ignoring case and surrounding spaces; any other
                            ' condition goes through the credit check and the term dialog.
                            If UCase(Trim(condicaoPagto.descricao)) = UCase(Trim("A Vista")) Then
                                My.Forms.FrmFechamentoVendaVista.codigoCliente = Text4.Text
                                My.Forms.FrmFechamentoVendaVista.ShowDialog()
                                My.Forms.FrmFechamentoVendaVista.Dispose()
                            Else
                                ' A limit of 0 or less skips the check. Otherwise the limit must
                                ' cover all unpaid receivables plus this sale: with limit 1000,
                                ' unpaid 800 and sale 300, 1000 < 1100, so the sale is blocked.
                                If CDbl(Label25.Text) > 0 And CDbl(Label25.Text) < CDbl(Label22.Text) + CDbl(Text12.Text) Then
                                    MsgBox("O cliente não possui limite de crédito suficiente!", MsgBoxStyle.Information, "Controle de lojas")
                                    Return
                                End If

                                My.Forms.FrmFechamentoVendaPrazo.codigoCliente = Text4.Text
                                My.Forms.FrmFechamentoVendaPrazo.ShowDialog()
                                My.Forms.FrmFechamentoVendaPrazo.Dispose()
                            End If
                        End If
                        ' Also reached when no condition was chosen; the form closes only if
                        ' concluiuVenda is True at this point.
                        If concluiuVenda Then
                            Me.Close()
                        End If
                    Else
                        instrucaoSQL = "update venda set ctipo = 'P' where ncodigo = " & ncodigo_da_venda
                        ModuloDataBase.executarSQL(instrucaoSQL)
                        Me.Close()
                    End If
                Else
                    MsgBox("Você deve incluir os produtos antes de fechar a venda!", MsgBoxStyle.Information, "Controle de lojas")
                End If
            Else
                MsgBox("Verifique se os campos obrigatórios foram preenchidos corretamente!", MsgBoxStyle.Information, "Controle de lojas")
            End If
        Catch ex As Exception
            mostrarErro(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the selected item into the entry fields for editing. Text10 is set first because its
    ''' TextChanged resets Text3 to 1 and Text2 to the piece price; the next lines then overwrite
    ''' them with cell 2 and cell 3. Text13 and Command10 are disabled so the piece cannot change
    ''' during the edit, and limpaItem re-enables them.
    ''' </summary>
    Private Sub Grid1_DblClick(eventSender As System.Object, eventArgs As System.EventArgs) Handles Grid1.DoubleClick
        If Grid1.CurrentRow.Cells(0).Value.ToString <> "" Then
            inclusaoItem = False
            codigoItemEdicao = Grid1.CurrentRow.Cells(0).Value.ToString
            Text10.Text = Grid1.CurrentRow.Cells(7).Value.ToString
            Text3.Text = Grid1.CurrentRow.Cells(2).Value.ToString
            Text2.Text = Grid1.CurrentRow.Cells(3).Value.ToString
            Combo1.Text = Grid1.CurrentRow.Cells(6).Value.ToString
            Text13.Enabled = False
            Command10.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' After the limit form closes, mostra_dados_cliente runs again so Label25 and the other panel
    ''' values are current for Command6's credit check.
    ''' </summary>
    Private Sub Label24_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles Label24.Click
        If possuiPermissao("Cadastros", "Alterar limite de crédito") Then
            My.Forms.FrmLimiteCreditoCliente.chamadaVenda = True
            My.Forms.FrmLimiteCreditoCliente.Text4.Text = Text4.Text
            My.Forms.FrmLimiteCreditoCliente.localizarCliente()
            My.Forms.FrmLimiteCreditoCliente.ShowDialog()
            My.Forms.FrmLimiteCreditoCliente.Dispose()
            mostra_dados_cliente()
        End If
    End Sub

    ''' <summary>
    ''' Runs only for numeric text, so the "" set by limpaItem triggers no query. When a piece is
    ''' found, it fills model, identification, quantity 1, cash price, current stock (Text5) and
    ''' consignment quantity (Text1), which verifica_quantidade compares. If no row is found, the
    ''' fields keep their values.
    ''' </summary>
    Private Sub Text10_TextChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles Text10.TextChanged
        readerProduto = Nothing
        Try
            If IsNumeric(Text10.Text) Then
                instrucaoSQL = _
                "select ncolecao,produto.cmodelo,peca.cidentificacao,peca.npreco_venda_vista,nqtde_atual,nconsignacao from produto,peca where  produto.ncodigo = peca.nproduto and peca.ncodigo = " & Text10.Text

                readerProduto = ModuloDataBase.selecionarSQL(instrucaoSQL)
                If readerProduto.Read() Then
                    Text7.Text = readerProduto!cmodelo.ToString
                    Text13.Text = readerProduto!cidentificacao.ToString
                    Text3.Text = 1
                    Text2.Text = FormatCurrency(readerProduto!npreco_venda_vista)
                    Text5.Text = readerProduto!nqtde_atual.ToString
                    Text1.Text = readerProduto!nconsignacao.ToString
                End If
                readerProduto.Close()
            End If
        Catch ex As Exception
            mostrarErro(ex)
            If readerProduto IsNot Nothing Then
                readerProduto.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' F12 opens the product search, and F11 opens a new product registration when the user has the
    ''' permission.
    ''' </summary>
    Private Sub Text13_KeyDown(eventSender As System.Object, eventArgs As System.Windows.Forms.KeyEventArgs) Handles Text13.KeyDown
        Dim KeyCode As Integer = eventArgs.KeyCode
        If KeyCode = System.Windows.Forms.Keys.F12 Then
            chamarPesquisaProdutos()
        ElseIf KeyCode = System.Windows.Forms.Keys.F11 Then
            If possuiPermissao("Cadastros", "Cadastrar produto") Then
                My.Forms.FrmCadastroDeProdutos.chamadaCompra = False
                My.Forms.FrmCadastroDeProdutos.binclusao = True
                My.Forms.FrmCadastroDeProdutos.ShowDialog()
                My.Forms.FrmCadastroDeProdutos.Dispose()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the entry area to insert mode and re-enables the controls that Grid1_DblClick
    ''' disabled. Focus goes to Text13 for the next piece.
    ''' </summary>
    Private Sub limpaItem()
        Text10.Text = ""
        Text7.Text = ""
        Text3.Text = ""
        Text2.Text = ""
        Text5.Text = ""
        Text1.Text = ""
        Text13.Text = ""
        inclusaoItem = True
        Text13.Enabled = True
        Command10.Enabled = True
        Text13.Focus()
    End Sub

    ''' <summary>
    ''' Enter looks up the typed text through localizarPecaGeral. A result other than "" or
    ''' "cancelada" fills Text10, and an empty result shows msgReg. Apostrophe keystrokes (code 39)
    ''' are discarded.
    ''' </summary>
    Private Sub Text13_KeyPress(eventSender As System.Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text13.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            eventArgs.Handled = True
            If Text13.Text <> "" Then
                cRetorno = localizarPecaGeral(Text13.Text)
                If cRetorno <> "" And cRetorno <> "cancelada" Then
                    Text10.Text = cRetorno
                    SendKeys.Send("{tab}")
                ElseIf cRetorno = "" Then
                    msgReg(Text13)
                End If
            End If
        ElseIf KeyAscii = 39 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Lists employees with nsituacao 0 by name, with a blank first entry selected, so a seller
    ''' must be chosen before incluirItem accepts the item. Items are appended, and only Load calls
    ''' this.
    ''' </summary>
    Private Sub preencheFuncionario()
        readerFuncionario = Nothing
        Try
            instrucaoSQL = "select cnome from funcionario where nsituacao=0 order by cnome"
            readerFuncionario = ModuloDataBase.selecionarSQL(instrucaoSQL)
            Combo1.Items.Add("")
            While readerFuncionario.Read()
                Combo1.Items.Add(readerFuncionario!cnome)
            End While
            readerFuncionario.Close()
            Combo1.SelectedIndex = 0
        Catch ex As Exception
            mostrarErro(ex)
            If readerFuncionario IsNot Nothing Then
                readerFuncionario.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Order matters: formata_Grid and limpa_painel set defaults before mostra_dados_venda fills
    ''' the grid and panel. The config flags lock quantity and unit price when they are 0, leaving
    ''' the values set by Text10_TextChanged.
    ''' </summary>
    Sub FrmVendas_Load(eventSender As System.Object, eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        Limpa_Text(Me)
        formata_Grid()
        limpa_painel()
        mostra_dados_venda()
        preencheFuncionario()
        ajustarTamanhoCampos()
        analisarEmissaoSAT()

        If config.npermitir_quantidade_venda = 0 Then
            Text3.Enabled = False
        End If

        If config.npermitir_edicao_valor_unitario = 0 Then
            Text2.Enabled = False
        End If

        inclusaoItem = True
        concluiuVenda = False
    End Sub

    ''' <summary>
    ''' Checks permission and satEmitido when binclusao is False, then validacao(Me), a non-empty
    ''' seller, stock and a positive price, then inserts or updates. The total is quantity × unit
    ''' price, e.g. 2 × 49.90 = 99.80. The seller is found by name, with quotes doubled. The grid is
    ''' reloaded and the entry cleared.
    ''' </summary>
    Private Sub incluirItem()
        Try
            If Not binclusao Then
                If Not possuiPermissao("Movimentação", "Incluir venda") Then
                    Return
                End If
                If satEmitido Then
                    MsgBox("Esta venda não pode ser alterada porque o CF-e foi emitido pelo SAT!", MsgBoxStyle.Information, "Controle de lojas")
                    Return
                End If
            End If

            If validacao(Me) Then
                If Combo1.Text <> "" Then
                    If (verifica_quantidade()) Then
                        If CDbl(Text2.Text) > 0 Then
                            If inclusaoItem Then
                                ' There is no column list, so the values must follow the table's
                                ' column order: new key from nextId, sale key from Text14, piece
                                ' from Text10, quantity, unit price, total, then the fixed
                                ' trailing values.
                                instrucaoSQL = "insert into item_da_venda values(" & nextId("item_da_venda") & "," & Text14.Text & "," & Text10.Text & "," & CvMoedaFB(Text3.Text) & "," & CvMoedaFB(Text2.Text) & "," & CvMoedaFB(CDbl(Text3.Text) * CDbl(Text2.Text)) & ",0,(select ncodigo from funcionario where cnome = '" & Replace(Combo1.Text, "'", "''") & "'),null,'N',0,0,0)"
                            Else
                                ' An edit changes only quantity, unit price, total and seller; the
                                ' piece and sale stay as stored.
                                instrucaoSQL = "update item_da_venda set nqtde = " & CvMoedaFB(Text3.Text) & ", nunitario = " & CvMoedaFB(Text2.Text) & ",ntotal = " & CvMoedaFB(CDbl(Text3.Text) * CDbl(Text2.Text)) & ",nfuncionario =(select ncodigo from funcionario where cnome = '" & Replace(Combo1.Text, "'", "''") & "') where ncodigo = " & codigoItemEdicao
                            End If
                            ModuloDataBase.executarSQL(instrucaoSQL)
                            mostra_dados()
                            limpaItem()
                        Else
                            MsgBox("Informe o valor unitário da peça!", MsgBoxStyle.Information, "Controle de lojas")
                        End If

                    End If
                Else
                    MsgBox("informe o vendedor!", MsgBoxStyle.Information, "Controle de lojas")
                End If
            End If
        Catch ex As Exception
            mostrarErro(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Returns False only when config forbids negative stock, in insert mode, and the quantity
    ''' exceeds stock minus consignment. With stock 5 and consignment 2, a quantity of 4 is blocked
    ''' (4 &gt; 3) and 3 is allowed. Edits skip the check.
    ''' </summary>
    Private Function verifica_quantidade() As Boolean
        Dim retorno As Boolean
        retorno = True
        If config.npermitir_venda_negativa_item = 0 Then
            If inclusaoItem Then
                If CDbl(Text3.Text) > CDbl(Text5.Text) - CDbl(Text1.Text) Then
                    MsgBox("A quantidade dessa peça no estoque não é suficiente!", MsgBoxStyle.Information, "Controle de lojas")
                    retorno = False
                End If
            End If
        End If
        Return retorno
    End Function

    ''' <summary>
    ''' Enter moves to the next field; other keys go to tratarTextBox with 2.
    ''' </summary>
    Private Sub Text2_KeyPress(eventSender As System.Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text2.KeyPress
        Dim KeyAscii As Short
        KeyAscii = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            eventArgs.Handled = True
            SendKeys.Send("{tab}")
        Else
            tratarTextBox(Text2, 2, eventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Opened with F12 in Text2. A non-numeric or non-positive percentage, including the empty
    ''' string from Cancel, changes nothing. 10 on 50.00 gives 50 − 5 = 45.00, written back as
    ''' currency.
    ''' </summary>
    Private Sub ajustarPrecoVenda()
        Dim desc As String
        desc = InputBox("Informe no campo abaixo o percentual de desconto desejado. Quando for o caso, utilize vírgula para separar casas decimais.")
        If IsNumeric(desc) Then
            If IsNumeric(Text2.Text) Then
                Dim percentual As Double = CDbl(desc)
                If percentual > 0 Then
                    Dim preco, desconto As Double
                    preco = CDbl(Text2.Text)
                    desconto = (preco * percentual) / 100
                    preco -= desconto

                    Text2.Text = FormatCurrency(preco)
                    Text2.Focus()
                    Text2.SelectAll()
                End If
            End If
        End If
    End Sub

    Private Sub Text2_Leave(eventSender As System.Object, eventArgs As System.EventArgs) Handles Text2.Leave
        trata_saida_foco(Text2, 2)
    End Sub

    Private Sub Text3_KeyPress(eventSender As System.Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text3.KeyPress
        Dim KeyAscii As Short
        KeyAscii = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            eventArgs.Handled = True
            SendKeys.Send("{tab}")
        Else
            tratarTextBox(Text3, 2, eventArgs)
        End If
    End Sub

    ''' <summary>
    ''' On leave, Text3 passes 3 to trata_saida_foco, while its KeyPress passes 2 to tratarTextBox.
    ''' </summary>
    Private Sub Text3_Leave(eventSender As System.Object, eventArgs As System.EventArgs) Handles Text3.Leave
        trata_saida_foco(Text3, 3)
    End Sub

    ''' <summary>
    ''' Enter is swallowed so it does not move the grid's current row.
    ''' </summary>
    Private Sub Grid1KeyDown(sender As Object, e As KeyEventArgs) Handles Grid1.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Escape follows the same close rule as CmdSair, including the offer to delete a sale opened
    ''' with binclusao.
    ''' </summary>
    Public Sub FrmVendasKeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If chamarFecharTela() Then
                Me.Close()
            End If
        End If
    End Sub

    Private Sub Text2KeyDown(sender As Object, e As KeyEventArgs) Handles Text2.KeyDown
        If e.KeyCode = Keys.F12 Then
            ajustarPrecoVenda()
        End If
    End Sub
End Class
