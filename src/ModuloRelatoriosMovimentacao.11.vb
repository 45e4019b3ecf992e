' Builds three HTML reports from database queries: an account statement, a per-brand comparison of
' purchases and sales, and a summary of condicional records (table prova) against the sales linked
' to them. Each report gets a reader from selecionarSQL and writes an HTML skeleton whose style
' block comes from getEstilo and whose title row holds nome_empresa. It then fills rows or figures
' from the reader and passes the finished string to mostrarRelatorio, together with a found-data
' flag and an orientation string. Date arguments go through CvDataFB and then escaparLiteralSQL
' before they are concatenated into the SQL text. Any exception is passed to mostrarErro, and then
' the reader is closed if one was opened.
Imports System.Text
Imports System.Data.Common

Partial Public Module ModuloRelatoriosMovimentacao
    ''' <summary>
    ''' Lists the account's entries that have situacao_lancamento = 1 and a compensation date inside
    ''' the period, ordered by that date. The two balances are printed exactly as the caller
    ''' formatted them and are not recomputed from the rows.
    ''' </summary>
    Sub relatorioExtratoMovimentacao(ByVal codigoConta As String, ByVal numeroConta As String, ByVal saldoAnterior As String, ByVal saldoAtual As String, ByVal dataInicial As String, ByVal dataFinal As String)
        Dim linha As New StringBuilder
        ' Declared outside the Try so that the Catch block can still reach it and close it when a
        ' later step throws.
        Dim dbRead As DbDataReader = Nothing
        Try
            ' Stays False when the query returns no rows; mostrarRelatorio receives it together
            ' with the HTML.
            Dim possuiRegistro As Boolean = False
            ' Long.Parse throws on a non-numeric account code before any query runs, and the Catch
            ' below reports it. Casting data_de_compensacao to date drops the time part, so an
            ' entry at 15:30 on the final day still falls inside the inclusive between range.
            dbRead = selecionarSQL("select * from movimento_de_conta where conta_do_lancamento = " & Long.Parse(codigoConta).ToString() & " and situacao_lancamento = 1 and cast(data_de_compensacao as date) between '" & escaparLiteralSQL(CvDataFB(dataInicial)) & "' and '" & escaparLiteralSQL(CvDataFB(dataFinal)) & "' order by data_de_compensacao")
            linha.AppendLine("<html>")
            linha.AppendLine("	<head>")
            linha.AppendLine("		<title>Extrato da movimentação</title>")
            linha.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            ' The class names used below (titulo, primeiroSubTitulo, colunaCentro and so on) rely
            ' on the style text returned by getEstilo.
            linha.AppendLine(getEstilo())
            linha.AppendLine("	</head>")
            linha.AppendLine("<body>")
            linha.AppendLine("		<table align='center'>")

            'titulo
            linha.AppendLine("			<tr>")
            ' The colspan of 6 matches the six data columns, so the title spans the whole table.
            linha.AppendLine("				<td colspan='6' class='titulo'>")
            linha.AppendLine(nome_empresa)
            linha.AppendLine("				</td>")
            linha.AppendLine("			</tr>")

            'subtitulo
            linha.AppendLine("			<tr>")
            linha.AppendLine("				<td colspan='6' class='primeiroSubTitulo'>Extrato da movimentação</td>")
            linha.AppendLine("			</tr>")
            linha.AppendLine("			<tr>")
            ' The period shown is the caller's original strings passed through formatarData, not
            ' the converted values used in the query.
            linha.AppendLine("				<td colspan='6' class='segundoSubTitulo'>Período de " & formatarData(dataInicial.ToString) & " a " & formatarData(dataFinal.ToString) & " </td>")
            linha.AppendLine("			</tr>")
            linha.AppendLine("			<tr>")
            linha.AppendLine("				<td colspan='6' class='segundoSubTitulo'>" & numeroConta & " </td>")
            linha.AppendLine("			</tr>")

            'pula uma linha
            linha.AppendLine("			<tr style='height: 10mm;'>")
            linha.AppendLine("				<td colspan='6'></td>")
            linha.AppendLine("			</tr>")

            'imprimi cabeçalho
            linha.AppendLine("			<tr>")
            ' The column widths add up to the full table: 45% plus five columns of 11% is 100%.
            linha.AppendLine("				<td class='colunaEsquerda' 	style='width: 45%;'>DESCRIÇÃO</td>")
            linha.AppendLine("				<td class='colunaCentro' 	style='width: 11%;'>LANCTO</td>")
            linha.AppendLine("				<td class='colunaCentro' 	style='width: 11%;'>COMP.</td>")
            linha.AppendLine("				<td class='colunaCentro' 	style='width: 11%;'>VALOR</td>")
            linha.AppendLine("				<td class='colunaCentro' 	style='width: 11%;'>NATUREZA</td>")
            linha.AppendLine("				<td class='colunaCentro' 	style='width: 11%;'>DOCTO</td>")
            linha.AppendLine("			</tr>")
            linha.AppendLine("			<tr>")
            linha.AppendLine("				<td colspan='6'>")
            linha.AppendLine("					<hr>")
            linha.AppendLine("				</td>")
            linha.AppendLine("			</tr>")

            ' Each reader row becomes one table row whose six cells follow the header order above.
            Do While dbRead.Read
                linha.AppendLine("		<tr>")
                linha.AppendLine("			<td align='left'>")
                linha.AppendLine(dbRead.Item("descricao_lancamento").ToString)
                linha.AppendLine("			</td>")

                linha.AppendLine("			<td align='center'>")
                linha.AppendLine(formatarData(dbRead.Item("data_do_lancamento").ToString))
                linha.AppendLine("			</td>")

                linha.AppendLine("			<td align='center'>")
                linha.AppendLine(formatarData(dbRead.Item("data_de_compensacao").ToString))
                linha.AppendLine("			</td>")

                linha.AppendLine("			<td align='center'>")
                ' FormatCurrency uses the current culture's currency symbol and its default number
                ' of decimals.
                linha.AppendLine(FormatCurrency(dbRead.Item("valor_lancamento")))
                linha.AppendLine("			</td>")

                linha.AppendLine("			<td align='center'>")
                linha.AppendLine(dbRead.Item("natureza_lancamento").ToString)
                linha.AppendLine("			</td>")

                linha.AppendLine("			<td align='center'>")
                linha.AppendLine(dbRead.Item("numero_documento").ToString)
                linha.AppendLine("			</td>")

                linha.AppendLine("		</tr>")

                ' Set inside the loop, so a single matching entry is enough to mark the report as
                ' having data.
                possuiRegistro = True
            Loop

            linha.AppendLine("			<tr>")
            linha.AppendLine("				<td colspan='6'>")
            linha.AppendLine("					<hr>")
            linha.AppendLine("				</td>")
            linha.AppendLine("			</tr>")
            linha.AppendLine("			<tr>")
            linha.AppendLine("				<td colspan='6' align='right'>")
            ' The balances are plain strings, so any formatting comes from the caller.
            linha.AppendLine("					SALDO ANTERIOR: " & saldoAnterior)
            linha.AppendLine("				</td>")
            linha.AppendLine("			</tr>")
            linha.AppendLine("			<tr>")
            linha.AppendLine("				<td colspan='6' align='right'>")
            linha.AppendLine("					SALDO ATUAL: " & saldoAtual)
            linha.AppendLine("				</td>")
            linha.AppendLine("			</tr>")
            linha.AppendLine("		</table>")
            linha.AppendLine("	</body>")
            linha.AppendLine("</html>")

            ' The reader is closed before the report is shown, so it is released before
            ' mostrarRelatorio runs.
            dbRead.Close()
            mostrarRelatorio(linha.ToString, possuiRegistro, "retrato")
        Catch ex As Exception
            ' The error is reported first; the reader is closed afterwards only if selecionarSQL
            ' had already returned it.
            mostrarErro(ex)
            If (dbRead IsNot Nothing) Then
                dbRead.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Produces one row per marca record, including brands with no movement in the period. For
    ''' those brands the correlated subqueries return NULL, which the loop turns into zeros.
    ''' Purchase and sale items are traced to a brand through peca and produto. Sales count only
    ''' rows with cdevolucao = 'N', and the sales value is summed from nbase_comissao.
    ''' </summary>
    Sub relatorioAnaliseComprasVendasPorMarca(ByVal d1 As String, ByVal d2 As String)
        Dim dbRead As DbDataReader = Nothing
        Try
            Dim possuiRegistro As Boolean = False
            ' Running totals for the footer row; contagem counts brands so that the margin column
            ' can be averaged at the end.
            Dim quantidadeDePecasCompradas As Double = 0
            Dim totalDeCompras As Double = 0
            Dim quantidadeDePecasVendidas As Double = 0
            Dim totalDeVendas As Double = 0
            Dim margemDeLucro As Double = 0
            Dim contagem As Integer = 0
            ' Both dates are converted and escaped once, then reused in all four subqueries.
            Dim f1 As String = escaparLiteralSQL(ModuloValidacoes.CvDataFB(d1))
            Dim f2 As String = escaparLiteralSQL(ModuloValidacoes.CvDataFB(d2))

            ' Each subquery is tied to the outer row through marca.ncodigo, so the sums are
            ' computed separately for every brand.
            dbRead = selecionarSQL("select ncodigo,cnome, " &
                                        "(select sum(ic.nqtde) " &
                                        "from compra cp,item_da_compra ic,peca pc,produto pt where cp.ddata between '" & f1 & "' and '" & f2 & "'  and cp.ncodigo = ic.ncompra and ic.npeca = pc.ncodigo and pc.nproduto = pt.ncodigo and pt.nmarca = marca.ncodigo) as qtdeCompra, " &
                                        "(select sum(ic.ntotal) " &
                                        "from compra cp,item_da_compra ic,peca pc,produto pt where cp.ddata between '" & f1 & "' and '" & f2 & "' and cp.ncodigo = ic.ncompra and ic.npeca = pc.ncodigo and pc.nproduto = pt.ncodigo and pt.nmarca = marca.ncodigo) as totalCompra, " &
                                        "(select sum(iv.nqtde) from venda vd,item_da_venda iv,peca pc,produto pt where cdevolucao = 'N' and vd.ddata between '" & f1 & "' and '" & f2 & "' and vd.ncodigo = iv.nvenda and iv.npeca = pc.ncodigo and pc.nproduto = pt.ncodigo and pt.nmarca = marca.ncodigo) as qtdeVenda, " &
                                        "(select sum(iv.nbase_comissao) from venda vd,item_da_venda iv,peca pc,produto pt where cdevolucao = 'N' and vd.ddata between '" & f1 & "' and '" & f2 & "' and vd.ncodigo = iv.nvenda and iv.npeca = pc.ncodigo and pc.nproduto = pt.ncodigo and pt.nmarca = marca.ncodigo) as totalVenda " &
                                   "from marca order by cnome")

            ' The builder is created after the query, so a failing query skips all HTML work and
            ' goes straight to the Catch.
            Dim linha As New StringBuilder
            linha.AppendLine("<html>")
            linha.AppendLine("	<head>")
            linha.AppendLine("		<title>Análise de compras e vendas por marca</title>")
            linha.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            linha.AppendLine(getEstilo)
            linha.AppendLine("	</head>")
            linha.AppendLine("<body>")
            ' The fixed 270mm width matches the "paisagem" orientation passed to mostrarRelatorio
            ' at the end.
            linha.AppendLine("		<table align='center' style='width: 270mm;'>")

            'titulo
            linha.AppendLine("			<tr>")
            linha.AppendLine("				<td colspan='7' class='titulo'>")
            linha.AppendLine(nome_empresa)
            linha.AppendLine("				</td>")
            linha.AppendLine("			</tr>")

            'subtitulo
            linha.AppendLine("			<tr>")
            linha.AppendLine("				<td colspan='7' class='primeiroSubTitulo'>Análise de compras e vendas por marca</td>")
            linha.AppendLine("			</tr>")
            linha.AppendLine("			<tr>")
            linha.AppendLine("				<td colspan='7' class='segundoSubTitulo'>Período de " & formatarData(d1) & " a " & formatarData(d2) & " </td>")
            linha.AppendLine("			</tr>")

            'pula uma linha
            linha.AppendLine("			<tr style='height: 10mm;'>")
            linha.AppendLine("				<td colspan='7'></td>")
            linha.AppendLine("			</tr>")

            'imprimi cabeçalho
            linha.AppendLine("			<tr>")
            ' 7% plus 33% plus five columns of 12% gives exactly 100%.
            linha.AppendLine("				<td class='colunaEsquerda' 	style='width: 7%;'>CÓDIGO</td>")
            linha.AppendLine("				<td class='colunaEsquerda' 	style='width: 33%;'>MARCA</td>")
            linha.AppendLine("				<td class='colunaCentro' 	style='width: 12%;'>PEÇAS COMPRADAS</td>")
            linha.AppendLine("				<td class='colunaCentro' 	style='width: 12%;'>TOTAL COMPRAS</td>")
            linha.AppendLine("				<td class='colunaCentro' 	style='width: 12%;'>PEÇAS VENDIDAS</td>")
            linha.AppendLine("				<td class='colunaCentro' 	style='width: 12%;'>TOTAL VENDAS</td>")
            linha.AppendLine("				<td class='colunaCentro' 	style='width: 12%;'>MARGEM DE VENDA</td>")
            linha.AppendLine("			</tr>")
            linha.AppendLine("			<tr>")
            linha.AppendLine("				<td colspan='7'>")
            linha.AppendLine("					<hr>")
            linha.AppendLine("				</td>")
            linha.AppendLine("			</tr>")

            ' These are declared outside the loop, but every iteration assigns each one in one
            ' branch or the other, so no value carries over from the previous brand.
            Dim qtdeCompra As Double
            Dim totalCompra As Double
            Dim qtdeVenda As Double
            Dim totalVenda As Double
            Dim margemVenda As Double

            Do While dbRead.Read
                'tratamento dos valores
                'qtde de compra
                If IsDBNull(dbRead.Item("qtdeCompra")) = False Then
                    ' The value is DBNull when no item matched the brand in the period. Otherwise
                    ' the provider's numeric object is converted implicitly to Double.
                    qtdeCompra = dbRead.Item("qtdeCompra")
                Else
                    qtdeCompra = 0
                End If

                'total de compra
                If IsDBNull(dbRead.Item("totalCompra")) = False Then
                    totalCompra = dbRead.Item("totalCompra")
                Else
                    totalCompra = 0
                End If

                'qtde de venda
                If IsDBNull(dbRead.Item("qtdeVenda")) = False Then
                    qtdeVenda = dbRead.Item("qtdeVenda")
                Else
                    qtdeVenda = 0
                End If

                'total de venda
                If IsDBNull(dbRead.Item("totalVenda")) = False Then
                    totalVenda = dbRead.Item("totalVenda")
                Else
                    totalVenda = 0
                End If

                'margem de venda
                If qtdeCompra > 0 Then
                    ' The margin is units sold as a percentage of units bought. For example, 30
                    ' bought and 12 sold gives 40, and selling more than was bought gives a value
                    ' above 100. A brand with no purchases shows 0 even if it had sales.
                    margemVenda = (qtdeVenda * 100) / qtdeCompra
                Else
                    margemVenda = 0
                End If

                'totais
                quantidadeDePecasCompradas += qtdeCompra
                totalDeCompras += totalCompra
                quantidadeDePecasVendidas += qtdeVenda
                totalDeVendas += totalVenda
                ' Adds per-brand percentages that are later averaged without weighting by volume.
                ' Brands at 40 and 0 give a footer of 20, whatever their sizes.
                margemDeLucro += margemVenda
                ' Counts every brand row, including those with no purchases, which lower the
                ' average by contributing 0.
                contagem += 1

                linha.AppendLine("		<tr>")
                linha.AppendLine("			<td align='left'>")
                linha.AppendLine(dbRead.Item("ncodigo").ToString)
                linha.AppendLine("			</td>")

                linha.AppendLine("			<td align='left'>")
                linha.AppendLine(dbRead.Item("cnome").ToString)
                linha.AppendLine("			</td>")

                linha.AppendLine("			<td align='center'>")
                ' CInt rounds to the nearest integer and sends exact halves to the even neighbour,
                ' so 2.5 prints as 2 and 3.5 as 4.
                linha.AppendLine(CInt(qtdeCompra))
                linha.AppendLine("			</td>")

                linha.AppendLine("			<td align='center'>")
                linha.AppendLine(FormatCurrency(totalCompra, 2))
                linha.AppendLine("			</td>")

                linha.AppendLine("			<td align='center'>")
                linha.AppendLine(CInt(qtdeVenda))
                linha.AppendLine("			</td>")

                linha.AppendLine("			<td align='center'>")
                linha.AppendLine(FormatCurrency(totalVenda, 2))
                linha.AppendLine("			</td>")

                linha.AppendLine("			<td align='center'>")
                ' Printed with two decimals and no percent sign.
                linha.AppendLine(FormatNumber(margemVenda, 2))
                linha.AppendLine("			</td>")
                ' True as soon as any brand exists, even when every figure in the period is zero.
                possuiRegistro = True
            Loop

            'total da margem de venda
            If contagem > 0 Then
                ' Turns the sum of percentages into their mean. Three brands at 40, 20 and 0 give
                ' 60 / 3 = 20.
                margemDeLucro = margemDeLucro / contagem
            Else
                margemDeLucro = 0
            End If

            linha.AppendLine("			<tr>")
            linha.AppendLine("				<td colspan='7'>")
            linha.AppendLine("					<hr>")
            linha.AppendLine("				</td>")
            linha.AppendLine("			</tr>")

            linha.AppendLine("			<tr>")
            linha.AppendLine("				<td></td>")
            linha.AppendLine("				<td align='right'><b>TOTAL:</b></td>")
            linha.AppendLine("				<td align='center'><b>" & CInt(quantidadeDePecasCompradas) & "</b></td>")
            ' With no digit argument, FormatCurrency uses the regional default number of decimals,
            ' while the rows above ask for 2.
            linha.AppendLine("				<td align='center'><b>" & FormatCurrency(totalDeCompras) & "</b></td>")
            linha.AppendLine("				<td align='center'><b>" & CInt(quantidadeDePecasVendidas) & "</b></td>")
            linha.AppendLine("				<td align='center'><b>" & FormatCurrency(totalDeVendas) & "</b></td>")
            linha.AppendLine("				<td align='center'><b>" & FormatNumber(margemDeLucro, 2) & "</b></td>")
            linha.AppendLine("			</tr>")

            linha.AppendLine("		</table>")
            linha.AppendLine("	</body>")
            linha.AppendLine("</html>")

            dbRead.Close()
            ' "paisagem" is the orientation string handed over with this wide seven-column layout.
            mostrarRelatorio(linha.ToString, possuiRegistro, "paisagem")
        Catch ex As Exception
            mostrarErro(ex)
            If (dbRead IsNot Nothing) Then : dbRead.Close() : End If
        End Try
    End Sub

    ''' <summary>
    ''' Summarises condicional records in the period with three single-row aggregate queries, then
    ''' shows the figures as label/value pairs. The reader is reused for each query and closed after
    ''' each one, before the next is opened.
    ''' </summary>
    Sub relatorioAnaliseVendaCondicional(ByVal dataInicial As String, ByVal dataFinal As String)
        Dim dbRead As DbDataReader = Nothing
        Try
            ' Converted and escaped once, then shared by all three queries.
            Dim f1 As String = escaparLiteralSQL(CvDataFB(dataInicial))
            Dim f2 As String = escaparLiteralSQL(CvDataFB(dataFinal))

            '==================================================================================================================================
            'Quantidade de condicionais realiazdas no período
            Dim qtdeDeCondicionais As Double
            'Total de condicionais realizadas
            Dim totalCondicionais As Double
            'Quantidade de peças em condicional
            Dim qtdePecasEmCondicional As Double
            'somando a quantidade de condicionais no período
            dbRead = selecionarSQL("select count(*) from prova where ddata between '" & f1 & "' and '" & f2 & "'")
            ' A count(*) without group by always returns exactly one row, so a single Read is
            ' enough. The unaliased column is read by the name count, which depends on the name
            ' the database gives that column.
            dbRead.Read()
            If (IsDBNull(dbRead.Item("count")) = False) Then
                ' Converted through CInt, then stored in a Double.
                qtdeDeCondicionais = CInt(dbRead.Item("count"))
            Else
                qtdeDeCondicionais = 0
            End If
            dbRead.Close()

            'pegando o total das condicionais
            'pegando a quantidade de peças
            dbRead = selecionarSQL("select count(*) qtdeProva,sum(ntotal) as totalProva,sum(nqtde) as qtdePecas from prova,item_da_prova where nprova = prova.ncodigo and ddata between '" & f1 & "' and '" & f2 & "'")
            ' Joining prova to item_da_prova makes the sums run over item rows. Without group by
            ' there is still one row, and the sums are NULL when no item is in the period.
            dbRead.Read()
            If (IsDBNull(dbRead.Item("qtdePecas")) = False) Then
                ' CInt rounds any fractional total to a whole number of pieces.
                qtdePecasEmCondicional = CInt(dbRead.Item("qtdePecas"))
            Else
                qtdePecasEmCondicional = 0
            End If

            'pegando o total das condicionais
            If (IsDBNull(dbRead.Item("totalProva")) = False) Then
                totalCondicionais = dbRead.Item("totalProva")
            Else
                totalCondicionais = 0
            End If
            dbRead.Close()
            '==================================================================================================================================

            '==================================================================================================================================
            'quantidade de peças vendidas que passaram por condicional
            Dim qtdePecaVendida As Double
            'total de venda das peças que passaram por condicional
            Dim totalVenda As Double
            ' Sale items are linked to condicional items through nitem_da_prova. Only rows with
            ' cdevolucao = 'N' are summed, and the period is applied through the ddata column. As
            ' before, the result is one row with NULL sums when nothing matches.
            dbRead = selecionarSQL("select sum(iv.nqtde) as qtdePecas,sum(iv.nbase_comissao) as totalVendas from item_da_venda iv,item_da_prova ip,prova p where nitem_da_prova = ip.ncodigo and ip.nprova = p.ncodigo and ddata between '" & f1 & "' and '" & f2 & "' and cdevolucao = 'N'")
            dbRead.Read()
            'pegando a quantidade de peça
            If (IsDBNull(dbRead.Item("qtdePecas")) = False) Then
                qtdePecaVendida = CInt(dbRead.Item("qtdePecas"))
            Else
                qtdePecaVendida = 0
            End If

            'pegando o total da venda
            If (IsDBNull(dbRead.Item("totalVendas")) = False) Then
                totalVenda = dbRead.Item("totalVendas")
            Else
                totalVenda = 0
            End If
            dbRead.Close()
            '==================================================================================================================================

            'calculado o percentual de peças vendidas
            Dim percentualDeVendaDaCondicional As Double
            ' Gives the share of pieces sent out that were sold. For example, 15 sold out of 60 in
            ' condicional gives 25. With no sales the value is set straight to 0.
            If qtdePecaVendida > 0 Then
                percentualDeVendaDaCondicional = (qtdePecaVendida * 100) / qtdePecasEmCondicional
            Else
                percentualDeVendaDaCondicional = 0
            End If

            ' The HTML is built only after all three figures are known, so a failure in any query
            ' produces no report.
            Dim linha As New StringBuilder()
            linha.AppendLine("<html>")
            linha.AppendLine("	<head>")
            linha.AppendLine("		<title>Análise de vendas por condicional</title>")
            linha.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            linha.AppendLine(getEstilo)
            linha.AppendLine("	</head>")
            linha.AppendLine("<body>")
            linha.AppendLine("		<table align='center'>")

            'titulo
            linha.AppendLine("			<tr>")
            linha.AppendLine("				<td colspan='2' class='titulo'>")
            linha.AppendLine(nome_empresa)
            linha.AppendLine("				</td>")
            linha.AppendLine("			</tr>")

            'subtitulo
            linha.AppendLine("			<tr>")
            linha.AppendLine("				<td colspan='2' class='primeiroSubTitulo'>Análise de vendas por condicional</td>")
            linha.AppendLine("			</tr>")
            linha.AppendLine("			<tr>")
            linha.AppendLine("				<td colspan='2' class='segundoSubTitulo'>Período de " & formatarData(dataInicial) & " a " & formatarData(dataFinal) & "</td>")
            linha.AppendLine("			</tr>")
            linha.AppendLine("			<tr style='height: 10mm;'>")
            linha.AppendLine("				<td colspan='2'></td>")
            linha.AppendLine("			</tr>")
            linha.AppendLine("			<tr>")
            linha.AppendLine("				<td colspan='2'>")
            linha.AppendLine("					<hr>")
            linha.AppendLine("				</td>")
            linha.AppendLine("			</tr>")
            linha.AppendLine("			<tr>")
            linha.AppendLine("				<td align='right' style='width: 47%;'>QTDE DE CONDICIONAIS:</td>")
            ' Counts and quantities are printed as integers through CInt.
            linha.AppendLine("				<td align='left'  style='width: 53%;'>" & CInt(qtdeDeCondicionais) & "</td>")
            linha.AppendLine("			</tr>")
            linha.AppendLine("			<tr>")
            linha.AppendLine("				<td align='right'>QTDE DE PEÇAS EM CONDICIONAIS:</td>")
            linha.AppendLine("				<td align='left'>" & CInt(qtdePecasEmCondicional) & "</td>")
            linha.AppendLine("			</tr>")
            linha.AppendLine("			<tr>")
            linha.AppendLine("				<td align='right'>VALOR DAS CONDICIONAIS:</td>")
            linha.AppendLine("				<td align='left'>" & FormatCurrency(totalCondicionais) & "</td>")
            linha.AppendLine("			</tr>")
            linha.AppendLine("			<tr>")
            linha.AppendLine("				<td colspan='2' style='height: 5mm;'>")
            linha.AppendLine("				</td>")
            linha.AppendLine("			</tr>")
            linha.AppendLine("			<tr>")
            linha.AppendLine("				<td align='right'>QTDE DE PEÇAS VENDIDAS:</td>")
            linha.AppendLine("				<td align='left'>" & CInt(qtdePecaVendida) & "</td>")
            linha.AppendLine("			</tr>")
            linha.AppendLine("			<tr>")
            linha.AppendLine("				<td align='right'>PERCENTUAL DE PEÇAS VENDIDAS:</td>")
            ' Unlike the brand report, this percentage is printed with a trailing % sign.
            linha.AppendLine("				<td align='left'>" & FormatNumber(percentualDeVendaDaCondicional, 2) & "%</td>")
            linha.AppendLine("			</tr>")
            linha.AppendLine("			<tr>")
            linha.AppendLine("				<td colspan='2' style='height: 5mm;'>")
            linha.AppendLine("				</td>")
            linha.AppendLine("			</tr>")
            linha.AppendLine("			<tr>")
            linha.AppendLine("				<td align='right'>TOTAL DAS PEÇAS VENDIDAS:</td>")
            linha.AppendLine("				<td align='left'>" & FormatCurrency(totalVenda, 2) & "</td>")
            linha.AppendLine("			</tr>")
            linha.AppendLine("			<tr>")
            linha.AppendLine("				<td colspan='2'>")
            linha.AppendLine("					<hr>")
            linha.AppendLine("				</td>")
            linha.AppendLine("			</tr>")
            linha.AppendLine("		</table>")
            linha.AppendLine("	</body>")
            linha.AppendLine("</html>")

            ' Always passes True, so the report opens even when every figure is zero. No close is
            ' needed here because each reader was already closed after its query.
            mostrarRelatorio(linha.ToString, True, "retrato")
        Catch ex As Exception
            mostrarErro(ex)
            If (dbRead IsNot Nothing) Then : dbRead.Close() : End If
        End Try
    End Sub

    ''' <summary>
    ''' Doubles every single quote so that a value placed between quotes in the SQL text stays one
    ''' literal; for example, O'Neil becomes O''Neil. It is private to this module and is used by
    ''' all three reports on their date strings.
    ''' </summary>
    Private Function escaparLiteralSQL(ByVal valor As String) As String
        ' A Nothing input is returned as is instead of calling Replace on it.
        If valor Is Nothing Then
            Return valor
        End If
        Return valor.Replace("'", "''")
    End Function

End Module
