Imports System.Data.Common

''' <summary>
''' Form for a sale return (devolucao_venda): it shows the return's header, lists its returned
''' pieces, adds or reverses pieces, and updates the return value and the customer's credit on save.
''' </summary>
Public Class FrmDevolucaoVenda
    ''' <summary>
    ''' Key of the devolucao_venda row, appended straight into every query here; it must be set
    ''' before the form loads, because Load runs mostrarDadosDevolucao.
    ''' </summary>
    Public codigoDaDevolucao As String
    ''' <summary>
    ''' True while the return is being created. It skips the edit permission check on save, makes
    ''' cancel delete the return row, and picks a single credit instead of debit-then-credit.
    ''' </summary>
    Public binclusao As Boolean
    ''' <summary>
    ''' The return's nvalor as it was when the form opened; an edit save passes it with "D" before
    ''' crediting the new total.
    ''' </summary>
    Dim valorAnteriorDaDevolucao As String
    ''' <summary>
    ''' Empty string when ncliente_credor is NULL; empty skips both the creditor name lookup and
    ''' every balance movement in salvarDevolucao.
    ''' </summary>
    Dim codigoClienteCredor As String
    ''' <summary>
    ''' Readers are shared fields; each method sets the ones it uses to Nothing first, so its Catch
    ''' closes only a reader opened in that same call.
    ''' </summary>
    Dim reader, readerClienteCredor, readerProduto As DbDataReader
    Dim instrucaoSQL As String

    ''' <summary>
    ''' Loads the return header by joining cliente, venda and devolucao_venda on codigoDaDevolucao,
    ''' fills sale code, customer, dates and return code, fetches the creditor's name, and then
    ''' rebuilds the item grid.
    ''' </summary>
    Sub mostrarDadosDevolucao()

        ' Reset so the Catch below cannot close a reader left from an earlier call.
        reader = Nothing
        readerClienteCredor = Nothing

        Try
            instrucaoSQL = "select dv.nvalor, dv.ncliente_credor, dv.cnumero, v.ncodigo as codvenda, c.cfantasia, v.ddata as dataVenda, dv.ncodigo, dv.ddata from cliente c,venda v,devolucao_venda dv where c.ncodigo = v.ncliente and v.ncodigo = dv.nvenda and dv.ncodigo = " & codigoDaDevolucao
            reader = selecionarSQL(instrucaoSQL)

            reader.Read()
            Text14.Text = reader.Item("codvenda").ToString
            Text8.Text = reader.Item("cfantasia").ToString
            Text16.Text = formatarData(reader.Item("dataVenda").ToString)
            Text2.Text = reader.Item("nCodigo").ToString
            Text4.Text = formatarData(reader.Item("ddata").ToString)


            ' A NULL creditor becomes "", which later means no credit is moved for this return.
            If IsDBNull(reader.Item("ncliente_credor")) = False Then
                codigoClienteCredor = reader.Item("ncliente_credor").ToString
            Else
                codigoClienteCredor = ""
            End If

            valorAnteriorDaDevolucao = reader.Item("nvalor").ToString

            ' Closed before the creditor query opens a second reader through the same helper.
            reader.Close()

            If codigoClienteCredor <> "" Then
                instrucaoSQL = "select cfantasia from cliente where ncodigo = " & codigoClienteCredor
                readerClienteCredor = selecionarSQL(instrucaoSQL)

                readerClienteCredor.Read()
                Text6.Text = readerClienteCredor.Item("cfantasia").ToString
                readerClienteCredor.Close()
            End If

            ' Items are loaded last; Text2 (the return code) is already filled for later inserts.
            mostra_dados()

        Catch ex As Exception
            mostrarErro(ex)
            If reader IsNot Nothing Then reader.Close()
            If readerClienteCredor IsNot Nothing Then readerClienteCredor.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Styles grid columns 1 to 5, which match larray positions 1 to 5 in mostra_dados:
    ''' description, quantity, unit price, total and reason. Column 0 holds the row code and is left
    ''' unstyled.
    ''' </summary>
    Private Sub formata_Grid()

        Grid1.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid1.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        Grid1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid1.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        Grid1.Columns(1).Width = 293
        Grid1.Columns(2).Width = 67
        Grid1.Columns(3).Width = 68
        Grid1.Columns(4).Width = 68
        Grid1.Columns(5).Width = 223
        ' Totals start at zero before any return data is loaded; prepararTela calls this before
        ' mostrarDadosDevolucao.
        Text12.Text = FormatCurrency(0, 2)
        Text11.Text = 0

        criarLinhasBranco(Grid1, 12)

    End Sub
    ''' <summary>
    ''' Rebuilds the grid from the peca_devolucao_venda rows of this return, summing quantity into
    ''' Text11 and value into Text12, then restores the previously selected row.
    ''' </summary>
    Sub mostra_dados()

        reader = Nothing

        Try
            Dim linhaSelecionada As Integer
            ' Captured before Clear so the same row index can be reselected after the reload.
            linhaSelecionada = Grid1.CurrentRow.Index

            Grid1.Rows.Clear()

            instrucaoSQL = "select cmotivo,ccor,pdv.ncodigo,s.cdescricao as descsub,p.cmodelo,m.cnome,cmodelo,ctamanho,pdv.nqtde,pdv.nunitario,pdv.ntotal from subgrupo s,produto p,marca m,peca pc,item_da_venda iv,peca_devolucao_venda pdv where s.ncodigo = p.nsubgrupo and m.ncodigo = p.nmarca and p.ncodigo = pc.nproduto and pc.ncodigo = iv.npeca and iv.ncodigo = pdv.nitem_da_venda and pdv.ndevolucao_venda = " & codigoDaDevolucao
            reader = selecionarSQL(instrucaoSQL)

            ' Reset because the loop below adds into these boxes.
            Text11.Text = 0
            Text12.Text = 0

            Do While (reader.Read)

                ' Declares indexes 0 to 6; only 0 to 5 are filled.
                Dim larray(6) As String

                larray(0) = reader("nCodigo").ToString
                ' Description joins subgroup, brand name, model, colour and size with " / ".
                larray(1) = reader("descsub").ToString & " / " & reader("cnome").ToString & " / " & reader("cmodelo").ToString & " / " & reader("ccor").ToString & " / " & reader("ctamanho").ToString
                larray(2) = reader("nqtde").ToString
                larray(3) = FormatCurrency(reader("nunitario"), 2)
                larray(4) = FormatCurrency(reader("ntotal"), 2)
                larray(5) = reader("cmotivo").ToString

                Grid1.Rows.Add(larray)

                ' A String plus a Double adds numerically here. For example, rows with quantities
                ' 1 and 2 turn "0" into "3".
                Text11.Text += CDbl(reader("nqtde"))
                Text12.Text += CDbl(reader("ntotal"))

            Loop

            reader.Close()

            ' Formatted as currency only after the loop, so the sums above work on plain numbers.
            Text12.Text = FormatCurrency(Text12.Text, 2)

            criarLinhasBranco(Grid1, 12)

            total_grid()

            '  LINHA SELECIONADA
            selecionarLinhaGrid(Grid1, linhaSelecionada, 1)

        Catch ex As Exception
            mostrarErro(ex)
            If reader IsNot Nothing Then reader.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Walks the grid from the top, stopping at the first row with an empty code. For each row
    ''' whose column 3 passes IsDate, it adds column 2 to Text12 and adds one to Text11, then
    ''' reformats Text12 as currency.
    ''' </summary>
    Private Sub total_grid()

        Dim nUbound As Integer

        nUbound = Grid1.Rows.Count - 1

        For ni = 0 To nUbound
            ' Rows after the first empty code are never examined.
            If Grid1.Rows(ni).Cells(0).Value.ToString = "" Then
                Exit For
            End If

            If IsDate(Grid1.Rows(ni).Cells(3).Value) Then
                Text12.Text += CDbl(Grid1.Rows(ni).Cells(2).Value)
                Text11.Text = Val(Text11.Text) + 1
            End If

        Next

        Text12.Text = FormatCurrency(Text12.Text, 2)

    End Sub
    ''' <summary>
    ''' While creating, it asks for confirmation and deletes the devolucao_venda row; answering No
    ''' leaves the form open. While editing, it closes without touching the database. Button4 and
    ''' Escape both lead here.
    ''' </summary>
    Private Sub cancelarDevolucao()

        Try

            If binclusao Then
                If MsgBox("Deseja relamente cancelar essa devolução?", MsgBoxStyle.YesNo, "Controle de lojas") = MsgBoxResult.Yes Then
                    instrucaoSQL = "delete from devolucao_venda where ncodigo = " & codigoDaDevolucao
                    executarSQL(instrucaoSQL)
                    Me.Close()
                End If
            Else
                Me.Close()
            End If

        Catch ex As Exception
            mostrarErro(ex)
        End Try

    End Sub
    Private Sub Command1_Click(eventSender As Object, eventArgs As EventArgs) Handles Command1.Click
        salvarDevolucao()
    End Sub
    ''' <summary>
    ''' Saves the return total. Editing needs the "Alterar devolução de venda" permission. The
    ''' grid's first row must hold a piece and the total must be above zero.
    ''' </summary>
    Private Sub salvarDevolucao()
        Dim msgInclusao As String

        Try


            If binclusao = False Then
                If possuiPermissao("Movimentação", "Alterar devolução de venda") = False Then
                    Exit Sub
                End If
            End If

            ' And does not short-circuit, so CDbl(Text12.Text) is always evaluated; Text12 holds
            ' the currency text produced by mostra_dados/total_grid.
            If Grid1.Rows(0).Cells(0).Value.ToString <> "" And CDbl(Text12.Text) > 0 Then
                instrucaoSQL = "update devolucao_venda set nvalor = " & CvMoedaFB(Text12.Text) & " where ncodigo = " & codigoDaDevolucao
                executarSQL(instrucaoSQL)

                ' Creating credits the current total once. Editing first passes the value loaded
                ' at open with "D", then the current total with "C"; for example, 100 then 80.
                ' With no creditor, no movement is made.
                If binclusao = True And codigoClienteCredor <> "" Then

                    msgInclusao = "C"
                    movimentarSaldoCredorCliente(codigoClienteCredor, Text12.Text, msgInclusao)
                ElseIf binclusao = False And codigoClienteCredor <> "" Then
                    msgInclusao = "D"
                    movimentarSaldoCredorCliente(codigoClienteCredor, valorAnteriorDaDevolucao, msgInclusao)

                    msgInclusao = "C"
                    movimentarSaldoCredorCliente(codigoClienteCredor, Text12.Text, msgInclusao)
                End If

                MsgBox("Ok! A devolução foi registrada com sucesso!", MsgBoxStyle.Information, "Controle de lojas")
                Me.Close()
            Else
                MsgBox("Informe as peças antes de gravar a devolução!", MsgBoxStyle.Information, "Controle de lojas")
            End If

        Catch ex As Exception
            mostrarErro(ex)
        End Try
    End Sub
    Private Sub Command10_Click(eventSender As Object, eventArgs As EventArgs) Handles Command10.Click
        chamarPesquisaPecaDevolucao()
    End Sub
    ''' <summary>
    ''' Opens the piece search limited to the sale in Text14 with no identification filter. A
    ''' non-empty result goes into Text10, whose TextChanged loads the piece, and focus moves to the
    ''' quantity.
    ''' </summary>
    Private Sub chamarPesquisaPecaDevolucao()
        ' Reset before the search call.
        nRetorno = 0
        cRetorno = localizarPecaDevolucaoVenda("", Text14.Text)

        If cRetorno <> "" Then
            Text10.Text = cRetorno
            Text3.Focus()
        End If

    End Sub
    Private Sub FrmDevolucaoVenda_Load(eventSender As Object, eventArgs As EventArgs) Handles MyBase.Load
        prepararTela()
    End Sub
    ''' <summary>
    ''' Order matters: Limpa_Text clears the boxes, formata_Grid zeroes the totals, and the data
    ''' load then fills them.
    ''' </summary>
    Private Sub prepararTela()
        CentralizaForm(Me)
        Limpa_Text(Me)
        formata_Grid()
        mostrarDadosDevolucao()
        Me.ActiveControl = Text13
    End Sub
    Private Sub Text1_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles Text1.KeyPress
        tratarTeclas(eventArgs)
    End Sub
    ''' <summary>
    ''' Text10 holds an item_da_venda code. A numeric value loads model and identification, sets
    ''' quantity 1 and takes the price from nbase_comissao. Non-numeric text, including the "" set
    ''' by limparCampos, runs no query.
    ''' </summary>
    Private Sub Text10_TextChanged(eventSender As Object, eventArgs As EventArgs) Handles Text10.TextChanged
        readerProduto = Nothing
        Try
            If IsNumeric(Text10.Text) Then
                ' LOCALIZANDO A PEÇA
                instrucaoSQL = "select nbase_comissao,ncolecao,produto.cmodelo,peca.cidentificacao,npreco_venda_vista,nqtde_atual,nconsignacao from produto,peca,item_da_venda where  produto.ncodigo = peca.nproduto and peca.ncodigo = item_da_venda.npeca and item_da_venda.ncodigo = " & Text10.Text
                readerProduto = selecionarSQL(instrucaoSQL)

                ' If no row matches, the fields keep their previous contents.
                If readerProduto.Read Then
                    Text7.Text = readerProduto.Item("cmodelo").ToString
                    Text13.Text = readerProduto.Item("cidentificacao").ToString
                    Text3.Text = "1"
                    Text5.Text = FormatCurrency(readerProduto.Item("nbase_comissao"), 2)
                End If
                readerProduto.Close()

            End If

        Catch ex As Exception
            mostrarErro(ex)
            If readerProduto IsNot Nothing Then readerProduto.Close()
        End Try
    End Sub
    ''' <summary>
    ''' F12 opens the piece search. F11 opens product registration modally if permitted and disposes
    ''' that form afterwards.
    ''' </summary>
    Private Sub Text13_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles Text13.KeyDown
        Dim KeyCode As Integer = eventArgs.KeyCode

        If KeyCode = System.Windows.Forms.Keys.F12 Then
            chamarPesquisaPecaDevolucao()
            Exit Sub
        End If

        If KeyCode = System.Windows.Forms.Keys.F11 Then
            ' *************** CRIAR UMA IDENTIFICAÇÃO DE PEÇA ***************
            If possuiPermissao("Cadastros", "Cadastrar produto") Then
                My.Forms.FrmCadastroDeProdutos.chamadaCompra = False
                My.Forms.FrmCadastroDeProdutos.binclusao = True
                My.Forms.FrmCadastroDeProdutos.ShowDialog()
                My.Forms.FrmCadastroDeProdutos.Dispose()

            End If

            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Enter searches the typed identification within this sale. "cancelada" does nothing, "" calls
    ''' msgReg, and any other result fills Text10 and tabs on. A single quote is swallowed.
    ''' </summary>
    Private Sub Text13_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles Text13.KeyPress
        Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)

        If KeyAscii = 13 Then  ' *******   Enter
            eventArgs.Handled = True

            If Text13.Text <> "" Then
                ' LOCALIZANDO A PEÇA
                cRetorno = localizarPecaDevolucaoVenda(Text13.Text, Text14.Text)

                If cRetorno <> "" And cRetorno <> "cancelada" Then
                    Text10.Text = cRetorno
                    SendKeys.Send("{tab}")
                ElseIf cRetorno = "" Then
                    msgReg(Text13)
                End If

            End If
            Exit Sub
        End If
        ' ***** Aspa simples
        If KeyAscii = 39 Then
            eventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Enter moves to the next control instead of inserting; other keys go to tratarTextBox with 3.
    ''' </summary>
    Private Sub Text3_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles Text3.KeyPress
        Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)

        If KeyAscii = 13 Then
            eventArgs.Handled = True
            System.Windows.Forms.SendKeys.Send("{tab}")
            Exit Sub
        End If

        tratarTextBox(Text3, 3, eventArgs)

    End Sub
    Private Sub Text3_Leave(eventSender As Object, eventArgs As EventArgs) Handles Text3.Leave
        trata_saida_foco(Text3, 3)
    End Sub
    ''' <summary>
    ''' Enter in the price box adds the item; other keys go to tratarTextBox with 4.
    ''' </summary>
    Private Sub Text5_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles Text5.KeyPress
        Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)

        If KeyAscii = 13 Then
            eventArgs.Handled = True
            incluirItem()
            Exit Sub
        End If

        tratarTextBox(Text5, 4, eventArgs)

    End Sub
    Private Sub Text5_Leave(eventSender As Object, eventArgs As EventArgs) Handles Text5.Leave
        trata_saida_foco(Text5, 2)
    End Sub
    ''' <summary>
    ''' After validacao and the quantity check, inserts a piece row in the table's column order: new
    ''' id, return code (Text2), quantity, reason with quotes doubled, unit price, sale item code,
    ''' and quantity × price. For example, 2 × 15 stores 30. It then recomputes the sale total,
    ''' clears the inputs and reloads the grid.
    ''' </summary>
    Private Sub incluirItem()

        Try
            If validacao(Me) Then

                ' *********** verificando se a quantidade devolvida dessa peça não vai exceder o limite ************
                ' *********** devolução de vendas já realizadas ***********

                If validarQuantidadeDevolucao() Then
                    instrucaoSQL = "insert into peca_devolucao_venda values (" & nextId("peca_devolucao_venda") & "," & Text2.Text & "," & CvMoedaFB(Text3.Text) & ",'" & Replace(Text1.Text, "'", "''") & "'," & CvMoedaFB(Text5.Text) & "," & Text10.Text & "," & CvMoedaFB(CDbl(Text3.Text) * CDbl(Text5.Text)) & ");"
                    executarSQL(instrucaoSQL)

                    calcularTotalVenda(Text14.Text)

                    limparCampos()
                    mostra_dados()
                End If
            End If

        Catch ex As Exception
            mostrarErro(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Allows the insert only if earlier returns plus this quantity do not exceed the sold
    ''' quantity. For example, sold 3 and returned 2: adding 2 gives 4 and is refused, while adding
    ''' 1 gives 3 and is accepted.
    ''' </summary>
    Private Function validarQuantidadeDevolucao() As Boolean

        readerProduto = Nothing

        Try
            instrucaoSQL = "select nqtde from item_da_venda where ncodigo = " & Text10.Text
            readerProduto = selecionarSQL(instrucaoSQL)
            readerProduto.Read()

            Dim quantidadeNaVenda As Double

            ' A NULL sold quantity counts as 0, so any return is refused.
            If IsDBNull(readerProduto.Item("nqtde")) = False Then
                quantidadeNaVenda = CDbl(readerProduto.Item("nqtde"))
            Else
                quantidadeNaVenda = 0
            End If

            readerProduto.Close()

            instrucaoSQL = "select sum(nqtde) from peca_devolucao_venda where nitem_da_venda = " & Text10.Text
            readerProduto = selecionarSQL(instrucaoSQL)
            readerProduto.Read()

            Dim quantidadeDevolvida As Double

            ' The aggregate is read under the column name "Sum". NULL, meaning no earlier returns,
            ' counts as 0.
            If IsDBNull(readerProduto.Item("Sum")) = False Then
                quantidadeDevolvida = CDbl(readerProduto.Item("Sum"))
            Else
                quantidadeDevolvida = 0
            End If

            readerProduto.Close()

            Dim quantitadeParaDevolver As Double

            ' Implicit String to Double conversion of the typed quantity.
            quantitadeParaDevolver = Text3.Text

            If (quantidadeDevolvida + quantitadeParaDevolver) > quantidadeNaVenda Then
                MsgBox("Essa devolução vai exceder a quantidade que o cliente comprou dessa peça e por isso essa operação não pode ser realizada!", MsgBoxStyle.Information, "Controle de lojas")
                Return False
            Else
                Return True
            End If


        Catch ex As Exception
            mostrarErro(ex)
            If readerProduto IsNot Nothing Then readerProduto.Close()
            ' Any error rejects the insert.
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Clearing Text10 fires its TextChanged, which does nothing for empty text; focus returns to
    ''' the identification box.
    ''' </summary>
    Private Sub limparCampos()
        Text13.Text = ""
        Text10.Text = ""
        Text7.Text = ""
        Text3.Text = ""
        Text1.Text = ""
        Text5.Text = ""
        Text13.Focus()
    End Sub
    Private Sub Button1Click(sender As System.Object, e As System.EventArgs) Handles button1.Click
        incluirItem()
    End Sub
    ''' <summary>
    ''' Reverses the selected piece: resets nsituacao of the sale item it refers to, deletes the
    ''' row, recomputes the sale total and reloads.
    ''' </summary>
    Private Sub Button3Click(sender As System.Object, e As System.EventArgs) Handles button3.Click
        Try
            ' Blank rows have an empty code, so nothing happens for them.
            If Grid1.CurrentRow.Cells(0).Value.ToString <> "" Then
                If MsgBox("Confirma o estorno dessa devolução?", MsgBoxStyle.YesNo, "Controle de lojas") = MsgBoxResult.Yes Then
                    ' Must run before the delete, because the subquery finds the sale item through
                    ' the row the delete removes.
                    instrucaoSQL = "update item_da_venda set nsituacao=0 where ncodigo = (select nitem_da_venda from peca_devolucao_venda where ncodigo = " & Grid1.CurrentRow.Cells(0).Value.ToString & ")"
                    executarSQL(instrucaoSQL)
                    instrucaoSQL = "delete from peca_devolucao_venda where ncodigo = " & Grid1.CurrentRow.Cells(0).Value.ToString
                    executarSQL(instrucaoSQL)
                    calcularTotalVenda(Text14.Text)
                    mostra_dados()
                End If
            End If
        Catch ex As Exception
            mostrarErro(ex)
        End Try

    End Sub
    Private Sub Button2Click(sender As System.Object, e As System.EventArgs) Handles button2.Click
        limparCampos()
    End Sub
    Private Sub Button4Click(sender As System.Object, e As System.EventArgs) Handles button4.Click
        cancelarDevolucao()
    End Sub
    Private Sub FrmDevolucaoVendaKeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            cancelarDevolucao()
        End If
    End Sub
    ''' <summary>
    ''' Swallows Enter so the grid keeps its current row.
    ''' </summary>
    Private Sub Grid1KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Grid1.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Exit Sub
        End If
    End Sub

End Class
