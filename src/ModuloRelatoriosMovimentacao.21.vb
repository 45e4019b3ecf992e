' Builds printable HTML reports from database queries and passes each finished page to
' mostrarRelatorio with a portrait ("retrato") or landscape ("paisagem") orientation word. Most
' reports open a DbDataReader through selecionarSQL and read header values or aggregates from it.
' They append fixed markup plus one table row per reader row to a StringBuilder, then close the
' reader. Query parameters are concatenated into the SQL text: dates go through CvDataFB and
' numeric codes through CLng. In the methods wrapped in Try, any exception goes to mostrarErro and
' the current reader is closed.
Imports System.Text
Imports System.Data.Common

Public Module ModuloRelatoriosMovimentacao

    ''' <summary>
    ''' Produces a customer's authorization letter listing the people allowed to buy on the
    ''' customer's credit. It runs three queries in sequence: the store header, the customer's
    ''' address, then the authorized people. The first two readers are fully read and closed before
    ''' the next query runs. The third stays open while the fixed markup is appended and is consumed
    ''' only in the row loop.
    ''' </summary>
    Public Sub relatorioTermoAutorizacao(codigoCliente As String)

        Dim strHTML As New StringBuilder
        Dim sql As DbDataReader = Nothing
        Dim strCidadeEstabelecimento As String
        Dim strDataAtualCidade As String

        Try
            ' Only the first joined row is used. With no row, the column reads below raise an
            ' exception that the Catch reports, and no page is shown.
            sql = selecionarSQL("select * from estabelecimento,cidade where ncidade = cidade.ncodigo")
            sql.Read()

            ' The header line joins the trimmed address, district and phone with " - " separators.
            strCidadeEstabelecimento = Trim(sql("cendereco").ToString) & " - " & Trim(sql("cbairro").ToString) & " - Fone " & Trim(sql("cfone").ToString)
            ' The dateline is the establishment's city name, today's day number, the month name
            ' from formatarData with the "MMMM" pattern, and the year, all upper-cased by StrConv.
            strDataAtualCidade = StrConv(sql("cnome").ToString & ", " & Today.Day & " de " & formatarData(dataAtual(), "MMMM") & " de " & Today.Year, VbStrConv.Uppercase)
            sql("cfone").ToString()
            Dim strNomeFantasiaEstabelecimento = sql("cfantasia").ToString
            sql.Close()

            ' CLng turns the code into a number before it is concatenated into the SQL. A
            ' non-numeric codigoCliente throws here and ends in the Catch.
            sql = selecionarSQL("select cliente.cfantasia, cliente.cendereco, cliente.ccep, cliente.cbairro, cidade.cnome, cidade.cuf from cliente, cidade where cliente.ncidade = cidade.ncodigo and cliente.ncodigo = " & CLng(codigoCliente))
            sql.Read()
            Dim strNomeFantasiaCliente = sql("cfantasia").ToString
            Dim strEnderecoCliente = sql("cendereco").ToString
            Dim strCepCliente = sql("ccep").ToString
            Dim strBairroCliente = sql("cbairro").ToString
            Dim strNomeCidadeCliente = sql("cnome").ToString
            Dim strUfCidadeCliente = sql("cuf").ToString
            sql.Close()

            ' This reader is opened now but read only in the loop further down, after the heading,
            ' the declaration text and the column headers have been appended.
            sql = selecionarSQL("select autorizado.cnome, autorizado.ccpf, autorizado.cparentesco from autorizado where ncliente = " & CLng(codigoCliente))

            strHTML.AppendLine("<html>")
            strHTML.AppendLine("	<head>")
            strHTML.AppendLine("		<title>Carta de cobrança</title>")
            strHTML.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            strHTML.AppendLine("		<style type='text/css'>")
            strHTML.AppendLine("			td {")
            strHTML.AppendLine("				font-family: Arial;")
            strHTML.AppendLine("				font-size: 10pt;")
            strHTML.AppendLine("			}")
            strHTML.AppendLine("		</style>")
            strHTML.AppendLine("	</head>")

            strHTML.AppendLine("	<body>")
            ' The 190 mm table has three columns (name, CPF, kinship), so every full-width row
            ' uses colspan 3.
            strHTML.AppendLine("		<table align='center' style='width: 190mm'>")

            strHTML.AppendLine("			<tr>")
            strHTML.AppendLine("				<td style='font-size: 24pt; font-weight: bold; color: rgb(128,128,128);' colspan='3'>" + strNomeFantasiaEstabelecimento + "</td>")
            strHTML.AppendLine("			</tr>")

            strHTML.AppendLine("			<tr>")
            strHTML.AppendLine("				<td style='font-size: 9pt;' colspan='3'>" & strCidadeEstabelecimento & "</td>")
            strHTML.AppendLine("			</tr>")

            strHTML.AppendLine("			<tr>")
            strHTML.AppendLine("				<td style='height: 15mm;' colspan='3'></td>")
            strHTML.AppendLine("			</tr>")

            strHTML.AppendLine("			<tr>")
            strHTML.AppendLine("				<td style='font-size: 12pt; font-weight: bold; text-align: center;' colspan='3'>" + "AUTORIZAÇÃO DE COMPRAS DE DEPENDENTES" + "</td>")
            strHTML.AppendLine("			</tr>")

            strHTML.AppendLine("			<tr>")
            strHTML.AppendLine("				<td style='height: 15mm;' colspan='3'></td>")
            strHTML.AppendLine("			</tr>")

            strHTML.AppendLine("			<tr>")
            strHTML.AppendLine("				<td style='text-align: justify' colspan='3'>")
            strHTML.AppendLine("					AUTORIZO a(s) pessoa(s) abaixo relacionada(s) a comprar mercadorias em meu nome, pelo crediário dessa empresa, cujo(s) comprovante(s) de compra(s) devidamente assinado(s) pelo(s) comprador(es) assumo inteira responsabilidade:")
            strHTML.AppendLine("				</td>")
            strHTML.AppendLine("			</tr>")

            strHTML.AppendLine("			<tr>")
            strHTML.AppendLine("				<td style='height: 5mm;' colspan='3'></td>")
            strHTML.AppendLine("			</tr>")

            strHTML.AppendLine("			<tr>")
            strHTML.AppendLine("				<td style='font-weight: bold;'><u>NOME</u></td>")
            strHTML.AppendLine("				<td style='font-weight: bold;'><u>CPF</u></td>")
            strHTML.AppendLine("				<td style='font-weight: bold;'><u>PARENTESCO</u></td>")
            strHTML.AppendLine("			</tr>")

            ' Writes one row per authorized person in the order the reader returns them. With no
            ' authorized people, the table keeps only its header row.
            While sql.Read()
                strHTML.AppendLine("			<tr>")
                strHTML.AppendLine("				<td>" + sql("cnome").ToString + "</td>")
                strHTML.AppendLine("				<td>" + sql("ccpf").ToString + "</td>")
                strHTML.AppendLine("				<td>" + sql("cparentesco").ToString + "</td>")
                strHTML.AppendLine("			</tr>")
            End While

            strHTML.AppendLine("			<tr>")
            strHTML.AppendLine("				<td style='height: 15mm;' colspan='3'></td>")
            strHTML.AppendLine("			</tr>")

            strHTML.AppendLine("			<tr>")
            strHTML.AppendLine("				<td style='text-align: justify' colspan='3'>")
            strHTML.AppendLine("					A presente autorização tem validade por tempo indeterminado, até minha ordem EXPRESSA em contrário, por escrito, e torna sem efeito eventuais autorizações anteriores.")
            strHTML.AppendLine("				</td>")
            strHTML.AppendLine("			</tr>")

            strHTML.AppendLine("			<tr>")
            strHTML.AppendLine("				<td style='height: 25mm;' colspan='3'></td>")
            strHTML.AppendLine("			</tr>")

            strHTML.AppendLine("			<tr>")
            strHTML.AppendLine("				<td style='text-align: justify' colspan='3'>" & strDataAtualCidade & "</td>")
            strHTML.AppendLine("			</tr>")

            strHTML.AppendLine("			<tr>")
            strHTML.AppendLine("				<td style='height: 25mm;' colspan='3'></td>")
            strHTML.AppendLine("			</tr>")

            ' Signature block: each right-aligned cell holds a left-aligned 250px div. The line,
            ' customer name, address, CEP with district, and city with state therefore stack
            ' flush-left near the right edge.
            strHTML.AppendLine("			<tr>")
            strHTML.AppendLine("				<td align='right' colspan='3' >")
            strHTML.AppendLine("					<div align='left' style='width: 250px'>")
            strHTML.AppendLine("						<hr style='width: 100%; color: rgb(192,192,192); size: 1pt;' >")
            strHTML.AppendLine("					</div>")
            strHTML.AppendLine("				</td>")
            strHTML.AppendLine("			</tr>")

            strHTML.AppendLine("			<tr>")
            strHTML.AppendLine("				<td align='right' colspan='3'>")
            strHTML.AppendLine("					<div align='left' style='width: 250px'>")
            strHTML.AppendLine("						" + strNomeFantasiaCliente)
            strHTML.AppendLine("					</div>")
            strHTML.AppendLine("				</td>")
            strHTML.AppendLine("			</tr>")

            strHTML.AppendLine("			<tr>")
            strHTML.AppendLine("				<td align='right' colspan='3'>")
            strHTML.AppendLine("					<div align='left' style='width: 250px'>")
            strHTML.AppendLine("						" + strEnderecoCliente)
            strHTML.AppendLine("					</div>")
            strHTML.AppendLine("				</td>")
            strHTML.AppendLine("			</tr>")

            strHTML.AppendLine("			<tr>")
            strHTML.AppendLine("				<td align='right' colspan='3'>")
            strHTML.AppendLine("					<div align='left' style='width: 250px'>")
            strHTML.AppendLine("						" + strCepCliente + " - " + strBairroCliente)
            strHTML.AppendLine("					</div>")
            strHTML.AppendLine("				</td>")
            strHTML.AppendLine("			</tr>")

            strHTML.AppendLine("			<tr>")
            strHTML.AppendLine("				<td align='right' colspan='3'>")
            strHTML.AppendLine("					<div align='left' style='width: 250px'>")
            strHTML.AppendLine("						" + strNomeCidadeCliente + " - " + strUfCidadeCliente)
            strHTML.AppendLine("					</div>")
            strHTML.AppendLine("				</td>")
            strHTML.AppendLine("			</tr>")

            strHTML.AppendLine("		</table>")
            strHTML.AppendLine("	</body>")
            strHTML.AppendLine("</html>")

            ' The reader is closed only after the loop, because the rows are read while the HTML
            ' is still being built.
            sql.Close()

            mostrarRelatorio(strHTML.ToString, True, "retrato")
        Catch ex As Exception
            ' Reports the exception, then closes whichever reader the variable holds at that
            ' moment, if any query got as far as opening one.
            mostrarErro(ex)
            If sql IsNot Nothing Then
                sql.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Draws a horizontal bar chart of sales per product group for the period, in landscape. The
    ''' first query gives the overall nbase_comissao sum. The second gives per-group sums, and each
    ''' group is shown as a percentage of that overall sum.
    ''' </summary>
    Public Sub relatorioComparativoGraficoVendasGrupo(dataInicial As String, dataFinal As String)


        Dim strHTML As New StringBuilder
        Dim totalVendasGrupo As Double = 0
        Dim cont As Integer = 0
        Dim percentual As Double = 0
        Dim sql As DbDataReader = Nothing

        Try
            ' SQL SUM returns NULL when no sale items fall in the period, so the IsDBNull check
            ' leaves the total at 0 in that case.
            sql = selecionarSQL("select sum(item_da_venda.nbase_comissao) as total from venda,item_da_venda where venda.ddata between '" + CvDataFB(dataInicial) & "' and '" & CvDataFB(dataFinal) & "' and venda.ncodigo = item_da_venda.nvenda")
            sql.Read()
            If IsDBNull(sql("total")) = False Then
                totalVendasGrupo = CDbl(sql("total"))
            End If
            sql.Close()

            ' A zero total shows a message box instead of the report. This also keeps the
            ' percentage calculation below from dividing by zero.
            If totalVendasGrupo > 0 Then
                strHTML.AppendLine("<html>")
                strHTML.AppendLine("	<head>")
                strHTML.AppendLine("		<title>Demonstrativo de vendas por grupos</title>")
                strHTML.AppendLine("		<style type='text/css'>")
                strHTML.AppendLine("			body {")
                strHTML.AppendLine("				font-family: arial;")
                strHTML.AppendLine("			}")
                strHTML.AppendLine("			table {")
                strHTML.AppendLine("				border-style: solid;")
                strHTML.AppendLine("				border-width: 1px;")
                strHTML.AppendLine("				border-color: black;")
                strHTML.AppendLine("				border-right-width: 0px;")
                strHTML.AppendLine("			}")
                strHTML.AppendLine("			td {")
                strHTML.AppendLine("				border-style: none;")
                strHTML.AppendLine("				border-right-style: solid;")
                strHTML.AppendLine("				border-width: 1px;")
                strHTML.AppendLine("				border-color: black;")
                strHTML.AppendLine("			}")
                strHTML.AppendLine("			th {")
                strHTML.AppendLine("				border-style: none;")
                strHTML.AppendLine("				border-right-style: solid;")
                strHTML.AppendLine("				border-bottom-style: solid;")
                strHTML.AppendLine("				border-width: 1px;")
                strHTML.AppendLine("				background-color: rgb(221, 221, 221);")
                strHTML.AppendLine("				border-color: black;")
                strHTML.AppendLine("			}")
                strHTML.AppendLine("		</style>")
                strHTML.AppendLine("	</head>")
                strHTML.AppendLine("	<body>")
                strHTML.AppendLine("		<div align='center'>")
                strHTML.AppendLine("			<h1>Demonstrativo gráfico de vendas por grupos</h1>")
                strHTML.AppendLine("			<h4>Período de " & formatarData(dataInicial) & " a " & formatarData(dataFinal) & "</h4>")
                strHTML.AppendLine("			<br/>")
                strHTML.AppendLine("		</div>")
                ' With cellspacing 0, the right borders from the td/th styles join into continuous
                ' column lines.
                strHTML.AppendLine("		<table cellspacing='0' cellpadding='8' align='center'>")
                strHTML.AppendLine("			<tr>")
                strHTML.AppendLine("				<th align='left'>Grupo</th>")
                strHTML.AppendLine("				<th align='center'>Vendas</th>")
                strHTML.AppendLine("				<th align='center'>Valor</th>")
                strHTML.AppendLine("				<th align='center'>Percentual</th>")
                strHTML.AppendLine("			</tr>")

                ' Groups are reached through subgrupo, produto, peca and item_da_venda up to
                ' venda. The descending sort puts the largest group's bar first.
                sql = selecionarSQL("select grupo.cdescricao,sum(item_da_venda.nbase_comissao) as totalGrupo from grupo,subgrupo,produto, peca, item_da_venda, venda where venda.ddata between '" + CvDataFB(dataInicial) & "' and '" & CvDataFB(dataFinal) & "' and grupo.ncodigo = subgrupo.ngrupo and subgrupo.ncodigo = produto.nsubgrupo and produto.ncodigo = peca.nproduto and peca.ncodigo = item_da_venda.npeca and item_da_venda.nvenda = venda.ncodigo group by grupo.cdescricao order by sum(item_da_venda.nbase_comissao) desc")

                While sql.Read
                    ' Gives the group's share of the overall total. Example: a group total of 250
                    ' against 1000 gives 25, drawn as a 25% wide bar inside the 500px cell and
                    ' printed with two decimals.
                    percentual = CDbl(sql("totalGrupo")) * 100 / totalVendasGrupo
                    strHTML.AppendLine("<tr>")
                    strHTML.AppendLine("	<td align='right'>" & sql("cdescricao").ToString & "</td>")
                    strHTML.AppendLine("	<td width='500px'>")
                    ' The bar width is the percentage passed through CvMoedaFB and written as a
                    ' CSS percent. The colour comes from getCor using the current cycle position.
                    strHTML.AppendLine("		<div style='background-color: " + getCor(cont) + "; width: " + CvMoedaFB(percentual.ToString) + "%; height: 25px'/>")
                    strHTML.AppendLine("	</td>")
                    strHTML.AppendLine("	<td align='center'>" + FormatCurrency(sql("totalGrupo"), 2) + "</td>")
                    strHTML.AppendLine("	<td align='center'> " + FormatNumber(percentual, 2) + "%</td>")
                    strHTML.AppendLine("</tr>")

                    ' cont runs 0, 1, 2, 3, 4 and then returns to 0, so the sixth group reuses the
                    ' first colour (blue).
                    If cont = 4 Then
                        cont = 0
                    Else
                        cont += 1
                    End If

                End While

                strHTML.AppendLine("		</table>")
                ' The footer repeats the overall sum from the first query, not a total added up
                ' from the group rows.
                strHTML.AppendLine("		<div align='center'><h3>" & "Total de vendas no período: " + FormatCurrency(totalVendasGrupo, 2) + "</h3></div>")
                strHTML.AppendLine("	</body>")
                strHTML.AppendLine("</html>")
                sql.Close()

                mostrarRelatorio(strHTML.ToString, True, "paisagem")
            Else
                MsgBox("Não existe vendas no período!", MsgBoxStyle.Information, "Controle de lojas")
            End If
            sql.Close()
        Catch ex As Exception
            mostrarErro(ex)
            If sql IsNot Nothing Then
                sql.Close()
            End If
        End Try


    End Sub

    ''' <summary>
    ''' Returns blue, yellow, pink or red for 0 to 3. Any other value, including the 4 the caller
    ''' reaches before wrapping, gives cyan.
    ''' </summary>
    Private Function getCor(i As Integer) As String
        If i = 0 Then
            Return "blue"
        ElseIf i = 1 Then
            Return "yellow"
        ElseIf i = 2 Then
            Return "pink"
        ElseIf i = 3 Then
            Return "red"
        Else
            Return "cyan"
        End If
    End Function

    ''' <summary>
    ''' Wraps an existing image in a page with the company name and a report title, without running
    ''' a query. nome is used both as the page title and as the subtitle, and caminhoImagem is
    ''' written as the img source.
    ''' </summary>
    Public Sub relatorioGraficoComparativoVendasPeriodo(nome As String, caminhoImagem As String)

        Dim strHTML As New StringBuilder

        strHTML.AppendLine("<html>")
        strHTML.AppendLine("	<head>")
        strHTML.AppendLine("		<title>" & nome & "</title>")
        strHTML.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
        strHTML.AppendLine(getEstilo())
        strHTML.AppendLine("	</head>")

        strHTML.AppendLine("	<body>")
        strHTML.AppendLine("		<table align='center'>")

        strHTML.AppendLine("			<tr>")
        strHTML.AppendLine("				<td colspan='5' class='titulo'>")
        strHTML.AppendLine(nome_empresa)
        strHTML.AppendLine("				</td>")
        strHTML.AppendLine("			</tr>")

        strHTML.AppendLine("			<tr>")
        strHTML.AppendLine("				<td colspan='5' class='primeiroSubTitulo'>")
        strHTML.AppendLine(nome)
        strHTML.AppendLine("				</td>")
        strHTML.AppendLine("			</tr>")

        strHTML.AppendLine("		</table>")
        strHTML.AppendLine("		<p align='center'>")
        strHTML.AppendLine("			<img src=" & caminhoImagem & " />")
        strHTML.AppendLine("		</p>")
        strHTML.AppendLine("	</body>")
        strHTML.AppendLine("</html>")

        mostrarRelatorio(strHTML.ToString, "retrato")
    End Sub

    ''' <summary>
    ''' Lists monthly totals of nfaturamento for sales of type 'V' in the period, in chronological
    ''' order, followed by a grand total.
    ''' </summary>
    Public Sub relatorioVendasTotalizadasMes(dataInicial As String, dataFinal As String)

        Dim sql As DbDataReader = Nothing
        Dim strSQL As String
        Dim strHTML As New StringBuilder
        Dim boolHaDados As Boolean
        Dim totalGeralVendas As Double = 0

        ' Grouping by the ano and mes aliases gives one row per calendar month. Sorting by year
        ' first keeps December of one year ahead of January of the next.
        strSQL = "select sum(venda.nfaturamento) as totalvenda, " &
                    "extract (month from venda.ddata) as mes, " &
                    "extract(year from venda.ddata) as ano " &
                "from venda " &
                "where venda.ddata between '" & CvDataFB(dataInicial) & "' and '" & CvDataFB(dataFinal) & "' " &
                    "and venda.ctipo = 'V' " &
                "group by ano, mes order by ano asc, mes asc;"

        Try
            strHTML.AppendLine("<html>")
            strHTML.AppendLine("	<head>")
            strHTML.AppendLine("		<title>Vendas totalizadas por mês</title>")
            strHTML.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            strHTML.AppendLine(getEstilo())
            strHTML.AppendLine("	</head>")

            strHTML.AppendLine("<body>")
            strHTML.AppendLine("		<table align='center'>")

            strHTML.AppendLine("			<tr>")
            strHTML.AppendLine("				<td colspan='4' class='titulo'>")
            strHTML.AppendLine(nome_empresa)
            strHTML.AppendLine("				</td>")
            strHTML.AppendLine("			</tr>")

            strHTML.AppendLine("			<tr>")
            strHTML.AppendLine("				<td colspan='4' class='primeiroSubTitulo'>Vendas totalizadas por mês</td>")
            strHTML.AppendLine("			</tr>")

            strHTML.AppendLine("			<tr>")
            ' The period line shows the date strings exactly as received, unlike the group chart,
            ' which formats them with formatarData.
            strHTML.AppendLine("				<td colspan='4' class='segundoSubTitulo'>Período de " & dataInicial & " a " & dataFinal & "</td>")
            strHTML.AppendLine("			</tr>")

            strHTML.AppendLine("			<tr style='height: 10mm;'>")
            strHTML.AppendLine("				<td colspan='4'></td>")
            strHTML.AppendLine("			</tr>")

            sql = selecionarSQL(strSQL)

            ' HasRows is captured before the Read loop consumes the reader, so it still reflects
            ' whether any month matched. It is passed to mostrarRelatorio, and an empty period
            ' still builds the page with a total of 0.
            boolHaDados = sql.HasRows

            strHTML.AppendLine("<tr>")
            strHTML.AppendLine("	<td colspan='4'>")
            strHTML.AppendLine("		<hr>")
            strHTML.AppendLine("	</td>")
            strHTML.AppendLine("</tr>")

            strHTML.AppendLine("<tr>")
            strHTML.AppendLine("	<td align='center' style='width: 20%;' colspan='2'><b>MÊS</b></td>")
            strHTML.AppendLine("	<td align='center' style='width: 20%;'><b>ANO</b></td>")
            strHTML.AppendLine("	<td align='center' style='width: 20%;'><b>TOTAL</b></td>")
            strHTML.AppendLine("</tr>")

            While sql.Read
                strHTML.AppendLine("<tr>")
                strHTML.AppendLine("	<td align='center' colspan='2'>" & sql("mes").ToString & "</td>")
                strHTML.AppendLine("	<td align='center'>" & sql("ano").ToString & "</td>")
                strHTML.AppendLine("	<td align='center'>" & FormatCurrency(sql("totalvenda"), 2) & "</td>")
                strHTML.AppendLine("</tr>")

                ' The grand total adds up the monthly sums. For example, months of 1000 and 1500
                ' give 2500.
                totalGeralVendas += CDbl(sql("totalvenda"))
            End While

            strHTML.AppendLine("			<tr>")
            strHTML.AppendLine("				<td colspan='4'>")
            strHTML.AppendLine("					<hr>")
            strHTML.AppendLine("				</td>")
            strHTML.AppendLine("			</tr>")

            strHTML.AppendLine("			<tr>")
            strHTML.AppendLine("				<td align='right' colspan='3'>TOTAL GERAL:</td>")
            strHTML.AppendLine("				<td align='center'>" + FormatCurrency(totalGeralVendas, 2) + "</td>")
            strHTML.AppendLine("			</tr>")

            strHTML.AppendLine("		</table>")
            strHTML.AppendLine("	</body>")
            strHTML.AppendLine("</html>")

            mostrarRelatorio(strHTML.ToString, boolHaDados, "retrato")
        Catch ex As Exception
            mostrarErro(ex)
            If sql IsNot Nothing Then
                sql.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Lists purchases for one brand and one group in the period, one row per subgroup and size.
    ''' Each subgroup gets a header and a subtotal, and a grand total follows. It works as a control
    ''' break over a single reader whose rows are sorted by subgroup description, then size.
    ''' </summary>
    Public Sub relatorioComprasPeriodoMarcaGrupoResumidoSubgrupo(dataInicial As String, dataFinal As String, codigoMarca As String, nomeMarca As String, codigoGrupo As String, nomeGrupo As String)

        Dim sql As DbDataReader = Nothing
        Dim boolRegistroPrimeiro As Boolean = True
        Dim boolTemRegistro As Boolean = False
        Dim qtdeSubTotal As Double = 0
        Dim totalSubTotal As Double = 0
        Dim qtdeGeral As Double = 0
        Dim totalGeral As Double = 0
        Dim strCodigoSubGrupoSqlNext As String = ""

        Try

            ' Each result row is one subgroup and size pair with its summed quantity and cost.
            ' CLng makes codigoMarca and codigoGrupo throw for non-numeric input, which the Catch
            ' reports.
            sql = selecionarSQL("select subgrupo.ncodigo, subgrupo.cdescricao, peca.ctamanho, sum(item_da_compra.nqtde) as qtde, sum(item_da_compra.ntotal) as total from subgrupo, produto, peca, item_da_compra, compra where compra.ddata between '" + CvDataFB(dataInicial) & "' and '" & CvDataFB(dataFinal) & "' and produto.nmarca = " & CLng(codigoMarca) & " and subgrupo.ngrupo = " & CLng(codigoGrupo) & " and subgrupo.ncodigo = produto.nsubgrupo and produto.ncodigo = peca.nproduto and peca.ncodigo = item_da_compra.npeca and item_da_compra.ncompra = compra.ncodigo group by subgrupo.ncodigo, subgrupo.cdescricao, peca.ctamanho order by subgrupo.cdescricao, peca.ctamanho")

            Dim strHTML As New StringBuilder

            strHTML.AppendLine("<html>")
            strHTML.AppendLine("	<head>")
            strHTML.AppendLine("		<title>Compras por período, marca e grupo resumido por subgrupo</title>")
            strHTML.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            strHTML.AppendLine(getEstilo())
            strHTML.AppendLine("	</head>")

            strHTML.AppendLine("<body>")
            strHTML.AppendLine("		<table align='center'>")

            strHTML.AppendLine("			<tr>")
            strHTML.AppendLine("				<td colspan='4' class='titulo'>")
            strHTML.AppendLine(nome_empresa)
            strHTML.AppendLine("				</td>")
            strHTML.AppendLine("			</tr>")

            strHTML.AppendLine("			<tr>")
            strHTML.AppendLine("				<td colspan='4' class='primeiroSubTitulo'>Compras por período, marca e grupo resumido por subgrupo</td>")
            strHTML.AppendLine("			</tr>")

            strHTML.AppendLine("			<tr>")
            strHTML.AppendLine("				<td colspan='4' class='segundoSubTitulo'>" & "Período de " & dataInicial & " a " & dataFinal & " - Marca: " & nomeMarca & " - Grupo: " & nomeGrupo & "</td>")
            strHTML.AppendLine("			</tr>")

            strHTML.AppendLine("			<tr style='height: 10mm;'>")
            strHTML.AppendLine("				<td colspan='4'></td>")
            strHTML.AppendLine("			</tr>")

            ' The first Read primes the reader. The loop handles the current row and then advances
            ' the reader itself, so it never calls Read at its top.
            If sql.Read = True Then
                Dim disponibilidadeSQL As Boolean

                While True
                    boolTemRegistro = True

                    ' A new subgroup starts here: the subtotals are reset and its title and column
                    ' headers are written before its first size row.
                    If boolRegistroPrimeiro = True Then

                        boolRegistroPrimeiro = False
                        qtdeSubTotal = 0
                        totalSubTotal = 0

                        strHTML.AppendLine("<tr>")
                        strHTML.AppendLine("	<td colspan='4' align='left'>")
                        strHTML.AppendLine("SUBGRUPO: " + sql("cdescricao").ToString)
                        strHTML.AppendLine("	</td>")
                        strHTML.AppendLine("</tr>")

                        strHTML.AppendLine("<tr>")
                        strHTML.AppendLine("	<td colspan='4'>")
                        strHTML.AppendLine("		<hr>")
                        strHTML.AppendLine("	</td>")
                        strHTML.AppendLine("</tr>")

                        strHTML.AppendLine("<tr>")
                        strHTML.AppendLine("	<td></td>")
                        strHTML.AppendLine("	<td align='center' style='width: 20%;'><b>TAMANHO</b></td>")
                        strHTML.AppendLine("	<td align='center' style='width: 20%;'><b>PEÇAS</b></td>")
                        strHTML.AppendLine("	<td align='center' style='width: 20%;'><b>CUSTO</b></td>")
                        strHTML.AppendLine("</tr>")

                    End If

                    strHTML.AppendLine("<tr>")
                    strHTML.AppendLine("	<td></td>")
                    strHTML.AppendLine("	<td align='center'>" & sql("ctamanho").ToString & "</td>")
                    strHTML.AppendLine("	<td align='center'>" & sql("qtde").ToString & "</td>")
                    strHTML.AppendLine("	<td align='center'>" & FormatCurrency(sql("total"), 2) & "</td>")
                    strHTML.AppendLine("</tr>")

                    ' Each row adds to both the running subgroup subtotal and the grand total.
                    qtdeSubTotal += CDbl(sql("qtde"))
                    totalSubTotal += CDbl(sql("total"))

                    qtdeGeral += CDbl(sql("qtde"))
                    totalGeral += CDbl(sql("total"))

                    ' The subgroup code is saved before advancing, because after Read the reader
                    ' exposes the next row's columns.
                    strCodigoSubGrupoSqlNext = sql("ncodigo").ToString()

                    disponibilidadeSQL = sql.Read

                    If disponibilidadeSQL = True Then
                        ' If the next row is in the same subgroup, the subtotal is skipped and the
                        ' loop goes straight back. Example: rows (S1, P, 2, 20), (S1, M, 3, 45),
                        ' (S2, P, 1, 10) give an S1 header, two rows and a subtotal of 5 / 65.
                        ' Then come an S2 header, one row, a subtotal of 1 / 10, and a grand total
                        ' of 6 / 75.
                        If sql("ncodigo").ToString = strCodigoSubGrupoSqlNext Then
                            Continue While
                        End If
                    End If

                    strHTML.AppendLine("<tr>")
                    strHTML.AppendLine("	<td></td>")
                    strHTML.AppendLine("	<td align='center'>SUB TOTAL:</td>")
                    ' CInt rounds the Double quantity subtotal to a whole number for display.
                    strHTML.AppendLine("	<td align='center'>" & CInt(qtdeSubTotal) & "</td>")
                    strHTML.AppendLine("	<td align='center'>" & FormatCurrency(totalSubTotal, 2) & "</td>")
                    strHTML.AppendLine("</tr>")

                    ' Setting the flag makes the next pass write a header for the following
                    ' subgroup.
                    boolRegistroPrimeiro = True

                    ' The loop ends only after the last subgroup's subtotal has been written.
                    If disponibilidadeSQL = False Then
                        Exit While
                    End If
                End While
            End If

            strHTML.AppendLine("			<tr>")
            strHTML.AppendLine("				<td colspan='4'>")
            strHTML.AppendLine("					<hr>")
            strHTML.AppendLine("				</td>")
            strHTML.AppendLine("			</tr>")

            strHTML.AppendLine("			<tr>")
            strHTML.AppendLine("				<td align='center'></td>")
            strHTML.AppendLine("				<td align='center'>TOTAL GERAL:</td>")
            ' The grand quantity is printed as the Double value directly, not through CInt like
            ' the subtotals.
            strHTML.AppendLine("				<td align='center'>" & qtdeGeral & "</td>")
            strHTML.AppendLine("				<td align='center'>" + FormatCurrency(totalGeral, 2) + "</td>")
            strHTML.AppendLine("			</tr>")

            strHTML.AppendLine("		</table>")
            strHTML.AppendLine("	</body>")
            strHTML.AppendLine("</html>")
            sql.Close()

            ' boolTemRegistro stays False when the query returned no rows. The page is still
            ' built, with only the headings and a zero grand total.
            mostrarRelatorio(strHTML.ToString, boolTemRegistro, "retrato")
        Catch ex As Exception
            mostrarErro(ex)
            If sql IsNot Nothing Then
                sql.Close()
            End If
        End Try

    End Sub

End Module
