' Four report routines build HTML pages from database queries and show them. Each one runs a query
' through selecionarSQL and writes a page header into a StringBuilder: the getEstilo style block,
' nome_empresa, subtitles and column headings. It then reads the DbDataReader once, writing one
' table row per record and adding to running totals in the same pass, and appends a totals footer.
' The reader is closed before the HTML goes to mostrarRelatorio, together with a flag saying
' whether any row was read and a page orientation. Any exception goes to mostrarErro, and the
' reader is closed there if it was opened.
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.html
Imports System.Text

Partial Public Module ModuloRelatoriosMovimentacao

#Region "RELATÓRIOS DE VENDAS"

    ''' <summary>
    ''' Sales-by-brand report. Groups the brand's sold items by group and subgroup within the date
    ''' range. Cost is summed as unit cost times quantity, so a piece costing 10.00 sold 3 times
    ''' adds 30.00. Sales use the summed nbase_comissao values.
    ''' </summary>
    Public Sub relatorioVendasPorMarca(ByVal codigoMarca As String, ByVal nomeMarca As String, ByVal dataInicial As String, ByVal dataFinal As String)

        ' Declared outside the Try so the Catch can close it. It stays Nothing if the failure
        ' happens before selecionarSQL returns a reader.
        Dim resultado As Common.DbDataReader = Nothing

        Try
            ' Becomes True only after at least one row is read. mostrarRelatorio receives it, so
            ' an empty result can be told apart from a report with data.
            Dim aux As Boolean = False
            ' The three Double accumulators start at zero by VB default and are filled row by row
            ' inside the read loop.
            Dim qtdePecas As Double
            Dim totalCusto As Double
            Dim totalVenda As Double

            ' CLng makes a non-numeric codigoMarca throw before the query runs, and the Catch
            ' below handles it. Dates pass through CvDataFB and are placed inside quotes. "order
            ' by 3 desc" sorts on the third select column (venda), so the best-selling subgroups
            ' come first and ties fall back to subgroup name. Grouping is by group and subgroup
            ' descriptions, so equal subgroup names under different groups give separate rows, yet
            ' only the subgroup name is printed.
            resultado = selecionarSQL("select sum(peca.npreco_custo * item_da_venda.nqtde) as custo, " & _
                                      "sum(item_da_venda.nqtde) as qtde, " & _
                                      "sum(item_da_venda.nbase_comissao) as venda, " & _
                                      "grupo.cdescricao as grupo, " & _
                                      "subgrupo.cdescricao as subgrupo " & _
                                      "from venda, item_da_venda, peca, grupo, subgrupo, produto " & _
                                      "where venda.ncodigo = item_da_venda.nvenda " & _
                                      "and item_da_venda.npeca = peca.ncodigo " & _
                                      "and peca.nproduto = produto.ncodigo " & _
                                      "and produto.nmarca = " & CLng(codigoMarca) & " " & _
                                      "and produto.nsubgrupo = subgrupo.ncodigo " & _
                                      "and subgrupo.ngrupo = grupo.ncodigo " & _
                                      "and venda.ddata between '" & CvDataFB(dataInicial) & "' and  '" & CvDataFB(dataFinal) & "' " & _
                                      "and cdevolucao = 'N' " & _
                                      "group by grupo.cdescricao , subgrupo.cdescricao " & _
                                      "order by 3 desc, subgrupo.cdescricao")

            ' The whole page is built in memory. Nothing is displayed until the finished string is
            ' passed to mostrarRelatorio.
            Dim relatorio As New StringBuilder

            relatorio.AppendLine("<html>")
            relatorio.AppendLine("	<head>")
            relatorio.AppendLine("		<title>Vendas por marca</title>")
            relatorio.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            ' Supplies the CSS classes used below (titulo, primeiroSubTitulo, segundoSubTitulo,
            ' colunaEsquerda, colunaCentro, total).
            relatorio.AppendLine(getEstilo())
            relatorio.AppendLine("	</head>")
            relatorio.AppendLine("<body>")
            ' Every full-width row uses colspan 4 to match the four data columns: subgroup,
            ' quantity, cost and sales.
            relatorio.AppendLine("		<table align='center'>")
            relatorio.AppendLine("			<tr>")
            relatorio.AppendLine("				<td colspan='4' class='titulo'>")
            relatorio.AppendLine(nome_empresa)
            relatorio.AppendLine("				</td>")
            relatorio.AppendLine("			</tr>")
            relatorio.AppendLine("			<tr>")
            relatorio.AppendLine("				<td colspan='4' class='primeiroSubTitulo'>Vendas por marca</td>")
            relatorio.AppendLine("			</tr>")
            relatorio.AppendLine("			<tr>")
            ' The period shown is the caller's input strings as formatted by formatarData, not the
            ' values sent to the query.
            relatorio.AppendLine("				<td colspan='4' class='segundoSubTitulo'>Período de " & formatarData(dataInicial) & " a " & formatarData(dataFinal) & "</td>")
            relatorio.AppendLine("			</tr>")
            relatorio.AppendLine("			<tr>")
            relatorio.AppendLine("				<td colspan='4' class='segundoSubTitulo'>Marca: " & nomeMarca & "</td>")
            relatorio.AppendLine("			</tr>")
            ' Empty spacer row, 10 mm high, between the titles and the column headings.
            relatorio.AppendLine("			<tr style='height: 10mm;'>")
            relatorio.AppendLine("				<td colspan='4'></td>")
            relatorio.AppendLine("			</tr>")
            relatorio.AppendLine("			<tr>")
            relatorio.AppendLine("				<td class='colunaEsquerda' style='width: 63%;'>SUBGRUPO</td>")
            relatorio.AppendLine("				<td class='colunaCentro'   style='width: 11%;'>QTDE</td>")
            relatorio.AppendLine("				<td class='colunaCentro'   style='width: 11%;'>CUSTO</td>")
            relatorio.AppendLine("				<td class='colunaCentro'   style='width: 11%;'>VENDAS</td>")
            relatorio.AppendLine("			</tr>")
            relatorio.AppendLine("			<tr>")
            relatorio.AppendLine("				<td colspan='4'>")
            relatorio.AppendLine("					<hr>")
            relatorio.AppendLine("				</td>")
            relatorio.AppendLine("			</tr>")

            ' The reader is forward-only, so each record is rendered and added to the totals in
            ' this single pass.
            Do While resultado.Read()

                relatorio.AppendLine("		<tr>")
                relatorio.AppendLine("			<td align='left'>")
                relatorio.AppendLine(resultado("subgrupo").ToString())
                relatorio.AppendLine("			</td>")
                relatorio.AppendLine("			<td align='center'>")
                ' CInt rounds the summed quantity for display only. The implicit conversion to
                ' String feeds the string-only AppendLine.
                relatorio.AppendLine(CInt(resultado("qtde")))
                relatorio.AppendLine("			</td>")
                relatorio.AppendLine("			<td align='center'>")
                ' FormatCurrency uses the current culture's currency symbol and separators, with
                ' two decimals.
                relatorio.AppendLine(FormatCurrency(resultado("custo"), 2))
                relatorio.AppendLine("			</td>")
                relatorio.AppendLine("			<td align='center'>")
                relatorio.AppendLine(FormatCurrency(resultado("venda"), 2))
                relatorio.AppendLine("			</td>")
                relatorio.AppendLine("		</tr>")

                ' Totals add the unrounded values. The footer quantity is therefore the rounded
                ' grand sum, not the sum of the rounded row values.
                qtdePecas += CDbl(resultado("qtde"))
                totalCusto += CDbl(resultado("custo"))
                totalVenda += CDbl(resultado("venda"))

                aux = True
                
            Loop

            relatorio.AppendLine("			<tr>")
            relatorio.AppendLine("				<td colspan='4'>")
            relatorio.AppendLine("					<hr>")
            relatorio.AppendLine("				</td>")
            relatorio.AppendLine("			</tr>")
            relatorio.AppendLine("			<tr>")
            relatorio.AppendLine("				<td class='total'>TOTAL:</td>")
            ' Footer cells match the column order of the heading: quantity, cost, then sales.
            relatorio.AppendLine("				<td align='center'><b>" & CInt(qtdePecas) & " </b></td>")
            relatorio.AppendLine("				<td align='center'><b>" & FormatCurrency(totalCusto, 2) & " </b></td>")
            relatorio.AppendLine("				<td align='center'><b>" & FormatCurrency(totalVenda, 2) & " </b></td>")
            relatorio.AppendLine("			</tr>")
            relatorio.AppendLine("		</table>")
            relatorio.AppendLine("	</body>")
            relatorio.AppendLine("</html>")

            ' Closed after the loop has read every row and before the report is shown, so the
            ' reader is not held open while mostrarRelatorio runs.
            resultado.Close()

            ' "retrato" asks for portrait orientation. aux tells mostrarRelatorio whether any row
            ' was produced.
            mostrarRelatorio(relatorio.ToString(), aux, "retrato")

        Catch ex As Exception

            ' The error is reported and not rethrown, so the caller returns normally with no
            ' report shown.
            mostrarErro(ex)

            If resultado IsNot Nothing Then
                resultado.Close()
            End If

        End Try

    End Sub
#End Region

#Region "RELATÓRIOS DE COMPRAS"
    ''' <summary>
    ''' Relatório de compras por marca, grupo e período
    ''' </summary>
    ''' <param name="codigoMarca">Esse parâmetro indica o código da marca que será buscado</param>
    ''' <param name="nomeMarca">Esse o nome da marca</param>
    ''' <param name="dataInicial">data inicial para compra</param>
    ''' <param name="dataFinal">data final para a compra</param>
    ''' <param name="marcaSelecionada">esse boleano indica se a marca foi selecionada ou não</param>
    Public Sub relatorioComprasPorMarcaPeriodoGrupo(ByVal codigoMarca As String, ByVal nomeMarca As String, ByVal dataInicial As String, ByVal dataFinal As String, _
                                                    ByVal marcaSelecionada As Boolean)

        ' Kept outside the Try so the Catch can close it when the failure comes after the query
        ' has opened it.
        Dim resultado As Common.DbDataReader = Nothing

        Try
            Dim SQL As String
            Dim aux As Boolean = False
            Dim totalvalor As Double
            Dim totalQtde As Double

            ' The two queries are identical except for the produto.nmarca filter. With
            ' marcaSelecionada False, purchases of all brands are grouped, and codigoMarca is
            ' never passed to CLng, so its content does not matter in that case.
            If marcaSelecionada = True Then
                ' Sums item totals and quantities per group for purchases dated in the range. Rows
                ' are sorted by group name, and the group code is carried along for the CÓDIGO
                ' column.
                SQL = "select sum(item_da_compra.ntotal) as total, " & _
                      "sum(item_da_compra.nqtde) as quantidade, " & _
                      "grupo.cdescricao as grupo, " & _
                      "grupo.ncodigo as codigo " & _
                      "from item_da_compra, subgrupo, grupo, peca, produto, compra " & _
                      "where compra.ddata between '" & CvDataFB(dataInicial) & "' and  '" & CvDataFB(dataFinal) & "'  " & _
                      "and item_da_compra.ncompra = compra.ncodigo " & _
                      "and item_da_compra.npeca = peca.ncodigo " & _
                      "and peca.nproduto = produto.ncodigo " & _
                      "and produto.nsubgrupo = subgrupo.ncodigo " & _
                      "and subgrupo.ngrupo = grupo.ncodigo " & _
                      "and produto.nmarca = " & CLng(codigoMarca) & " " & _
                      "group by grupo.cdescricao, grupo.ncodigo " & _
                      "order by grupo.cdescricao"
            Else
                ' Same aggregation over every brand.
                SQL = "select sum(item_da_compra.ntotal) as total, " & _
                      "sum(item_da_compra.nqtde) as quantidade, " & _
                      "grupo.cdescricao as grupo, " & _
                      "grupo.ncodigo as codigo " & _
                      "from item_da_compra, subgrupo, grupo, peca, produto, compra " & _
                      "where compra.ddata between '" & CvDataFB(dataInicial) & "' and  '" & CvDataFB(dataFinal) & "'  " & _
                      "and item_da_compra.ncompra = compra.ncodigo " & _
                      "and item_da_compra.npeca = peca.ncodigo " & _
                      "and peca.nproduto = produto.ncodigo " & _
                      "and produto.nsubgrupo = subgrupo.ncodigo " & _
                      "and subgrupo.ngrupo = grupo.ncodigo " & _
                      "group by grupo.cdescricao, grupo.ncodigo " & _
                      "order by grupo.cdescricao"
            End If

            ' The SQL text is chosen before execution, so the reader's column names (total,
            ' quantidade, grupo, codigo) are the same in both branches.
            resultado = selecionarSQL(SQL)

            Dim relatorio As New StringBuilder

            relatorio.AppendLine("<html>")
            relatorio.AppendLine("	<head>")
            relatorio.AppendLine("		<title>Compras por marca, período e grupo</title>")
            relatorio.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            relatorio.AppendLine(getEstilo())
            relatorio.AppendLine("	</head>")
            relatorio.AppendLine("<body>")
            relatorio.AppendLine("		<table align='center'>")
            relatorio.AppendLine("			<tr>")
            relatorio.AppendLine("				<td colspan='4' class='titulo'>")
            relatorio.AppendLine(nome_empresa)
            relatorio.AppendLine("				</td>")
            relatorio.AppendLine("			</tr>")
            relatorio.AppendLine("			<tr>")
            relatorio.AppendLine("				<td colspan='4' class='primeiroSubTitulo'>Compras por marca, período e grupo</td>")
            relatorio.AppendLine("			</tr>")
            relatorio.AppendLine("			<tr>")
            relatorio.AppendLine("				<td colspan='4' class='segundoSubTitulo'>Período de " & formatarData(dataInicial) & " a " & formatarData(dataFinal) & "</td>")
            relatorio.AppendLine("			</tr>")

            ' The brand line is written only when the query was filtered by brand, so the heading
            ' always matches the data.
            If marcaSelecionada = True Then
                relatorio.AppendLine("			<tr>")
                relatorio.AppendLine("				<td colspan='4' align='center' class='terceiroSubTitulo'>Marca: " & nomeMarca & " </td>")
                relatorio.AppendLine("			</tr>")
            End If

            relatorio.AppendLine("			<tr style='height: 10mm;'>")
            relatorio.AppendLine("				<td colspan='4'></td>")
            relatorio.AppendLine("			</tr>")

            relatorio.AppendLine("			<tr>")
            ' Column widths 10 + 50 + 20 + 20 add up to 100% of the table.
            relatorio.AppendLine("				<td class='colunaEsquerda' style='width: 10%;'>CÓDIGO</td>")
            relatorio.AppendLine("				<td class='colunaEsquerda' style='width: 50%;'>GRUPO</td>")
            relatorio.AppendLine("				<td class='colunaCentro' style='width: 20%;'>PEÇAS</td>")
            relatorio.AppendLine("				<td class='colunaCentro'   style='width: 20%;'>TOTAL</td>")
            relatorio.AppendLine("			</tr>")
            relatorio.AppendLine("			<tr>")
            relatorio.AppendLine("				<td colspan='4'>")
            relatorio.AppendLine("					<hr>")
            relatorio.AppendLine("				</td>")
            relatorio.AppendLine("			</tr>")

            Do While resultado.Read()

                relatorio.AppendLine("		<tr>")
                relatorio.AppendLine("			<td align='left'>")
                relatorio.AppendLine(resultado("codigo").ToString())
                relatorio.AppendLine("			</td>")
                relatorio.AppendLine("			<td align='left'>")
                relatorio.AppendLine(resultado("grupo").ToString())
                relatorio.AppendLine("			</td>")
                relatorio.AppendLine("			<td align='center'>")
                ' Quantity is printed with ToString and not rounded, so a fractional sum appears
                ' with the culture's decimal separator.
                relatorio.AppendLine(resultado("quantidade").ToString())
                relatorio.AppendLine("			</td>")
                relatorio.AppendLine("			<td align='center'>")
                relatorio.AppendLine(FormatCurrency(resultado("total"), 2))
                relatorio.AppendLine("			</td>")
                relatorio.AppendLine("		</tr>")

                ' Both totals come from the raw reader values, read again after the row has been
                ' written.
                totalvalor += CDbl(resultado("total"))
                totalQtde += CDbl(resultado("quantidade"))

                aux = True
            Loop

            relatorio.AppendLine("			<tr>")
            relatorio.AppendLine("				<td colspan='4'>")
            relatorio.AppendLine("					<hr>")
            relatorio.AppendLine("				</td>")
            relatorio.AppendLine("			</tr>")
            relatorio.AppendLine("			<tr>")
            ' The empty first cell puts the TOTAL label under the GRUPO column.
            relatorio.AppendLine("				<td></td>")
            relatorio.AppendLine("				<td align='right' class='total'>TOTAL:</td>")
            relatorio.AppendLine("				<td align='center'>")
            ' The Double is converted implicitly to text in the culture's default number format,
            ' matching the unrounded row quantities.
            relatorio.AppendLine(totalQtde)
            relatorio.AppendLine("				</td>")
            relatorio.AppendLine("				<td align='center'>")
            ' With no digit count given, FormatCurrency uses the regional default number of
            ' decimals.
            relatorio.AppendLine(FormatCurrency(totalvalor))
            relatorio.AppendLine("				</td>")
            relatorio.AppendLine("			</tr>")
            relatorio.AppendLine("		</table>")
            relatorio.AppendLine("	</body>")
            relatorio.AppendLine("</html>")

            resultado.Close()

            ' Portrait orientation for this four-column layout.
            mostrarRelatorio(relatorio.ToString(), aux, "retrato")

        Catch ex As Exception

            ' Reports the exception without rethrowing. The reader is closed only if selecionarSQL
            ' had already returned it.
            mostrarErro(ex)

            If resultado IsNot Nothing Then
                resultado.Close()
            End If

        End Try

    End Sub

    ''' <summary>
    ''' relatório de produtos comprados. 
    ''' </summary>
    ''' <param name="codigoMarca">Parâmetro obrigátorio: para saber qual marca de produto que vai listar</param>
    ''' <param name="nomeMarca">parametro para exibição do nome da marca</param>
    ''' <param name="codigoColecao">parametro da coleção que vai listar os produtos</param>
    ''' <param name="nomeColecao">parametro para exibição do nome da coleção</param>
    Public Sub relatorioProdutosCompradosPorMarcaColecao(ByVal codigoMarca As String, ByVal nomeMarca As String, ByVal codigoColecao As String, ByVal nomeColecao As String)

        ' Declared before the Try so the Catch can release it after a failure.
        Dim resultado As Common.DbDataReader = Nothing

        Try
            Dim aux As Boolean = False
            ' Only the quantity and cost totals are kept. The sale column has no accumulated
            ' footer value.
            Dim qtdePecas As Double = 0
            Dim totalCusto As Double = 0

            ' Both codes go through CLng, so each must be a numeric string or the Catch takes
            ' over. The view is read with select *, so every column named below must exist in
            ' view_compras. Rows are sorted by cidentificacao.
            resultado = selecionarSQL("select * from view_compras where codigo_marca = " & CLng(codigoMarca) & " and codigo_colecao = " & CLng(codigoColecao) & " order by cidentificacao")

            Dim relatorio As New StringBuilder

            relatorio.AppendLine("<html>")
            relatorio.AppendLine("	<head>")
            relatorio.AppendLine("		<title>Produtos comprados por marca e coleção</title>")
            relatorio.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            relatorio.AppendLine(getEstilo())
            relatorio.AppendLine("	</head>")
            relatorio.AppendLine("<body>")
            ' A fixed 270 mm width suits the landscape page requested at the end. Every full-width
            ' row uses colspan 10 for the ten columns.
            relatorio.AppendLine("		<table align='center' style='width: 270mm'>")
            relatorio.AppendLine("			<tr>")
            relatorio.AppendLine("				<td colspan='10' class='titulo'>")
            relatorio.AppendLine(nome_empresa)
            relatorio.AppendLine("				</td>")
            relatorio.AppendLine("			</tr>")
            relatorio.AppendLine("			<tr>")
            relatorio.AppendLine("				<td colspan='10' class='primeiroSubTitulo'>Produtos comprados por marca e coleção</td>")
            relatorio.AppendLine("			</tr>")
            relatorio.AppendLine("			<tr>")
            relatorio.AppendLine("				<td colspan='10' class='segundoSubTitulo'>Marca: " & nomeMarca & " - Coleção: " & nomeColecao & "</td>")
            relatorio.AppendLine("			</tr>")
            relatorio.AppendLine("			<tr style='height: 10mm;'>")
            relatorio.AppendLine("				<td colspan='10'></td>")
            relatorio.AppendLine("			</tr>")
            relatorio.AppendLine("			<tr>")
            relatorio.AppendLine("				<td class='colunaEsquerda'>CODIGO</td>")
            relatorio.AppendLine("				<td class='colunaEsquerda'>REF</td>")
            relatorio.AppendLine("				<td class='colunaEsquerda'>MARCA</td>")
            relatorio.AppendLine("				<td class='colunaEsquerda'>SUBGRUPO</td>")
            relatorio.AppendLine("				<td class='colunaEsquerda'>MODELO</td>")
            relatorio.AppendLine("				<td class='colunaEsquerda'>TAM</td>")
            relatorio.AppendLine("				<td class='colunaEsquerda'>COR</td>")
            ' Only the three numeric columns have fixed widths. The seven text columns share the
            ' remaining space according to their content.
            relatorio.AppendLine("				<td class='colunaCentro' style='width: 7%;'>QTDE</td>")
            relatorio.AppendLine("				<td class='colunaCentro' style='width: 7%;'>CUSTO</td>")
            relatorio.AppendLine("				<td class='colunaCentro' style='width: 7%;'>VENDA</td>")
            relatorio.AppendLine("			</tr>")
            relatorio.AppendLine("			<tr>")
            relatorio.AppendLine("				<td colspan='10'>")
            relatorio.AppendLine("					<hr>")
            relatorio.AppendLine("				</td>")
            relatorio.AppendLine("			</tr>")

            Do While resultado.Read()

                relatorio.AppendLine("		<tr>")
                relatorio.AppendLine("			<td align='left'>")
                relatorio.AppendLine(resultado("cidentificacao").ToString())
                relatorio.AppendLine("			</td>")
                relatorio.AppendLine("			<td align='left'>")
                relatorio.AppendLine(resultado("referencia").ToString())
                relatorio.AppendLine("			</td>")
                relatorio.AppendLine("			<td align='left'>")
                relatorio.AppendLine(resultado("marca").ToString())
                relatorio.AppendLine("			</td>")
                relatorio.AppendLine("			<td align='left'>")
                relatorio.AppendLine(resultado("subgrupo").ToString())
                relatorio.AppendLine("			</td>")
                relatorio.AppendLine("			<td align='left'>")
                relatorio.AppendLine(resultado("modelo").ToString())
                relatorio.AppendLine("			</td>")
                relatorio.AppendLine("			<td align='left'>")
                relatorio.AppendLine(resultado("tamanho").ToString())
                relatorio.AppendLine("			</td>")
                relatorio.AppendLine("			<td align='left'>")
                relatorio.AppendLine(resultado("cor").ToString())
                relatorio.AppendLine("			</td>")
                relatorio.AppendLine("			<td align='center'>")
                ' Quantity is rounded by CInt for display. The cost and sale cells below multiply
                ' the unrounded value.
                relatorio.AppendLine(CInt(resultado("qtde")))
                relatorio.AppendLine("			</td>")
                relatorio.AppendLine("			<td align='center'>")
                ' custo is treated as a unit value and multiplied by quantity. For example, qtde 4
                ' and custo 12.50 display 50.00.
                relatorio.AppendLine(FormatCurrency(CDbl(resultado("qtde")) * CDbl(resultado("custo")), 2))
                relatorio.AppendLine("			</td>")
                relatorio.AppendLine("			<td align='center'>")
                ' The sale value for the line is computed the same way, from the unit venda times
                ' quantity.
                relatorio.AppendLine(FormatCurrency(CDbl(resultado("qtde")) * CDbl(resultado("venda")), 2))
                relatorio.AppendLine("			</td>")
                relatorio.AppendLine("		</tr>")

                ' The cost total repeats the per-row product, so CUSTO TOTAL equals the sum of the
                ' cost cells before currency formatting.
                qtdePecas += CDbl(resultado("qtde"))
                totalCusto += CDbl(resultado("qtde")) * CDbl(resultado("custo"))

                aux = True

            Loop

            relatorio.AppendLine("			<tr>")
            relatorio.AppendLine("				<td colspan='10'>")
            relatorio.AppendLine("					<hr>")
            relatorio.AppendLine("				</td>")
            relatorio.AppendLine("			</tr>")
            relatorio.AppendLine("			<tr>")
            ' Totals are printed as full-width text rows instead of under their columns.
            relatorio.AppendLine("				<td class='total' colspan='10'>TOTAL DE PEÇAS: " & CInt(qtdePecas) & "</td>")
            relatorio.AppendLine("			</tr>")
            relatorio.AppendLine("			<tr>")
            relatorio.AppendLine("				<td class='total' colspan='10'>CUSTO TOTAL: " & FormatCurrency(totalCusto, 2) & "</td>")
            relatorio.AppendLine("			</tr>")
            relatorio.AppendLine("		</table>")
            relatorio.AppendLine("	</body>")
            relatorio.AppendLine("</html>")

            resultado.Close()

            ' "paisagem" requests landscape orientation to fit the ten-column, 270 mm table.
            mostrarRelatorio(relatorio.ToString(), aux, "paisagem")

        Catch ex As Exception

            ' Same error path as the other reports: show the error, then close the reader if it
            ' exists.
            mostrarErro(ex)

            If resultado IsNot Nothing Then
                resultado.Close()
            End If

        End Try

    End Sub


#End Region

#Region "CONTATO COM CLIETNES"

    ''' <summary>
    ''' Relatório de contatos cadastrados 
    ''' </summary>
    ''' <param name="dataInicial">Esse parâmetro indica a data inicial de pesquisa</param>
    ''' <param name="dataFinal">Esse parâmetro indica a data final de pesquisa</param>
    Public Sub relatorioContatoClientes(ByVal dataInicial As String, ByVal dataFinal As String)

        ' Outside the Try so the Catch can close it.
        Dim resultado As Common.DbDataReader = Nothing

        Try 
            Dim aux As Boolean = False
            ' Counts one per contact row read. It starts at zero by VB default.
            Dim totGrupos As Int32

            ' Inner joins on client and employee mean that a contact whose client or employee code
            ' has no match is left out. Rows are sorted by contact date, then by client fantasy
            ' name, within the inclusive range used by "between".
            resultado = selecionarSQL("select cliente.ncodigo, " & _
                                      "cliente.cfantasia, " & _
                                      "contato.cdescricao, " & _
                                      "funcionario.cnome, " & _
                                      "contato.ddata_contato " & _
                                      "from contato, cliente, funcionario " & _
                                      "where contato.ddata_contato between '" & CvDataFB(dataInicial) & "' and '" & CvDataFB(dataFinal) & "' " & _
                                      "and contato.ncliente = cliente.ncodigo " & _
                                      "and contato.nfuncionario = funcionario.ncodigo " & _
                                      "order by contato.ddata_contato, cliente.cfantasia")

            Dim relatorio As New StringBuilder

            relatorio.AppendLine("<html>")
            relatorio.AppendLine("	<head>")
            relatorio.AppendLine("		<title>Contatos com clientes</title>")
            relatorio.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            relatorio.AppendLine(getEstilo())
            relatorio.AppendLine("	</head>")
            relatorio.AppendLine("<body>")
            relatorio.AppendLine("		<table align='center'>")
            relatorio.AppendLine("			<tr>")
            relatorio.AppendLine("				<td colspan='5' class='titulo'>")
            relatorio.AppendLine(nome_empresa)
            relatorio.AppendLine("				</td>")
            relatorio.AppendLine("			</tr>")
            relatorio.AppendLine("			<tr>")
            relatorio.AppendLine("				<td colspan='5' class='primeiroSubTitulo'>Contatos com clientes</td>")
            relatorio.AppendLine("			</tr>")
            relatorio.AppendLine("			<tr>")
            relatorio.AppendLine("				<td colspan='5' class='segundoSubTitulo'>Período de " & formatarData(dataInicial) & " a " & formatarData(dataFinal) & "</td>")
            relatorio.AppendLine("			</tr>")
            relatorio.AppendLine("			<tr style='height: 10mm;'>")
            relatorio.AppendLine("				<td colspan='5'></td>")
            relatorio.AppendLine("			</tr>")
            relatorio.AppendLine("			<tr>")
            ' The CLIENTE heading spans two columns because each row writes the client code and
            ' the fantasy name in separate cells.
            relatorio.AppendLine("				<td class='colunaEsquerda' 	style='width: 32%;' colspan='2'>CLIENTE</td>")
            relatorio.AppendLine("				<td class='colunaEsquerda' 	style='width: 32%;'>DESCRIÇÃO</td>")
            relatorio.AppendLine("				<td class='colunaEsquerda' 	style='width: 25%;'>FUNCIONÁRIO</td>")
            relatorio.AppendLine("				<td class='colunaCentro' 	style='width: 11%;'>DATA</td>")
            relatorio.AppendLine("			</tr>")
            relatorio.AppendLine("			<tr>")
            relatorio.AppendLine("				<td colspan='5'>")
            relatorio.AppendLine("					<hr>")
            relatorio.AppendLine("				</td>")
            relatorio.AppendLine("			</tr>")

            ' Each contact becomes one five-cell row. The running count is the only total kept.
            Do While resultado.Read()

                relatorio.AppendLine("		<tr>")
                relatorio.AppendLine("			<td align='left'>")
                relatorio.AppendLine(resultado("ncodigo").ToString())
                relatorio.AppendLine("			</td>")
                relatorio.AppendLine("			<td align='left'>")
                relatorio.AppendLine(resultado("cfantasia").ToString())
                relatorio.AppendLine("			</td>")
                relatorio.AppendLine("			<td align='left'>")
                relatorio.AppendLine(resultado("cdescricao").ToString())
                relatorio.AppendLine("			</td>")
                relatorio.AppendLine("			<td align='left'>")
                relatorio.AppendLine(resultado("cnome").ToString())
                relatorio.AppendLine("			</td>")
                relatorio.AppendLine("			<td align='center'>")
                ' The date value is converted to text with ToString before formatarData, so the
                ' display depends on how that text comes out for the current culture.
                relatorio.AppendLine(formatarData(resultado("ddata_contato").ToString()))
                relatorio.AppendLine("			</td>")
                relatorio.AppendLine("		</tr>")

                totGrupos += 1

                aux = True
            Loop

            relatorio.AppendLine("			<tr>")
            relatorio.AppendLine("				<td colspan='5'>")
            relatorio.AppendLine("					<hr>")
            relatorio.AppendLine("				</td>")
            relatorio.AppendLine("			</tr>")
            relatorio.AppendLine("			<tr>")
            relatorio.AppendLine("				<td colspan='5' class='total'>")
            relatorio.AppendLine("					CONTATOS: ")
            ' Integer count converted to text for AppendLine, written after the CONTATOS label.
            relatorio.AppendLine(totGrupos)
            relatorio.AppendLine("				</td>")
            relatorio.AppendLine("			</tr>")
            relatorio.AppendLine("		</table>")
            relatorio.AppendLine("	</body>")
            relatorio.AppendLine("</html>")

            resultado.Close()

            ' Portrait orientation. aux lets mostrarRelatorio handle a period with no contacts.
            mostrarRelatorio(relatorio.ToString(), aux, "retrato")

        Catch ex As Exception

            ' Reports the failure, then closes the reader if the query had returned one.
            mostrarErro(ex)

            If resultado IsNot Nothing Then
                resultado.Close()
            End If

        End Try

    End Sub
#End Region



End Module
