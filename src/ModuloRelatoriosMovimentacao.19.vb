' Builds three HTML sales and purchase reports from database queries: items sold in one collection
' over a period, per-employee sales averages for active employees, and purchases grouped by
' purchase code without cost prices. Each method follows the same path: it queries through
' selecionarSQL, appends an HTML page with getEstilo styling and the nome_empresa heading to a
' StringBuilder while reading rows, adds totals, closes the reader and passes the page to
' mostrarRelatorio with a has-data flag and an orientation. Any exception goes to mostrarErro, and
' the method closes whatever reader is still open. Dates come in as strings and are converted with
' CvDataFB for SQL and with formatarData for display.
Imports System.Text
Imports System.Data.Common

Partial Public Module ModuloRelatoriosMovimentacao

    ''' <summary>
    ''' Lists each sold item of the given collection between the two dates, one table row per sale
    ''' line, then prints the piece count and the money total. codigoColecao must convert to a Long,
    ''' or the conversion throws and the Catch reports it.
    ''' </summary>
    Public Sub relatorioProdutosVendidosPorColecao(ByVal codigoColecao As String, ByVal nomeColecao As String, ByVal dataInicial As String, ByVal dataFinal As String)

        ' Declared outside the Try so the Catch can close it when a later step fails.
        Dim vtItensVenda As DbDataReader = Nothing

        Try
            Dim pecas As Double = 0
            Dim total As Double = 0
            ' Set on the first row read and used to tell mostrarRelatorio whether the report has
            ' any data.
            Dim temRegistro As Boolean = False

            ' Only sales of type 'V' are included. The join runs from client to sale, item, piece,
            ' product, brand and subgroup, and rows are ordered by sale date, then client trade
            ' name. The collection code goes through CLng and back to a string, so only a numeric
            ' value reaches the SQL text.
            vtItensVenda = selecionarSQL("select " & _
                                         "   cliente.ncodigo as codigocliente, " & _
                                         "   produto.creferencia, " & _
                                         "   subgrupo.cdescricao, " & _
                                         "   marca.cnome, " & _
                                         "   produto.cmodelo, " & _
                                         "   peca.ctamanho, " & _
                                         "   peca.ccor, " & _
                                         "   item_da_venda.nqtde, " & _
                                         "   peca.npreco_venda_vista, " & _
                                         "   item_da_venda.nbase_comissao, " & _
                                         "   cliente.cfantasia, " & _
                                         "   venda.ddata " & _
                                         "from cliente, venda, item_da_venda, peca, produto, marca, subgrupo " & _
                                         "where " & _
                                         "   venda.ctipo = 'V' and " & _
                                         "   venda.ddata between '" & CvDataFB(dataInicial) & "' and '" & CvDataFB(dataFinal) & "' and " & _
                                         "   produto.ncolecao = " & CStr(CLng(codigoColecao)) & " and " & _
                                         "   cliente.ncodigo = venda.ncliente and " & _
                                         "   venda.ncodigo = item_da_venda.nvenda and " & _
                                         "   item_da_venda.npeca = peca.ncodigo and " & _
                                         "   peca.nproduto = produto.ncodigo and " & _
                                         "   produto.nmarca = marca.ncodigo and " & _
                                         "   produto.nsubgrupo = subgrupo.ncodigo " & _
                                         "order by " & _
                                         "   venda.ddata, " & _
                                         "   cliente.cfantasia")

            ' Eleven columns in the body rows match the colspan='11' used by every title, spacer
            ' and rule row.
            Dim html As New StringBuilder()

            html.AppendLine("<html>")
            html.AppendLine("	<head>")
            html.AppendLine("		<title>Relação de produtos vendidos por coleção</title>")
            html.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            ' The page style comes from getEstilo, and the cell classes used below (titulo,
            ' colunaEsquerda, total and so on) must exist in it.
            html.AppendLine(getEstilo())
            html.AppendLine("	</head>")
            html.AppendLine("<body>")
            html.AppendLine("		<table align='center' style='width: 270mm'>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='11' class='titulo'>")
            html.AppendLine(nome_empresa)
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='11' class='primeiroSubTitulo'>Relação de produtos vendidos por coleção</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            ' The period shown is the requested range, not the dates of the rows actually found.
            html.AppendLine("				<td colspan='11' class='segundoSubTitulo'>Período de : " & formatarData(dataInicial) & " a " & formatarData(dataFinal) & "</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='11' class='segundoSubTitulo'>Coleção: " & nomeColecao & "</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr style='height: 10mm;'>")
            html.AppendLine("				<td colspan='11'></td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td class='colunaEsquerda'>REF</td>")
            html.AppendLine("				<td class='colunaEsquerda'>SUBGRUPO</td>")
            html.AppendLine("				<td class='colunaEsquerda'>MARCA</td>")
            html.AppendLine("				<td class='colunaEsquerda'>MODELO</td>")
            html.AppendLine("				<td class='colunaCentro'>TAM</td>")
            html.AppendLine("				<td class='colunaCentro'>COR</td>")
            html.AppendLine("				<td class='colunaCentro' style='width: 7%;'>QTDE</td>")
            html.AppendLine("				<td class='colunaCentro' style='width: 7%;'>PREÇO</td>")
            html.AppendLine("				<td class='colunaCentro' style='width: 7%;'>TOTAL</td>")
            html.AppendLine("				<td class='colunaEsquerda'>CLIENTE</td>")
            html.AppendLine("				<td class='colunaCentro'>DATA</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='11'>")
            html.AppendLine("					<hr>")
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")

            ' Each row produces one table row and feeds the two running totals. With no rows, the
            ' totals stay zero and temRegistro stays False.
            While vtItensVenda.Read()

                html.AppendLine("		<tr>")
                html.AppendLine("			<td align='left'>")
                html.AppendLine(vtItensVenda("creferencia").ToString())
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                html.AppendLine(vtItensVenda("cdescricao").ToString())
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                html.AppendLine(vtItensVenda("cnome").ToString())
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                html.AppendLine(vtItensVenda("cmodelo").ToString())
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='center'>")
                html.AppendLine(vtItensVenda("ctamanho").ToString())
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='center'>")
                html.AppendLine(vtItensVenda("ccor").ToString())
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='center'>")
                ' CInt rounds any fractional quantity to the nearest integer for display, while
                ' the running total below adds the unrounded value.
                html.AppendLine(CStr(CInt(vtItensVenda("nqtde"))))
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='center'>")
                html.AppendLine(FormatCurrency(vtItensVenda("npreco_venda_vista"), 2))
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='center'>")
                ' The TOTAL column shows nbase_comissao as stored and does not compute quantity
                ' times unit price. The money total at the bottom sums this same field.
                html.AppendLine(FormatCurrency(vtItensVenda("nbase_comissao"), 2))
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                ' Client is printed as its code followed by its trade name, for example "15 - Loja
                ' X".
                html.AppendLine(vtItensVenda("codigocliente").ToString() & " - " & vtItensVenda("cfantasia").ToString())
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='center'>")
                html.AppendLine(formatarData(vtItensVenda("ddata").ToString()))
                html.AppendLine("			</td>")
                html.AppendLine("		</tr>")

                ' Pieces sum nqtde and money sums nbase_comissao. For example, rows with
                ' quantities 2 and 3 and bases 40 and 90 give PEÇAS 5 and TOTAL 130.
                pecas += CDbl(vtItensVenda("nqtde"))
                total += CDbl(vtItensVenda("nbase_comissao"))
                temRegistro = True

            End While

            ' Footer spans 9 label columns plus 2 value columns, again totalling 11.
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='11'>")
            html.AppendLine("					<hr>")
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='9' class='total'>PEÇAS:</td>")
            ' The piece total is rounded with CInt for display. For example, 7.5 shows as 8.
            html.AppendLine("				<td colspan='2' align='center'><b>" & CStr(CInt(pecas)) & "</b></td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='9' class='total'>TOTAL:</td>")
            html.AppendLine("				<td colspan='2' align='center'><b>" & FormatCurrency(total, 2) & "</b></td>")
            html.AppendLine("			</tr>")
            html.AppendLine("		</table>")
            html.AppendLine("	</body>")
            html.AppendLine("</html>")

            ' Closed on the normal path before the report is shown. The Catch covers the failure
            ' path.
            vtItensVenda.Close()

            ' "paisagem" requests landscape layout for this wide, 270mm table.
            mostrarRelatorio(html.ToString(), temRegistro, "paisagem")

        Catch ex As Exception
            ' The error is reported before the reader is closed, so closing runs even after a
            ' failure in mostrarErro's caller chain has already been reported.
            mostrarErro(ex)
            If vtItensVenda IsNot Nothing Then vtItensVenda.Close()
        End Try

    End Sub

    ''' <summary>
    ''' For every active employee, computes ticket average, daily average, pieces per sale, average
    ''' piece value, total sales and sale count over the period. It runs one aggregate query per
    ''' employee inside the loop over employees.
    ''' </summary>
    Public Sub relatorioMediaVendaFuncionarioAtivo(ByVal dataini As String, ByVal dataFim As String)

        Dim html As New StringBuilder

        ' Two readers are open at the same time: the employee list and, inside the loop, each
        ' employee's per-sale aggregate.
        Dim vtFuncionarios As DbDataReader = Nothing
        Dim vtMediaVendas As DbDataReader = Nothing

        Try
            Dim vlTotalVendas As Double
            Dim vlMediaVendas As Double
            Dim vlQuantVendas As Double
            Dim vlMediaVendasDia As Double
            Dim vlQuantPecasVendidas As Double
            Dim vlPecasAtendimento As Double
            Dim vlMediaValorUnitPeca As Double

            ' Counts the days from dataini to dataFim inclusive, skipping Sundays. It is the
            ' divisor for the per-day average.
            Dim vlQuantDiasPeriodo As Integer


            ' CDate throws on an unparseable string, which the Catch reports before any query
            ' runs.
            Dim vtDataInicial As DateTime = CDate(dataini)
            Dim vtDataFinal As DateTime = CDate(dataFim)
            vlQuantDiasPeriodo = 0

            ' Inclusive loop: a Monday-to-Sunday week gives 6. If the start is after the end, the
            ' count stays 0 and the daily average is left at zero below.
            While vtDataInicial <= vtDataFinal

                If (vtDataInicial.DayOfWeek <> DayOfWeek.Sunday) Then
                    vlQuantDiasPeriodo += 1
                End If

                vtDataInicial = DateAdd(DateInterval.Day, 1, vtDataInicial)
            End While

            ' Active employees are those with nsituacao = 0, listed alphabetically by name.
            vtFuncionarios = selecionarSQL("select * from funcionario where nsituacao = 0 order by cnome")

            html.AppendLine("<html>")
            html.AppendLine("	<head>")
            html.AppendLine("		<title>Média de venda por cada funcionário ativo</title>")
            html.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            html.AppendLine(getEstilo())
            html.AppendLine("	</head>")
            html.AppendLine("<body>")
            html.AppendLine("		<table align='center'>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='2' class='titulo'>")
            html.AppendLine(nome_empresa)
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='2' class='primeiroSubTitulo'>Média de venda por cada funcionário ativo</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='2' class='segundoSubTitulo'>Período de " & formatarData(dataini) & " a " & formatarData(dataFim) & "</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr style='height: 10mm;'>")
            html.AppendLine("				<td colspan='2'></td>")
            html.AppendLine("			</tr>")

            ' The accumulators are reset for each employee so that values from the previous
            ' employee never carry over.
            While vtFuncionarios.Read()

                ' vlQuantVendas counts rows of the aggregate query, and each row is one sale.
                vlQuantVendas = 0
                vlTotalVendas = 0
                vlQuantPecasVendidas = 0
                vlMediaVendas = 0
                vlMediaVendasDia = 0
                vlPecasAtendimento = 0
                vlMediaValorUnitPeca = 0

                ' Grouping by v.ncodigo returns one row per sale that has items from this
                ' employee. The row holds the sum of that employee's item bases and quantities in
                ' that sale, so the number of rows is the number of sales attended.
                vtMediaVendas = selecionarSQL("select sum(nbase_comissao) as totalVendas,sum(nqtde) as quantidadePecas " & _
                                              "from venda v,item_da_venda iv " & _
                                              "where v.ncodigo = iv.nvenda and iv.nfuncionario = " & vtFuncionarios("nCodigo").ToString & " and v.ddata between '" & _
                                              CvDataFB(dataini) & "' and '" & CvDataFB(dataFim) & "' group by v.ncodigo ")

                ' Adds the per-sale sums. For example, three sales of 100, 120 and 80 with 2, 3
                ' and 1 pieces give a total of 300, 3 sales and 6 pieces.
                While vtMediaVendas.Read()
                    vlQuantVendas = vlQuantVendas + 1
                    vlTotalVendas = vlTotalVendas + CDbl(vtMediaVendas("totalVendas"))
                    vlQuantPecasVendidas = vlQuantPecasVendidas + CDbl(vtMediaVendas("quantidadePecas"))
                End While

                ' Closed here so the next employee's query can reuse the variable, and so only one
                ' aggregate reader is open at a time.
                vtMediaVendas.Close()


                ' Guards both per-sale averages against division by zero. With the example above,
                ' the ticket is 300/3 = 100 and pieces per sale is 6/3 = 2.
                If vlQuantVendas > 0 Then
                    vlMediaVendas = vlTotalVendas / vlQuantVendas
                    vlPecasAtendimento = vlQuantPecasVendidas / vlQuantVendas
                End If

                ' With 6 counted days, the daily average is 300/6 = 50. With 0 days it stays 0.
                If vlQuantDiasPeriodo > 0 Then
                    vlMediaVendasDia = vlTotalVendas / vlQuantDiasPeriodo
                End If

                ' Average value per piece is the total divided by pieces. For example, 300/6 = 50.
                ' An employee with no pieces shows zero.
                If vlQuantPecasVendidas > 0 Then
                    vlMediaValorUnitPeca = vlTotalVendas / vlQuantPecasVendidas
                End If


                html.AppendLine("			<tr>")
                html.AppendLine("				<td colspan='2'>")
                html.AppendLine("					<hr>")
                html.AppendLine("				</td>")
                html.AppendLine("			</tr>")
                html.AppendLine("			<tr>")
                html.AppendLine("				<td colspan='2'><b>Funcionário: </b>" & vtFuncionarios("cnome").ToString & "</td>")
                html.AppendLine("			</tr>")
                html.AppendLine("			<tr>")
                html.AppendLine("				<td colspan='2'>")
                html.AppendLine("					<hr>")
                html.AppendLine("				</td>")
                html.AppendLine("			</tr>")
                html.AppendLine("			<tr>")
                ' Column widths of 37% and 63% set on the first data row fix the label and value
                ' columns for every employee block.
                html.AppendLine("				<td align='right' style='width: 37%;'>Ticket médio:</td>")
                html.AppendLine("				<td align='left'  style='width: 63%;'>" & FormatCurrency(vlMediaVendas, 2) & "</td>")
                html.AppendLine("			</tr>")
                html.AppendLine("			<tr>")
                html.AppendLine("				<td align='right'>Média de venda por dia:</td>")
                html.AppendLine("				<td align='left'>" & FormatCurrency(vlMediaVendasDia, 2) & "</td>")
                html.AppendLine("			</tr>")
                html.AppendLine("			<tr>")
                html.AppendLine("				<td align='right'>Quantidade de peças vendidas:</td>")
                ' Piece and sale counts are held in Doubles and shown through CInt as whole
                ' numbers.
                html.AppendLine("				<td align='left'>" & CStr(CInt(vlQuantPecasVendidas)) & "</td>")
                html.AppendLine("			</tr>")
                html.AppendLine("			<tr>")
                html.AppendLine("				<td align='right'>Peças por atendimento:</td>")
                ' Pieces per sale can be fractional, so FormatNumber keeps two decimals. For
                ' example, 7 pieces over 3 sales shows 2.33.
                html.AppendLine("				<td align='left'>" & FormatNumber(vlPecasAtendimento, 2) & "</td>")
                html.AppendLine("			</tr>")
                html.AppendLine("			<tr>")
                html.AppendLine("				<td align='right'>Média do valor de cada peça vendida:</td>")
                html.AppendLine("				<td align='left'>" & FormatCurrency(vlMediaValorUnitPeca, 2) & "</td>")
                html.AppendLine("			</tr>")
                html.AppendLine("			<tr>")
                html.AppendLine("				<td align='right'>Total de vendas:</td>")
                html.AppendLine("				<td align='left'>" & FormatCurrency(vlTotalVendas, 2) & "</td>")
                html.AppendLine("			</tr>")
                html.AppendLine("			<tr>")
                html.AppendLine("				<td align='right'>Quantidade de vendas:</td>")
                html.AppendLine("				<td align='left'>" & CStr(CInt(vlQuantVendas)) & "</td>")
                html.AppendLine("			</tr>")

            End While

            html.AppendLine("		</table>")
            html.AppendLine("	</body>")
            html.AppendLine("</html>")

            ' Only the outer reader is closed here. Every inner reader was already closed at the
            ' end of its loop pass.
            vtFuncionarios.Close()

            ' The has-data flag is always True, so the report is shown even when there are no
            ' active employees. "retrato" requests portrait layout.
            mostrarRelatorio(html.ToString(), True, "retrato")
        Catch ex As Exception
            ' If the failure happened between opening and closing an inner reader, both readers
            ' may be open and both are closed here.
            mostrarErro(ex)

            If vtFuncionarios IsNot Nothing Then vtFuncionarios.Close()
            If vtMediaVendas IsNot Nothing Then vtMediaVendas.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Lists purchases made between the two dates as a block per purchase code, each with its own
    ''' heading, column titles and closing rule. It then prints the grand totals of pieces and of
    ''' sale value.
    ''' </summary>
    Public Sub relatorioComprasDetalhadoSemPrecoCusto(ByVal dataInicial As String, ByVal dataFinal As String)

        Dim vtRegistros As DbDataReader = Nothing

        Try
            Dim totalPecas As Double = 0
            Dim totalVenda As Double = 0
            ' True whenever the next row starts a new purchase block. It starts True so the first
            ' row gets a heading.
            Dim novaPesquisa As Boolean = True
            Dim temRegistro As Boolean = False
            ' Holds the result of reading ahead. The loop reads the next row before deciding
            ' whether the current block ends.
            Dim temProximo As Boolean

            Dim cabecalho As String
            ' Code of the row just printed. It is compared with the row read ahead to detect the
            ' block boundary.
            Dim codigoCompra As String = ""

            ' Rows are ordered by codigo_compra, then by identification. Block detection relies on
            ' this order, because rows of one purchase must be adjacent or the purchase would
            ' appear as several blocks.
            vtRegistros = selecionarSQL("select * from view_compras " & _
                                        "where data_compra between '" & CvDataFB(dataInicial) & "' and '" & CvDataFB(dataFinal) & "' " & _
                                        "order by codigo_compra, cidentificacao")

            Dim html As New StringBuilder

            html.AppendLine("<html>")
            html.AppendLine("	<head>")
            html.AppendLine("		<title>Demonstrativo de compras</title>")
            html.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            html.AppendLine(getEstilo())
            html.AppendLine("	</head>")
            html.AppendLine("<body>")
            html.AppendLine("		<table align='center' style='width: 270mm;'>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='9' class='titulo'>")
            html.AppendLine(nome_empresa)
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='9' class='primeiroSubTitulo'>Demonstrativo de compras</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='9' class='segundoSubTitulo'>Período de " & formatarData(dataInicial) & " a " & formatarData(dataFinal) & "</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr style='height: 10mm;'>")
            html.AppendLine("				<td colspan='9'></td>")
            html.AppendLine("			</tr>")

            ' The first Read is done outside the loop, and each later Read happens at the end of a
            ' pass. Inside the loop, the reader is therefore always on a valid row.
            If vtRegistros.Read() Then

                ' The loop has no condition and leaves only through Exit Do when the read-ahead
                ' finds no row. Continue Do jumps back to the top for another row of the same
                ' purchase.
                Do
                    temRegistro = True

                    ' The heading shows supplier, date, number and code taken from the first row
                    ' of the block, so these are assumed equal for all rows of one purchase code.
                    If novaPesquisa Then

                        novaPesquisa = False

                        ' For example, "Fornecedor: X - Data: 01/02/2020 - Número: 123 - Código:
                        ' 45". The date passes through formatarData.
                        cabecalho = _
                            "Fornecedor: " & vtRegistros("nome_fornecedor").ToString & " - " & _
                            "Data: " & formatarData(vtRegistros("data_compra").ToString) & " - " & _
                            "Número: " & vtRegistros("numero_compra").ToString & " - " & _
                            "Código: " & vtRegistros("codigo_compra").ToString

                        html.AppendLine("<tr>")
                        html.AppendLine("	<td colspan='9' align='center'>" & cabecalho & "</td>")
                        html.AppendLine("</tr>")
                        html.AppendLine("<tr style='height: 5mm;'>")
                        html.AppendLine("	<td colspan='9'></td>")
                        html.AppendLine("</tr>")
                        html.AppendLine("<tr>")
                        html.AppendLine("	<td class='colunaEsquerda'>CÓDIGO</td>")
                        html.AppendLine("	<td class='colunaEsquerda'>REF</td>")
                        html.AppendLine("	<td class='colunaEsquerda'>MARCA</td>")
                        html.AppendLine("	<td class='colunaEsquerda'>SUBGRUPO</td>")
                        html.AppendLine("	<td class='colunaEsquerda'>MODELO</td>")
                        html.AppendLine("	<td class='colunaCentro'>TAM</td>")
                        html.AppendLine("	<td class='colunaCentro'>COR</td>")
                        html.AppendLine("	<td class='colunaCentro'>QTDE</td>")
                        html.AppendLine("	<td class='colunaCentro' style='width: 7%;'>VENDA</td>")
                        html.AppendLine("</tr>")
                        html.AppendLine("<tr>")
                        html.AppendLine("	<td colspan='9'>")
                        html.AppendLine("		<hr>")
                        html.AppendLine("	</td>")
                        html.AppendLine("</tr>")

                    End If

                    html.AppendLine("<tr>")
                    html.AppendLine("	<td align='left'>")
                    html.AppendLine(vtRegistros("cidentificacao").ToString)
                    html.AppendLine("	</td>")
                    html.AppendLine("	<td align='left'>")
                    html.AppendLine(vtRegistros("referencia").ToString)
                    html.AppendLine("	</td>")
                    html.AppendLine("	<td align='left'>")
                    html.AppendLine(vtRegistros("marca").ToString)
                    html.AppendLine("	</td>")
                    html.AppendLine("	<td align='left'>")
                    html.AppendLine(vtRegistros("subgrupo").ToString)
                    html.AppendLine("	</td>")
                    html.AppendLine("	<td align='left'>")
                    html.AppendLine(vtRegistros("modelo").ToString)
                    html.AppendLine("	</td>")
                    html.AppendLine("	<td align='center'>")
                    html.AppendLine(vtRegistros("tamanho").ToString)
                    html.AppendLine("	</td>")
                    html.AppendLine("	<td align='center'>")
                    html.AppendLine(vtRegistros("cor").ToString)
                    html.AppendLine("	</td>")
                    html.AppendLine("	<td align='center'>")
                    html.AppendLine(CStr(CInt(vtRegistros("qtde"))))
                    html.AppendLine("	</td>")
                    html.AppendLine("	<td align='center'>")
                    html.AppendLine(FormatCurrency(CDbl(vtRegistros("venda")), 2))
                    html.AppendLine("	</td>")
                    html.AppendLine("</tr>")

                    ' Somando valores para os totais

                    totalPecas += CDbl(vtRegistros("qtde"))
                    ' Sale value is quantity times unit sale price. For example, 3 pieces at 25.00
                    ' add 75.00, while the piece total adds 3.
                    totalVenda += (CDbl(vtRegistros("qtde")) * CDbl(vtRegistros("venda")))

                    ' The code must be captured before the next Read moves the reader, because
                    ' afterwards the fields belong to the following row.
                    codigoCompra = vtRegistros("codigo_compra").ToString

                    ' Reads ahead to decide whether this row was the last of its purchase.
                    temProximo = vtRegistros.Read()

                    ' If the next row has the same purchase code, the block stays open. For
                    ' example, codes 45, 45, 46 give heading 45, two rows, closing rule, heading
                    ' 46, one row, closing rule, then exit.
                    If temProximo Then
                        If vtRegistros("codigo_compra").ToString = codigoCompra Then
                            Continue Do
                        End If
                    End If

                    ' Reached when the next row has a different code or there is no next row. The
                    ' current block is closed, and the next pass prints a new heading.
                    novaPesquisa = True

                    html.AppendLine("<tr>")
                    html.AppendLine("	<td colspan='9'>")
                    html.AppendLine("		<hr>")
                    html.AppendLine("	</td>")
                    html.AppendLine("</tr>")
                    html.AppendLine("<tr style='height: 5mm;'>")
                    html.AppendLine("	<td colspan='9'></td>")
                    html.AppendLine("</tr>")

                    ' The closing rule and spacer are written before this check, so the last block
                    ' is closed the same way as the others.
                    If Not temProximo Then
                        Exit Do
                    End If

                Loop

            End If

            ' The totals cover all purchases in the period and are printed even when no rows were
            ' found, in which case they show zero.
            html.AppendLine("			<tr>")
            html.AppendLine("				<td class='total' colspan='7'>TOTAL DE PEÇAS:</td>")
            html.AppendLine("				<td align='center' colspan='2'><b>" & CStr(CInt(totalPecas)) & "</b></td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td class='total' colspan='7'>TOTAL PREÇO DE VENDA:</td>")
            html.AppendLine("				<td align='center' colspan='2'><b>" & FormatCurrency(totalVenda, 2) & "</b></td>")
            html.AppendLine("			</tr>")
            html.AppendLine("		</table>")
            html.AppendLine("	</body>")
            html.AppendLine("</html>")

            ' The reader is already past its last row here, and closing it is the last step before
            ' the report is shown.
            vtRegistros.Close()


            ' temRegistro stays False only when the first Read found nothing. "paisagem" requests
            ' landscape layout for the 270mm table.
            mostrarRelatorio(html.ToString(), temRegistro, "paisagem")

        Catch ex As Exception
            ' The reader is closed after the error is reported, whichever step failed.
            mostrarErro(ex)
            If vtRegistros IsNot Nothing Then vtRegistros.Close()
        End Try

    End Sub

End Module
