' Builds two HTML sales reports for a date range from database query results and hands each
' finished page to ModuloRelatorioUteis.mostrarRelatorio. The detailed report reads one row per
' sold item, ordered by date and sale. It prints a header block when a sale starts and a footer
' with that sale's totals when the next row belongs to another sale or the rows run out. Along the
' way it accumulates period totals, which are printed at the end. The per-employee summary lets
' the database group and sum item rows, then prints one row per group plus running totals. Both
' methods close their data reader after building the page or in the error handler, and pass a flag
' saying whether any row was read.
Partial Public Module ModuloRelatoriosMovimentacao
    ''' <summary>
    ''' Lists every item of every sale of type 'V' between the two dates (SQL between, so both ends
    ''' are inclusive), with cost, price and profit per item, per sale and for the whole period.
    ''' </summary>
    Public Sub relatorioVendasDetalhado(ByVal dataInicial As String, ByVal dataFinal As String)
        ' Declared outside the Try so the Catch block can still close it if something fails after
        ' the query opened it.
        Dim leitorBase As Common.DbDataReader = Nothing

        Try

            ' Stays False when the query returns no rows; mostrarRelatorio receives it together
            ' with the page.
            Dim mostrarRelatorio As Boolean = False
            ' Starts True so the first row prints a header; the sale footer sets it back to True
            ' so the row after a footer starts a new header.
            Dim novaVenda As Boolean = True
            ' Sale code of the row being processed, saved before the reader advances so it can be
            ' compared with the next row's code.
            Dim vendaAtual As String = ""

            ' Per-item values, recomputed from scratch on every row.
            Dim custoDoItem As Double = 0
            Dim lucroBrutoDoItem As Double = 0
            Dim pctLucroDoItem As Double = 0
            ' Per-sale values, reset in the header block and closed off in the footer.
            Dim pctLucroDaVenda As Double = 0
            Dim acrescimo As Double = 0
            Dim desconto As Double = 0
            Dim totalVenda As Double = 0
            Dim haver As Double = 0
            Dim custoVenda As Double = 0
            Dim lucroBrutoDaVenda As Double = 0
            ' Period accumulators, never reset, printed in the final summary table.
            Dim acrescimoPeriodo As Double = 0
            Dim descontoPeriodo As Double = 0
            Dim custoVendaPeriodo As Double = 0
            Dim totalVendaPeriodo As Double = 0
            Dim haverPeriodo As Double = 0
            ' Defaults to 100 and keeps that value when the period cost is zero, which includes
            ' the case where no rows were returned.
            Dim pctLucroBrutoDasVendasDoPeriodo As Double = 100

            ' One row per sale item, with the sale, customer and payment condition columns
            ' repeated on every item row. Ordering by date and then sale code keeps each sale's
            ' items next to each other, which the sale-change check in the loop depends on. The
            ' dates are converted by CvDataFB and placed into the text between quotes.
            Dim sql As String =
            "select venda.ncodigo as venda, venda.ncredito_cliente, venda.nvalor_corrigido, " +
            "cliente.ncodigo, cliente.cfantasia, venda.ddata, condicao_pagto.cdescricao as condicao, " +
            "peca.npreco_custo, venda.nvalor, venda.nfaturamento, " +
            "subgrupo.cdescricao, marca.cnome, produto.cmodelo, peca.ctamanho, " +
            "peca.ccor, peca.npreco_venda_vista, item_da_venda.nunitario, item_da_venda.ntotal," +
            "item_da_venda.nqtde " +
            "from venda, cliente, condicao_pagto, item_da_venda, peca, produto, subgrupo, marca " +
            "where venda.ddata between '" + ModuloValidacoes.CvDataFB(dataInicial) + "' and '" + ModuloValidacoes.CvDataFB(dataFinal) + "' " +
            "and venda.ctipo = 'V' " +
            "and venda.ncliente = cliente.ncodigo " +
            "and venda.ncondicao = condicao_pagto.ncodigo " +
            "and venda.ncodigo = item_da_venda.nvenda " +
            "and item_da_venda.npeca = peca.ncodigo " +
            "and peca.nproduto = produto.ncodigo " +
            "and produto.nsubgrupo = subgrupo.ncodigo " +
            "and produto.nmarca = marca.ncodigo " +
            "order by venda.ddata, venda.ncodigo"

            ' The reader is positioned before the first row; nothing is read until the Read call
            ' below.
            leitorBase = ModuloDataBase.selecionarSQL(sql)

            ' The whole page is built in memory and only handed over at the end, so an error
            ' midway shows nothing but the error message.
            Dim corpo_relatorio As New System.Text.StringBuilder
            corpo_relatorio.AppendLine("<html>")
            corpo_relatorio.AppendLine("	<head>")
            corpo_relatorio.AppendLine("		<title>Relatório de vendas</title>")
            corpo_relatorio.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            corpo_relatorio.AppendLine(ModuloRelatorioUteis.getEstilo)
            corpo_relatorio.AppendLine("	</head>")
            corpo_relatorio.AppendLine("<body>")
            ' Single table with 9 columns; every full-width row uses colspan='9' to match the 9
            ' item columns printed below.
            corpo_relatorio.AppendLine("		<table align='center' style='width: 270mm'>")
            corpo_relatorio.AppendLine("			<tr>")
            corpo_relatorio.AppendLine("				<td colspan='9' class='titulo'>")
            corpo_relatorio.AppendLine(ModuloInicial.nome_empresa)
            corpo_relatorio.AppendLine("				</td>")
            corpo_relatorio.AppendLine("			</tr>")
            corpo_relatorio.AppendLine("			<tr>")
            corpo_relatorio.AppendLine("				<td colspan='9' class='primeiroSubTitulo'>Relatório de vendas</td>")
            corpo_relatorio.AppendLine("			</tr>")
            corpo_relatorio.AppendLine("			<tr>")
            corpo_relatorio.AppendLine("				<td colspan='9' class='segundoSubTitulo'>Período de " + ModuloValidacoes.formatarData(dataInicial) + " a " + ModuloValidacoes.formatarData(dataFinal) + "</td>")
            corpo_relatorio.AppendLine("			</tr>")
            corpo_relatorio.AppendLine("			<tr style='height: 10mm;'>")
            corpo_relatorio.AppendLine("				<td colspan='9'></td>")
            corpo_relatorio.AppendLine("			</tr>")

            ' With no rows, the loop is skipped and the page still gets the title and a summary of
            ' zeros, but mostrarRelatorio stays False.
            If leitorBase.Read Then

                ' Holds the result of the next Read, so it is True whenever another row exists,
                ' whether or not that row belongs to the same sale; the loop stops once it is
                ' False.
                Dim vendaMudou As Boolean

                ' Do...Loop While because the first row was already read above; each pass consumes
                ' the current row and advances the reader near its end.
                Do
                    mostrarRelatorio = True
                    vendaAtual = leitorBase("venda").ToString

                    'se for nova venda, mostra o cabeçalho
                    If novaVenda Then

                        ' Header for a sale: customer, date and condition taken from the first
                        ' item row of that sale, followed by the item column titles.
                        corpo_relatorio.AppendLine("<tr>")
                        corpo_relatorio.AppendLine("	<td class='colunaEsquerda'>CLIENTE</td>")
                        corpo_relatorio.AppendLine("	<td class='colunaCentro'>DATA</td>")
                        corpo_relatorio.AppendLine("	<td class='colunaEsquerda' colspan='7'>CONDIÇÃO</td>")
                        corpo_relatorio.AppendLine("</tr>")
                        corpo_relatorio.AppendLine("<tr>")
                        corpo_relatorio.AppendLine("	<td colspan='9'><hr></td>")
                        corpo_relatorio.AppendLine("</tr>")
                        corpo_relatorio.AppendLine("<tr>")
                        corpo_relatorio.AppendLine("	<td align='left'>")
                        corpo_relatorio.AppendLine(leitorBase("ncodigo").ToString + " - " + leitorBase("cfantasia").ToString)
                        corpo_relatorio.AppendLine("	</td>")
                        corpo_relatorio.AppendLine("	<td align='center'>")
                        corpo_relatorio.AppendLine(ModuloValidacoes.formatarData(leitorBase("ddata").ToString))
                        corpo_relatorio.AppendLine("	</td>")
                        corpo_relatorio.AppendLine("	<td align='left' colspan='7'>")
                        corpo_relatorio.AppendLine(leitorBase("condicao").ToString)
                        corpo_relatorio.AppendLine("	</td>")
                        corpo_relatorio.AppendLine("</tr>")
                        corpo_relatorio.AppendLine("<tr style='height: 5mm;'>")
                        corpo_relatorio.AppendLine("	<td colspan='9'></td>")
                        corpo_relatorio.AppendLine("</tr>")
                        corpo_relatorio.AppendLine("<tr>")
                        corpo_relatorio.AppendLine("	<td align='left' 	style='width: 38%;'>PEÇA</td>")
                        corpo_relatorio.AppendLine("	<td align='center' 	style='width: 7%;'>CUSTO</td>")
                        corpo_relatorio.AppendLine("	<td align='center' 	style='width: 7%;'>VENDA</td>")
                        corpo_relatorio.AppendLine("	<td align='center' 	style='width: 7%;'>QTDE</td>")
                        corpo_relatorio.AppendLine("	<td align='center' 	style='width: 7%;'>PREÇO</td>")
                        corpo_relatorio.AppendLine("	<td align='center' 	style='width: 10%;'>TOTAL VENDA</td>")
                        corpo_relatorio.AppendLine("	<td align='center' 	style='width: 10%;'>CUSTO VENDA</td>")
                        corpo_relatorio.AppendLine("	<td align='center' 	style='width: 7%;'>LUCRO</td>")
                        ' The two LUCRO columns hold the item's gross profit in currency and then
                        ' as a percentage.
                        corpo_relatorio.AppendLine("	<td align='center' 	style='width: 7%;'>LUCRO</td>")
                        corpo_relatorio.AppendLine("</tr>")

                        ' Resets the per-sale figures before this sale's first item is added.
                        novaVenda = False
                        acrescimo = 0
                        desconto = 0
                        lucroBrutoDaVenda = 0
                        custoVenda = 0
                        ' The sale value repeats on every item row, so it is read and added to the
                        ' period only once, in the header block.
                        totalVenda = CDbl(leitorBase("nvalor_corrigido"))
                        haver = CDbl(leitorBase("ncredito_cliente"))

                        totalVendaPeriodo += totalVenda
                        haverPeriodo += haver

                        ' Compares the corrected value with nvalor: nvalor 100 and corrected 110
                        ' give a surcharge of 10 and no discount; corrected 95 gives a discount of
                        ' 5; equal values give a discount of 0.
                        If CDbl(leitorBase("nvalor_corrigido")) > CDbl(leitorBase("nvalor")) Then
                            acrescimo = CDbl(leitorBase("nvalor_corrigido")) - CDbl(leitorBase("nvalor"))
                        Else
                            desconto = CDbl(leitorBase("nvalor")) - CDbl(leitorBase("nvalor_corrigido"))
                        End If

                        acrescimoPeriodo += acrescimo
                        descontoPeriodo += desconto
                    End If

                    ' Item cost is quantity times the piece's cost price, and profit is the item
                    ' total minus that cost; for example, quantity 2, cost 30 and total 90 give
                    ' cost 60 and profit 30.
                    custoDoItem = CDbl(leitorBase("nqtde")) * CDbl(leitorBase("npreco_custo"))
                    lucroBrutoDoItem = CDbl(leitorBase("ntotal")) - custoDoItem

                    ' Percentage is total over cost minus 100, so the example above gives
                    ' 90*100/60-100 = 50%. A zero cost would divide by zero, so 100% is shown
                    ' instead.
                    If custoDoItem > 0 Then
                        pctLucroDoItem = (CDbl(leitorBase("ntotal")) * 100 / custoDoItem) - 100
                    Else
                        pctLucroDoItem = 100
                    End If

                    corpo_relatorio.AppendLine("<tr>")
                    corpo_relatorio.AppendLine("	<td align='left' >")
                    ' Piece description is subgroup, brand, model, size and colour joined with " \
                    ' ".
                    corpo_relatorio.AppendLine(leitorBase("cdescricao").ToString + " \ " + leitorBase("cnome").ToString + " \ " + leitorBase("cmodelo").ToString + " \ " + leitorBase("ctamanho").ToString + " \ " + leitorBase("ccor").ToString)
                    corpo_relatorio.AppendLine("	</td>")
                    corpo_relatorio.AppendLine("	<td align='center'>")
                    ' FormatCurrency uses the current culture's currency symbol and separators.
                    corpo_relatorio.AppendLine(FormatCurrency(leitorBase("npreco_custo"), 2))
                    corpo_relatorio.AppendLine("	</td>")
                    corpo_relatorio.AppendLine("	<td align='center'>")
                    corpo_relatorio.AppendLine(FormatCurrency(leitorBase("npreco_venda_vista"), 2))
                    corpo_relatorio.AppendLine("	</td>")
                    corpo_relatorio.AppendLine("	<td align='center'>")
                    ' Quantity is shown as an integer; any fractional part is rounded away by the
                    ' conversion.
                    corpo_relatorio.AppendLine(CType(leitorBase("nqtde"), Int32))
                    corpo_relatorio.AppendLine("	</td>")
                    corpo_relatorio.AppendLine("	<td align='center'>")
                    corpo_relatorio.AppendLine(FormatCurrency(leitorBase("nunitario"), 2))
                    corpo_relatorio.AppendLine("	</td>")
                    corpo_relatorio.AppendLine("	<td align='center'>")
                    corpo_relatorio.AppendLine(FormatCurrency(leitorBase("ntotal"), 2))
                    corpo_relatorio.AppendLine("	</td>")
                    corpo_relatorio.AppendLine("	<td align='center'>")
                    corpo_relatorio.AppendLine(FormatCurrency(custoDoItem, 2))
                    corpo_relatorio.AppendLine("	</td>")
                    corpo_relatorio.AppendLine("	<td align='center'>")
                    corpo_relatorio.AppendLine(FormatCurrency(lucroBrutoDoItem, 2))
                    corpo_relatorio.AppendLine("	</td>")
                    corpo_relatorio.AppendLine("	<td align='center'>")
                    ' Percentage uses FormatNumber plus a literal sign, not a currency format.
                    corpo_relatorio.AppendLine(FormatNumber(pctLucroDoItem, 2) + "%")
                    corpo_relatorio.AppendLine("	</td>")
                    corpo_relatorio.AppendLine("</tr>")

                    lucroBrutoDaVenda += lucroBrutoDoItem
                    ' Item cost goes both into the current sale's cost and into the period cost.
                    custoVenda += custoDoItem
                    custoVendaPeriodo += custoDoItem

                    ' After this Read, every leitorBase(...) lookup refers to the next row, which
                    ' is why vendaAtual was saved before it.
                    vendaMudou = leitorBase.Read

                    ' The sale ends when there are no more rows or the next row has another sale
                    ' code. AndAlso keeps the column from being read when Read returned False.
                    If Not vendaMudou Or (vendaMudou AndAlso leitorBase("venda").ToString <> vendaAtual) Then

                        ' Uses the sale's corrected value, so surcharges and discounts affect it:
                        ' total 110 against cost 60 gives 110*100/60-100 = 83.33%. Zero cost falls
                        ' back to 100%, like the item percentage.
                        If custoVenda > 0 Then
                            pctLucroDaVenda = (totalVenda * 100 / custoVenda) - 100
                        Else
                            pctLucroDaVenda = 100
                        End If

                        ' Footer of the sale, spread over the same 9 columns as the items.
                        corpo_relatorio.AppendLine("<tr style='height: 5mm;'>")
                        corpo_relatorio.AppendLine("	<td colspan='9'></td>")
                        corpo_relatorio.AppendLine("</tr>")
                        corpo_relatorio.AppendLine("<tr>")
                        corpo_relatorio.AppendLine("	<td align='center'></td>")
                        corpo_relatorio.AppendLine("	<td align='center'>HAVER:</td>")
                        corpo_relatorio.AppendLine("	<td align='center'>" + FormatCurrency(haver, 2) + "</td>")
                        corpo_relatorio.AppendLine("	<td align='center'>DESCONTOS:</td>")
                        corpo_relatorio.AppendLine("	<td align='center'>" + FormatCurrency(desconto, 2) + "</td>")
                        corpo_relatorio.AppendLine("	<td align='center'>LUCRO:</td>")
                        ' Currency profit is the corrected sale value minus the summed item costs,
                        ' not the sum of the item profit column.
                        corpo_relatorio.AppendLine("	<td align='center'>" + FormatCurrency(totalVenda - custoVenda, 2) + "</td>")
                        corpo_relatorio.AppendLine("	<td align='center'>CUSTO:</td>")
                        corpo_relatorio.AppendLine("	<td align='center'>" + FormatCurrency(custoVenda, 2) + "</td>")
                        corpo_relatorio.AppendLine("</tr>")
                        corpo_relatorio.AppendLine("<tr>")
                        corpo_relatorio.AppendLine("	<td align='center'></td>")
                        corpo_relatorio.AppendLine("	<td align='center'></td>")
                        corpo_relatorio.AppendLine("	<td align='center'></td>")
                        corpo_relatorio.AppendLine("	<td align='center'>ACRÉSCIMOS:</td>")
                        corpo_relatorio.AppendLine("	<td align='center'>" + FormatCurrency(acrescimo, 2) + "</td>")
                        corpo_relatorio.AppendLine("	<td align='center'>LUCRO:</td>")
                        corpo_relatorio.AppendLine("	<td align='center'>" + FormatNumber(pctLucroDaVenda, 2) + "%</td>")
                        corpo_relatorio.AppendLine("	<td align='center'>TOTAL:</td>")
                        corpo_relatorio.AppendLine("	<td align='center'>" + FormatCurrency(totalVenda, 2) + "</td>")
                        corpo_relatorio.AppendLine("</tr>")
                        corpo_relatorio.AppendLine("<tr style='height: 5mm;'>")
                        corpo_relatorio.AppendLine("	<td colspan='9'></td>")
                        corpo_relatorio.AppendLine("</tr>")

                        ' The next row is already loaded in the reader, so the next pass prints
                        ' its header straight away.
                        novaVenda = True

                    End If

                Loop While vendaMudou = True

            End If

            ' Same formula as the per-sale percentage, applied to the period sums: total 1000
            ' against cost 800 gives 25%.
            If custoVendaPeriodo > 0 Then
                pctLucroBrutoDasVendasDoPeriodo = (totalVendaPeriodo * 100 / custoVendaPeriodo) - 100
            End If

            ' Closes the item table; the period summary goes in a separate table below it.
            corpo_relatorio.AppendLine("			<tr>")
            corpo_relatorio.AppendLine("				<td colspan='9'>")
            corpo_relatorio.AppendLine("					<hr>")
            corpo_relatorio.AppendLine("				</td>")
            corpo_relatorio.AppendLine("			</tr>")
            corpo_relatorio.AppendLine("		</table>")

            ' Period summary, built from the accumulators filled in the header blocks and item
            ' rows.
            corpo_relatorio.AppendLine("		<table align='center'>")
            corpo_relatorio.AppendLine("			<tr>")
            corpo_relatorio.AppendLine("				<td>HAVER:</td>")
            corpo_relatorio.AppendLine("				<td>" + FormatCurrency(haverPeriodo, 2) + "</td>")
            corpo_relatorio.AppendLine("				<td>ACRÉSCIMOS:</td>")
            corpo_relatorio.AppendLine("				<td>" + FormatCurrency(acrescimoPeriodo, 2) + "</td>")
            corpo_relatorio.AppendLine("				<td>CUSTO DAS VENDAS:</td>")
            corpo_relatorio.AppendLine("				<td>" + FormatCurrency(custoVendaPeriodo, 2) + "</td>")
            corpo_relatorio.AppendLine("				<td>LUCRO BRUTO DAS VENDAS:</td>")
            ' Gross profit for the period is total sales minus total cost, matching the per-sale
            ' LUCRO formula.
            corpo_relatorio.AppendLine("				<td>" + FormatCurrency(totalVendaPeriodo - custoVendaPeriodo, 2) + "</td>")
            corpo_relatorio.AppendLine("			</tr>")
            corpo_relatorio.AppendLine("			<tr>")
            corpo_relatorio.AppendLine("				<td></td>")
            corpo_relatorio.AppendLine("				<td></td>")
            corpo_relatorio.AppendLine("				<td>DESCONTOS:</td>")
            corpo_relatorio.AppendLine("				<td>" + FormatCurrency(descontoPeriodo, 2) + "</td>")
            corpo_relatorio.AppendLine("				<td>TOTAL DAS VENDAS:</td>")
            corpo_relatorio.AppendLine("				<td>" + FormatCurrency(totalVendaPeriodo, 2) + "</td>")
            ' Label text is printed exactly as written here.
            corpo_relatorio.AppendLine("				<td>MAGEM DE LUCRO BRUTO:</td>")
            corpo_relatorio.AppendLine("				<td>" + FormatNumber(pctLucroBrutoDasVendasDoPeriodo, 2) + "%</td>")
            corpo_relatorio.AppendLine("			</tr>")
            corpo_relatorio.AppendLine("		</table>")
            corpo_relatorio.AppendLine("	</body>")
            corpo_relatorio.AppendLine("</html>")

            ' Closed before showing the report, since the page text is already complete in the
            ' StringBuilder.
            leitorBase.Close()

            ' Passes the page, the flag saying whether any row was read, and the "paisagem"
            ' orientation string.
            ModuloRelatorioUteis.mostrarRelatorio(corpo_relatorio.ToString(), mostrarRelatorio, "paisagem")

        Catch ex As Exception

            ' Any failure in the query, the conversions or the formatting ends up here, and the
            ' report is not shown.
            ModuloValidacoes.mostrarErro(ex)

            ' leitorBase is still Nothing if selecionarSQL threw before returning a reader.
            If leitorBase IsNot Nothing Then
                leitorBase.Close()
            End If

        End Try
    End Sub
    ''' <summary>
    ''' One summary row per employee for sales of type 'V' between the two dates: number of sales,
    ''' pieces, base value, average commission percentage and commission amount.
    ''' </summary>
    Public Sub relatorioResumoDeVendasPorFuncionario(ByVal dataInicial As String, ByVal dataFinal As String)
        ' Declared outside the Try so the Catch block can close it.
        Dim leitorBase As Common.DbDataReader = Nothing
        Try

            ' Set to True inside the loop, so it stays False when no employee had items in the
            ' period.
            Dim mostrarRelatorio As Boolean = False

            ' Running totals for the footer; total_vendas adds up the commission base column, not
            ' the sale values.
            Dim totalComissao As Double = 0
            Dim total_vendas As Double = 0

            ' Employees are joined through item_da_venda.nfuncionario, so a sale whose items
            ' belong to two employees counts once for each. Grouping is by name, so two employees
            ' with the same name share one row. The percentage is a plain average over item rows,
            ' not weighted by value. There is no order by clause, so row order is left to the
            ' database.
            leitorBase = ModuloDataBase.selecionarSQL(
            "select funcionario.cnome, " +
            "sum(item_da_venda.nqtde) as nqtde, " +
            "count(distinct (venda.ncodigo)) as nquantidade_vendas, " +
            "sum(item_da_venda.nbase_comissao) nbase_comissao, " +
            "avg(item_da_venda.ncomissao) as ncomissao, " +
            "sum(item_da_venda.nvalor_comissao) as nvalor_comissao " +
            "from funcionario, venda, item_da_venda " +
            "where venda.ctipo = 'V' " +
            "and venda.ddata between '" + ModuloValidacoes.CvDataFB(dataInicial) + "' and '" + ModuloValidacoes.CvDataFB(dataFinal) + "' " +
            "and venda.ncodigo = item_da_venda.nvenda " +
            "and item_da_venda.nfuncionario = funcionario.ncodigo " +
            "group by funcionario.cnome")

            ' Same page layout as the detailed report, with 6 columns.
            Dim corpo_relatorio As New System.Text.StringBuilder
            corpo_relatorio.AppendLine("<html>")
            corpo_relatorio.AppendLine("	<head>")
            corpo_relatorio.AppendLine("		<title>Resumo de vendas por funcionário</title>")
            corpo_relatorio.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            corpo_relatorio.AppendLine(ModuloRelatorioUteis.getEstilo)
            corpo_relatorio.AppendLine("	</head>")
            corpo_relatorio.AppendLine("<body>")
            corpo_relatorio.AppendLine("		<table align='center'>")
            corpo_relatorio.AppendLine("			<tr>")
            corpo_relatorio.AppendLine("				<td colspan='6' class='titulo'>")
            corpo_relatorio.AppendLine(ModuloInicial.nome_empresa)
            corpo_relatorio.AppendLine("				</td>")
            corpo_relatorio.AppendLine("			</tr>")
            corpo_relatorio.AppendLine("			<tr>")
            corpo_relatorio.AppendLine("				<td colspan='6' class='primeiroSubTitulo'>Resumo de vendas por funcionário</td>")
            corpo_relatorio.AppendLine("			</tr>")
            corpo_relatorio.AppendLine("			<tr>")
            corpo_relatorio.AppendLine("				<td colspan='6' class='segundoSubTitulo'>Período de " + ModuloValidacoes.formatarData(dataInicial) + " a " + ModuloValidacoes.formatarData(dataFinal) + " </td>")
            corpo_relatorio.AppendLine("			</tr>")
            corpo_relatorio.AppendLine("			<tr style='height: 5mm;'>")
            corpo_relatorio.AppendLine("				<td colspan='6'></td>")
            corpo_relatorio.AppendLine("			</tr>")
            corpo_relatorio.AppendLine("			<tr>")
            corpo_relatorio.AppendLine("				<td class='colunaEsquerda' 	style='width: 45%;'>FUNCIONÁRIO</td>")
            corpo_relatorio.AppendLine("				<td class='colunaCentro' 	style='width: 11%;'>QTDE VENDAS</td>")
            corpo_relatorio.AppendLine("				<td class='colunaCentro' 	style='width: 11%;'>QTDE PEÇAS</td>")
            corpo_relatorio.AppendLine("				<td class='colunaCentro' 	style='width: 11%;'>VENDAS</td>")
            corpo_relatorio.AppendLine("				<td class='colunaCentro' 	style='width: 11%;'>COMISSÃO</td>")
            corpo_relatorio.AppendLine("				<td class='colunaCentro' 	style='width: 11%;'>VALOR</td>")
            corpo_relatorio.AppendLine("			</tr>")
            corpo_relatorio.AppendLine("			<tr>")
            corpo_relatorio.AppendLine("				<td colspan='6'>")
            corpo_relatorio.AppendLine("					<hr>")
            corpo_relatorio.AppendLine("				</td>")
            corpo_relatorio.AppendLine("			</tr>")

            ' One pass per group returned by the query; an empty result just skips to the footer.
            Do While leitorBase.Read

                corpo_relatorio.AppendLine("		<tr>")
                corpo_relatorio.AppendLine("			<td align='left'>")
                corpo_relatorio.AppendLine(leitorBase("cnome").ToString)
                corpo_relatorio.AppendLine("			</td>")
                corpo_relatorio.AppendLine("			<td align='center'>")
                ' Counts come back from the aggregate and are shown as integers.
                corpo_relatorio.AppendLine(CType(leitorBase("nquantidade_vendas"), Int32))
                corpo_relatorio.AppendLine("			</td>")
                corpo_relatorio.AppendLine("			<td align='center'>")
                corpo_relatorio.AppendLine(CType(leitorBase("nqtde"), Int32))
                corpo_relatorio.AppendLine("			</td>")
                corpo_relatorio.AppendLine("			<td align='center'>")
                ' The VENDAS column shows the summed commission base.
                corpo_relatorio.AppendLine(FormatCurrency(leitorBase("nbase_comissao"), 2))
                corpo_relatorio.AppendLine("			</td>")
                corpo_relatorio.AppendLine("			<td align='center'>")
                ' The averaged commission percentage, shown with two decimals and a literal
                ' percent sign.
                corpo_relatorio.AppendLine(FormatNumber(leitorBase("ncomissao"), 2) + "%")
                corpo_relatorio.AppendLine("			</td>")
                corpo_relatorio.AppendLine("			<td align='center'>")
                corpo_relatorio.AppendLine(FormatCurrency(leitorBase("nvalor_comissao"), 2))
                corpo_relatorio.AppendLine("			</td>")
                corpo_relatorio.AppendLine("		</tr>")

                ' These two column values are added up for the TOTAL row.
                total_vendas += CDbl(leitorBase("nbase_comissao"))
                totalComissao += CDbl(leitorBase("nvalor_comissao"))
                ' Marks that at least one row was read.
                mostrarRelatorio = True

            Loop

            ' Footer: totals under the VENDAS and VALOR columns; the averaged percentage column is
            ' left blank because it has no meaningful total.
            corpo_relatorio.AppendLine("			<tr>")
            corpo_relatorio.AppendLine("				<td colspan='6'>")
            corpo_relatorio.AppendLine("					<hr>")
            corpo_relatorio.AppendLine("				</td>")
            corpo_relatorio.AppendLine("			</tr>")
            corpo_relatorio.AppendLine("			<tr>")
            corpo_relatorio.AppendLine("				<td></td>")
            corpo_relatorio.AppendLine("				<td></td>")
            corpo_relatorio.AppendLine("				<td align='center'><b>TOTAL:</b></td>")
            corpo_relatorio.AppendLine("				<td align='center'><b>" + FormatCurrency(total_vendas, 2) + "</b></td>")
            corpo_relatorio.AppendLine("				<td></td>")
            corpo_relatorio.AppendLine("				<td align='center'><b>" + FormatCurrency(totalComissao, 2) + "</b></td>")
            corpo_relatorio.AppendLine("			</tr>")
            corpo_relatorio.AppendLine("		</table>")
            corpo_relatorio.AppendLine("	</body>")
            corpo_relatorio.AppendLine("</html>")

            ' Closed once all groups have been read.
            leitorBase.Close()

            ' Portrait orientation is requested for this narrower report.
            ModuloRelatorioUteis.mostrarRelatorio(corpo_relatorio.ToString(), mostrarRelatorio, "retrato")


        Catch ex As Exception

            ' Shows the error; the reader is then closed only if the query had returned one.
            ModuloValidacoes.mostrarErro(ex)

            If leitorBase IsNot Nothing Then
                leitorBase.Close()
            End If

        End Try
    End Sub

End Module
