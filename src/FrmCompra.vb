''' <summary>
''' Shows and edits one purchase whose key the caller puts in ncodigo_da_compra, with binclusao
''' telling whether the purchase is being newly registered. On load the header is read from compra
''' joined with supplier, seller and payment condition, and mostra_dados then fills Grid1 with the
''' items and calls total_grid for the totals. Items are picked through Text13/Text10, priced in
''' Text3/Text2/Text1 and written straight to item_da_compra by Command8 or removed by Command11,
''' and each change reloads the grid from the database. binclusao_item and ncodigoItemEdicao decide
''' whether Command8 inserts or updates, and a double-click on a filled row switches to update.
''' Command6 writes surcharge, discount and total to compra, may open the payables form, sets
''' concluiuCompra and closes; Esc and button1 go through cancelarCompra instead.
''' </summary>
Public Class FrmCompra

    'indica se é uma operação de cadastro de compra
    Public binclusao As Boolean

    ''' <summary>
    ''' ncodigo_da_compra is concatenated into both item and header queries, so it must be set
    ''' before the form loads; nvalorCompra keeps the stored purchase total as text for the
    ''' comparison made when the purchase is finished.
    ''' </summary>
    Public ncodigo_da_compra As String, nvalorCompra As String
    ''' <summary>
    ''' Set to False on every load and to True only after Command6 has saved the purchase, so a
    ''' caller can read it after the dialog closes to know whether it was finished.
    ''' </summary>
    Public concluiuCompra As Boolean

    ''' <summary>
    ''' True makes Command8 insert a new item; False makes it update the row in ncodigoItemEdicao.
    ''' Only a double-click on a filled grid row sets it to False.
    ''' </summary>
    Private binclusao_item As Boolean
    Private ncodigoItemEdicao As String
    ''' <summary>
    ''' Each reader field is set to Nothing before its query so the Catch block closes a reader only
    ''' when this attempt actually opened one.
    ''' </summary>
    Private readerCompra As Common.DbDataReader
    Private readerItem As Common.DbDataReader
    Private readerProduto As Common.DbDataReader
    Private instrucaoSQL As String

    ''' <summary>
    ''' Loads the purchase header into the form and then calls mostra_dados for the items. The
    ''' result of Read is not tested, so a key with no matching row makes the first column access
    ''' raise and the error is shown by the Catch.
    ''' </summary>
    Private Sub mostra_dados_compra()
        readerCompra = Nothing
        Try
            instrucaoSQL = "select c.nvalor,nacrescimo,ndesconto,c.cnumero,f.ncodigo as codfornecedor," & _
                           "f.cfantasia,v.ncodigo as codvendedor,v.cnome,cd.ncodigo,cd.ncodigo as codcondicao," & _
                           "cd.cdescricao,ddata,thora,c.cobs from fornecedor f,vendedor v,compra c,condicao_pagto cd" & _
                           " where f.ncodigo = c.nfornecedor and v.ncodigo = c.nvendedor and c.ncondicao = cd.ncodigo" & _
                           " and c.ncodigo  =" & ncodigo_da_compra
            readerCompra = ModuloDataBase.selecionarSQL(instrucaoSQL)
            readerCompra.Read()


            Text14.Text = ncodigo_da_compra
            Text4.Text = readerCompra("codfornecedor").ToString
            Text8.Text = readerCompra("cfantasia").ToString
            ' A seller code of 1 leaves the seller boxes Text17 and Text16 as they were; any other
            ' code fills them.
            If CInt(readerCompra("codvendedor")) <> 1 Then
                Text17.Text = readerCompra("codvendedor").ToString
                Text16.Text = readerCompra("cnome").ToString
            End If
            Text6.Text = readerCompra("codcondicao").ToString
            Text9.Text = readerCompra("cdescricao").ToString
            Text15.Text = readerCompra("cobs").ToString
            Text18.Text = readerCompra("cnumero").ToString

            '---------------------------------------------------
            Text19.Text = ModuloValidacoes.formatarData(readerCompra("ddata").ToString)
            Text5.Text = readerCompra("thora").ToString
            Text11.Text = FormatCurrency(readerCompra("nacrescimo"), 2)
            Text20.Text = FormatCurrency(readerCompra("ndesconto"), 2)

            ' The stored total is kept before the reader closes; Command6 later compares it with
            ' the total recomputed from the items.
            nvalorCompra = readerCompra("nvalor").ToString
            ' The header reader is closed before mostra_dados opens its own, and Text11/Text20 are
            ' already filled here so total_grid can use them.
            readerCompra.Close()
            mostra_dados()
        Catch erro As Exception
            mostrarErro(erro)
            If (readerCompra IsNot Nothing) Then
                readerCompra.Close()
            End If
        End Try
    End Sub

    Private Sub abre_campo_produto()
        Text13.Enabled = True
        Command10.Enabled = True
    End Sub
    Private Sub fecha_campo_produto()
        Text13.Enabled = False
        Command10.Enabled = False
    End Sub
    ''' <summary>
    ''' Sums column 7 of the grid rows, stopping at the first row whose first cell is empty, then
    ''' adds the surcharge and subtracts the discount. For items of 10,00 and 5,50, surcharge 2,00
    ''' and discount 1,00: Text21 = 15,50 and Text12 = 16,50. A non-numeric surcharge or discount
    ''' counts as zero.
    ''' </summary>
    Private Sub total_grid()
        Text21.Text = 0
        Text12.Text = 0
        For ni = 0 To Grid1.Rows.Count - 1
            ' Rows after the first empty first cell are never summed, even if filled.
            If Grid1.Rows.Item(ni).Cells(0).Value.ToString = "" Then Exit For
            Text21.Text = CDbl(Text21.Text) + CDbl(Grid1.Rows.Item(ni).Cells(7).Value)
        Next ni
        'total da compra
        Dim nacrescimo, ndescontos As Double
        If IsNumeric(Text11.Text) Then
            nacrescimo = Text11.Text
        Else
            nacrescimo = 0
        End If
        If IsNumeric(Text20.Text) Then
            ndescontos = Text20.Text
        Else
            ndescontos = 0
        End If
        ' Text21 is formatted first and then parsed again with CDbl for the grand total, so the
        ' currency text must parse back under the current culture.
        Text21.Text = FormatCurrency(Text21.Text, 2)
        Text12.Text = FormatCurrency(CDbl(Text21.Text) + nacrescimo - ndescontos, 2)

    End Sub
    ''' <summary>
    ''' Text10 is written first because its TextChanged handler reloads the piece and resets
    ''' quantity to 1 and unit price to the cost price; the lines after it then overwrite those with
    ''' the quantity, unit price and total stored in the grid row.
    ''' </summary>
    Private Sub mostra_item_da_grid()
        Text10.Text = Grid1.CurrentRow.Cells(8).Value.ToString
        Text3.Text = Grid1.CurrentRow.Cells(5).Value.ToString
        Text2.Text = Grid1.CurrentRow.Cells(6).Value.ToString
        Text1.Text = Grid1.CurrentRow.Cells(7).Value.ToString
    End Sub

    Private Sub limpaItem()
        Text7.Text = ""
        Text3.Text = ""
        Text2.Text = ""
        Text1.Text = ""
        Text13.Text = ""
        Text10.Text = ""
    End Sub

    ''' <summary>
    ''' Column indexes 0 to 8 here line up with the thisrow slots filled in mostra_dados: item code,
    ''' description, size, colour, unit, quantity, unit price, total and piece code.
    ''' </summary>
    Private Sub formata_Grid()
        Grid1.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid1.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid1.Columns(5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(6).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(7).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(8).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        Grid1.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid1.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid1.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' Columns 0, 4 and 8 are shrunk to their minimum width while the others get fixed pixel
        ' widths.
        Grid1.Columns(0).Width = Grid1.Columns(0).MinimumWidth
        Grid1.Columns(1).Width = 354
        Grid1.Columns(2).Width = 68
        Grid1.Columns(3).Width = 68
        Grid1.Columns(4).Width = Grid1.Columns(4).MinimumWidth
        Grid1.Columns(5).Width = 53
        Grid1.Columns(6).Width = 82
        Grid1.Columns(7).Width = 105
        Grid1.Columns(8).Width = Grid1.Columns(8).MinimumWidth
        criarLinhasBranco(Grid1, 12)

    End Sub

    ''' <summary>
    ''' Rebuilds the grid from item_da_compra for the current purchase, keeps the previously
    ''' selected row index and recalculates the totals; every add, edit or delete of an item goes
    ''' through here.
    ''' </summary>
    Sub mostra_dados()
        readerItem = Nothing
        Try
            Dim nlinhaAtual As Integer
            ' The selected index is read before Rows.Clear because clearing discards the current
            ' row.
            nlinhaAtual = Grid1.CurrentRow.Index
            Grid1.Rows.Clear()
            ' Items are ordered by their own code, so the grid shows them in the order of their
            ' keys.
            instrucaoSQL = "select peca.ncodigo as codpeca,peca.ccor,ctamanho,item_da_compra.ncodigo,subgrupo.cdescricao as descsub," & _
                           " unidade.cabreviacao,produto.cmodelo,marca.cnome,cmodelo,item_da_compra.nqtde,item_da_compra.nunitario,item_da_compra.ntotal" & _
                           " from compra,item_da_compra,peca,produto,marca,unidade,subgrupo where compra.ncodigo = item_da_compra.ncompra" & _
                           " and item_da_compra.npeca =peca.ncodigo and peca.nproduto = produto.ncodigo" & _
                           " and produto.nmarca = marca.ncodigo and produto.nunidade =" & _
                           " unidade.ncodigo and produto.nsubgrupo = subgrupo.ncodigo and compra.ncodigo = " & ncodigo_da_compra & _
                           " order by item_da_compra.ncodigo"
            readerItem = ModuloDataBase.selecionarSQL(instrucaoSQL)
            While readerItem.Read
                ' The array has ten slots (0 to 9); slots 0 to 8 are filled and map to the grid
                ' columns.
                Dim thisrow As String() = New String(9) {}
                thisrow(0) = readerItem("ncodigo").ToString
                ' The description column joins the subgroup description and the model with " \ "
                ' between them.
                thisrow(1) = readerItem("descsub").ToString & " \ " & readerItem("cmodelo").ToString
                thisrow(2) = readerItem("ctamanho").ToString
                thisrow(3) = readerItem("ccor").ToString
                thisrow(4) = readerItem("cabreviacao").ToString
                thisrow(5) = readerItem("nqtde").ToString
                thisrow(6) = FormatCurrency(readerItem("nunitario"), 2)
                thisrow(7) = FormatCurrency(readerItem("ntotal"), 2)
                thisrow(8) = readerItem("codPeca").ToString
                Grid1.Rows.Add(thisrow)
            End While
            readerItem.Close()
            criarLinhasBranco(Grid1, 12)
            ' Selects the row at the old index again after the reload.
            ModuloValidacoes.selecionarLinhaGrid(Grid1, nlinhaAtual, 1)
            total_grid()
        Catch erro As Exception
            mostrarErro(erro)
            If (readerItem IsNot Nothing) Then
                readerItem.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Opens the product registration, in edit mode, for the product of the selected item and
    ''' reloads the grid afterwards; nothing happens on a row with an empty first cell. The message
    ''' warns that quantity changes made there do not reach this purchase.
    ''' </summary>
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        readerProduto = Nothing
        Try
            If Grid1.CurrentRow.Cells(0).Value.ToString <> "" Then

                MsgBox("Essa opção vai carregar o cadastro da peça que você está selecionando para que você possa alterar os dados referentes ao modelo da peça. Sendo assim, a quantidade de peças não pode ser alterada por essa tela, do contrário, a alteração não terá efeito nessa compra!", MsgBoxStyle.Information, "Controle de lojas")

                ' The product is found through the piece referenced by the item, not from the grid
                ' columns.
                instrucaoSQL = "select nproduto from peca, item_da_compra where npeca = peca.ncodigo" & _
                               " and item_da_compra.ncodigo = " & Grid1.CurrentRow.Cells(0).Value.ToString
                readerProduto = ModuloDataBase.selecionarSQL(instrucaoSQL)
                readerProduto.Read()
                Dim ncodigoProduto As String = readerProduto("nproduto").ToString
                readerProduto.Close()
                FrmCadastroDeProdutos.binclusao = False
                FrmCadastroDeProdutos.ncodigoProduto = ncodigoProduto
                FrmCadastroDeProdutos.ShowDialog()
                ' Disposing the default instance after ShowDialog means the next use of
                ' FrmCadastroDeProdutos gets a fresh form with newly set fields.
                FrmCadastroDeProdutos.Dispose()
                mostra_dados()

            End If
        Catch erro As Exception
            mostrarErro(erro)
            If (readerProduto IsNot Nothing) Then
                readerProduto.Close()
            End If
        End Try

    End Sub

    Private Sub Command10_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command10.Click
        chamarConsultaProduto()
    End Sub

    ''' <summary>
    ''' Shows the product lookup and reads its choice from the shared cRetorno; "cancelada" means
    ''' nothing was chosen. Putting the code in Text10 fires Text10_TextChanged, which loads the
    ''' piece, and Tab moves focus on.
    ''' </summary>
    Private Sub chamarConsultaProduto()
        Dim bchamado As Boolean
        bchamado = False
        FrmConsultaProduto.bChamadaDoCadastro = bchamado
        FrmConsultaProduto.ShowDialog()
        FrmConsultaProduto.Dispose()
        If cRetorno <> "cancelada" Then
            Text10.Text = cRetorno
            SendKeys.Send("{tab}")
        End If
    End Sub
    ''' <summary>
    ''' Deletes the selected item after the exclui confirmation returns True. The permission check
    ''' applies only when editing an existing purchase. Afterwards the grid is reloaded, the item
    ''' fields cleared and reopened, and the form returns to insert mode.
    ''' </summary>
    Private Sub Command11_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command11.Click
        Try
            If binclusao = False Then
                Dim permissao As String = "Movimentações"
                Dim operacao As String = "Excluir compra"
                If ModuloValidacoes.possuiPermissao(permissao, operacao) = False Then
                    Exit Sub
                End If
            End If
            If Grid1.CurrentRow.Cells(0).Value.ToString <> "" Then
                If exclui() Then
                    instrucaoSQL = "delete from item_da_compra where ncodigo = " & Grid1.CurrentRow.Cells(0).Value.ToString
                    ModuloDataBase.executarSQL(instrucaoSQL)
                    mostra_dados()
                    limpaItem()
                    abre_campo_produto()
                    binclusao_item = True
                    Text13.Focus()
                End If
            End If
        Catch erro As Exception
            mostrarErro(erro)
        End Try
    End Sub

    ''' <summary>
    ''' Starts a new item: unlocks the product fields, clears the item boxes and sets insert mode.
    ''' </summary>
    Private Sub Command12_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command12.Click
        abre_campo_produto()
        limpaItem()
        binclusao_item = True
        Text13.Focus()

    End Sub

    ''' <summary>
    ''' For a purchase being registered, asks for confirmation and deletes the compra row keyed by
    ''' Text14 before closing; declining keeps the form open. For an existing purchase it only
    ''' closes, with no change to the database.
    ''' </summary>
    Private Sub cancelarCompra()
        Try
            If binclusao = True Then
                If MsgBox("Deseja realmente cancelar essa compra?", MsgBoxStyle.YesNo, "Controle de lojas") = MsgBoxResult.Yes Then
                    instrucaoSQL = "delete from compra where ncodigo = " & Text14.Text
                    ModuloDataBase.executarSQL(instrucaoSQL)
                    Me.Close()
                End If
            Else
                Me.Close()
            End If
        Catch erro As Exception
            mostrarErro(erro)
        End Try
    End Sub

    ''' <summary>
    ''' Finishes the purchase. The permission check runs only when editing, a total different from
    ''' the stored one needs confirmation, and at least one item must be present; then the header is
    ''' updated, payables may be generated, concluiuCompra is set and the form closes.
    ''' </summary>
    Private Sub Command6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command6.Click
        Try
            If binclusao = False Then
                Dim permissao As String = "Movimentações"
                Dim operacao As String = "Alterar compra"
                If ModuloValidacoes.possuiPermissao(permissao, operacao) = False Then
                    Exit Sub
                End If
            End If
            ' Compares the recomputed currency text with the stored total. With a stored total of
            ' 100 and items of 100 plus a surcharge of 5, 105 differs from 100 and the user is
            ' asked whether to go on.
            If CDbl(Text12.Text) <> CDbl(nvalorCompra) Then
                If (MsgBox("O valor informado para o valor da compra não confere com o valor atual da compra! Deseja finalizar essa compra assim mesmo?", MsgBoxStyle.YesNo, "Controle de lojas") = MsgBoxResult.No) Then
                    Exit Sub
                End If
            End If
            ' An empty first cell in row 0 means the purchase has no items, so nothing is saved.
            If Grid1.Rows.Item(0).Cells(0).Value.ToString() <> "" Then
                cRetorno = Text14.Text 'passa o número da compra na variavel do modulo
                ' Surcharge, discount and total are passed through CvMoedaFB before being joined
                ' into the update.
                instrucaoSQL = "update compra set nacrescimo = " & CvMoedaFB(Text11.Text) & ","
                instrucaoSQL = instrucaoSQL & "ndesconto = " & CvMoedaFB(Text20.Text) & ","
                instrucaoSQL = instrucaoSQL & "nvalor = " & CvMoedaFB(Text12.Text) & _
                " where ncodigo = " & Text14.Text
                ModuloDataBase.executarSQL(instrucaoSQL)

                If MsgBox("Deseja gerar o contas a pagar dessa compra?", MsgBoxStyle.YesNo, "Controle de lojas") = MsgBoxResult.Yes Then
                    FrmFechamentoCompraPrazo.ShowDialog()
                    FrmFechamentoCompraPrazo.Dispose()
                End If
                concluiuCompra = True
                Me.Close()

            Else
                MsgBox("Você deve incluir os produtos antes de fechar a compra!", MsgBoxStyle.Information, "Controle de lojas")
            End If

        Catch erro As Exception
            mostrarErro(erro)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the item in the boxes. It needs validacao(Me) to pass and both quantity and unit price
    ''' above zero, then inserts or updates depending on binclusao_item, reloads the grid and
    ''' returns to insert mode with the product field focused.
    ''' </summary>
    Private Sub Command8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command8.Click
        Try
            If (binclusao = False) Then
                Dim permissao As String = "Movimentações"
                Dim operacao As String = "Alterar compra"
                If ModuloValidacoes.possuiPermissao(permissao, operacao) = False Then
                    Exit Sub
                End If
            End If
            If validacao(Me) = True Then
                ' Both CDbl calls run because And does not short-circuit; non-numeric text raises
                ' and ends in the Catch.
                If CDbl(Text2.Text) > 0 And CDbl(Text3.Text) > 0 Then
                    If binclusao_item Then
                        ' The insert has no column list, so the values are positional: new key
                        ' from nextId, purchase code, piece code, quantity, unit price and total,
                        ' in the table's column order.
                        instrucaoSQL = "insert into item_da_compra values(" & nextId("item_da_compra") & _
                                        "," & Text14.Text & "," & Text10.Text & "," & CvMoedaFB(Text3.Text) & _
                                        "," & CvMoedaFB(Text2.Text) & "," & CvMoedaFB(Text1.Text) & ")"
                    Else
                        instrucaoSQL = "update item_da_compra set nqtde = " & CvMoedaFB(Text3.Text) & ", nunitario = " & _
                            CvMoedaFB(Text2.Text) & ",ntotal = " & CvMoedaFB(Text1.Text) & _
                            " where ncodigo = " & ncodigoItemEdicao
                    End If
                    ModuloDataBase.executarSQL(instrucaoSQL)
                    limpaItem()

                    mostra_dados()
                    abre_campo_produto()
                    Text13.Text = ""
                    Text13.Focus()
                    binclusao_item = True
                Else
                    MsgBox("Informe o valor unitário!", MsgBoxStyle.Information, "Controle de lojas")
                End If
            End If
        Catch erro As Exception
            mostrarErro(erro)
        End Try
    End Sub

    ''' <summary>
    ''' A filled row switches to editing that item: the product fields are locked so the piece
    ''' cannot change, the values are copied in and the item code is kept for the update. An empty
    ''' row goes back to insert mode.
    ''' </summary>
    Private Sub Grid1_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grid1.DoubleClick
        If Grid1.CurrentRow.Cells(0).Value.ToString <> "" Then
            fecha_campo_produto()
            mostra_item_da_grid()
            ncodigoItemEdicao = Grid1.CurrentRow.Cells(0).Value.ToString
            binclusao_item = False
        Else
            binclusao_item = True
        End If
    End Sub

    ''' <summary>
    ''' Key filtering for the surcharge box is delegated to tratarTextBox with 2.
    ''' </summary>
    Private Sub Text11_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text11.KeyPress
        tratarTextBox(Text11, 2, eventArgs)
    End Sub

    ''' <summary>
    ''' After trata_saida_foco, any non-numeric surcharge is replaced by a zero currency value.
    ''' </summary>
    Private Sub Text11_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text11.Leave
        trata_saida_foco(Text11, 2)
        If Not IsNumeric(Text11.Text) Then Text11.Text = FormatCurrency(0, 2)

    End Sub

    ''' <summary>
    ''' Leave fires before Validating, so the totals are recomputed with the surcharge already
    ''' normalized.
    ''' </summary>
    Private Sub Text11_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles Text11.Validating
        total_grid()
    End Sub


    ''' <summary>
    ''' Enter searches the typed text with localizarPecaGeral. A code found goes to Text10, which
    ''' loads the piece, and focus moves on; an empty result shows msgReg on Text13; "cancelada"
    ''' does nothing.
    ''' </summary>
    Private Sub Text13_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text13.KeyPress
        Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            eventArgs.Handled = True
            If Text13.Text <> "" Then
                cRetorno = localizarPecaGeral(Text13.Text)
                If cRetorno <> "" And cRetorno <> "cancelada" Then
                    Text10.Text = cRetorno
                    SendKeys.Send("{tab}")
                Else
                    If cRetorno = "" Then
                        msgReg(Text13)

                    End If
                End If
            End If
        ElseIf KeyAscii = 39 Then
            ' The apostrophe key is swallowed, so it never reaches the box.
            eventArgs.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Line total is quantity times unit price, for example 3 × 12,50 = 37,50; if either box is not
    ''' numeric it shows zero. The same logic runs when quantity changes.
    ''' </summary>
    Private Sub Text2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text2.TextChanged
        If IsNumeric(Text3.Text) And IsNumeric(Text2.Text) Then
            Text1.Text = FormatCurrency(CDbl(Text3.Text) * CDbl(Text2.Text), 2)
        Else
            Text1.Text = FormatCurrency(0, 2)
        End If
    End Sub

    ''' <summary>
    ''' Enter moves to the next field with Tab instead of reaching the box.
    ''' </summary>
    Private Sub Text2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text2.KeyPress
        If Asc(eventArgs.KeyChar) = 13 Then
            eventArgs.Handled = True
            SendKeys.Send("{tab}")
        Else
            tratarTextBox(Text2, 2, eventArgs)
        End If
    End Sub

    Private Sub Text2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text2.Leave
        trata_saida_foco(Text2, 2)
    End Sub


    Private Sub Text20_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text20.KeyPress
        tratarTextBox(Text20, 2, eventArgs)
    End Sub

    ''' <summary>
    ''' After trata_saida_foco, any non-numeric discount is replaced by a zero currency value.
    ''' </summary>
    Private Sub Text20_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text20.Leave
        trata_saida_foco(Text20, 2)
        If Not IsNumeric(Text20.Text) Then Text20.Text = FormatCurrency(0, 2)

    End Sub

    ''' <summary>
    ''' As with the surcharge, Leave runs first, so total_grid sees the normalized discount.
    ''' </summary>
    Private Sub Text20_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles Text20.Validating
        total_grid()
    End Sub

    Private Sub Text3_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text3.KeyPress
        If Asc(eventArgs.KeyChar) = 13 Then
            eventArgs.Handled = True
            SendKeys.Send("{tab}")
        Else
            tratarTextBox(Text3, 2, eventArgs)
        End If
    End Sub

    Private Sub Text3_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text3.Leave
        trata_saida_foco(Text3, 3)
    End Sub

    ''' <summary>
    ''' formata_Grid runs before mostra_dados_compra because mostra_dados reads Grid1.CurrentRow and
    ''' relies on the column layout. Insert mode and concluiuCompra are reset after the data is
    ''' shown.
    ''' </summary>
    Public Sub FrmCompra_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        Limpa_Text(Me)
        formata_Grid()
        mostra_dados_compra()
        binclusao_item = True
        concluiuCompra = False
    End Sub

    ''' <summary>
    ''' A numeric piece code loads model, cost price as unit price, identification and quantity 1; a
    ''' code with no row leaves the boxes as they were, and non-numeric text runs no query.
    ''' </summary>
    Private Sub Text10_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text10.TextChanged
        readerProduto = Nothing
        Try
            If IsNumeric(Text10.Text) Then
                instrucaoSQL = "select produto.cmodelo,peca.cidentificacao,unidade.cabreviacao,peca.npreco_custo " & _
                                " from unidade,produto,peca where unidade.ncodigo = produto.nunidade" & _
                                " and produto.ncodigo = peca.nproduto" & _
                                " and peca.ncodigo = " & Text10.Text
                readerProduto = ModuloDataBase.selecionarSQL(instrucaoSQL)
                If readerProduto.Read Then
                    Text7.Text = readerProduto("cmodelo").ToString
                    Text2.Text = FormatCurrency(readerProduto("npreco_custo"), 2)
                    Text1.Text = FormatCurrency(0, 2)
                    Text13.Text = readerProduto("cidentificacao").ToString
                    ' Setting quantity fires Text3_TextChanged, so the zero written into Text1
                    ' just above becomes 1 × cost price; a cost of 20 gives 20,00.
                    Text3.Text = 1
                End If
                readerProduto.Close()
            End If
        Catch erro As Exception
            mostrarErro(erro)
            If (readerProduto IsNot Nothing) Then
                readerProduto.Close()
            End If
        End Try
    End Sub

    Private Sub Text3_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text3.TextChanged
        If IsNumeric(Text3.Text) And IsNumeric(Text2.Text) Then
            Text1.Text = FormatCurrency(CDbl(Text3.Text) * CDbl(Text2.Text), 2)
        Else
            Text1.Text = FormatCurrency(0, 2)
        End If
    End Sub

    ''' <summary>
    ''' F12 (code 123) opens the product lookup; F11 (code 122) opens the product registration for a
    ''' new product started from a purchase, with the permission check only when editing.
    ''' </summary>
    Private Sub Text13_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Text13.KeyDown
        Dim keyCode As Integer = eventArgs.KeyCode

        If keyCode = 123 Then
            chamarConsultaProduto()
        ElseIf keyCode = 122 Then
            'tecla F11 - abre o cadastro de produtos

            If binclusao = False Then
                Dim permissao As String = "Movimentações"
                Dim operacao As String = "Alterar compra"
                If ModuloValidacoes.possuiPermissao(permissao, operacao) = False Then
                    Exit Sub
                End If
            End If
            FrmCadastroDeProdutos.chamadaCompra = True
            FrmCadastroDeProdutos.binclusao = True
            FrmCadastroDeProdutos.ShowDialog()
            FrmCadastroDeProdutos.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Enter on the grid is marked handled so it does not move the selection.
    ''' </summary>
    Private Sub Grid1KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grid1.KeyDown
        If e.KeyCode = 13 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Esc goes through the same cancel path as button1, so cancelling a new purchase still asks
    ''' before deleting it.
    ''' </summary>
    Private Sub FrmCompraKeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = 27 Then
            cancelarCompra()
        End If
    End Sub

    Private Sub Button1Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button1.Click
        cancelarCompra()
    End Sub
End Class
