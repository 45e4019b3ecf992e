' Builds three HTML reports of purchase, sales and stock figures for a date range: by brand within
' one collection, by brand overall, and by purchase for one supplier. Each method runs one SQL
' query through selecionarSQL and writes a fixed page header into a StringBuilder. It then appends
' one table row per reader record and a closing block. Finally it passes the markup, a flag saying
' whether any data row was written, and an orientation name to mostrarRelatorio. Dates go through
' CvDataFB for the SQL text and through formatarData for the titles, and numeric codes go through
' CLng. Before showing the report, each method closes its reader; on any exception it calls
' mostrarErro and closes the reader if one was opened.
Imports System.Data.Common

Partial Module ModuloRelatoriosMovimentacao
    ''' <summary>
    ''' Lists every brand with its purchases, sales, sell-through percentage, current stock and
    ''' stock cost for one collection, but writes a row only for brands that bought units of that
    ''' collection in the period. It ends with a totals row, and the report is shown with the
    ''' "paisagem" orientation.
    ''' </summary>
    Public Sub relatorioAnaliseComprasVendasPorColecao(ByVal d1 As String, ByVal d2 As String, ByVal codigoColecao As String, ByVal nomeColecao As String)
        ' Declared outside the Try so the Catch block can still close the reader when a later step
        ' throws.
        Dim consulta As DbDataReader = Nothing

        Try

            ' Per-row values; every one of them is reassigned on each pass of the loop, so nothing
            ' carries over from the previous brand.
            Dim qtdeCompra As Double
            Dim totalCompra As Double
            Dim qtdeVenda As Double
            Dim totalVenda As Double
            Dim estoqueAtual As Double
            Dim total As Double

            ' Becomes True only when a brand row passes the purchase filter below, so a period
            ' with no purchases reports no records even though the totals row is still built.
            Dim havRegistro As Boolean = False

            ' Running totals for the footer row, added up only from the rows that are actually
            ' written.
            Dim somaqtdeCompra As Double = 0
            Dim somatotalCompra As Double = 0
            Dim somaqtdeVenda As Double = 0
            Dim somatotalVenda As Double = 0
            ' Holds the sum of the per-row percentages during the loop and is turned into their
            ' plain average after it.
            Dim somatmpmedidaCompra As Double = 0
            Dim somaestoqueAtual As Double = 0
            Dim somatotal As Double = 0

            ' Number of rows written, used as the divisor for the average percentage.
            Dim qtdeRegistro As Integer = 0

            ' The outer query reads every brand, ordered by name. Each correlated subquery ties
            ' back to the current brand through marca.ncodigo and filters on the collection. The
            ' four purchase and sale sums are limited to the date range, and the sale sums count
            ' only items whose cdevolucao is 'N'. The two stock columns have no date filter: they
            ' sum nqtde_atual and nqtde_atual * npreco_custo over all of the brand's pieces in the
            ' collection. CLng throws on a non-numeric collection code, and that lands in the
            ' Catch.
            consulta = selecionarSQL("select ncodigo,cnome, " & _
                                        "(select sum(ic.nqtde) from compra cp,item_da_compra ic,peca pc,produto pt where cp.ddata between '" & CvDataFB(d1) & "' and '" & CvDataFB(d2) & "'  and cp.ncodigo = ic.ncompra and ic.npeca = pc.ncodigo and pc.nproduto = pt.ncodigo and pt.nmarca = marca.ncodigo and pt.ncolecao = " & CLng(codigoColecao) & ") as qtdeCompra, " & _
                                        "(select sum(ic.ntotal) from compra cp,item_da_compra ic,peca pc,produto pt where cp.ddata between '" & CvDataFB(d1) & "' and '" & CvDataFB(d2) & "' and cp.ncodigo = ic.ncompra and ic.npeca = pc.ncodigo and pc.nproduto = pt.ncodigo and pt.nmarca = marca.ncodigo and pt.ncolecao = " & CLng(codigoColecao) & ") as totalCompra, " & _
                                        "(select sum(iv.nqtde) from venda vd,item_da_venda iv,peca pc,produto pt where cdevolucao = 'N' and vd.ddata between '" & CvDataFB(d1) & "' and '" & CvDataFB(d2) & "' and vd.ncodigo = iv.nvenda and iv.npeca = pc.ncodigo and pc.nproduto = pt.ncodigo and pt.nmarca = marca.ncodigo and pt.ncolecao = " & CLng(codigoColecao) & ") as qtdeVenda, " & _
                                        "(select sum(iv.nbase_comissao) from venda vd,item_da_venda iv,peca pc,produto pt where cdevolucao = 'N' and vd.ddata between '" & CvDataFB(d1) & "' and '" & CvDataFB(d2) & "' and vd.ncodigo = iv.nvenda and iv.npeca = pc.ncodigo and pc.nproduto = pt.ncodigo and pt.nmarca = marca.ncodigo and pt.ncolecao = " & CLng(codigoColecao) & ") as totalVenda, " & _
                                        "(select sum(nqtde_atual) from peca,produto where produto.ncodigo = peca.nproduto and produto.nmarca = marca.ncodigo and produto.ncolecao = " & CLng(codigoColecao) & ") as estoqueAtual, " & _
                                        "(select sum(nqtde_atual * npreco_custo) from peca,produto where produto.nCodigo = peca.nproduto and nmarca = marca.ncodigo and produto.ncolecao = " & CLng(codigoColecao) & ") as total " & _
                                    " from marca order by cnome")

            Dim html As New System.Text.StringBuilder

            html.AppendLine("<html>")
            html.AppendLine(vbTab & "<head>")
            html.AppendLine(vbTab & vbTab & "<title>Análise de compras e vendas por coleção e período</title>")
            html.AppendLine(vbTab & vbTab & "<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            html.AppendLine(getEstilo())
            html.AppendLine(vbTab & "</head>")
            html.AppendLine("<body>")

            ' The table is nine columns wide: the MARCA header spans two of them (code and name),
            ' followed by seven figure columns, matching the nine cells each data row writes.
            html.AppendLine(vbTab & vbTab & "<table align='center' style='width: 270mm;'>")
            html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='9' class='titulo'>")
            html.AppendLine(nome_empresa)
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            html.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='9' class='primeiroSubTitulo'>Análise de compras e vendas por coleção e período</td>")
            html.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' The title shows the period through formatarData, while the query used CvDataFB on
            ' the same two strings.
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='9' class='segundoSubTitulo'>Período de " & formatarData(d1) & " a " & formatarData(d2) & " </td>")
            html.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='9' class='segundoSubTitulo'>Coleção: " & nomeColecao & " </td>")
            html.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            html.AppendLine(vbTab & vbTab & vbTab & "<tr style='height: 10mm;'>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='9'></td>")
            html.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaEsquerda' " & vbTab & "style='width: 19%;' colspan='2'>MARCA</td>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' " & vbTab & "style='width: 11%;'>COMPRAS</td>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' " & vbTab & "style='width: 11%;'>TOTAL</td>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' " & vbTab & "style='width: 11%;'>VENDAS</td>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' " & vbTab & "style='width: 11%;'>TOTAL</td>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' " & vbTab & "style='width: 11%;'>MARGEM</td>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' " & vbTab & "style='width: 11%;'>ESTOQUE</td>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' " & vbTab & "style='width: 11%;'>CUSTO</td>")
            html.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='9'>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            html.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            Dim margem As Double

            ' One record per brand; the brands that the filter below drops still take part in the
            ' query.
            While (consulta.Read)

                ' SUM over no matching rows gives NULL in SQL, so each aggregate is checked for
                ' DBNull and treated as zero.
                If Not IsDBNull(consulta("qtdeCompra")) Then
                    qtdeCompra = consulta("qtdeCompra")
                Else
                    qtdeCompra = 0
                End If

                If Not IsDBNull(consulta("totalCompra")) Then
                    totalCompra = consulta("totalCompra")
                Else
                    totalCompra = 0
                End If

                If Not IsDBNull(consulta("qtdeVenda")) Then
                    qtdeVenda = consulta("qtdeVenda")
                Else
                    qtdeVenda = 0
                End If

                If Not IsDBNull(consulta("totalVenda")) Then
                    totalVenda = consulta("totalVenda")
                Else
                    totalVenda = 0
                End If

                ' Percentage of purchased units that were sold in the period. For example, 40
                ' bought and 30 sold gives 30 * 100 / 40 = 75.00%; with no purchases it is 0, so
                ' there is no division by zero.
                If qtdeCompra > 0 Then
                    margem = (qtdeVenda * 100) / qtdeCompra
                Else
                    margem = 0
                End If

                If Not IsDBNull(consulta("estoqueAtual")) Then
                    estoqueAtual = consulta("estoqueAtual")
                Else
                    estoqueAtual = 0
                End If

                If Not IsDBNull(consulta("total")) Then
                    total = consulta("total")
                Else
                    total = 0
                End If

                ' Only brands with purchased units in the period are written and counted. A brand
                ' with sales or stock in the collection but no purchases in the range is left out
                ' of both the rows and the totals.
                If qtdeCompra > 0 Then

                    somaqtdeCompra += qtdeCompra
                    somatotalCompra += totalCompra
                    somaqtdeVenda += qtdeVenda
                    somatotalVenda += totalVenda
                    ' Adds the row's percentage, not its quantities, so the footer shows an
                    ' unweighted mean of the row percentages.
                    somatmpmedidaCompra += margem
                    somaestoqueAtual += estoqueAtual
                    somatotal += total

                    qtdeRegistro += 1

                    html.AppendLine(vbTab & vbTab & "<tr>")
                    html.AppendLine(vbTab & vbTab & vbTab & "<td align='left'>")
                    ' First of the two cells under the MARCA header: the brand code, then the
                    ' brand name.
                    html.AppendLine(consulta("ncodigo").ToString)
                    html.AppendLine(vbTab & vbTab & vbTab & "</td>")
                    html.AppendLine(vbTab & vbTab & vbTab & "<td align='left'>")
                    html.AppendLine(consulta("cnome").ToString)
                    html.AppendLine(vbTab & vbTab & vbTab & "</td>")
                    html.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                    ' CInt rounds the Double to the nearest integer, with halves going to the even
                    ' neighbour. A value outside the Integer range throws and is handled by the
                    ' Catch.
                    html.AppendLine(CStr(CInt(qtdeCompra)))
                    html.AppendLine(vbTab & vbTab & vbTab & "</td>")
                    html.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                    ' Two decimal places, with the currency format of the current culture.
                    html.AppendLine(FormatCurrency(totalCompra, 2))
                    html.AppendLine(vbTab & vbTab & vbTab & "</td>")
                    html.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                    html.AppendLine(CStr(CInt(qtdeVenda)))
                    html.AppendLine(vbTab & vbTab & vbTab & "</td>")
                    html.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                    html.AppendLine(FormatCurrency(totalVenda, 2))
                    html.AppendLine(vbTab & vbTab & vbTab & "</td>")
                    html.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                    ' The percent sign is added by hand because FormatNumber only formats the
                    ' number.
                    html.AppendLine(FormatNumber(margem, 2) & "%")
                    html.AppendLine(vbTab & vbTab & vbTab & "</td>")
                    html.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                    html.AppendLine(CStr(CInt(estoqueAtual)))
                    html.AppendLine(vbTab & vbTab & vbTab & "</td>")
                    html.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                    html.AppendLine(FormatCurrency(total, 2))
                    html.AppendLine(vbTab & vbTab & vbTab & "</td>")

                    havRegistro = True

                End If

            End While

            ' Plain mean of the written rows' percentages. Rows of 75% (100 bought, 75 sold) and
            ' 25% (4 bought, 1 sold) give 50.00%, while the pooled ratio 76 * 100 / 104 would be
            ' about 73.08%. When no row was written, the footer shows 0.
            If qtdeRegistro > 0 Then
                somatmpmedidaCompra = somatmpmedidaCompra / qtdeRegistro
            Else
                somatmpmedidaCompra = 0
            End If

            ' The separator and totals row are always appended, so an empty period still produces
            ' a footer of zeros.
            html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='9'>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            html.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td></td>")
            ' The first cell is left empty so that TOTAL sits under the brand-name column and the
            ' sums line up with their columns.
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td align='right'><b>TOTAL:</b></td>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td align='center'><b>" & CInt(somaqtdeCompra) & "</b></td>")
            ' The omitted arguments leave FormatCurrency on its defaults, unlike the rows, which
            ' ask for two decimals explicitly.
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td align='center'><b>" & FormatCurrency(somatotalCompra, , , , ) & "</b></td>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td align='center'><b>" & CInt(somaqtdeVenda) & "</b></td>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td align='center'><b>" & FormatCurrency(somatotalVenda, , , , ) & "</b></td>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td align='center'><b>" & FormatNumber(somatmpmedidaCompra, 2) & "%</b></td>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td align='center'><b>" & CInt(somaestoqueAtual) & "</b></td>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td align='center'><b>" & FormatCurrency(somatotal, , , , ) & "</b></td>")
            html.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            html.AppendLine(vbTab & vbTab & "</table>")
            html.AppendLine(vbTab & "</body>")
            html.AppendLine("</html>")

            ' Closed before the report is shown, so the reader is released even while the report
            ' is on screen.
            consulta.Close()

            ' The flag lets mostrarRelatorio know whether any brand row was written, and
            ' "paisagem" is the orientation name this report passes.
            mostrarRelatorio(html.ToString, havRegistro, "paisagem")

        Catch ex As Exception
            ' Any failure (conversion, query, formatting or display) is reported through
            ' mostrarErro, then the reader is closed if it had been assigned.
            mostrarErro(ex)
            If Not consulta Is Nothing Then
                consulta.Close()
            End If
        End Try

    End Sub
    ''' <summary>
    ''' Lists each brand that had sale items in the period, with purchase and sale quantities and
    ''' totals, the sales-minus-purchases balance and that balance as a percentage of purchases.
    ''' Rows are sorted by sales total, and there is no totals row.
    ''' </summary>
    Public Sub relatorioResumoVendasMarcas(ByVal d1 As String, ByVal d2 As String)
        ' Kept outside the Try so the Catch can close it.
        Dim consulta As DbDataReader = Nothing

        Try

            Dim qtdeCompra As Double
            Dim totalCompra As Double
            Dim qtdeVenda As Double
            Dim totalVenda As Double
            Dim saldo As Double
            Dim tmpmedidaCompra As Double

            ' Set on the first record, since every record returned by the query is written.
            Dim havRegistro As Boolean = False

            ' The outer join over venda, item_da_venda, peca, produto and marca, grouped by brand,
            ' returns only brands with at least one sale item dated in the period. It does not
            ' check cdevolucao, so a brand whose only items are returns still appears, with its
            ' sale sums coming back as NULL. The correlated subqueries give the same four sums as
            ' the collection report, without the collection filter. "order by 6 desc" sorts on the
            ' sixth selected column, totalVenda, largest first, then by brand name.
            consulta = selecionarSQL("select marca.ncodigo, marca.cnome, " & _
                                        "(select sum(ic.nqtde) from compra cp,item_da_compra ic,peca pc,produto pt where cp.ddata between '" & CvDataFB(d1) & "' and '" & CvDataFB(d2) & "'  and cp.ncodigo = ic.ncompra and ic.npeca = pc.ncodigo and pc.nproduto = pt.ncodigo and pt.nmarca = marca.ncodigo) as qtdeCompra, " & _
                                        "(select sum(ic.ntotal) from compra cp,item_da_compra ic,peca pc,produto pt where cp.ddata between '" & CvDataFB(d1) & "' and '" & CvDataFB(d2) & "' and cp.ncodigo = ic.ncompra and ic.npeca = pc.ncodigo and pc.nproduto = pt.ncodigo and pt.nmarca = marca.ncodigo) as totalCompra, " & _
                                        "(select sum(iv.nqtde) from venda vd,item_da_venda iv,peca pc,produto pt where cdevolucao = 'N' and vd.ddata between '" & CvDataFB(d1) & "' and '" & CvDataFB(d2) & "' and vd.ncodigo = iv.nvenda and iv.npeca = pc.ncodigo and pc.nproduto = pt.ncodigo and pt.nmarca = marca.ncodigo) as qtdeVenda, " & _
                                        "(select sum(iv.nbase_comissao) from venda vd,item_da_venda iv,peca pc,produto pt where cdevolucao = 'N' and vd.ddata between '" & CvDataFB(d1) & "' and '" & CvDataFB(d2) & "' and vd.ncodigo = iv.nvenda and iv.npeca = pc.ncodigo and pc.nproduto = pt.ncodigo and pt.nmarca = marca.ncodigo) as totalVenda " & _
                                        "from venda, item_da_venda, peca, produto, marca where venda.ddata between '" & CvDataFB(d1) & "'  and '" & CvDataFB(d2) & "' and venda.ncodigo = item_da_venda.nvenda and item_da_venda.npeca = peca.ncodigo and peca.nproduto = produto.ncodigo and produto.nmarca = marca.ncodigo " & _
                                        "group by marca.ncodigo, marca.cnome " & _
                                        "order by 6 desc, marca.cnome")

            Dim html As New System.Text.StringBuilder

            html.AppendLine("<html>")
            html.AppendLine(vbTab & "<head>")
            html.AppendLine(vbTab & vbTab & "<title>Resumo de vendas por marcas</title>")
            html.AppendLine(vbTab & vbTab & "<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            html.AppendLine(getEstilo())
            html.AppendLine(vbTab & "</head>")
            html.AppendLine("<body>")

            ' Seven columns: the brand name followed by six figure columns, matching the seven
            ' cells each row writes.
            html.AppendLine(vbTab & vbTab & "<table align='center'>")
            html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='7' class='titulo'>")
            html.AppendLine(nome_empresa)
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            html.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='7' class='primeiroSubTitulo'>Resumo de vendas por marcas</td>")
            html.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='7' class='segundoSubTitulo'>Período de " & formatarData(d1) & " a " & formatarData(d2) & " </td>")
            html.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            html.AppendLine(vbTab & vbTab & vbTab & "<tr style='height: 10mm;'>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='7'></td>")
            html.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaEsquerda' " & vbTab & "style='width: 34%'>MARCA</td>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' " & vbTab & "style='width: 11%'>COMPRAS</td>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' " & vbTab & "style='width: 11%'>TOTAL</td>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' " & vbTab & "style='width: 11%'>VENDAS</td>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' " & vbTab & "style='width: 11%'>TOTAL</td>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' " & vbTab & "style='width: 11%'>SALDO</td>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' " & vbTab & "style='width: 11%'>LUCRO</td>")
            html.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='7'>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            html.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            ' Each record is one brand; the four NULL checks below turn empty sums into zero.
            While (consulta.Read)

                If Not IsDBNull(consulta("qtdeCompra")) Then
                    qtdeCompra = consulta("qtdeCompra")
                Else
                    qtdeCompra = 0
                End If

                If Not IsDBNull(consulta("totalCompra")) Then
                    totalCompra = consulta("totalCompra")
                Else
                    totalCompra = 0
                End If

                If Not IsDBNull(consulta("qtdeVenda")) Then
                    qtdeVenda = consulta("qtdeVenda")
                Else
                    qtdeVenda = 0
                End If

                If Not IsDBNull(consulta("totalVenda")) Then
                    totalVenda = consulta("totalVenda")
                Else
                    totalVenda = 0
                End If

                ' The balance of sales minus purchases in money. It goes negative when more was
                ' spent on purchases than was sold.
                saldo = totalVenda - totalCompra

                ' Balance as a percentage of the purchase total. For example, purchases of 1000
                ' and sales of 1300 give a balance of 300 and 300 * 100 / 1000 = 30.00%. A zero
                ' purchase total gives 0%, while a negative total still divides.
                If totalCompra <> 0 Then
                    tmpmedidaCompra = (saldo * 100) / totalCompra
                Else
                    tmpmedidaCompra = 0
                End If

                html.AppendLine(vbTab & vbTab & "<tr>")
                html.AppendLine(vbTab & vbTab & vbTab & "<td align='left'>")
                ' Only the brand name is written here, unlike the collection report, which also
                ' shows the code.
                html.AppendLine(consulta("cnome").ToString)
                html.AppendLine(vbTab & vbTab & vbTab & "</td>")
                html.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                ' Quantities are rounded to whole numbers by CInt; a value too large for Integer
                ' throws into the Catch.
                html.AppendLine(CStr(CInt(qtdeCompra)))
                html.AppendLine(vbTab & vbTab & vbTab & "</td>")
                html.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                html.AppendLine(FormatCurrency(totalCompra, 2))
                html.AppendLine(vbTab & vbTab & vbTab & "</td>")
                html.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                html.AppendLine(CStr(CInt(qtdeVenda)))
                html.AppendLine(vbTab & vbTab & vbTab & "</td>")
                html.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                html.AppendLine(FormatCurrency(totalVenda, 2))
                html.AppendLine(vbTab & vbTab & vbTab & "</td>")
                html.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                html.AppendLine(FormatCurrency(saldo, 2))
                html.AppendLine(vbTab & vbTab & vbTab & "</td>")
                html.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                html.AppendLine(FormatNumber(tmpmedidaCompra, 2) & "%")
                html.AppendLine(vbTab & vbTab & vbTab & "</td>")

                havRegistro = True

            End While

            ' Only a closing separator follows the rows; no totals are calculated for this report.
            html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='7'>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            html.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            html.AppendLine(vbTab & vbTab & "</table>")
            html.AppendLine(vbTab & "</body>")
            html.AppendLine("</html>")

            consulta.Close()

            ' Written in the "retrato" orientation, with the flag telling whether any brand row
            ' was produced.
            mostrarRelatorio(html.ToString, havRegistro, "retrato")

        Catch ex As Exception
            ' Errors are shown through mostrarErro, and the reader is closed if it was assigned.
            mostrarErro(ex)
            If Not consulta Is Nothing Then
                consulta.Close()
            End If
        End Try

    End Sub
    ''' <summary>
    ''' Lists the purchases from one supplier within a date range, one row per purchase with its
    ''' piece count. It ends with the total number of pieces and the sum of the purchase values, and
    ''' the report is shown in the "retrato" orientation.
    ''' </summary>
    Public Sub relatorioComprasPorFornecedor(ByVal dataInicial As String, ByVal dataFinal As String, ByVal codigoFornecedor As String, ByVal nomeFornecedor As String)
        Dim consulta As DbDataReader = Nothing

        Try

            Dim havRegistro As Boolean = False

            ' Piece total is kept as Integer and added one purchase at a time, while the money
            ' total is a Double.
            Dim qtdeTotal As Integer = 0
            Dim vlrTotal As Double = 0

            ' The join with item_da_compra yields one row per purchase item. Grouping by the
            ' purchase columns collapses these back to one row per purchase, so nvalor is read
            ' once per purchase while the unaliased sum adds up its item quantities. Purchases
            ' with no items drop out because of the inner join. There is no order by, so rows come
            ' in whatever order the database returns. CLng throws on a non-numeric supplier code.
            consulta = selecionarSQL("select compra.ncodigo, compra.ddata, compra.cnumero, compra.nvalor, compra.cobs, sum(item_da_compra.nqtde) " & _
                                        "from fornecedor, compra, item_da_compra " & _
                                        "where " & _
                                            "compra.ddata between '" & CvDataFB(dataInicial) & "' and '" & CvDataFB(dataFinal) & "' " & _
                                            "and fornecedor.ncodigo = " & CLng(codigoFornecedor) & " " & _
                                            "and fornecedor.ncodigo = compra.nfornecedor " & _
                                            "and compra.ncodigo = item_da_compra.ncompra " & _
                                        "group by compra.ncodigo, compra.ddata, compra.cnumero, compra.nvalor, compra.cobs")

            Dim html As New System.Text.StringBuilder

            html.AppendLine("<html>")
            html.AppendLine(vbTab & "<head>")
            html.AppendLine(vbTab & vbTab & "<title>Compras por fornecedor</title>")
            html.AppendLine(vbTab & vbTab & "<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            html.AppendLine(getEstilo())
            html.AppendLine(vbTab & "</head>")
            html.AppendLine("<body>")

            ' Six columns, matching the six header cells and the six cells written per purchase.
            html.AppendLine(vbTab & vbTab & "<table align='center'>")
            html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6' class='titulo'>")
            html.AppendLine(nome_empresa)
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            html.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6' class='primeiroSubTitulo'>Compras por fornecedor</td>")
            html.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6' class='segundoSubTitulo'>Período de " & formatarData(dataInicial.ToString) & " a " & formatarData(dataFinal.ToString) & " </td>")
            html.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6' class='segundoSubTitulo'>Fornecedor: " & nomeFornecedor & "</td>")
            html.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            html.AppendLine(vbTab & vbTab & vbTab & "<tr style='height: 10mm;'>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6'></td>")
            html.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaEsquerda' style='width: 11%;'>CÓDIGO</td>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro'   style='width: 11%;'>DATA</td>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro'   style='width: 16%;'>NOTA</td>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro'   style='width: 11%;'>VALOR</td>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaEsquerda' style='width: 40%;'>OBS</td>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro'   style='width: 11%;'>PEÇAS</td>")
            html.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6'>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            html.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            ' Every record is written, and each one adds to both footer totals.
            While (consulta.Read)
                html.AppendLine(vbTab & vbTab & "<tr>")
                html.AppendLine(vbTab & vbTab & vbTab & "<td align='left'>")
                html.AppendLine(consulta("ncodigo").ToString)
                html.AppendLine(vbTab & vbTab & vbTab & "</td>")
                html.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                ' The date column is turned into a string and passed through the same formatarData
                ' used for the period title.
                html.AppendLine(formatarData(consulta("ddata").ToString))
                html.AppendLine(vbTab & vbTab & vbTab & "</td>")
                html.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                html.AppendLine(consulta("cnumero").ToString)
                html.AppendLine(vbTab & vbTab & vbTab & "</td>")
                html.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                ' nvalor is the value stored on the purchase itself, not a sum of its items.
                html.AppendLine(FormatCurrency(consulta("nvalor"), , , , ))
                html.AppendLine(vbTab & vbTab & vbTab & "</td>")
                html.AppendLine(vbTab & vbTab & vbTab & "<td align='left'>")
                html.AppendLine(consulta("cobs").ToString)
                html.AppendLine(vbTab & vbTab & vbTab & "</td>")
                html.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                ' The aggregate has no alias, so the code reads it by the name "sum"; giving it an
                ' alias in the query means changing this lookup and the one below to match.
                html.AppendLine(CStr(CInt(consulta("sum"))))
                html.AppendLine(vbTab & vbTab & vbTab & "</td>")

                ' CInt rounds each purchase's quantity before adding it, so the footer equals the
                ' sum of the displayed piece counts.
                qtdeTotal += CInt(consulta("sum"))
                ' Because of the grouping, each purchase value is added exactly once.
                vlrTotal += CDbl(consulta("nvalor"))

                havRegistro = True

            End While

            html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6'>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            html.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' The two totals take a full-width row each, styled with the total class, instead of
            ' sitting under their columns.
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6' class='total'>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "PEÇAS: " & qtdeTotal)
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            html.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6' class='total'>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "TOTAL: " & FormatCurrency(vlrTotal, , , , ))
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            html.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            html.AppendLine(vbTab & vbTab & "</table>")
            html.AppendLine(vbTab & "</body>")
            html.AppendLine("</html>")

            ' The reader is closed before the report is displayed.
            consulta.Close()

            ' The flag tells mostrarRelatorio whether any purchase row was written.
            mostrarRelatorio(html.ToString, havRegistro, "retrato")

        Catch ex As Exception
            ' The error goes to mostrarErro, and the reader is closed if the query had been
            ' opened.
            mostrarErro(ex)
            If Not consulta Is Nothing Then
                consulta.Close()
            End If
        End Try

    End Sub
End Module
