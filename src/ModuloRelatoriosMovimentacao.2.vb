' Builds an HTML summary report of sales with ctipo 'V' in a date range, optionally limited to one
' payment condition and to sales with or without SAT return data. The method first turns the
' condition description into a code. It then runs separate aggregate queries for the number of
' sales, the piece quantity, the sums of nfaturamento and nvalor_corrigido, and the item total
' sold at or below cost, all using the same filter fragment. Next it writes one table row per sale
' into a StringBuilder, adds the totals, and can add a per-payment-form breakdown built from
' gerarTotalizacaoFormasPagamento_relatorioVendasResumido. One reader variable serves every query,
' so each reader is closed before the next opens; the finished HTML goes to mostrarRelatorio and
' any exception goes to mostrarErro.
Imports System.Data.Common

Partial Public Module ModuloRelatoriosMovimentacao

    Public Sub relatorioVendasResumido(ByVal dataInicial As Date, ByVal dataFinal As Date, ByVal nomeCondicao As String, ByVal todosSAT As Boolean, ByVal simSAT As Boolean, ByVal naoSAT As Boolean, ByVal secaoTotalizacao As Boolean)
        ' Every query uses this variable in turn. It is declared outside the Try so the Catch
        ' block can close the reader that was in use when an error occurred.
        Dim resultado As DbDataReader = Nothing
        Dim sql, condicao As String
        Dim quantidadeVendas, quantidadePecas As Integer
        Dim totalVendasSinal, totalVendasAbsoluto, totalVendasCusto As Double
        Dim respostaExistencia As Boolean = False
        ' Maps a payment-form code to its total. Key 0 is read on its own as the crediário amount
        ' and is not matched against forma_pagto rows.
        Dim totalPorFormasPagamento_vendas As New Dictionary(Of Integer, Decimal)
        sql = ""
        Try
            'ALTERAÇÃO DE CÓDIGO: CASO NOME_CONDIÇÃO SEJA UMA BARRA INVERTIDA, PRECISA COLOCAR MAIS UMA BARRA INVERTIDA PARA NÃO ZOAR COM O PRINTF //8888
            If Not nomeCondicao.Trim = "Todas" Then
                If nomeCondicao.Contains("\") Then
                    nomeCondicao = nomeCondicao.Replace("\", "\\")
                End If
                ' The literal uses PostgreSQL's E'' escape syntax, in which a backslash starts an
                ' escape, so backslashes are doubled above. Single quotes are doubled here so that
                ' a description containing an apostrophe stays inside the literal.
                sql = "select ncodigo from condicao_pagto where cdescricao = E'" & nomeCondicao.Replace("'", "''") & "'"
                resultado = selecionarSQL(sql)
                ' Only the first matching row is used. If no description matches, Read returns
                ' False and the column access on the next line throws, which sends control to the
                ' Catch block.
                resultado.Read()
                ' The fragment starts with " and " so it can follow any existing where clause.
                ' Every later query reuses it unchanged, and it is also passed to the totalization
                ' helper.
                condicao = " and venda.ncondicao = " & resultado("ncodigo").ToString
                resultado.Close()
            Else
                ' An empty fragment adds no filter to the queries that follow.
                condicao = ""
            End If
            'PEGANDO A QUANTIDADE DE VENDAS
            If (todosSAT) Then
                ' Takes every sale in the range, with or without SAT data. between includes both
                ' end dates, and each date passes through CvDataFB before it is quoted.
                sql = "select count(*) from venda where venda.ddata between '" & CvDataFB(dataInicial.ToString) & "' and '" & CvDataFB(dataFinal.ToString) & "' and venda.ctipo = 'V' " & condicao
            ElseIf (simSAT) Then
                ' simSAT keeps sales that have a SAT sale return and no SAT cancellation return;
                ' the same pair of tests appears in every simSAT branch below.
                sql = "select count(*) from venda where venda.cretorno_venda_sat is not null and venda.cretorno_cancelamento_sat is null and venda.ddata between '" & CvDataFB(dataInicial.ToString) & "' and '" & CvDataFB(dataFinal.ToString) & "' and venda.ctipo = 'V' " & condicao
            ElseIf (naoSAT) Then
                ' naoSAT keeps sales with no SAT sale return. Its branches do not test the
                ' cancellation column.
                sql = "select count(*) from venda where venda.cretorno_venda_sat is null and venda.ddata between '" & CvDataFB(dataInicial.ToString) & "' and '" & CvDataFB(dataFinal.ToString) & "' and venda.ctipo = 'V' " & condicao
            End If
            resultado = selecionarSQL(sql)
            resultado.Read()
            ' PostgreSQL names an unaliased count(*) column "count", and that is the name read
            ' here. count always returns one non-null row, so no null check is needed.
            quantidadeVendas = resultado("count")
            resultado.Close()

            'PEGAR A QUANTIDADE DE PEÇAS
            If (todosSAT) Then
                ' Joins items to their sale and counts only items whose cdevolucao is 'N', so
                ' items marked as returned are not included in the piece quantity.
                sql = "select sum(item_da_venda.nqtde) from venda,item_da_venda where venda.ncodigo = item_da_venda.nvenda and venda.ddata between '" & CvDataFB(dataInicial.ToString) & "' and '" & CvDataFB(dataFinal.ToString) & "' and venda.ctipo = 'V' and item_da_venda.cdevolucao = 'N' " & condicao
            ElseIf (simSAT) Then
                sql = "select sum(item_da_venda.nqtde) from venda,item_da_venda where venda.cretorno_venda_sat is not null and venda.cretorno_cancelamento_sat is null and venda.ncodigo = item_da_venda.nvenda and venda.ddata between '" & CvDataFB(dataInicial.ToString) & "' and '" & CvDataFB(dataFinal.ToString) & "' and venda.ctipo = 'V' and item_da_venda.cdevolucao = 'N' " & condicao
            ElseIf (naoSAT) Then
                sql = "select sum(item_da_venda.nqtde) from venda,item_da_venda where venda.cretorno_venda_sat is null and venda.ncodigo = item_da_venda.nvenda and venda.ddata between '" & CvDataFB(dataInicial.ToString) & "' and '" & CvDataFB(dataFinal.ToString) & "' and venda.ctipo = 'V' and item_da_venda.cdevolucao = 'N' " & condicao
            End If
            resultado = selecionarSQL(sql)
            resultado.Read()
            ' sum over zero rows returns NULL rather than 0, so an empty period would make the
            ' assignment fail. The same guard is repeated for each sum below.
            If Not IsDBNull(resultado("sum")) Then
                quantidadePecas = resultado("sum")
            Else
                quantidadePecas = 0
            End If
            resultado.Close()

            ' PEGANDO O TOTAL DAS VENDAS COM HAVER (TODAS AS VENDAS - NORMAIS, DEVOLUÇÕES E ACERTOS)
            If (todosSAT) Then
                ' Sums nfaturamento over whole sales. The result appears as the total with haver
                ' and is also the base of the below-cost net total further down.
                sql = "select sum(nfaturamento) from venda where ddata between '" & CvDataFB(dataInicial.ToString) & "' and '" & CvDataFB(dataFinal.ToString) & "' and venda.ctipo = 'V' " & condicao
            ElseIf (simSAT) Then
                sql = "select sum(nfaturamento) from venda where venda.cretorno_venda_sat is not null and venda.cretorno_cancelamento_sat is null and ddata between '" & CvDataFB(dataInicial.ToString) & "' and '" & CvDataFB(dataFinal.ToString) & "' and venda.ctipo = 'V' " & condicao
            ElseIf (naoSAT) Then
                sql = "select sum(nfaturamento) from venda where venda.cretorno_venda_sat is null and ddata between '" & CvDataFB(dataInicial.ToString) & "' and '" & CvDataFB(dataFinal.ToString) & "' and venda.ctipo = 'V' " & condicao
            End If
            resultado = selecionarSQL(sql)
            resultado.Read()
            If Not IsDBNull(resultado("sum")) Then
                totalVendasSinal = resultado("sum")
            Else
                totalVendasSinal = 0
            End If
            resultado.Close()

            ' PEGANDO O TOTAL DAS VENDAS SEM HAVER (OMITINDO AS ACERTOS)
            If (todosSAT) Then
                ' Sums nvalor_corrigido with the same filters; the report shows it as the total
                ' without haver.
                sql = "select sum(nvalor_corrigido) from venda where ddata between '" & CvDataFB(dataInicial.ToString) & "' and '" & CvDataFB(dataFinal.ToString) & "' and venda.ctipo = 'V' " & condicao
            ElseIf (simSAT) Then
                sql = "select sum(nvalor_corrigido) from venda where venda.cretorno_venda_sat is not null and venda.cretorno_cancelamento_sat is null and ddata between '" & CvDataFB(dataInicial.ToString) & "' and '" & CvDataFB(dataFinal.ToString) & "' and venda.ctipo = 'V' " & condicao
            ElseIf (naoSAT) Then
                sql = "select sum(nvalor_corrigido) from venda where venda.cretorno_venda_sat is null and ddata between '" & CvDataFB(dataInicial.ToString) & "' and '" & CvDataFB(dataFinal.ToString) & "' and venda.ctipo = 'V' " & condicao
            End If
            resultado = selecionarSQL(sql)
            resultado.Read()
            If Not IsDBNull(resultado("sum")) Then
                totalVendasAbsoluto = resultado("sum")
            Else
                totalVendasAbsoluto = 0
            End If
            resultado.Close()

            ' PEGANDO O TOTAL DAS VENDAS AO PREÇO DE CUSTO DA PEÇA
            If (todosSAT) Then
                ' Joins peca to compare each item's unit price with the piece's npreco_custo. Only
                ' items sold at or below that cost, and not marked as returned, add their ntotal.
                sql = "select sum(item_da_venda.ntotal) from venda,item_da_venda,peca where venda.ncodigo = item_da_venda.nvenda and item_da_venda.npeca = peca.ncodigo and venda.ddata between '" & CvDataFB(dataInicial.ToString) & "' and '" & CvDataFB(dataFinal.ToString) & "' and venda.ctipo = 'V' and item_da_venda.nunitario <= peca.npreco_custo and item_da_venda.cdevolucao = 'N' " & condicao
            ElseIf (simSAT) Then
                sql = "select sum(item_da_venda.ntotal) from venda,item_da_venda,peca where venda.cretorno_venda_sat is not null and venda.cretorno_cancelamento_sat is null and venda.ncodigo = item_da_venda.nvenda and item_da_venda.npeca = peca.ncodigo and venda.ddata between '" & CvDataFB(dataInicial.ToString) & "' and '" & CvDataFB(dataFinal.ToString) & "' and venda.ctipo = 'V' and item_da_venda.nunitario <= peca.npreco_custo and item_da_venda.cdevolucao = 'N' " & condicao
            ElseIf (naoSAT) Then
                sql = "select sum(item_da_venda.ntotal) from venda,item_da_venda,peca where venda.cretorno_venda_sat is null and venda.ncodigo = item_da_venda.nvenda and item_da_venda.npeca = peca.ncodigo and venda.ddata between '" & CvDataFB(dataInicial.ToString) & "' and '" & CvDataFB(dataFinal.ToString) & "' and venda.ctipo = 'V' and item_da_venda.nunitario <= peca.npreco_custo and item_da_venda.cdevolucao = 'N' " & condicao
            End If
            resultado = selecionarSQL(sql)
            resultado.Read()
            If Not IsDBNull(resultado("sum")) Then
                totalVendasCusto = resultado("sum")
            Else
                totalVendasCusto = 0
            End If
            resultado.Close()

            If (todosSAT) Then
                ' Detail query with one row per sale, joined to cliente and condicao_pagto. A sale
                ' with no matching client or condition row is left out of this listing, yet the
                ' totals above still count it because they do not join those tables.
                sql = "select cliente.ncodigo, cliente.cfantasia, venda.ddata, condicao_pagto.cdescricao, venda.nvalor, venda.nfaturamento from cliente, condicao_pagto, venda where venda.ddata between '" & CvDataFB(dataInicial.ToString) & "' and '" & CvDataFB(dataFinal.ToString) & "' and venda.ctipo = 'V' " & condicao & " and cliente.ncodigo = venda.ncliente and condicao_pagto.ncodigo = venda.ncondicao"
            ElseIf (simSAT) Then
                sql = "select cliente.ncodigo, cliente.cfantasia, venda.ddata, condicao_pagto.cdescricao, venda.nvalor, venda.nfaturamento from cliente, condicao_pagto, venda where venda.cretorno_venda_sat is not null and venda.cretorno_cancelamento_sat is null and venda.ddata between '" & CvDataFB(dataInicial.ToString) & "' and '" & CvDataFB(dataFinal.ToString) & "' and venda.ctipo = 'V' " & condicao & " and cliente.ncodigo = venda.ncliente and condicao_pagto.ncodigo = venda.ncondicao"
            ElseIf (naoSAT) Then
                sql = "select cliente.ncodigo, cliente.cfantasia, venda.ddata, condicao_pagto.cdescricao, venda.nvalor, venda.nfaturamento from cliente, condicao_pagto, venda where venda.cretorno_venda_sat is null and venda.ddata between '" & CvDataFB(dataInicial.ToString) & "' and '" & CvDataFB(dataFinal.ToString) & "' and venda.ctipo = 'V' " & condicao & " and cliente.ncodigo = venda.ncliente and condicao_pagto.ncodigo = venda.ncondicao"
            End If

            ' This reader stays open while the header is built and is read row by row in the loop
            ' below; it is closed only after the totals are written.
            resultado = selecionarSQL(sql)
            Dim html As New System.Text.StringBuilder
            html.AppendLine("<html>")
            html.AppendLine("	<head>")
            html.AppendLine("		<title>Relatório de vendas</title>")
            html.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            html.AppendLine(getEstilo())
            html.AppendLine("	</head>")
            html.AppendLine("<body>")
            html.AppendLine("		<table align='center' border=0>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='6' class='titulo'>")
            html.AppendLine(nome_empresa)
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='6' class='primeiroSubTitulo'>Relatório de Vendas</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            ' formatarData receives the dates as strings from Date.ToString, the same form used
            ' for the dates in each row.
            html.AppendLine("				<td colspan='6' class='segundoSubTitulo'>Período de " & formatarData(dataInicial.ToString) & " a " & formatarData(dataFinal.ToString) & " </td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr style='height: 10mm;'>")
            html.AppendLine("				<td colspan='6'></td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td class='colunaEsquerda' style='width: 5%;'>CÓDIGO</td>")
            html.AppendLine("				<td class='colunaEsquerda' style='width: 35%;'>CLIENTE</td>")
            html.AppendLine("				<td class='colunaCentro'   style='width: 5%;'>DATA</td>")
            html.AppendLine("				<td class='colunaEsquerda' style='width: 25%;'>CONDIÇÃO</td>")
            html.AppendLine("				<td class='colunaCentro'   style='width: 15%;'>PEÇAS</td>")
            html.AppendLine("				<td class='colunaCentro'   style='width: 15%;'>VENDA</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='6'>")
            html.AppendLine("					<hr>")
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")

            ' Each sale becomes one table row, in the order the query returns them, since the
            ' query has no order by.
            While resultado.Read
                html.AppendLine("		<tr>")
                html.AppendLine("			<td align='left'>")
                html.AppendLine(resultado("ncodigo").ToString())
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                html.AppendLine(resultado("cfantasia").ToString())
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='center'>")
                html.AppendLine(formatarData(resultado("ddata").ToString()))
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                html.AppendLine(resultado("cdescricao").ToString())
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='center'>")
                ' Under the PEÇAS header the cell holds nvalor formatted by FormatCurrency, and
                ' under VENDA the next cell holds nfaturamento.
                html.AppendLine(FormatCurrency(resultado("nvalor")))
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='center'>")
                html.AppendLine(FormatCurrency(resultado("nfaturamento")))
                html.AppendLine("			</td>")
                html.AppendLine("		</tr>")
                ' Passed to mostrarRelatorio. It stays False when the detail query returns no
                ' rows, even though the totals are still written.
                respostaExistencia = True

            End While
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='6'>")
            html.AppendLine("					<hr>")
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='6' align='right'>")
            html.AppendLine("					QTDE PEÇAS VENDIDAS: " & quantidadePecas)
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='6' align='right'>")
            ' The totals come from the aggregate queries run earlier, not from the rows listed
            ' above, so they follow the same filters but not the client and condition joins.
            html.AppendLine("					TOTAL DAS VENDAS COM HAVER: " & FormatCurrency(totalVendasSinal))
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='6' align='right'>")
            html.AppendLine("					TOTAL DAS VENDAS SEM HAVER: " & FormatCurrency(totalVendasAbsoluto))
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            'OS 2069-15
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='6' align='right'>")
            html.AppendLine("					VENDAS A PREÇO DE CUSTO: " & FormatCurrency(totalVendasCusto))
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='6' align='right'>")
            ' Subtracts the below-cost item total from the nfaturamento total. For example,
            ' 1500.00 in sales with 300.00 sold at or below cost gives 1200.00.
            html.AppendLine("					TOTAL S/ VENDAS A PREÇO  DE CUSTO: " & FormatCurrency(totalVendasSinal - totalVendasCusto))
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='6' align='right'>")
            ' quantidadeVendas comes from the count query, so it can differ from the number of
            ' rows listed when a sale has no matching client or condition.
            html.AppendLine("					QTDE DE VENDAS: " & quantidadeVendas)
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            ' Closes the detail reader before the totalization section uses the same variable for
            ' another query.
            resultado.Close()

            If secaoTotalizacao Then

                html.AppendLine("			<tr style='height: 25px'>")
                html.AppendLine("				<td colspan='6'></td>")
                html.AppendLine("			</tr>")

                html.AppendLine("			<tr>")
                html.AppendLine("				<td colspan='6' align='center'>TOTALIZAÇÃO DAS VENDAS POR FORMAS DE PAGAMENTO</td>")
                html.AppendLine("			</tr>")

                ' The helper receives the condicao fragment already built and the same SAT flags,
                ' so its totals use the same filters as the rest of the report.
                totalPorFormasPagamento_vendas = gerarTotalizacaoFormasPagamento_relatorioVendasResumido(dataInicial, dataFinal, condicao, todosSAT, simSAT, naoSAT)

                ' Every payment form is listed in code order, including forms with no sales, which
                ' show 0.
                sql = "select ncodigo, cdescricao from forma_pagto order by ncodigo"
                resultado = selecionarSQL(sql)

                Dim totalFormaPagamento As Decimal = 0.0
                Dim totalCrediario As Decimal = 0.0

                ' Key 0 is taken out before the loop and printed after it as its own CREDIÁRIO
                ' row.
                If totalPorFormasPagamento_vendas.ContainsKey(0) Then
                    totalCrediario = totalPorFormasPagamento_vendas(0)
                End If

                Do While resultado.Read
                    Dim total As Decimal = 0.0

                    ' The ncodigo field value is used directly as the dictionary key. A form that
                    ' is not in the dictionary keeps a total of 0.
                    If totalPorFormasPagamento_vendas.ContainsKey(resultado("ncodigo")) Then
                        total = totalPorFormasPagamento_vendas(resultado("ncodigo"))
                    End If

                    html.AppendLine("	<tr>")
                    html.AppendLine("		<td colspan='5' align='right'>")
                    html.AppendLine(resultado("cdescricao").ToString.ToUpper & ": ")
                    html.AppendLine("		</td>")
                    html.AppendLine("		<td colspan='1' align='center'>")
                    html.AppendLine(FormatCurrency(total, 2))
                    html.AppendLine("		</td>")
                    html.AppendLine("	</tr>")

                    ' Running sum of the form rows; crediário is added after the loop.
                    totalFormaPagamento += total
                Loop

                html.AppendLine("	<tr>")
                html.AppendLine("		<td colspan='5' align='right'>")
                html.AppendLine("			CREDIÁRIO:")
                html.AppendLine("		</td>")
                html.AppendLine("		<td colspan='1' align='center'>")
                html.AppendLine(FormatCurrency(totalCrediario, 2))
                html.AppendLine("		</td>")
                html.AppendLine("	</tr>")
                ' Worked example: with totals {0: 200, 1: 500} and forms 1 and 2 in forma_pagto,
                ' the loop prints 500 and 0, CREDIÁRIO prints 200 and TOTAL becomes 700.
                totalFormaPagamento += totalCrediario

                html.AppendLine("	<tr>")
                html.AppendLine("		<td colspan='5' align='right' style='font-weight: bold;'>")
                html.AppendLine("			TOTAL:")
                html.AppendLine("		</td>")
                html.AppendLine("		<td colspan='1' align='center'>")
                html.AppendLine(FormatCurrency(totalFormaPagamento, 2))
                html.AppendLine("		</td>")
                html.AppendLine("	</tr>")

                ' Closes the forma_pagto reader; no reader stays open once the table is closed.
                resultado.Close()

            End If

            html.AppendLine("		</table>")
            html.AppendLine("	</body>")
            html.AppendLine("</html>")

            ' Reached only when no exception occurred. The report text, the existence flag and the
            ' string retrato are passed together.
            mostrarRelatorio(html.ToString, respostaExistencia, "retrato")
        Catch ex As Exception
            ' On any failure no report is shown; the exception goes to mostrarErro instead.
            mostrarErro(ex)
            ' resultado is still Nothing if the error happened before the first query returned, so
            ' it is checked before Close.
            If Not resultado Is Nothing Then
                resultado.Close()
            End If
        End Try
    End Sub

End Module
