' Builds three HTML reports from database rows and passes each finished page to
' ModuloRelatorioUteis.mostrarRelatorio. The reports are a purchase statement, a sale statement
' and a receipt for a record in the prova table. Each method follows the same path. It reads one
' header row and turns it into text, opens a reader over the item rows, and appends HTML to a
' StringBuilder. While writing each item row it adds to running totals, then writes a totals row.
' Last, it closes its readers and shows the page. Any exception goes to
' ModuloValidacoes.mostrarErro, and the Catch block closes whatever readers are still assigned.
Imports System.Data.Common
Imports System.Text

Partial Public Module ModuloRelatoriosMovimentacao

#Region "Relatórios - Estoque"
    ''' <summary>
    ''' Writes a landscape HTML statement for one row of the compra table. It joins the supplier
    ''' header with the purchase lines from view_compras and ends with quantity, cost, sale-value
    ''' totals and a profit margin.
    ''' </summary>
    Public Sub relatorioComprasPrimeiroModelo(ByVal codigoCompra As String)
        ' Declared outside the Try so the Catch block can close it. It holds the header reader
        ' first and the item reader later.
        Dim oDadosCompra As DbDataReader = Nothing

        Try
            Dim Relatorio As StringBuilder

            Dim CabecalhoFornecedor As String
            ' valor_venda, valor_total and quantidade accumulate over every item row. They feed
            ' the totals row and the margin calculation.
            Dim valor_venda As Double
            Dim valor_total As Double
            Dim quantidade As Double
            Dim dialogfinal As String

            ' Becomes True only once at least one item row has been written. mostrarRelatorio
            ' receives it so it can tell an empty report from a filled one.
            Dim aviso As Boolean = False

            quantidade = 0
            valor_total = 0
            valor_venda = 0

            ' CLng turns the code into a number before it is concatenated into the SQL. A
            ' non-numeric or empty codigoCompra throws here, before any query runs, and ends in
            ' the Catch block.
            oDadosCompra = ModuloDataBase.selecionarSQL("select fornecedor.cfantasia, compra.ddata, compra.cnumero, compra.ncodigo, compra.nvalor from compra, fornecedor where compra.ncodigo = " & CLng(codigoCompra) & " and compra.nfornecedor = fornecedor.ncodigo")
            ' The return value of Read is not checked. If no compra row matches, the Item calls on
            ' the next line throw, and the error goes to mostrarErro.
            oDadosCompra.Read()

            ' The header text is built completely while the first reader is still positioned on
            ' its row. This matters because the same variable is reassigned to the item reader two
            ' lines later.
            CabecalhoFornecedor = "Fornecedor: " + oDadosCompra.Item("cfantasia").ToString() + " - Data: " + ModuloValidacoes.formatarData(oDadosCompra.Item("ddata").ToString()) + " - Número: " + oDadosCompra.Item("cnumero").ToString() + " - Código: " & oDadosCompra.Item("ncodigo").ToString() + " - Valor: " & FormatCurrency(oDadosCompra.Item("nvalor"))

            ' The header reader must be closed before oDadosCompra is overwritten. Otherwise this
            ' reader would be left open with no reference, and the Catch block could no longer
            ' reach it.
            oDadosCompra.Close()

            '-------------------CONSULTA/PEÇAS--------------------------'

            oDadosCompra = ModuloDataBase.selecionarSQL("select * from view_compras where codigo_compra = " & CLng(codigoCompra) & " order by cidentificacao")

            ' The page is built in memory and shown only after the last row is appended, so a
            ' failure midway never displays a half-built report.
            Relatorio = New StringBuilder

            Relatorio.AppendLine("<html>")
            Relatorio.AppendLine(vbTab & "<head>")
            Relatorio.AppendLine(vbTab & vbTab & "<title>Demonstrativo de compras</title>")
            ' Declares ISO-8859-1 so accented headings such as CÓDIGO and PEÇA render correctly
            ' when the page is displayed.
            Relatorio.AppendLine(vbTab & vbTab & "<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            ' getEstilo supplies the style sheet for the classes used below: titulo,
            ' primeiroSubTitulo, segundoSubTitulo, colunaEsquerda, colunaCentro and total.
            Relatorio.AppendLine(ModuloRelatorioUteis.getEstilo)
            Relatorio.AppendLine(vbTab & "</head>")

            Relatorio.AppendLine("<body>")

            ' The fixed 270 mm width suits the landscape ("paisagem") layout requested when the
            ' report is shown.
            Relatorio.AppendLine(vbTab & vbTab & "<table align='center' style='width: 270mm;'>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' colspan 9 spans all nine item columns declared in the heading row. Title, spacer and
            ' rule rows must keep this count if columns are added or removed.
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='9' class='titulo'>")
            Relatorio.AppendLine(nome_empresa)
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='9' class='primeiroSubTitulo'>Demonstrativo de compras" & "</td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='9' class='segundoSubTitulo'>" + CabecalhoFornecedor + "</td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & "<tr style='height: 10mm;'>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='9'></td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            Relatorio.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' The nine heading widths add up to 100% (11+11+19+25+7+7+6+7+7). Change them
            ' together.
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaEsquerda' " & vbTab & "style='width: 11%;'>" + "CÓDIGO" + "</td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaEsquerda' " & vbTab & "style='width: 11%;'>" + "MARCA" + "</td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaEsquerda' " & vbTab & "style='width: 19%;'>" + "SUBGRUPO" + "</td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaEsquerda' " & vbTab & "style='width: 25%;'>" + "MODELO" + "</td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' " & vbTab & "style='width: 7%;'>" + "TAMANHO" + "</td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' " & vbTab & "style='width: 7%;'>" + "COR" + "</td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' " & vbTab & "style='width: 6%;'>" + "QTDE" + "</td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' " & vbTab & "style='width: 7%;'>" + "CUSTO" + "</td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' " & vbTab & "style='width: 7%;'>" + "VENDA" + "</td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            Relatorio.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='9'>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            ' Each row of view_compras becomes one table row in cidentificacao order. Cell values
            ' are written as they come from the database.
            While (oDadosCompra.Read())
                Relatorio.AppendLine(vbTab & vbTab & "<tr>")
                Relatorio.AppendLine(vbTab & vbTab & vbTab & "<td align='left'>")
                Relatorio.AppendLine(oDadosCompra.Item("cidentificacao").ToString)
                Relatorio.AppendLine(vbTab & vbTab & vbTab & "</td>")

                Relatorio.AppendLine(vbTab & vbTab & vbTab & "<td align='left'>")
                Relatorio.AppendLine(oDadosCompra.Item("marca").ToString)
                Relatorio.AppendLine(vbTab & vbTab & vbTab & "</td>")

                Relatorio.AppendLine(vbTab & vbTab & vbTab & "<td align='left'>")
                Relatorio.AppendLine(oDadosCompra.Item("subgrupo").ToString)
                Relatorio.AppendLine(vbTab & vbTab & vbTab & "</td>")

                Relatorio.AppendLine(vbTab & vbTab & vbTab & "<td align='left'>")
                Relatorio.AppendLine(oDadosCompra.Item("modelo").ToString)
                Relatorio.AppendLine(vbTab & vbTab & vbTab & "</td>")

                Relatorio.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                Relatorio.AppendLine(oDadosCompra.Item("tamanho").ToString)
                Relatorio.AppendLine(vbTab & vbTab & vbTab & "</td>")

                Relatorio.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                Relatorio.AppendLine(oDadosCompra.Item("cor").ToString)
                Relatorio.AppendLine(vbTab & vbTab & vbTab & "</td>")

                Relatorio.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                ' CInt rounds to the nearest whole number using banker's rounding, so a quantity
                ' of 2.5 shows as 2 and 3.5 as 4. The totals still add up the unrounded
                ' quantities.
                Relatorio.AppendLine(CStr(CInt(oDadosCompra.Item("qtde"))))
                Relatorio.AppendLine(vbTab & vbTab & vbTab & "</td>")

                Relatorio.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                ' The CUSTO and VENDA cells show line totals, not unit prices. With qtde 3 and
                ' custo 10, the cell shows 30 formatted as currency for the current culture.
                Relatorio.AppendLine(FormatCurrency(CDbl(oDadosCompra.Item("qtde")) * CDbl(oDadosCompra.Item("custo"))))
                Relatorio.AppendLine(vbTab & vbTab & vbTab & "</td>")

                Relatorio.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                Relatorio.AppendLine(FormatCurrency(CDbl(oDadosCompra.Item("qtde")) * CDbl(oDadosCompra.Item("venda"))))
                Relatorio.AppendLine(vbTab & vbTab & vbTab & "</td>")
                Relatorio.AppendLine(vbTab & vbTab & "</tr>")

                ' These sums repeat the products written in the cells above. The footer totals
                ' therefore match the sum of the displayed line values, apart from the rounding of
                ' displayed quantities.
                quantidade += CDbl(oDadosCompra.Item("qtde"))
                valor_total += CDbl(oDadosCompra.Item("qtde")) * CDbl(oDadosCompra.Item("custo"))
                valor_venda += CDbl(oDadosCompra.Item("qtde")) * CDbl(oDadosCompra.Item("venda"))

                aviso = True
            End While

            ' The margin is the sale total over the cost total, as a percentage minus 100. With
            ' valor_venda 150 and valor_total 100 it gives 150*100/100-100 = 50. When there are no
            ' rows, both totals are 0; Double division then gives NaN and does not throw.
            Dim Margem As Double = ((valor_venda * 100) / (valor_total) - 100)

            Relatorio.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='9'>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            Relatorio.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' FormatNumber uses the current regional settings, so the decimal separator in the
            ' margin follows the machine's culture.
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='total'" & " colspan='4' style='text-align: left;'>MARGEM DE LUCRO: " & FormatNumber(Margem, 2) & "%</td>")

            ' The footer cells span 4 + 2 + 1 + 1 + 1 = 9 columns. That places the three totals
            ' under the QTDE, CUSTO and VENDA headings.
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='total'" & " colspan='2' style='text-align: right;'>TOTAL:</td>")

            ' The quantity total goes through CInt, with the same banker's rounding as the per-row
            ' quantities.
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='total'" & " style='text-align: center;'>" & CInt(quantidade) & " </td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='total'" & " style='text-align: center;'>" + FormatCurrency(valor_total) + " </td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='total'" & " style='text-align: center;'>" + FormatCurrency(valor_venda) + " </td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            Relatorio.AppendLine(vbTab & vbTab & "</table>")
            Relatorio.AppendLine(vbTab & "</body>")

            Relatorio.AppendLine("</html>")

            ' The item reader is closed before the report is shown, so it is not held open while
            ' the report is on screen.
            oDadosCompra.Close()

            dialogfinal = Relatorio.ToString

            ' "paisagem" selects landscape output to match the 270 mm table.
            ModuloRelatorioUteis.mostrarRelatorio(dialogfinal, aviso, "paisagem")

        Catch ex As Exception
            ' The error is reported first. Then the reader that is currently assigned is closed,
            ' whether that is the header reader or the item reader, depending on where the failure
            ' happened.
            ModuloValidacoes.mostrarErro(ex)

            If oDadosCompra IsNot Nothing Then
                oDadosCompra.Close()
            End If


        End Try
    End Sub
#End Region

#Region "Relatórios - Vendas"
    ''' <summary>
    ''' Writes a portrait HTML statement for one row of the venda table. It shows a client header,
    ''' one row per item_da_venda entry and totals for quantity and value.
    ''' </summary>
    Public Sub relatorioDemonstrativoVenda(ByVal codigoVenda As String)
        ' Kept outside the Try so the Catch block can close whichever reader it holds when an
        ' error happens.
        Dim oDadosVenda As DbDataReader = Nothing


        Try
            Dim associado As String
            Dim quantidade As Double
            Dim valor_total As Double
            Dim Relatorio As StringBuilder
            Dim dialogfinal As String

            Dim aviso As Boolean = False

            quantidade = 0
            valor_total = 0

            ' CLng rejects a non-numeric code before the query is built. The header uses
            ' nvalor_corrigido as the sale value.
            oDadosVenda = ModuloDataBase.selecionarSQL("select cliente.cfantasia, venda.ddata, venda.cnumero, venda.nvalor_corrigido from venda, cliente where venda.ncodigo = " & CLng(codigoVenda) & " and venda.ncliente = cliente.ncodigo")
            ' As in the purchase report, a missing venda row is not checked here. The Item calls
            ' below then throw and the error goes to mostrarErro.
            oDadosVenda.Read()

            ' The header text is fully built before the reader is closed and reused for the item
            ' query.
            associado = "Cliente: " + oDadosVenda.Item("cfantasia").ToString() + " - Data: " + ModuloValidacoes.formatarData(oDadosVenda.Item("ddata").ToString()) + " - Número: " + oDadosVenda.Item("cnumero").ToString() + " - Valor: " & FormatCurrency(oDadosVenda.Item("nvalor_corrigido"))
            oDadosVenda.Close()

            ' Joins each sale item to its piece, product, brand and subgroup. Items with no
            ' matching product, brand or subgroup row are left out by the inner joins. Rows come
            ' back in item_da_venda.ncodigo order.
            oDadosVenda = ModuloDataBase.selecionarSQL("select peca.cidentificacao, subgrupo.cdescricao, marca.cnome, produto.cmodelo, peca.ccor, peca.ctamanho, item_da_venda.nqtde, item_da_venda.nunitario, item_da_venda.ntotal " + _
                                                       "from venda, item_da_venda, peca, produto, subgrupo, marca " + _
                                                       "where venda.ncodigo = " & CLng(codigoVenda) & " and venda.ncodigo = item_da_venda.nvenda and item_da_venda.npeca = peca.ncodigo and peca.nproduto = produto.ncodigo and produto.nmarca = marca.ncodigo and produto.nsubgrupo = subgrupo.ncodigo " + _
                                                       "order by item_da_venda.ncodigo")


            ' The StringBuilder collects the whole page, which is handed over as one string at the
            ' end.
            Relatorio = New StringBuilder

            Relatorio.AppendLine("<html>")
            Relatorio.AppendLine(vbTab & "<head>")
            Relatorio.AppendLine(vbTab & vbTab & "<title>Demonstrativo de venda</title>")
            Relatorio.AppendLine(vbTab & vbTab & "<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            Relatorio.AppendLine(ModuloRelatorioUteis.getEstilo)
            Relatorio.AppendLine(vbTab & "</head>")

            Relatorio.AppendLine("<body>")

            ' Unlike the purchase report, this table has no fixed width, and it uses four columns.
            ' Every colspan below is therefore 4.
            Relatorio.AppendLine(vbTab & vbTab & "<table align='center'>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='4' class='titulo'>")
            Relatorio.AppendLine(nome_empresa)
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='4' class='primeiroSubTitulo'>" + "Demonstrativo de venda" + "</td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='4' class='segundoSubTitulo'>" + associado + "</td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & "<tr style='height: 10mm;'>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='4'></td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & "</tr>")


            ' The four heading widths add up to 100% (67+11+11+11).
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaEsquerda' " & vbTab & "style='width: 67%;'>" + "PEÇA" + "</td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' " & vbTab & "style='width: 11%;'>" + "UNITÁRIO" + "</td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' " & vbTab & "style='width: 11%'>" + "QTDE" + "</td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' " & vbTab & "style='width: 11%'>" + "TOTAL" + "</td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            Relatorio.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='4'>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            ' Each sale item produces one four-cell row and adds to the footer totals.
            While (oDadosVenda.Read())
                Relatorio.AppendLine(vbTab & vbTab & "<tr>")
                Relatorio.AppendLine(vbTab & vbTab & vbTab & "<td align='left'>")
                ' The description cell joins subgroup, brand, model, colour, identification and
                ' size, separated by backslashes. Reordering the columns here changes only the
                ' display text.
                Relatorio.AppendLine(oDadosVenda.Item("cdescricao").ToString() & " \ " & oDadosVenda.Item("cnome").ToString() & " \ " & oDadosVenda.Item("cmodelo").ToString() & " \ " & oDadosVenda.Item("ccor").ToString() & " \ " & oDadosVenda.Item("cidentificacao").ToString() & " \ " & oDadosVenda.Item("ctamanho").ToString())
                Relatorio.AppendLine(vbTab & vbTab & vbTab & "</td>")

                Relatorio.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                ' The unit price is formatted straight from the database value. The total cell is
                ' not recomputed from it.
                Relatorio.AppendLine(FormatCurrency(oDadosVenda.Item("nunitario")))
                Relatorio.AppendLine(vbTab & vbTab & vbTab & "</td>")

                Relatorio.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                ' The quantity is displayed after CInt rounding, so fractional quantities appear
                ' as whole numbers.
                Relatorio.AppendLine(CStr(CInt(oDadosVenda.Item("nqtde"))))
                Relatorio.AppendLine(vbTab & vbTab & vbTab & "</td>")

                Relatorio.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                ' ntotal is taken as stored, so the line total reflects whatever the stored item
                ' total holds rather than nunitario times nqtde.
                Relatorio.AppendLine(FormatCurrency(oDadosVenda.Item("ntotal")))
                Relatorio.AppendLine(vbTab & vbTab & vbTab & "</td>")

                Relatorio.AppendLine(vbTab & vbTab & "</tr>")

                ' The footer adds up the stored ntotal values. With two items of ntotal 20 and 35,
                ' valor_total is 55.
                quantidade += CDbl(oDadosVenda.Item("nqtde"))
                valor_total += CDbl(oDadosVenda.Item("ntotal"))

                aviso = True
            End While

            Relatorio.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='4'>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' An empty first cell moves the TOTAL label under UNITÁRIO, so the quantity and value
            ' totals line up with the QTDE and TOTAL columns.
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td>" + "" + "</td>")

            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='total'" & " style='text-align: center;'>" + "TOTAL:" + "</td>")

            ' CInt rounds the summed quantity for display, using banker's rounding.
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='total'" & " style='text-align: center;'>" & CInt(quantidade) & " </td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='total'" & " style='text-align: center;'>" + FormatCurrency(valor_total) + " </td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            Relatorio.AppendLine(vbTab & vbTab & "</table>")
            Relatorio.AppendLine(vbTab & "</body>")

            Relatorio.AppendLine("</html>")


            ' The item reader is closed before the report is displayed.
            oDadosVenda.Close()

            dialogfinal = Relatorio.ToString

            ' "retrato" asks for portrait output for the narrower four-column table.
            ModuloRelatorioUteis.mostrarRelatorio(dialogfinal, aviso, "retrato")

        Catch ex As Exception
            ' Reports the error, then closes the reader if one was assigned.
            ModuloValidacoes.mostrarErro(ex)

            If oDadosVenda IsNot Nothing Then
                oDadosVenda.Close()
            End If
        End Try

    End Sub

#End Region

#Region "Relatórios - Condicionais"
    ''' <summary>
    ''' Writes a receipt for one row of the prova table. It combines data from the estabelecimento
    ''' table, the client and employee linked to the prova row, and each item_da_prova line. The
    ''' page ends with an optional return-deadline notice and two signature lines.
    ''' </summary>
    Public Sub relatorioComprovanteCondicionalModeloUm(ByVal codigoCondicional As String)
        ' Three readers are declared outside the Try so the Catch block can close each one that
        ' was opened.
        Dim OitensDaProva As DbDataReader = Nothing
        Dim oDadosCondicional As DbDataReader = Nothing
        Dim oDadosEstabelecimento As DbDataReader = Nothing

        Try
            Dim Relatorio As StringBuilder
            Dim dialogfinal As String
            Dim quantidade As Double

            Dim aviso As Boolean = False

            ' This query filters only through the city join, so every estabelecimento row with a
            ' matching city is returned. Only the first row read is used.
            oDadosEstabelecimento = ModuloDataBase.selecionarSQL("select estabelecimento.crazaosocial, estabelecimento.cendereco, estabelecimento.cnumero as numeroestabelecimento, estabelecimento.cbairro, cidade.cnome, cidade.cuf, estabelecimento.cfone" + _
                                                   " from estabelecimento, cidade" +
                                                   " where estabelecimento.ncidade = cidade.ncodigo")

            ' Positions the establishment reader on its first row. The reader then stays open and
            ' is read while the header is written.
            oDadosEstabelecimento.Read()

            ' CLng rejects a non-numeric code before the SQL is built. The aliases codigocliente
            ' and numerocliente keep the client's code and number apart from prova.ncodigo.
            oDadosCondicional = ModuloDataBase.selecionarSQL("select cliente.ncodigo as codigocliente, cliente.cfantasia, cliente.cendereco, cliente.cnumero as numerocliente, cliente.cfone, funcionario.cnome, prova.ncodigo, prova.ddata, prova.dvencimento, prova.cobs" + _
                                                                " from prova, cliente, funcionario" + _
                                                                " where prova.ncodigo = " & CLng(codigoCondicional) & " and prova.ncliente = cliente.ncodigo and prova.nfuncionario = funcionario.ncodigo")
            ' This reader must stay on its row until the signature area near the end, which reads
            ' cfantasia from it again.
            oDadosCondicional.Read()

            ' Selects every item of this prova with its reference, identification, subgroup,
            ' brand, model, colour, size, quantity, values and the ndevolvido flag, in
            ' item_da_prova.ncodigo order.
            OitensDaProva = ModuloDataBase.selecionarSQL("select produto.creferencia,peca.cidentificacao, subgrupo.cdescricao, marca.cnome, produto.cmodelo, peca.ccor, peca.ctamanho, item_da_prova.nqtde, item_da_prova.nunitario, item_da_prova.ntotal, item_da_prova.ndevolvido" + _
                                                         " from prova, item_da_prova, peca, produto, subgrupo, marca" + _
                                                         " where prova.ncodigo = " & CLng(codigoCondicional) & " and prova.ncodigo = item_da_prova.nprova and item_da_prova.npeca = peca.ncodigo and peca.nproduto = produto.ncodigo and produto.nmarca = marca.ncodigo and produto.nsubgrupo = subgrupo.ncodigo" + _
                                                         " order by item_da_prova.ncodigo")

            ' Only a piece count is kept for this receipt. No money total is accumulated.
            quantidade = 0
            Relatorio = New StringBuilder

            Relatorio.AppendLine("<html>")
            Relatorio.AppendLine(vbTab & "<head>")
            Relatorio.AppendLine(vbTab & vbTab & "<title>Comprovante de condicional</title>")
            Relatorio.AppendLine(vbTab & vbTab & "<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            Relatorio.AppendLine(ModuloRelatorioUteis.getEstilo)
            Relatorio.AppendLine(vbTab & "</head>")

            Relatorio.AppendLine("<body>")
            ' The header uses its own six-column table, so its layout is independent of the
            ' four-column item table that follows.
            Relatorio.AppendLine(vbTab & vbTab & "<table align='center'>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' An invisible sizing row fixes the six header column widths at 17,17,17,17,16 and 16
            ' percent. Later rows span these columns with colspan 3, 5 and 6.
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td style='width: 17%;'></td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td style='width: 17%;'></td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td style='width: 17%;'></td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td style='width: 17%;'></td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td style='width: 16%;'></td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td style='width: 16%;'></td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            Relatorio.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' The company name and the title each span three of the six columns, so they sit on
            ' the left and right of the same line.
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='3' align='left' style='font: normal 22pt sans-serif; vertical-align: middle;'>")
            Relatorio.AppendLine(nome_empresa)
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='3' align='right' style='font: bold 16pt sans-serif; vertical-align: middle; color: gray;'>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "Condicional / Controle")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            Relatorio.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' Prints crazaosocial from the establishment row in italics, across all six columns.
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6' align='left'>" + "<i>" + oDadosEstabelecimento.Item("crazaosocial").ToString + "</i>" + "</td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            Relatorio.AppendLine(vbTab & vbTab & vbTab & "<tr style='height: 3mm;'>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6'></td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            Relatorio.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6' align='left'>")
            ' Builds one address line: street, number, district, city and state, then the phone
            ' number.
            Relatorio.AppendLine(oDadosEstabelecimento.Item("cendereco").ToString + " " + oDadosEstabelecimento.Item("numeroestabelecimento").ToString + " - " + oDadosEstabelecimento.Item("cbairro").ToString + " - " + oDadosEstabelecimento.Item("cnome").ToString + " / " + oDadosEstabelecimento.Item("cuf").ToString + " - Fone: " + oDadosEstabelecimento.Item("cfone").ToString)
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            Relatorio.AppendLine(vbTab & vbTab & vbTab & "<tr style='height: 3mm;'>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6'></td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            Relatorio.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td align='left'>CLIENTE:</td>")
            ' Client code and name take three columns. The label and number of this prova take the
            ' remaining two.
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td align='left' colspan='3'>" & oDadosCondicional.Item("codigocliente").ToString + " - " + oDadosCondicional.Item("cfantasia").ToString & "</td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td align='right'>CONDICIONAL:</td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td align='right'>" & oDadosCondicional.Item("ncodigo").ToString + " </td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            Relatorio.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td align='left'>ENDEREÇO:</td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td align='left' colspan='3'>" & oDadosCondicional.Item("cendereco").ToString + " " + oDadosCondicional.Item("numerocliente").ToString + " </td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td align='right'>RETIRADA:</td>")
            ' Dates pass through ModuloValidacoes.formatarData as strings taken from the reader.
            ' ddata is labelled as the pickup date and dvencimento as the return date.
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td align='right'>" & ModuloValidacoes.formatarData(oDadosCondicional.Item("ddata").ToString) + " </td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            Relatorio.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td align='left'>FONE:</td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td align='left' colspan='3'>" & oDadosCondicional.Item("cfone").ToString + " </td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td align='right'>DEVOLUÇÃO:</td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td align='right'>" & ModuloValidacoes.formatarData(oDadosCondicional.Item("dvencimento").ToString) + " </td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            Relatorio.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td align='left'>VENDEDOR:</td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td align='left' colspan='5'>" & oDadosCondicional.Item("cnome").ToString + " </td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            Relatorio.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' cobs is written as it comes from the database as the instructions text.
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td align='left'><b>INSTRUÇÕES:</b></td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td align='left' colspan='5'>" & oDadosCondicional.Item("cobs").ToString + " </td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            Relatorio.AppendLine(vbTab & vbTab & vbTab & "<tr style='height: 3mm;'>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6'></td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            Relatorio.AppendLine(vbTab & vbTab & "</table>")
            ' A second table holds the four-column item list, so its widths do not depend on the
            ' six-column header.
            Relatorio.AppendLine(vbTab & vbTab & "<table align='center'>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            ' The four heading widths add up to 100% (69+10+11+10).
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaEsquerda' style='width: 69%;'>" + "DESCRIÇÃO" + "</td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' style='width: 10%;'>" + "DEVOLVIDO" + "</td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' style='width: 11%;'>" + "QTDE" + "</td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' style='width: 10%;'>" + "VALOR" + "</td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='4'>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            ' Each item_da_prova row becomes one row. It also adds its quantity to the piece count
            ' and sets aviso.
            While (OitensDaProva.Read())
                Relatorio.AppendLine(vbTab & vbTab & "<tr>")
                Relatorio.AppendLine(vbTab & vbTab & vbTab & "<td align='left'>")
                ' The description joins reference, identification, subgroup, brand, model, colour
                ' and size, separated by backslashes.
                Relatorio.AppendLine(OitensDaProva.Item("creferencia").ToString() & " \ " & OitensDaProva.Item("cidentificacao").ToString() & " \ " & OitensDaProva.Item("cdescricao").ToString() & " \ " & OitensDaProva.Item("cnome").ToString() & " \ " & OitensDaProva.Item("cmodelo").ToString() & " \ " & OitensDaProva.Item("ccor").ToString() & " \ " & OitensDaProva.Item("ctamanho").ToString())
                Relatorio.AppendLine(vbTab & vbTab & vbTab & "</td>")

                ' ndevolvido 0 prints Não. Any other value that CInt accepts prints Sim.
                If CInt(OitensDaProva.Item("ndevolvido")) = 0 Then
                    Relatorio.AppendLine(vbTab & vbTab & "<td align='center'>Não</td>")
                Else
                    Relatorio.AppendLine(vbTab & vbTab & "<td align='center'>Sim</td>")
                End If

                Relatorio.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                Relatorio.AppendLine(CStr(CInt(OitensDaProva.Item("nqtde"))))
                Relatorio.AppendLine(vbTab & vbTab & vbTab & "</td>")

                Relatorio.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                ' The VALOR column shows the stored ntotal for the line.
                Relatorio.AppendLine(FormatCurrency(OitensDaProva.Item("ntotal")))
                Relatorio.AppendLine(vbTab & vbTab & vbTab & "</td>")

                Relatorio.AppendLine(vbTab & vbTab & "</tr>")

                ' The piece count includes every item, whether or not ndevolvido marks it as
                ' returned.
                quantidade += CDbl(OitensDaProva.Item("nqtde"))
                aviso = True
            End While


            Relatorio.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='4'>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            Relatorio.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td>" & "" & "</td>")

            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='total' style='text-align: right;'>" & "TOTAL:" & "</td>")

            ' The count is rounded with CInt for display. The cell after it only adds the word
            ' PEÇAS.
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='total'" & " style='text-align: center;'>" & CInt(quantidade) & " </td>")

            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='total'" & " style='text-align: center;'>" + "PEÇAS" + "</td>")

            Relatorio.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            ' The deadline notice appears only when the configuration flag is set.
            If config.exibirMensagemPrazoCondicional Then
                Relatorio.AppendLine(vbTab & vbTab & vbTab & "<tr>")
                ' nprazo_prova is multiplied by 24 and rounded with CInt. A setting of 2 prints 48
                ' HORAS, and 1.5 prints 36 HORAS.
                Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='3'>" & "<i>" & "PRAZO MÁXIMO PARA DEVOLUÇÃO: " & CInt(config.nprazo_prova * 24) & " HORAS" & "</i></td>")
                Relatorio.AppendLine(vbTab & vbTab & vbTab & "</tr>")
                Relatorio.AppendLine(vbTab & vbTab & vbTab & "<tr>")
                Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='3'>" & "<i>" + "Caso a mercadoria não for entregue no prazo acima determinado, a mesma será cobrada do cliente" + "</i></td>")
                Relatorio.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            End If

            Relatorio.AppendLine(vbTab & vbTab & "</table>")
            ' A third table holds the signature area. The 25 mm empty row leaves room to sign
            ' above the lines.
            Relatorio.AppendLine(vbTab & vbTab & "<table align='center'>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & "<tr style='height: 25mm;'>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='2'></td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='2' style='text-align: center;'>" + "___________________________________" + "</td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='2' style='text-align: center;'>" + "___________________________________" + "</td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='2' style='text-align: center;'>" + "Conferente" + "</td>")
            ' The second signature is labelled with the client's name. This is why
            ' oDadosCondicional must still be open and on its row at this point.
            Relatorio.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='2' style='text-align: center;'>" + oDadosCondicional.Item("cfantasia").ToString + "</td>")
            Relatorio.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            Relatorio.AppendLine(vbTab & vbTab & "</table>")
            Relatorio.AppendLine(vbTab & "</body>")

            Relatorio.AppendLine("</html>")

            ' The readers are closed only after all HTML is written, because the header and
            ' signature rows read from them directly.
            OitensDaProva.Close()
            oDadosCondicional.Close()
            oDadosEstabelecimento.Close()

            dialogfinal = Relatorio.ToString

            ' The receipt is shown in portrait. aviso tells mostrarRelatorio whether any item rows
            ' were written.
            ModuloRelatorioUteis.mostrarRelatorio(dialogfinal, aviso, "retrato")

        Catch ex As Exception
            ' The error is reported before cleanup. Each reader is closed only if it was assigned,
            ' so a failure in an early query does not cause a second error here.
            ModuloValidacoes.mostrarErro(ex)

            If OitensDaProva IsNot Nothing Then
                OitensDaProva.Close()
            End If

            If oDadosCondicional IsNot Nothing Then
                oDadosCondicional.Close()
            End If

            If oDadosEstabelecimento IsNot Nothing Then
                oDadosEstabelecimento.Close()
            End If
        End Try
    End Sub

#End Region


End Module
