' Builds HTML reports from database queries and passes the finished markup to mostrarRelatorio.
' There are three reports: a sales summary per employee and collection with subtotals, two
' variants of a dunning letter filled in from HTML template files, and a list of a client's
' purchases. Each method opens a DbDataReader through selecionarSQL, walks its rows into a
' StringBuilder and closes the reader before showing the result. On any exception each method
' calls mostrarErro and closes the reader if one was opened. The two letter functions return True
' only when the client has overdue unpaid bills and the letter was shown.
Imports System.IO
Imports System.Text

Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.Windows.Forms.DataVisualization.Charting

Public Module ModuloRelatoriosMovimentacao

    ''' <summary>
    ''' Makes one grouped query that returns a row per employee and collection, then runs a control
    ''' break on ncodigo. Every row is written out, and a subtotal row is added each time the
    ''' employee code changes or the rows run out.
    ''' </summary>
    Public Sub relatorioResumoVendasFuncionarioTodasColecoes(ByVal dataInicial As String, ByVal dataFinal As String)
        Dim sb As New StringBuilder, dr As Common.DbDataReader = Nothing

        Try

            ' Set on the first row and passed to mostrarRelatorio, so an empty period is reported
            ' as having no data.
            Dim temDados As Boolean = False
            ' Per-employee accumulators. They are zeroed whenever mudouId is True. contador counts
            ' that employee's collection rows and is the divisor for the average commission rate.
            Dim qtdeSubTotal As Double = 0
            Dim vendasSubTotal As Double = 0
            Dim comissaoSubTotal As Double = 0
            Dim valorSubTotal As Double = 0
            Dim contador As Integer = 0

            ' Grand totals that build up over all rows and are never reset.
            Dim qtdeTotal As Double = 0
            Dim vendasTotal As Double = 0

            ' mudouId starts as True so that the very first row zeroes the subtotals. idAnterior
            ' holds the code of the row just written, to compare with the next one.
            Dim idAnterior As String = ""
            Dim mudouId As Boolean = True
            Dim resultado As Boolean

            ' The joins link each sold item to its employee and to the collection of its product.
            ' Grouping gives one row per employee and collection. Quantities, commission bases and
            ' commission values are summed, but ncomissao is the average rate of the items. Both
            ' dates pass through CvDataFB and are quoted into a BETWEEN, which includes both ends.
            dr = selecionarSQL("select funcionario.ncodigo, funcionario.cnome as funcionario, colecao.cnome as colecao, " +
                               "sum(item_da_venda.nqtde) as nqtde, sum(item_da_venda.nbase_comissao) nbase_comissao, avg(item_da_venda.ncomissao) as ncomissao, sum(item_da_venda.nvalor_comissao) as nvalor_comissao " +
                               "from funcionario, venda, item_da_venda, peca, produto, colecao " +
                               "where venda.ddata between '" + CvDataFB(dataInicial) + "' and '" + CvDataFB(dataFinal) + "' " +
                               "and venda.ncodigo = item_da_venda.nvenda " +
                               "and item_da_venda.nfuncionario = funcionario.ncodigo " +
                               "and item_da_venda.npeca = peca.ncodigo " +
                               "and peca.nproduto = produto.ncodigo " +
                               "and produto.ncolecao = colecao.ncodigo " +
                               "group by funcionario.ncodigo, funcionario.cnome, colecao.cnome " +
                               "order by funcionario.cnome, funcionario.ncodigo, colecao.cnome")


            ' The header builds a six-column table so that the title rows, column headings and
            ' rules line up with the data rows.
            sb.AppendLine("<html>")
            sb.AppendLine("	<head>")
            sb.AppendLine("		<title>Resumo de vendas por funcionário e coleção</title>")
            sb.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            sb.AppendLine(getEstilo())
            sb.AppendLine("	</head>")
            sb.AppendLine("<body>")
            sb.AppendLine("		<table align='center'>")
            sb.AppendLine("			<tr>")
            sb.AppendLine("				<td colspan='6' class='titulo'>")
            sb.AppendLine(nome_empresa)
            sb.AppendLine("				</td>")
            sb.AppendLine("			</tr>")
            sb.AppendLine("			<tr>")
            sb.AppendLine("				<td colspan='6' class='primeiroSubTitulo'>Resumo de vendas por funcionário e coleção</td>")
            sb.AppendLine("			</tr>")
            sb.AppendLine("			<tr>")
            sb.AppendLine("				<td colspan='6' class='segundoSubTitulo'>Período de " + formatarData(dataInicial) + " a " + formatarData(dataFinal) + "</td>")
            sb.AppendLine("			</tr>")
            sb.AppendLine("			<tr style='height: 10mm;'>")
            sb.AppendLine("				<td colspan='6'></td>")
            sb.AppendLine("			</tr>")
            sb.AppendLine("		<tr>")
            sb.AppendLine("			<td class='colunaEsquerda' 	style='width: 26%;'>FUNCIONÁRIO</td>")
            sb.AppendLine("			<td class='colunaEsquerda' 	style='width: 26%;'>COLEÇÃO</td>")
            sb.AppendLine("			<td class='colunaCentro' 	style='width: 11%;'>QTDE</td>")
            sb.AppendLine("			<td class='colunaCentro' 	style='width: 11%;'>VENDAS</td>")
            sb.AppendLine("			<td class='colunaCentro' 	style='width: 11%;'>COMISSÃO</td>")
            sb.AppendLine("			<td class='colunaCentro' 	style='width: 11%;'>VALOR</td>")
            sb.AppendLine("		</tr>")
            sb.AppendLine("		<tr>")
            sb.AppendLine("			<td colspan='6'>")
            sb.AppendLine("				<hr>")
            sb.AppendLine("			</td>")
            sb.AppendLine("		</tr>")

            ' The first Read happens outside the loop, and each later Read happens at the end of
            ' the body. On an empty result the loop is skipped and only the rule and the TOTAL row
            ' with zeros follow.
            If dr.Read = True Then
                Do
                    temDados = True

                    If mudouId Then
                        mudouId = False
                        qtdeSubTotal = 0
                        vendasSubTotal = 0
                        comissaoSubTotal = 0
                        valorSubTotal = 0
                        contador = 0
                    End If

                    sb.AppendLine("<tr>")
                    sb.AppendLine("	<td align='left'>" + dr("funcionario").ToString + "</td>")
                    sb.AppendLine("	<td align='left'>" + dr("colecao").ToString + "</td>")
                    ' CInt rounds a fractional quantity to the nearest integer with ties to even,
                    ' so 2.5 shows as 2.
                    sb.AppendLine("	<td align='center'>" & CInt(dr("nqtde")) & "</td>")
                    sb.AppendLine("	<td align='center'>" + FormatCurrency(dr("nbase_comissao"), 2) + "</td>")
                    sb.AppendLine("	<td align='center'>" + FormatCurrency(dr("ncomissao"), 2) + "</td>")
                    sb.AppendLine("	<td align='center'>" + FormatCurrency(dr("nvalor_comissao"), 2) + "</td>")
                    sb.AppendLine("</tr>")

                    ' dr(...) returns Object, so these += lines rely on late-bound conversion to
                    ' Double.
                    qtdeSubTotal += dr("nqtde")
                    vendasSubTotal += dr("nbase_comissao")
                    comissaoSubTotal += dr("ncomissao")
                    valorSubTotal += dr("nvalor_comissao")
                    contador += 1

                    qtdeTotal += dr("nbase_comissao")
                    vendasTotal += dr("nvalor_comissao")

                    ' The code is captured before Read because the reader then moves to the next
                    ' row. resultado is kept so the code can tell, after writing the subtotal,
                    ' whether any rows remain.
                    idAnterior = dr("ncodigo").ToString
                    resultado = dr.Read

                    If resultado Then
                        ' Rows with the same ncodigo belong to one employee, so the loop goes
                        ' straight on and adds the next collection. Subtotals need all of an
                        ' employee's rows to arrive in a row. The query sorts by employee name,
                        ' then by code.
                        If dr("ncodigo").ToString = idAnterior Then
                            ' Jumps back to the top of the Do. mudouId is still False there, so
                            ' the subtotals keep growing, and the fields read come from the row
                            ' just fetched.
                            Continue Do
                        End If
                    End If

                    ' Mostra o subTotal

                    sb.AppendLine("<tr>")
                    ' Subtotal row for the employee whose last row was just written.
                    sb.AppendLine("	<td></td>")
                    sb.AppendLine("	<td align='right'>SUBTOTAL:</td>")
                    sb.AppendLine("	<td align='center'>" & CInt(qtdeSubTotal) & "</td>")
                    sb.AppendLine("	<td align='center'>" + FormatCurrency(vendasSubTotal, 2) + "</td>")
                    ' The rate shown is a plain mean of the per-collection average rates, with no
                    ' weighting by quantity. For example, rates 5 and 3 give 4,00. contador is at
                    ' least 1 here, because a row was always just added.
                    sb.AppendLine("	<td align='center'>" + FormatNumber(CDbl(comissaoSubTotal / contador), 2) + "</td>")
                    sb.AppendLine("	<td align='center'>" + FormatCurrency(valorSubTotal, 2) + "</td>")
                    sb.AppendLine("</tr>")
                    sb.AppendLine("<tr style='height: 5mm;'>")
                    sb.AppendLine("	<td colspan='6'></td>")
                    sb.AppendLine("</tr>")

                    ' Makes the next pass through the loop zero the accumulators for the new
                    ' employee.
                    mudouId = True

                    ' Trace of rows A/X, A/Y, B/X. After A/X the next code is A, so the loop
                    ' continues. After A/Y the next code is B, so A's subtotal is written. After
                    ' B/X Read returns False, so B's subtotal is written and the loop exits here.
                    If resultado = False Then Exit Do

                Loop

            End If

            ' Closing rule and grand-total row. The markup ends the same way whether or not any
            ' rows were found.
            sb.AppendLine("		<tr>")
            sb.AppendLine("			<td colspan='6'>")
            sb.AppendLine("				<hr>")
            sb.AppendLine("			</td>")
            sb.AppendLine("		</tr>")

            sb.AppendLine("		<tr>")
            sb.AppendLine("			<td></td>")
            sb.AppendLine("			<td></td>")
            sb.AppendLine("			<td class='total'>TOTAL:</td>")
            sb.AppendLine("			<td align='center'><b>" + FormatCurrency(qtdeTotal, 2) + "</b></td>")
            sb.AppendLine("			<td></td>")
            sb.AppendLine("			<td align='center'><b>" + FormatCurrency(vendasTotal, 2) + "</b></td>")
            sb.AppendLine("		</tr>")
            sb.AppendLine("		</table>")
            sb.AppendLine("	</body>")
            sb.AppendLine("</html>")
            ' The reader is closed before the report is shown. The Catch closes it only when an
            ' exception skips this line.
            dr.Close()

            mostrarRelatorio(sb.ToString, temDados, "retrato")

        Catch ex As Exception
            ' Errors go to mostrarErro and no report is shown. Closing the reader here covers
            ' failures in the middle of a read.
            mostrarErro(ex)
            If dr IsNot Nothing Then dr.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Fills the cartacobrancadois.html template with the establishment's details and the client's
    ''' overdue due dates, then shows it. Returns False when there is nothing overdue or on any
    ''' error.
    ''' </summary>
    Public Function relatorioCartaCobrancaSegundoModelo(ByVal codigoCliente As String) As Boolean
        Dim sb As New StringBuilder
        ' The template folder is relative to the process's current directory, so the file is only
        ' found if that directory holds a relatorio subfolder.
        Dim caminho As String = Environment.CurrentDirectory + "\relatorio\"
        Dim sr As StreamReader
        Dim dr As Common.DbDataReader = Nothing
        Dim estabelecimento As String
        Dim vencimentos As String = ""
        Dim endereco As String
        Dim arquivoCarta As String = ""
        Dim cidade As String
        Dim telefone As String
        Dim fantasia As String = ""

        Try

            ' The result starts as False, so every path that does not reach the end of the If
            ' returns False.
            relatorioCartaCobrancaSegundoModelo = False

            'Carrega o número de contas em aberto, associadas ao código do cliente
            dr = selecionarSQL("select count(*) from conta_receber where ncliente = " + CLng(codigoCliente).ToString + " and dvencimento <='" + CvDataFB(dataAtual()) + "' and npago = 0")
            dr.Read()
            ' The column is read by the name count, so the code expects the provider to label
            ' count(*) that way. The value is kept in ni for the test below.
            ni = dr("count")
            dr.Close()

            'Caso existam contas a receber vencidas no cliente
            If ni > 0 Then

                'Carrega os vencimentos das contas em aberto, associadas ao código do cliente
                dr = selecionarSQL("select cliente.cfantasia, dvencimento from cliente, conta_receber where ncliente = " + CLng(codigoCliente).ToString + " and dvencimento <='" + CvDataFB(dataAtual()) + "' and npago = 0 and cliente.ncodigo = conta_receber.ncliente")

                ' Each row appends a separator and a formatted date, which gives a leading
                ' separator that is removed below. fantasia is overwritten on every row, but the
                ' join ties all rows to the same client, so it holds that client's name. The query
                ' has no ORDER BY, so dates come in whatever order the database returns them.
                Do While dr.Read
                    vencimentos = vencimentos + ", " + formatarData(dr("dvencimento").ToString)
                    fantasia = dr("cfantasia").ToString
                Loop

                ' Mid from position 3 drops the leading comma and space, so ", X, Y" becomes "X,
                ' Y".
                vencimentos = Mid(vencimentos, 3, vencimentos.Length)
                dr.Close()

                ' Only the first establishment row is read. If the join returns no row, the field
                ' reads below throw and the Catch returns False.
                dr = selecionarSQL("select * from estabelecimento,cidade where ncidade = cidade.ncodigo")
                dr.Read()

                endereco = Trim(dr("cendereco").ToString) + " " + dr("cnumero").ToString + " - " + Trim(dr("cbairro").ToString) + " - Fone " + Trim(dr("cfone").ToString)
                ' Builds the dateline as city name, day, month name (format MMMM) and year, all in
                ' upper case.
                cidade = StrConv(dr("cnome").ToString + ", " + Today.Day.ToString + " de " + formatarData(dataAtual, "MMMM") + " de " + Today.Year.ToString, VbStrConv.Uppercase)
                telefone = dr("cfone").ToString
                estabelecimento = dr("cfantasia").ToString
                dr.Close()

                arquivoCarta = "cartacobrancadois.html"

                ' The whole template is loaded line by line. AppendLine puts back the line breaks
                ' that ReadLine removes.
                sr = New StreamReader(caminho + arquivoCarta, System.Text.Encoding.Default)

                Do While sr.EndOfStream = False
                    sb.AppendLine(sr.ReadLine())
                Loop

                sr.Close()

                ' StringBuilder.Replace swaps every occurrence, so #A1 and #A7 both become the
                ' establishment name. Because #A1 is replaced first, any template key such as #A10
                ' would be altered by it.
                sb.Replace("#A1", estabelecimento)
                sb.Replace("#A2", endereco)
                sb.Replace("#A3", cidade)
                sb.Replace("#A4", fantasia)
                sb.Replace("#A5", vencimentos)
                sb.Replace("#A6", telefone)
                sb.Replace("#A7", estabelecimento)

                ' temDados is passed as True because this branch runs only when overdue bills
                ' exist.
                mostrarRelatorio(sb.ToString, True, "retrato")
                relatorioCartaCobrancaSegundoModelo = True
            End If

        Catch ex As Exception
            mostrarErro(ex)
            If dr IsNot Nothing Then dr.Close()
            relatorioCartaCobrancaSegundoModelo = False
        End Try
    End Function

    ''' <summary>
    ''' Works the same way as the second model but uses cartacobrancatres.html. Its placeholders are
    ''' shifted: #A5 is today's date, #A6 the due dates, #A7 the phone and #A8 the establishment
    ''' name.
    ''' </summary>
    Public Function relatorioCartaCobrancaTerceiroModelo(ByVal codigoCliente As String) As Boolean
        Dim sb As New StringBuilder
        Dim caminho As String = Environment.CurrentDirectory + "\relatorio\"
        Dim sr As StreamReader
        Dim dr As Common.DbDataReader = Nothing
        Dim estabelecimento As String
        Dim vencimentos As String = ""
        Dim endereco As String
        Dim arquivoCarta As String = ""
        Dim cidade As String
        Dim telefone As String
        Dim fantasia As String = ""

        Try

            relatorioCartaCobrancaTerceiroModelo = False

            'Carrega o número de contas em aberto, associadas ao código do cliente
            dr = selecionarSQL("select count(*) from conta_receber where ncliente = " + CLng(codigoCliente).ToString + " and dvencimento <='" + CvDataFB(dataAtual()) + "' and npago = 0")
            dr.Read()
            ni = dr("count")
            dr.Close()

            'Caso existam contas a receber vencidas no cliente
            If ni > 0 Then

                'Carrega os vencimentos das contas em aberto, associadas ao código do cliente
                dr = selecionarSQL("select cliente.cfantasia, dvencimento from cliente, conta_receber where ncliente = " + CLng(codigoCliente).ToString + " and dvencimento <='" + CvDataFB(dataAtual()) + "' and npago = 0 and cliente.ncodigo = conta_receber.ncliente")

                Do While dr.Read
                    vencimentos = vencimentos + ", " + formatarData(dr("dvencimento").ToString)
                    fantasia = dr("cfantasia").ToString
                Loop
                ' Drops the leading comma and space added before the first date.
                vencimentos = Mid(vencimentos, 3, vencimentos.Length)
                dr.Close()

                ' Only the first establishment row is used. With no row, the field reads throw and
                ' the Catch returns False.
                dr = selecionarSQL("select * from estabelecimento,cidade where ncidade = cidade.ncodigo")
                dr.Read()

                endereco = Trim(dr("cendereco").ToString) + " " + dr("cnumero").ToString + " - " + Trim(dr("cbairro").ToString) + " - Fone " + Trim(dr("cfone").ToString)
                cidade = StrConv(dr("cnome").ToString + ", " + Today.Day.ToString + " de " + formatarData(dataAtual, "MMMM") + " de " + Today.Year.ToString, VbStrConv.Uppercase)
                telefone = dr("cfone").ToString
                estabelecimento = dr("cfantasia").ToString
                dr.Close()

                arquivoCarta = "cartacobrancatres.html"

                sr = New StreamReader(caminho + arquivoCarta, System.Text.Encoding.Default)

                Do While sr.EndOfStream = False
                    sb.AppendLine(sr.ReadLine())
                Loop

                sr.Close()

                sb.Replace("#A1", estabelecimento)
                sb.Replace("#A2", endereco)
                sb.Replace("#A3", cidade)
                sb.Replace("#A4", fantasia)
                ' The current date is inserted as dataAtual returns it, without going through
                ' formatarData as the due dates do.
                sb.Replace("#A5", dataAtual)
                sb.Replace("#A6", vencimentos)
                sb.Replace("#A7", telefone)
                sb.Replace("#A8", estabelecimento)

                mostrarRelatorio(sb.ToString, True, "retrato")
                relatorioCartaCobrancaTerceiroModelo = True
            End If

        Catch ex As Exception
            mostrarErro(ex)
            If dr IsNot Nothing Then dr.Close()
            ' Any failure, such as a missing template file or a non-numeric client code, returns
            ' False after the error is shown.
            relatorioCartaCobrancaTerceiroModelo = False
        End Try
    End Function

    ''' <summary>
    ''' Lists every item the client bought between the two dates, one row per sale item in date
    ''' order, followed by a total quantity and a total value.
    ''' </summary>
    Public Sub relatorioComprasCliente(ByVal codigoCliente As String, ByVal nomeCliente As String, ByVal dataInicial As String, dataFinal As String)
        Dim drCompra As Common.DbDataReader = Nothing
        Dim sb As StringBuilder
        Dim temDados As Boolean = False
        Dim qtdeTotal As Double = 0
        Dim totalTotal As Double = 0

        Try

            ' Inner joins link each item to its piece, product, brand, unit, subgroup and
            ' employee, so an item missing any of those rows is left out of the list and the
            ' totals. The client code goes through CLng, so a non-numeric code throws into the
            ' Catch.
            drCompra = selecionarSQL("select venda.ddata,ctamanho,peca.cidentificacao,funcionario.cnome as funcionario," +
                                     "peca.ccor,subgrupo.cdescricao as descsub, unidade.cabreviacao,produto.cmodelo,marca.cnome,cmodelo," +
                                     "item_da_venda.nqtde,item_da_venda.nunitario,item_da_venda.ntotal " +
                                     "from venda,item_da_venda,peca,produto,marca,unidade,subgrupo,funcionario " +
                                     "where venda.ncodigo = item_da_venda.nvenda " +
                                     "and item_da_venda.npeca =peca.ncodigo " +
                                     "and item_da_venda.nfuncionario = funcionario.ncodigo " +
                                     "and peca.nproduto = produto.ncodigo " +
                                     "and produto.nmarca = marca.ncodigo " +
                                     "and produto.nunidade = unidade.ncodigo " +
                                     "and produto.nsubgrupo = subgrupo.ncodigo " +
                                     "and venda.ncliente = " + CLng(codigoCliente).ToString + " and venda.ddata between '" + CvDataFB(dataInicial) + "' and '" + CvDataFB(dataFinal) + "' order by ddata ")

            sb = New StringBuilder

            sb.AppendLine("<html>")
            sb.AppendLine("	<head>")
            sb.AppendLine("		<title>Relação de compras do cliente</title>")
            sb.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            sb.AppendLine(getEstilo)
            sb.AppendLine("	</head>")
            sb.AppendLine("<body>")
            sb.AppendLine("		<table align='center'>")
            sb.AppendLine("			<tr>")
            sb.AppendLine("				<td colspan='4' class='titulo'>")
            sb.AppendLine(nome_empresa)
            sb.AppendLine("				</td>")
            sb.AppendLine("			</tr>")
            sb.AppendLine("			<tr>")
            sb.AppendLine("				<td colspan='4' class='primeiroSubTitulo'>Relação de compras do cliente</td>")
            sb.AppendLine("			</tr>")
            sb.AppendLine("			<tr>")
            sb.AppendLine("				<td colspan='4' class='segundoSubTitulo'>Período de " + formatarData(dataInicial) + " a " + formatarData(dataFinal) + "</td>")
            sb.AppendLine("			</tr>")
            sb.AppendLine("			<tr>")
            ' The header shows codigoCliente exactly as passed in, not the CLng-converted value
            ' used in the query.
            sb.AppendLine("				<td colspan='4' class='segundoSubTitulo'>Cliente: " + codigoCliente + " - " + nomeCliente + "</td>")
            sb.AppendLine("			</tr>")
            sb.AppendLine("			<tr style='height: 10mm;'>")
            sb.AppendLine("				<td colspan='4'></td>")
            sb.AppendLine("			</tr>")
            sb.AppendLine("			<tr>")
            sb.AppendLine("				<td class='colunaEsquerda' 	style='width: 67%;'>PEÇA</td>")
            sb.AppendLine("				<td class='colunaCentro' 	style='width: 11%'>DATA</td>")
            sb.AppendLine("				<td class='colunaCentro' 	style='width: 11%'>QTDE</td>")
            sb.AppendLine("				<td class='colunaCentro' 	style='width: 11%'>TOTAL</td>")
            sb.AppendLine("			</tr>")
            sb.AppendLine("			<tr>")
            sb.AppendLine("				<td colspan='4'>")
            sb.AppendLine("					<hr>")
            sb.AppendLine("				</td>")
            sb.AppendLine("			</tr>")

            Do While drCompra.Read
                sb.AppendLine("		<tr>")
                sb.AppendLine("			<td align='left'>")
                ' The description joins subgroup, brand name, model, color and size, separated by
                ' backslashes.
                sb.AppendLine(drCompra("descsub").ToString + " \ " + drCompra("cNome").ToString + " \ " + drCompra("cmodelo").ToString + " \ " + _
                              drCompra("ccor").ToString + " \ " + drCompra("ctamanho").ToString)
                sb.AppendLine("			</td>")
                sb.AppendLine("			<td align='center'>")
                sb.AppendLine(formatarData(drCompra("ddata").ToString))
                sb.AppendLine("			</td>")
                sb.AppendLine("			<td align='center'>")
                ' The quantity is converted to text and back through CInt, which rounds a fraction
                ' to the nearest integer with ties to even.
                sb.AppendLine(CInt(drCompra("nqtde").ToString))
                sb.AppendLine("			</td>")
                sb.AppendLine("			<td align='center'>")
                sb.AppendLine(FormatCurrency(drCompra("ntotal"), 2))
                sb.AppendLine("			</td>")
                sb.AppendLine("		</tr>")

                ' Totals add the raw values, so the total quantity is rounded once at the end and
                ' can differ from the sum of the rounded row values.
                qtdeTotal += drCompra("nqtde")
                totalTotal += drCompra("ntotal")
                ' True only if at least one row was read. With no rows the report still has a
                ' header and a zero total, and mostrarRelatorio gets False.
                temDados = True
            Loop

            sb.AppendLine("			<tr>")
            sb.AppendLine("				<td colspan='4'>")
            sb.AppendLine("					<hr>")
            sb.AppendLine("				</td>")
            sb.AppendLine("			</tr>")
            sb.AppendLine("			<tr>")
            sb.AppendLine("				<td></td>")
            sb.AppendLine("				<td class='total'>TOTAL:</td>")
            sb.AppendLine("				<td align='center'><b>" & CInt(qtdeTotal) & "</b></td>")
            sb.AppendLine("				<td align='center'><b>" + FormatCurrency(totalTotal, 2) + "</b></td>")
            sb.AppendLine("			</tr>")

            sb.AppendLine("		</table>")
            sb.AppendLine("	</body>")
            sb.AppendLine("</html>")
            ' The reader is closed before the report is shown. The Catch closes it only when an
            ' exception skips this line.
            drCompra.Close()

            mostrarRelatorio(sb.ToString, temDados, "retrato")
        Catch ex As Exception
            mostrarErro(ex)
            If drCompra IsNot Nothing Then drCompra.Close()
        End Try
    End Sub

End Module
