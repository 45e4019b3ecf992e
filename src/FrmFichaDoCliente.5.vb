' Fills and lays out the purchases, credit movements and contacts grids of the client in
' codigo_cliente. Each loader opens its own connection, clears its grid, and adds one string array
' per record from a reader kept in a class field. It then pads the grid with blank rows through
' criarLinhasBranco and closes the connection in Finally. The formatters set alignment and width
' by column index, so they must match the order of the values each loader adds. Column 0 of every
' grid holds the record code.
Imports System.Data.Common

Partial Public Class FrmFichaDoCliente
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Columns 1 to 8 are centered and column 0, which holds the code, is left as it is.
    ''' </summary>
    Private Sub formatarGridContasRecebidas()
        For ni = 1 To 8
            Grid2.Columns(ni).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            Grid2.Columns(ni).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Next
        Grid2.Columns(1).Width = 85 'vencimento
        Grid2.Columns(2).Width = 95 'valor original
        Grid2.Columns(3).Width = 110 'numero docto
        Grid2.Columns(4).Width = 70 'parcela
        Grid2.Columns(5).Width = 95 'valor pago
        Grid2.Columns(6).Width = 95 'data da baixa
        Grid2.Columns(7).Width = 95 'hora da baixa
        Grid2.Columns(8).Width = 134 'tipo
    End Sub

    ''' <summary>
    ''' The whole range is centered first, then the text columns 2 and 8 are set back to left.
    ''' </summary>
    Private Sub formata_Grid_UltimasCompras()
        For ni = 2 To 8
            Grid3.Columns(ni).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            Grid3.Columns(ni).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Next
        Grid3.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid3.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid3.Columns(8).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid3.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid3.Columns(2).Width = 330 'peça
        Grid3.Columns(3).Width = 50 'qtde
        Grid3.Columns(4).Width = 80 'preço
        Grid3.Columns(5).Width = 80 'total
        Grid3.Columns(6).Width = 75 'data
        Grid3.Columns(7).Width = 60 'hora
        Grid3.Columns(8).Width = 110 'vendedor
    End Sub

    ''' <summary>
    ''' Every item of the client's closed sales (ctipo 'V'), newest sale first. Column 0 holds the
    ''' sale code that Grid3DoubleClick opens.
    ''' </summary>
    Private Sub mostrarUltimasCompras()
        ' The connection is opened before the Try, so a failure here reaches the caller rather
        ' than mostrarErro.
        Dim conexao As DbConnection = getConexao()
        readerUltimasCompras = Nothing
        Try
            Grid3.Rows.Clear()
            ' Inner joins drop items without a piece or product. Left joins keep items lacking a
            ' subgroup, brand or seller, and those values become empty text. Ties on date and time
            ' are ordered by sale code, so the items of one sale stay together in item order.
            readerUltimasCompras = criarComando(conexao, "select venda.ncodigo as nvenda,item_da_venda.ncodigo,peca.cidentificacao,subgrupo.cdescricao as descsub,marca.cnome,produto.cmodelo,peca.ccor,peca.ctamanho," & _
                "item_da_venda.nqtde,item_da_venda.nunitario,item_da_venda.ntotal,venda.ddata,venda.thora,funcionario.cnome as vendedor " & _
                "from venda join item_da_venda on item_da_venda.nvenda = venda.ncodigo join peca on peca.ncodigo = item_da_venda.npeca " & _
                "join produto on produto.ncodigo = peca.nproduto left join subgrupo on subgrupo.ncodigo = produto.nsubgrupo " & _
                "left join marca on marca.ncodigo = produto.nmarca left join funcionario on funcionario.ncodigo = item_da_venda.nfuncionario " & _
                "where venda.ctipo = 'V' and venda.ncliente = @p0 order by venda.ddata desc, venda.thora desc, venda.ncodigo desc, item_da_venda.ncodigo", CInt(codigo_cliente)).ExecuteReader()
            While readerUltimasCompras.Read
                ' There are nine values, matching columns 0 to 8. The description joins
                ' identification, subgroup, brand, model, color and size with " \ ", so a missing
                ' brand leaves an empty piece between two separators.
                Dim row() As String = {readerUltimasCompras("nvenda").ToString,
                                       readerUltimasCompras("ncodigo").ToString,
                                       readerUltimasCompras("cidentificacao").ToString & " \ " & readerUltimasCompras("descsub").ToString & " \ " & readerUltimasCompras("cnome").ToString & " \ " & readerUltimasCompras("cmodelo").ToString & " \ " & readerUltimasCompras("ccor").ToString & " \ " & readerUltimasCompras("ctamanho").ToString,
                                       FormatNumber(readerUltimasCompras("nqtde"), 2),
                                       FormatCurrency(readerUltimasCompras("nunitario")),
                                       FormatCurrency(readerUltimasCompras("ntotal")),
                                       formatarData(readerUltimasCompras("ddata").ToString),
                                       readerUltimasCompras("thora").ToString,
                                       readerUltimasCompras("vendedor").ToString}
                Grid3.Rows.Add(row)
            End While
            readerUltimasCompras.Close()
            ' The grid is padded with blank rows up to 17.
            criarLinhasBranco(Grid3, 17)
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            conexao.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Columns 2 to 7 are centered, except the description, column 4, which is left-aligned. Code
    ''' and origin, columns 0 and 1, are untouched.
    ''' </summary>
    Private Sub formatarGridCredito()
        For ni = 2 To 7
            Grid4.Columns(ni).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            Grid4.Columns(ni).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Next
        Grid4.Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid4.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid4.Columns(2).Width = 80 'data
        Grid4.Columns(3).Width = 70 'hora
        Grid4.Columns(4).Width = 375 'descrição
        Grid4.Columns(5).Width = 90 'valor
        Grid4.Columns(6).Width = 50 'tipo
        Grid4.Columns(7).Width = 110 'acumulado
    End Sub

    ''' <summary>
    ''' The client's credit movements in date order: manual ones (M), payments made with credit (B)
    ''' and sale returns credited to the client (D). Column 1 holds that origin and column 6 the
    ''' C/D type, both read by the credit buttons; Acumulado is the running balance. Text8 shows
    ''' the balance stored on the client, which "Recalcular saldo" rebuilds from these movements.
    ''' </summary>
    Sub mostrarMovimentoCredito()
        Dim conexao As DbConnection = getConexao()
        readerCredito = Nothing
        Try
            ' The selected index is saved before clearing, so a reload after a credit button keeps
            ' the user on the same row.
            If Not Grid4.CurrentRow Is Nothing Then
                indice = Grid4.CurrentRow.Index
            Else
                indice = 0
            End If
            Grid4.Rows.Clear()
            ' Example: movements C 100, D 30 and C 20 show running balances of 100, 70 and 90.
            ' Ordering by date and then code fixes the order of movements that share a date.
            Dim acumulado As Double = 0
            readerCredito = criarComando(conexao, "select codigo,origem,data,historico,valor,tipo from view_movimento_credito_cliente where cliente = @p0 order by data, codigo", CInt(codigo_cliente)).ExecuteReader()
            While readerCredito.Read
                ' Any type other than C is subtracted.
                If readerCredito("tipo").ToString = "C" Then
                    acumulado = acumulado + CDbl(readerCredito("valor"))
                Else
                    acumulado = acumulado - CDbl(readerCredito("valor"))
                End If
                Dim row() As String = {readerCredito("codigo").ToString,
                                       readerCredito("origem").ToString,
                                       formatarData(readerCredito("data").ToString),
                                       formatarData(readerCredito("data").ToString, "HH:mm:ss"),
                                       readerCredito("historico").ToString,
                                       FormatCurrency(readerCredito("valor")),
                                       readerCredito("tipo").ToString,
                                       FormatCurrency(acumulado)}
                Grid4.Rows.Add(row)
            End While
            readerCredito.Close()
            criarLinhasBranco(Grid4, 15)
            selecionarLinhaGrid(Grid4, indice, 2)
            ' This shows the stored balance from getSaldoCredorCliente, not acumulado.
            Text8.Text = FormatCurrency(getSaldoCredorCliente(codigo_cliente))
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            conexao.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Only the date column is centered. Employee and description keep the default alignment.
    ''' </summary>
    Private Sub formatarGridContatos()
        Grid5.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid5.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid5.Columns(1).Width = 85 'data
        Grid5.Columns(2).Width = 150 'funcionário
        Grid5.Columns(3).Width = 540 'descrição
    End Sub

    ''' <summary>The client's contacts (table contato), newest first. Column 0 holds the contact code.</summary>
    Sub mostrarContatos()
        Dim conexao As DbConnection = getConexao()
        readerContato = Nothing
        Try
            Grid5.Rows.Clear()
            ' The left join keeps contacts with no employee, whose name is then blank. Contacts on
            ' the same date are shown newest code first.
            readerContato = criarComando(conexao, "select contato.ncodigo,contato.ddata_contato,funcionario.cnome,contato.cdescricao from contato " & _
                "left join funcionario on funcionario.ncodigo = contato.nfuncionario where contato.ncliente = @p0 order by contato.ddata_contato desc, contato.ncodigo desc", CInt(codigo_cliente)).ExecuteReader()
            While readerContato.Read
                Dim row() As String = {readerContato("ncodigo").ToString,
                                       formatarData(readerContato("ddata_contato").ToString),
                                       readerContato("cnome").ToString,
                                       readerContato("cdescricao").ToString}
                Grid5.Rows.Add(row)
            End While
            readerContato.Close()
            ' The grid is padded with blank rows up to 15.
            criarLinhasBranco(Grid5, 15)
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            conexao.Close()
        End Try
    End Sub

End Class
