' Builds two HTML sales reports from database queries and hands them to mostrarRelatorio for
' display. Each method runs one SQL query and writes a page header (company name, title, period
' and the stylesheet from getEstilo) into a StringBuilder. It then appends one table row per
' result row while adding up totals, closes the reader and shows the page. The registros flag
' records whether any row was read, and it decides whether the viewer opens or a "no report"
' message appears. Any error is reported through mostrarErro and the reader is closed.
Partial Public Module ModuloRelatoriosMovimentacao

    ''' <summary>
    ''' Lists quantity and commission-base sums per product size for one brand within a date range,
    ''' grouped under each subgroup, with a subtotal per subgroup and a grand total at the end. The
    ''' dates are printed as given and converted by CvDataFB for the query. codigoMarca must be
    ''' convertible by CLng; otherwise the cast fails and the Catch reports it.
    ''' </summary>
    Public Sub relatorioVendasPeriodoMarcaResumidoSubgrupo(ByVal dataInicial As String, _
                                                           ByVal dataFinal As String, _
                                                           ByVal codigoMarca As String, _
                                                           ByVal nomeMarca As String)
        ' Declared outside Try so the Catch block can close it.
        Dim registro As System.Data.Common.DbDataReader = Nothing
        Try

            Dim registros As Boolean = False
            ' True when the next row printed starts a new subgroup, so its heading and column
            ' titles are written first.
            Dim sequenciaSubGrupo As Boolean
            ' Subgroup code of the row just printed, compared with the following row to detect a
            ' subgroup change.
            Dim codigoAnterior As String
            Dim houveMaisRegistros As Boolean

            ' Per-subgroup sums are reset at each new subgroup; the general sums run across the
            ' whole report.
            Dim qtdeSubGrupo, totalSubGrupo, qtdeTotalGeral, valorTotalGeral As Double

            qtdeSubGrupo = 0
            totalSubGrupo = 0
            qtdeTotalGeral = 0
            valorTotalGeral = 0

            sequenciaSubGrupo = True

            codigoAnterior = ""
            ' Grouping by subgroup and size gives one row per size. Ordering by description and
            ' then code keeps all rows of one subgroup code next to each other, which the break
            ' test in the loop depends on. Single quotes in the converted dates are doubled so
            ' they stay inside the SQL literals. Items whose cdevolucao is not 'N' are left out.
            registro = ModuloDataBase.selecionarSQL("select subgrupo.ncodigo, " & _
                                                    "       subgrupo.cdescricao, " & _
                                                    "       peca.ctamanho, " & _
                                                    "       sum(item_da_venda.nqtde) as qtde, " & _
                                                    "       sum(item_da_venda.nbase_comissao) as total " & _
                                                    "from subgrupo, produto, peca, item_da_venda, venda " & _
                                                    "where venda.ddata between '" & Replace(CvDataFB(dataInicial), "'", "''") & "' and '" & Replace(CvDataFB(dataFinal), "'", "''") & "' " & _
                                                    "and produto.nmarca = " & CLng(codigoMarca) & " " & _
                                                    "and item_da_venda.cdevolucao = 'N' " & _
                                                    "and subgrupo.ncodigo = produto.nsubgrupo " & _
                                                    "and produto.ncodigo = peca.nproduto " & _
                                                    "and peca.ncodigo = item_da_venda.npeca " & _
                                                    "and item_da_venda.nvenda = venda.ncodigo " & _
                                                    "group by subgrupo.ncodigo, subgrupo.cdescricao, peca.ctamanho " & _
                                                    "order by subgrupo.cdescricao, subgrupo.ncodigo, peca.ctamanho")

            ' Every table row spans four columns (an empty indent cell, size, pieces and sales),
            ' which is why the title rows use colspan 4.
            Dim html As New System.Text.StringBuilder
            html.AppendLine("<html>")
            html.AppendLine(vbTab & "<head>")
            html.AppendLine(vbTab & vbTab & "<title>Vendas por marca resumido por subgrupo</title>")
            html.AppendLine(vbTab & vbTab & "<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            html.AppendLine(ModuloRelatorioUteis.getEstilo)
            html.AppendLine(vbTab & "</head>")
            html.AppendLine("<body>")
            html.AppendLine(vbTab & vbTab & "<table align='center'>")
            html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='4' class='titulo'>")
            html.AppendLine(ModuloInicial.nome_empresa)
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            html.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='4' class='primeiroSubTitulo'>Vendas por marca resumido por subgrupo</td>")
            html.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='4' class='segundoSubTitulo'>Período de " & dataInicial & " a " & dataFinal & " - Marca: " & nomeMarca & "</td>")
            html.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            ' Empty 10 mm row that separates the titles from the data.
            html.AppendLine(vbTab & vbTab & vbTab & "<tr style='height: 10mm;'>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='4'></td>")
            html.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            ' The first Read happens here and each later one at the bottom of the loop. So
            ' whenever the loop body starts, the reader is on the row about to be printed. With no
            ' rows the loop is skipped and only a zero grand total is written.
            If registro.Read Then

                ' Control-break loop that leaves only through Exit Do after the last subtotal.
                ' Example with rows (subgroup 1, P, 2 pieces, 10), (1, M, 3, 15), (2, P, 1, 5):
                ' subgroup 1 heading, rows P and M, subtotal 5 pieces and 25; subgroup 2 heading,
                ' row P, subtotal 1 and 5; grand total 6 and 30.
                Do While True

                    ' Set on every pass, so any printed row makes the report count as non-empty.
                    registros = True

                    ' Sums are reset here, at the start of each subgroup, not after the subtotal.
                    If sequenciaSubGrupo Then

                        sequenciaSubGrupo = False
                        qtdeSubGrupo = 0
                        totalSubGrupo = 0

                        html.AppendLine("<tr>")
                        html.AppendLine(vbTab & "<td colspan='4' align='left'>")
                        ' The heading shows the description and the code joined by a hyphen.
                        html.AppendLine("SUBGRUPO: " & registro("cdescricao").ToString & "-" & registro("ncodigo").ToString)
                        html.AppendLine(vbTab & "</td>")
                        html.AppendLine("</tr>")

                        html.AppendLine("<tr>")
                        html.AppendLine(vbTab & "<td colspan='4'>")
                        html.AppendLine(vbTab & vbTab & "<hr>")
                        html.AppendLine(vbTab & "</td>")
                        html.AppendLine("</tr>")


                        html.AppendLine("<tr>")
                        html.AppendLine(vbTab & "<td></td>")
                        html.AppendLine(vbTab & "<td align='center' style='width: 20%;'><b>TAMANHO</b></td>")
                        html.AppendLine(vbTab & "<td align='center' style='width: 20%;'><b>PEÇAS</b></td>")
                        html.AppendLine(vbTab & "<td align='center' style='width: 20%;'><b>VENDAS</b></td>")
                        html.AppendLine("</tr>")

                    End If

                    html.AppendLine("<tr>")
                    html.AppendLine(vbTab & "<td></td>")
                    html.AppendLine(vbTab & "<td align='center'>" & registro("ctamanho").ToString & "</td>")
                    html.AppendLine(vbTab & "<td align='center'>" & registro("qtde").ToString & "</td>")
                    ' Shown with two decimals in the current regional currency format.
                    html.AppendLine(vbTab & "<td align='center'>" & FormatCurrency(registro("total"), 2) & "</td>")
                    html.AppendLine("</tr>")

                    ' The same row values feed both the subgroup sums and the grand sums.
                    qtdeSubGrupo += CDbl(registro("qtde"))
                    totalSubGrupo += CDbl(registro("total"))

                    qtdeTotalGeral += CDbl(registro("qtde"))
                    valorTotalGeral += CDbl(registro("total"))

                    ' Saved before reading ahead, because Read moves the reader off the current
                    ' row.
                    codigoAnterior = registro("ncodigo").ToString

                    ' Reading ahead tells the loop whether the subgroup ends here before it
                    ' decides to print the subtotal.
                    houveMaisRegistros = registro.Read

                    If houveMaisRegistros Then
                        ' A matching code means the subgroup continues. Continue Do jumps back to
                        ' the top with the reader already on the next row, skips the subtotal and
                        ' leaves sequenciaSubGrupo False.
                        If registro("ncodigo").ToString = codigoAnterior Then
                            Continue Do
                        End If
                    End If

                    ' Reached when the next row belongs to another subgroup or there is no next
                    ' row.
                    html.AppendLine("<tr>")
                    html.AppendLine(vbTab & "<td></td>")
                    html.AppendLine(vbTab & "<td align='center'>SUB TOTAL:</td>")
                    ' CInt rounds the summed quantity to a whole number using banker's rounding,
                    ' so 2.5 shows as 2; the grand total below prints the Double as it is.
                    html.AppendLine(vbTab & "<td align='center'>" & CStr(CInt(qtdeSubGrupo)) & "</td>")
                    html.AppendLine(vbTab & "<td align='center'>" & FormatCurrency(totalSubGrupo, 2) & "</td>")
                    html.AppendLine("</tr>")

                    ' Makes the next pass, if there is one, print a new subgroup heading.
                    sequenciaSubGrupo = True

                    ' Leaves after the subtotal of the final subgroup; otherwise the loop goes on
                    ' with the row already read.
                    If Not houveMaisRegistros Then
                        Exit Do
                    End If

                Loop

            End If

            ' The grand total block is written even when there were no rows, and then it shows
            ' zero.
            html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='4'>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            html.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td align='center'></td>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td align='center'>TOTAL GERAL:</td>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td align='center'>" & CStr(qtdeTotalGeral) & "</td>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td align='center'>" & FormatCurrency(valorTotalGeral, 2) & "</td>")
            html.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            html.AppendLine(vbTab & vbTab & "</table>")
            html.AppendLine(vbTab & "</body>")
            html.AppendLine("</html>")

            ' Closed before the modal viewer opens, so the reader is not held while the report is
            ' on screen.
            registro.Close()

            ' The literal equals ORIENTACAO_RETRATO. When registros is False the viewer does not
            ' open.
            mostrarRelatorio(html.ToString, registros, "retrato")
        Catch ex As Exception
            mostrarErro(ex)
            ' Closed only when the query returned a reader; an exception before selecionarSQL
            ' returns leaves it Nothing.
            If Not (registro Is Nothing) Then registro.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Lists sales with ctipo 'V' in a date range whose SAT cancellation return is filled in. Each
    ''' row shows customer, date, payment condition and two value columns, followed by the number of
    ''' sales and the sum of nfaturamento.
    ''' </summary>
    Public Sub relatorioVendasSatCancelado(ByVal dataInicial As String, ByVal dataFinal As String)

        Dim registro As System.Data.Common.DbDataReader = Nothing

        Try

            ' A non-null cretorno_cancelamento_sat keeps only sales that have a stored
            ' cancellation return. The joins add the customer's cfantasia and the payment
            ' condition description, and rows are ordered by sale code.
            registro = ModuloDataBase.selecionarSQL("select cliente.ncodigo, cliente.cfantasia, venda.ddata, condicao_pagto.cdescricao, venda.nvalor, venda.nfaturamento " & _
                                                    "from cliente, condicao_pagto, venda " & _
                                                    "where venda.ddata between '" & Replace(ModuloValidacoes.CvDataFB(dataInicial), "'", "''") & "' and '" & Replace(ModuloValidacoes.CvDataFB(dataFinal), "'", "''") & "' " & _
                                                    "and venda.ctipo = 'V' " & _
                                                    "and venda.cretorno_cancelamento_sat is not null " & _
                                                    "and cliente.ncodigo = venda.ncliente " & _
                                                    "and condicao_pagto.ncodigo = venda.ncondicao " & _
                                                    "order by venda.ncodigo")

            Dim html As New System.Text.StringBuilder
            html.AppendLine("<html>")
            html.AppendLine(vbTab & "<head>")
            html.AppendLine(vbTab & vbTab & "<title>Relatório de vendas</title>")
            html.AppendLine(vbTab & vbTab & "<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            html.AppendLine(ModuloRelatorioUteis.getEstilo)
            html.AppendLine(vbTab & "</head>")
            html.AppendLine("<body>")
            html.AppendLine(vbTab & vbTab & "<table align='center'>")
            html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6' class='titulo'>")
            html.AppendLine(ModuloInicial.nome_empresa)
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            html.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6' class='primeiroSubTitulo'>Relatório de Vendas - Cancelamento de SAT</td>")
            html.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' Here the period goes through formatarData; the subgroup report prints its dates as
            ' received.
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6' class='segundoSubTitulo'>Período de " & ModuloValidacoes.formatarData(dataInicial.ToString) & " a " & ModuloValidacoes.formatarData(dataFinal.ToString) & " </td>")
            html.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            html.AppendLine(vbTab & vbTab & vbTab & "<tr style='height: 10mm;'>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6'></td>")
            html.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            ' Six header cells match the six cells written per row, and their width percentages
            ' add up to 100.
            html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaEsquerda' style='width: 5%;'>CÓDIGO</td>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaEsquerda' style='width: 35%;'>CLIENTE</td>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro'   style='width: 5%;'>DATA</td>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaEsquerda' style='width: 25%;'>CONDIÇÃO</td>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro'   style='width: 15%;'>PEÇAS</td>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro'   style='width: 15%;'>VENDA</td>")
            html.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6'>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            html.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            ' VB starts these at 0 and False, so an empty result gives a count of 0, a total of 0
            ' and the no-report message.
            Dim qtdeDeVendas As Integer
            Dim totalVendas As Double

            Dim registros As Boolean

            While registro.Read

                html.AppendLine(vbTab & vbTab & "<tr>")
                html.AppendLine(vbTab & vbTab & vbTab & "<td align='left'>")
                ' The first cell holds the customer code from the query, not the sale code.
                html.AppendLine(registro("ncodigo").ToString)
                html.AppendLine(vbTab & vbTab & vbTab & "</td>")
                html.AppendLine(vbTab & vbTab & vbTab & "<td align='left'>")
                html.AppendLine(registro("cfantasia").ToString)
                html.AppendLine(vbTab & vbTab & vbTab & "</td>")
                html.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                html.AppendLine(ModuloValidacoes.formatarData(registro("ddata").ToString))
                html.AppendLine(vbTab & vbTab & vbTab & "</td>")
                html.AppendLine(vbTab & vbTab & vbTab & "<td align='left'>")
                html.AppendLine(registro("cdescricao").ToString)
                html.AppendLine(vbTab & vbTab & vbTab & "</td>")
                html.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                ' The column titled PEÇAS gets nvalor as currency and VENDA gets nfaturamento.
                ' FormatCurrency without a digit count uses the regional default.
                html.AppendLine(FormatCurrency(registro("nvalor")))
                html.AppendLine(vbTab & vbTab & vbTab & "</td>")
                html.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                html.AppendLine(FormatCurrency(registro("nfaturamento")))
                html.AppendLine(vbTab & vbTab & vbTab & "</td>")
                html.AppendLine(vbTab & vbTab & "</tr>")


                qtdeDeVendas = qtdeDeVendas + 1
                ' Only nfaturamento is added to the total; nvalor is shown but not summed.
                totalVendas = totalVendas + CDbl(registro("nfaturamento"))

                registros = True

            End While

            html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6'>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            html.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6' align='right'>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "QTDE DE VENDAS: " & CStr(qtdeDeVendas))
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            html.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            html.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6' align='right'>")
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "TOTAL DAS VENDAS: " & FormatCurrency(totalVendas))
            html.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            html.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            html.AppendLine(vbTab & vbTab & "</table>")
            html.AppendLine(vbTab & "</body>")
            html.AppendLine("</html>")

            ' Same order as the other report: close the reader first, then show the page in
            ' portrait.
            registro.Close()

            mostrarRelatorio(html.ToString, registros, "retrato")
        Catch ex As Exception
            mostrarErro(ex)
            If Not (registro Is Nothing) Then registro.Close()
        End Try

    End Sub

End Module
