' Builds three HTML movement reports: clients with nsituacao 2, sales per subgroup for one brand,
' and sold items priced under list. Each report runs one SQL query through selecionarSql, streams
' the DbDataReader rows into a StringBuilder as table rows, and keeps counters or totals along the
' way. All three share one shape: a head with getEstilo() styles, a title block with nome_empresa,
' a column header, data rows, a totals footer, and finally a call to mostrarRelatorio. That call
' receives the HTML, a flag saying whether any row was read, and an orientation string. Each
' report reads the reader to its end and closes it before mostrarRelatorio; any exception goes to
' mostrarErro, and the reader is closed there if it was opened.
Partial Public Module ModuloRelatoriosMovimentacao

    ''' <summary>
    ''' Lists every client whose nsituacao is 2, with the city name from cidade, sorted by
    ''' cfantasia, and prints a row count at the bottom.
    ''' </summary>
    Public Sub relatorioClientesBloqueados()
        ' Declared outside the Try as Nothing so the Catch block can tell whether the query ran,
        ' and close the reader only in that case.
        Dim reader As Common.DbDataReader = Nothing
        ' Starts at the Integer default of zero and is incremented once per row, so an empty
        ' result prints a total of 0.
        Dim contador As Integer
        Try
            ' Becomes True on the first row read and is handed to mostrarRelatorio, which receives
            ' False when the query returns nothing even though a complete HTML table was still
            ' built.
            Dim existeDados As Boolean = False
            ' The where clause both filters on nsituacao = 2 and acts as the inner join to cidade,
            ' so a client whose ncidade has no matching cidade row is left out of the list and of
            ' the count.
            reader = selecionarSql("select c.ncodigo, cfantasia, c.cendereco, c.cbairro, cd.cnome, c.cfone, c.cemail from cliente c, cidade cd where c.nsituacao = 2 and c.ncidade = cd.ncodigo order by c.cfantasia")
            Dim html As New System.Text.StringBuilder
            html.AppendLine("<html>")
            html.AppendLine("	<head>")
            html.AppendLine("		<title>Clientes Bloqueados</title>")
            html.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            html.AppendLine(getEstilo())
            html.AppendLine("	</head>")
            html.AppendLine("<body>")
            ' Every full-width row below spans seven columns to match the seven header and data
            ' cells, so adding or removing a column means updating each colspan.
            html.AppendLine("		<table align='center' style='width: 270mm'>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='7' class='titulo'>")
            html.AppendLine(nome_empresa)
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='7' class='primeiroSubTitulo'>Clientes Bloqueados</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='7' class='segundoSubTitulo'>" & dataAtual() & "</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr style='height: 10mm;'>")
            html.AppendLine("				<td colspan='7'></td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td class='colunaEsquerda'>CÓDIGO</td>")
            html.AppendLine("				<td class='colunaEsquerda'>NOME</td>")
            html.AppendLine("				<td class='colunaEsquerda'>ENDEREÇO</td>")
            html.AppendLine("				<td class='colunaEsquerda'>BAIRRO</td>")
            html.AppendLine("				<td class='colunaEsquerda'>CIDADE</td>")
            html.AppendLine("				<td class='colunaEsquerda'>FONE</td>")
            html.AppendLine("				<td class='colunaEsquerda'>E-MAIL</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='7'>")
            html.AppendLine("					<hr>")
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")

            ' Writes one table row per reader row, with cells in the same order as the header;
            ' values go through ToString, so a database null prints as an empty cell.
            While reader.Read
                html.AppendLine("		<tr>")
                html.AppendLine("			<td align='left'>")
                html.AppendLine(reader.Item("ncodigo").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                html.AppendLine(reader.Item("cfantasia").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                html.AppendLine(reader.Item("cendereco").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                html.AppendLine(reader.Item("cbairro").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                html.AppendLine(reader.Item("cnome").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                html.AppendLine(reader.Item("cfone").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                html.AppendLine(reader.Item("cemail").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("		</tr>")

                ' Counter and flag change only after the row's HTML is appended, so the printed
                ' total equals the number of rows written.
                contador += 1
                existeDados = True
            End While

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='7'>")
            html.AppendLine("					<hr>")
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='7' class='total'>")
            html.AppendLine("					TOTAL DE CLIENTES: ")
            html.AppendLine(CStr(contador))
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("		</table>")
            html.AppendLine("	</body>")
            html.AppendLine("</html>")
            ' Closed here so the reader is released before mostrarRelatorio runs.
            reader.Close()

            ' 'paisagem' is also passed by the below-price report; both use the 270mm table width,
            ' while the subgroup report passes 'retrato'.
            mostrarRelatorio(html.ToString, existeDados, "paisagem")

        Catch ex As Exception
            ' Errors from the query, the loop or the report call land here; the normal Close above
            ' may have been skipped, so the reader is closed if it exists.
            mostrarErro(ex)
            If reader IsNot Nothing Then
                reader.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Sums quantity and nbase_comissao per subgrupo for one brand's products sold in a date range,
    ''' then prints grand totals. codigoMarca must convert with CLng and the dates pass through
    ''' CvDataFB while the SQL string is built, so a failing conversion ends in the Catch before any
    ''' HTML exists.
    ''' </summary>
    Public Sub relatorioAnaliseVendasMarca(codigoMarca As String, nomeMarca As String, dataInicial As String, dataFinal As String)
        Dim reader As Common.DbDataReader = Nothing
        Try
            Dim existeDados As Boolean = False
            ' Grand totals are summed in code from the grouped rows rather than by a second query;
            ' for example, subgroup rows of 5 and 3 units give a qtdeTotal of 8.
            Dim qtdeTotal As Integer = 0
            Dim totalTotal As Double = 0
            ' Only venda rows with ctipo 'V' and items with cdevolucao 'N' count. The chain of
            ' equalities joins subgrupo, produto, peca, item_da_venda and venda. Grouping by
            ' cdescricao merges subgroups that share a description into one printed row.
            reader = selecionarSql("select subgrupo.cdescricao, sum(item_da_venda.nqtde) as nqtde, sum(item_da_venda.nbase_comissao) as ntotal" &
                                   " from subgrupo, produto, peca, item_da_venda, venda" &
                                   " where venda.ddata between '" & CvDataFB(dataInicial) & "' and '" & CvDataFB(dataFinal) & "'" &
                                   " and venda.ctipo = 'V'" &
                                   " and produto.nmarca = " & CLng(codigoMarca) &
                                   " and item_da_venda.cdevolucao = 'N'" &
                                   " and subgrupo.ncodigo = produto.nsubgrupo" &
                                   " and produto.ncodigo = peca.nproduto" &
                                   " and peca.ncodigo = item_da_venda.npeca" &
                                   " and item_da_venda.nvenda = venda.ncodigo" &
                                   " group by subgrupo.cdescricao")
            Dim html As New System.Text.StringBuilder
            html.AppendLine("<html>")
            html.AppendLine("	<head>")
            html.AppendLine("		<title>Análise de vendas por marca</title>")
            html.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            html.AppendLine(getEstilo())
            html.AppendLine("	</head>")
            html.AppendLine("<body>")
            html.AppendLine("		<table align='center'>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='3' class='titulo'>")
            html.AppendLine(nome_empresa)
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='3' class='primeiroSubTitulo'>Análise de vendas por marca</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            ' formatarData receives the same raw strings that CvDataFB turned into the SQL bounds,
            ' so the printed period corresponds to the queried one.
            html.AppendLine("				<td colspan='3' class='segundoSubTitulo'>Período de " & formatarData(dataInicial) & " a " & formatarData(dataFinal) & "</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            ' nomeMarca is only displayed and filtering uses codigoMarca alone, so callers pass
            ' the name that belongs to that code.
            html.AppendLine("				<td colspan='3' class='segundoSubTitulo'>" & nomeMarca & "</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr style='height: 10mm;'>")
            html.AppendLine("				<td colspan='3'></td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            ' The widths 60/20/20 add up to the full table, and the full-width rows span three
            ' columns to match.
            html.AppendLine("				<td class='colunaEsquerda' 	style='width: 60%;'>SUBGRUPO</td>")
            html.AppendLine("				<td class='colunaCentro' 	style='width: 20%;'>QTDE</td>")
            html.AppendLine("				<td class='colunaCentro' 	style='width: 20%;'>TOTAL</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='3'>")
            html.AppendLine("					<hr>")
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")

            While reader.Read
                html.AppendLine("		<tr>")
                html.AppendLine("			<td align='left'>")
                html.AppendLine(reader.Item("cdescricao").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='center'>")
                ' Quantity is shown with no decimals and the summed value as currency with two
                ' decimals, both in the current culture's formats.
                html.AppendLine(FormatNumber(reader.Item("nqtde"), 0))
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='center'>")
                html.AppendLine(FormatCurrency(reader.Item("ntotal"), 2))
                html.AppendLine("			</td>")
                html.AppendLine("		</tr>")

                ' CInt rounds a fractional summed quantity to the nearest integer; a null sum
                ' cannot be converted and the exception goes to the Catch.
                qtdeTotal += CInt(reader.Item("nqtde"))
                totalTotal += CDbl(reader.Item("ntotal"))
                existeDados = True
            End While

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='3'>")
            html.AppendLine("					<hr>")
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td align='right'><b>TOTAL<b></td>")
            html.AppendLine("				<td align='center'><b>" & qtdeTotal & "</td>")
            html.AppendLine("				<td align='center'><b>" & FormatCurrency(totalTotal, 2) & "</b></td>")
            html.AppendLine("			</tr>")
            html.AppendLine("		</table>")
            html.AppendLine("	</body>")
            html.AppendLine("</html>")
            reader.Close()

            ' 'retrato' is the orientation string used for this narrower three-column table.
            mostrarRelatorio(html.ToString, existeDados, "retrato")

        Catch ex As Exception
            ' Reports the error and closes the reader if the query had opened it, so no report is
            ' shown.
            mostrarErro(ex)
            If reader IsNot Nothing Then
                reader.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Lists each sold item whose per-unit nbase_comissao fell below its peca's npreco_venda_vista
    ''' in the date range, with a discount percentage per line. It then prints totals at cost, list
    ''' and sold prices and an overall average discount. The SQL already does the below-price
    ''' filtering, so the loop only formats and sums.
    ''' </summary>
    Public Sub relatorioVendasAbaixoPreco(dataInicial As String, dataFinal As String)
        Dim reader As Common.DbDataReader = Nothing
        Try
            Dim existeDados As Boolean = False
            ' Recomputed for every row and printed in the DESCTO column.
            Dim descontoPeca As Double
            Dim qtdeTotal As Double = 0
            Dim custoTotal As Double = 0
            Dim precoTotal As Double = 0
            Dim precoVendidoTotal As Double = 0
            ' Computed once after the loop from the sums, so each line weighs in by its list value
            ' instead of the per-row percentages being averaged.
            Dim descontoMedio As Double
            ' npreco_vendido is the unit price derived as nbase_comissao divided by nqtde, and the
            ' same expression in the where clause keeps only lines sold under npreco_venda_vista.
            ' Rows come in sale-date order, and unlike the brand report there is no cdevolucao
            ' condition.
            reader = selecionarSql("select subgrupo.cdescricao, marca.cnome, produto.cmodelo, peca.ctamanho, peca.ccor, item_da_venda.nqtde, peca.npreco_custo, peca.npreco_venda_vista, item_da_venda.nbase_comissao, (item_da_venda.nbase_comissao / item_da_venda.nqtde) as npreco_vendido, cliente.cfantasia, item_da_venda.ntotal" &
                                   " from cliente, venda, item_da_venda, peca, produto, marca, subgrupo" &
                                   " where venda.ddata between '" & CvDataFB(dataInicial) & "' and '" & CvDataFB(dataFinal) & "'" &
                                   " and venda.ctipo = 'V'" &
                                   " and  cliente.ncodigo = venda.ncliente" &
                                   " and venda.ncodigo = item_da_venda.nvenda" &
                                   " and item_da_venda.npeca = peca.ncodigo" &
                                   " and peca.nproduto = produto.ncodigo" &
                                   " and  produto.nmarca = marca.ncodigo" &
                                   " and produto.nsubgrupo = subgrupo.ncodigo" &
                                   " and (item_da_venda.nbase_comissao / item_da_venda.nqtde) < peca.npreco_venda_vista" &
                                   " order by venda.ddata")
            Dim html As New System.Text.StringBuilder
            html.AppendLine("<html>")
            html.AppendLine("	<head>")
            html.AppendLine("		<title>Vendas abaixo do preço (promoções)</title>")
            html.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            html.AppendLine(getEstilo())
            html.AppendLine("	</head>")
            html.AppendLine("<body>")
            html.AppendLine("		<table align='center' style='width: 270mm'>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='9' class='titulo'>")
            html.AppendLine(nome_empresa)
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='9' class='primeiroSubTitulo'>Vendas abaixo do preço (promoções)</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='9' class='segundoSubTitulo'>Período de " & formatarData(dataInicial) & " a " & formatarData(dataFinal) & "</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr style='height: 10mm;'>")
            html.AppendLine("				<td colspan='9'></td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td class='colunaEsquerda' 	style='width: 23%;'>PEÇA</td>")
            html.AppendLine("				<td class='colunaEsquerda' 	style='width: 7%;'>COR</td>")
            html.AppendLine("				<td class='colunaCentro' 	style='width: 4%;'>QTDE</td>")
            html.AppendLine("				<td class='colunaCentro' 	style='width: 6%;'>CUSTO</td>")
            html.AppendLine("				<td class='colunaCentro' 	style='width: 12%;'>PREÇO VENDA</td>")
            html.AppendLine("				<td class='colunaCentro' 	style='width: 12%;'>PEÇO VENDIDO</td>")
            html.AppendLine("				<td class='colunaCentro' 	style='width: 7%;'>DESCTO</td>")
            html.AppendLine("				<td class='colunaCentro' 	style='width: 7%;'>TOTAL</td>")
            html.AppendLine("				<td class='colunaEsquerda' 	style='width: 22%;'>CLIENTE</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='9'>")
            html.AppendLine("					<hr>")
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")

            While reader.Read
                ' Rows whose list price is not positive skip the ratio and show a 0 discount.
                If CDbl(reader.Item("npreco_venda_vista")) > 0 Then
                    ' The discount compares ntotal against the line's full list value. For
                    ' example, list price 50, qtde 2 and ntotal 80 give 100 - 8000/100 = 20. The
                    ' TOTAL column and the footer sums use nbase_comissao instead.
                    descontoPeca = 100 - (CDbl(reader.Item("ntotal")) * 100 / (CDbl(reader.Item("npreco_venda_vista")) * CDbl(reader.Item("nqtde"))))
                Else
                    descontoPeca = 0
                End If

                html.AppendLine("		<tr>")
                html.AppendLine("			<td align='left'>")
                ' The PEÇA cell joins subgroup description, brand name, model and size with
                ' backslashes between them.
                html.AppendLine(reader.Item("cdescricao").ToString & " \ " & reader.Item("cnome").ToString & " \ " & reader.Item("cmodelo").ToString & " \ " & reader.Item("ctamanho").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                html.AppendLine(reader.Item("ccor").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='center'>")
                html.AppendLine(FormatNumber(reader.Item("nqtde"), 0))
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='center'>")
                html.AppendLine(FormatCurrency(reader.Item("npreco_custo"), 2))
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='center'>")
                html.AppendLine(FormatCurrency(reader.Item("npreco_venda_vista"), 2))
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='center'>")
                html.AppendLine(FormatCurrency(reader.Item("npreco_vendido"), 2))
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='center'>")
                ' Printed as a plain number with two decimals and no percent sign, unlike the
                ' average in the footer.
                html.AppendLine(FormatNumber(descontoPeca, 2))
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='center'>")
                html.AppendLine(FormatCurrency(reader.Item("nbase_comissao"), 2))
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                html.AppendLine(reader.Item("cfantasia").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("		</tr>")

                ' Cost and list totals multiply unit prices by quantity, and nbase_comissao is
                ' already a line value, so all three sums are line totals on the same scale.
                qtdeTotal += CDbl(reader.Item("nqtde"))
                custoTotal += CDbl(reader.Item("nqtde")) * CDbl(reader.Item("npreco_custo"))
                precoTotal += CDbl(reader.Item("nqtde")) * CDbl(reader.Item("npreco_venda_vista"))
                precoVendidoTotal += CDbl(reader.Item("nbase_comissao"))
                existeDados = True
            End While

            ' Example: one line of qtde 2 at cost 30 and list price 50, sold for nbase_comissao
            ' 80, gives custoTotal 60, precoTotal 100, precoVendidoTotal 80 and descontoMedio 100
            ' - 8000/100 = 20.
            descontoMedio = 100 - (precoVendidoTotal * 100 / precoTotal)

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='9'>")
            html.AppendLine("					<hr>")
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            ' Each footer row pairs an eight-column label cell with one value cell, filling the
            ' nine table columns.
            html.AppendLine("				<td colspan='8' align='right'>QTDE PEÇAS VENDIDAS:</td>")
            html.AppendLine("				<td colspan='1' align='left'>" & FormatNumber(qtdeTotal, 0) & "</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='8' align='right'>TOTAL DE VENDAS SOBRE PREÇO DE CUSTO:</td>")
            html.AppendLine("				<td colspan='1' align='left'>" & FormatCurrency(CDbl(custoTotal), 2) & "</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='8' align='right'>TOTAL DE VENDAS SOBRE PREÇO ORIGINAL:</td>")
            html.AppendLine("				<td colspan='1' align='left'>" & FormatCurrency(CDbl(precoTotal), 2) & "</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='8' align='right'>TOTAL DE VENDAS SOBRE PREÇO VENDIDO:</td>")
            html.AppendLine("				<td colspan='1' align='left'>" & FormatCurrency(CDbl(precoVendidoTotal), 2) & "</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='8' align='right'>DIFERENÇA ENTRE O PREÇO DE VENDA E O VENDIDO:</td>")
            ' The differences are signed: list minus sold is the discount given, and sold minus
            ' cost is the margin left; in the example above both come to 20.
            html.AppendLine("				<td colspan='1' align='left'>" & FormatCurrency(CDbl(precoTotal - precoVendidoTotal), 2) & "</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='8' align='right'>DIFERENÇA ENTRE O PREÇO DE CUSTO E O VENDIDO:</td>")
            html.AppendLine("				<td colspan='1' align='left'>" & FormatCurrency(CDbl(precoVendidoTotal - custoTotal), 2) & "</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='8' align='right'>DESCONTO MÉDIO (ENTRE O PREÇO DE VENDA E O VENDIDO):</td>")
            html.AppendLine("				<td colspan='1' align='left'>" & FormatNumber(CDbl(descontoMedio), 2) & "%</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='8' align='right'></td>")
            html.AppendLine("				<td colspan='1' align='left'></td>")
            html.AppendLine("			</tr>")
            html.AppendLine("		</table>")
            html.AppendLine("	</body>")
            html.AppendLine("</html>")
            reader.Close()

            ' Same 'paisagem' string as the blocked-client report, matching the 270mm table width.
            mostrarRelatorio(html.ToString, existeDados, "paisagem")

        Catch ex As Exception
            ' Any failure, including the CvDataFB conversions or a failed cast inside the loop, is
            ' reported here, and the reader is closed if it was opened.
            mostrarErro(ex)
            If reader IsNot Nothing Then
                reader.Close()
            End If
        End Try
    End Sub

End Module
