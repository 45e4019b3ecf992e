' Builds printable HTML movement reports from database queries: purchase returns, purchases in a
' period, sales of one brand grouped by customer, and a sales-versus-cost analysis of a single
' purchase. Each public Sub follows the same path. It runs a SQL string through
' ModuloDataBase.selecionarSQL, writes a header into a StringBuilder, then appends one table row
' per reader record while keeping running totals and a flag that records whether any row was read.
' Finally it closes the reader and hands the HTML, that flag and a layout string to
' mostrarRelatorio. Failures go to mostrarErro, and the Catch closes whatever reader was opened;
' dates are embedded in SQL through ModuloValidacoes.CvDataFB and shown through
' ModuloValidacoes.formatarData.
Partial Public Module ModuloRelatoriosMovimentacao

    ''' <summary>
    ''' Lists purchase returns whose return date lies between dataInicial and dataFinal, one row per
    ''' supplier, return date, purchase number and return number, with the returned pieces summed
    ''' for that row and a grand total at the end.
    ''' </summary>
    Public Sub relatorioDevolucaoCompras(dataInicial As String, dataFinal As String)
        ' Declared outside the Try so the Catch can still close it when the failure happens after
        ' the query has returned.
        Dim dr As Common.DbDataReader = Nothing
        Try
            ' Set to True once the loop reads a row and passed to mostrarRelatorio as the
            ' indicator of whether the period had any records.
            Dim temRegistro As Boolean = False
            ' Running sum of returned pieces across all rows, printed as TOTAL DE PEÇAS after the
            ' loop.
            Dim total As Double = 0
            ' The join chains supplier, purchase, purchase item, returned piece and return, and
            ' the date filter applies to the return date, not the purchase date; BETWEEN includes
            ' both bounds. Grouping by the five selected columns collapses every item of one
            ' return against one purchase into a single row: a return sending back 2 and 3 pieces
            ' of two items of the same purchase yields one row showing 5.
            dr = ModuloDataBase.selecionarSQL(" select fornecedor.ncodigo, fornecedor.cfantasia, " & _
                                             "devolucao_compra.ddata, compra.cnumero, devolucao_compra.cnumero as cnumero_devolucao, " & _
                                             "sum(peca_devolucao_compra.nqtde) " & _
                                             "from  fornecedor, compra, item_da_compra, peca_devolucao_compra, devolucao_compra " & _
                                             "where fornecedor.ncodigo = compra.nfornecedor and " & _
                                             "compra.ncodigo = item_da_compra.ncompra and " & _
                                             " item_da_compra.ncodigo = peca_devolucao_compra.nitem_da_compra and " & _
                                             "peca_devolucao_compra.ndevolucao_compra = devolucao_compra.ncodigo and " & _
                                             "devolucao_compra.ddata " & _
                                             " between '" & ModuloValidacoes.CvDataFB(dataInicial) & "' and '" & _
                                                            ModuloValidacoes.CvDataFB(dataFinal) & "' group by fornecedor.ncodigo, " & _
                                                            "fornecedor.cfantasia, devolucao_compra.ddata, " & _
                                                            "compra.cnumero, devolucao_compra.cnumero ")
            ' The whole report is assembled as one HTML string; nothing leaves this method until
            ' mostrarRelatorio receives it.
            Dim relato As New System.Text.StringBuilder

            ' The header block of company, title, period, spacer, column titles and rule is
            ' written before any row is read, so it appears even when the period is empty.
            relato.AppendLine("<html>")
            relato.AppendLine(vbTab & "<head>")
            relato.AppendLine(vbTab & vbTab & "<title>Devolução de compras</title>")
            relato.AppendLine(vbTab & vbTab & "<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            ' Markup returned by getEstilo is placed inside head; the class attributes used below,
            ' such as titulo, colunaCentro and total, rely on it.
            relato.AppendLine(ModuloRelatorioUteis.getEstilo)
            relato.AppendLine(vbTab & "</head>")
            relato.AppendLine("<body>")
            relato.AppendLine(vbTab & vbTab & "<table align='center'>")
            relato.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' A colspan of 6 spans the full width: the FORNECEDOR header covers two cells (code
            ' and name) and there are four single columns after it.
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6' class='titulo'>")
            relato.AppendLine(nome_empresa)
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            relato.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            relato.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6' class='primeiroSubTitulo'>Devolução de compras</td>")
            relato.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            relato.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' The period line formats the raw parameters with formatarData, not the CvDataFB
            ' values sent to the query.
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6' class='segundoSubTitulo'>Período de " & _
                              ModuloValidacoes.formatarData(dataInicial) & " a " & _
                              ModuloValidacoes.formatarData(dataFinal) & " </td>")
            relato.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            ' An empty 10 mm row separates the titles from the column headers.
            relato.AppendLine(vbTab & vbTab & vbTab & "<tr style='height: 10mm;'>")
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6'></td>")
            relato.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            relato.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' The column widths 42 + 11 + 18 + 18 + 11 add up to 100%.
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaEsquerda' " & _
                              vbTab & "style='width: 42%;' colspan='2'>FORNECEDOR</td>")
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' " & _
                              vbTab & "style='width: 11%;'>DATA</td>")
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' " & _
                              vbTab & "style='width: 18%;'>NOTA COMPRA</td>")
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' " & _
                              vbTab & "style='width: 18%'>NOTA DEVOLUÇÃO</td>")
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' " & _
                              vbTab & "style='width: 11%;'>PEÇAS</td>")
            relato.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            relato.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6'>")
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            relato.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            ' Each record becomes one row in header order: supplier code, cfantasia, formatted
            ' return date, purchase number, return number and piece count.
            While dr.Read = True
                relato.AppendLine(vbTab & vbTab & "<tr>")

                relato.AppendLine(vbTab & vbTab & vbTab & "<td align='left'>")
                relato.AppendLine(dr.Item("ncodigo").ToString)
                relato.AppendLine(vbTab & vbTab & vbTab & "</td>")

                relato.AppendLine(vbTab & vbTab & vbTab & "<td align='left'>")
                relato.AppendLine(dr.Item("cfantasia").ToString)
                relato.AppendLine(vbTab & vbTab & vbTab & "</td>")

                relato.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                relato.AppendLine(ModuloValidacoes.formatarData(dr.Item("ddata").ToString))
                relato.AppendLine(vbTab & vbTab & vbTab & "</td>")

                relato.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                relato.AppendLine(dr.Item("cnumero").ToString)
                relato.AppendLine(vbTab & vbTab & vbTab & "</td>")

                relato.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                relato.AppendLine(dr.Item("cnumero_devolucao").ToString)
                relato.AppendLine(vbTab & vbTab & vbTab & "</td>")

                relato.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                ' The aggregate has no alias in the SQL, so it is read by the name sum, and the
                ' column name the database assigns must match that. CInt rounds to the nearest
                ' integer with ties to even, so 2.5 shows as 2.
                relato.AppendLine(CInt(dr.Item("sum")))
                relato.AppendLine(vbTab & vbTab & vbTab & "</td>")

                ' The total accumulates the unrounded Double and is rounded only once at the end,
                ' so it can differ from the sum of the integers displayed per row.
                total = total + CDbl(dr.Item("sum"))
                temRegistro = True
            End While

            ' The closing rule and total row are written even when no record was read; the total
            ' then shows 0.
            relato.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6'>")
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            relato.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            relato.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6' class='total'>")
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "TOTAL DE PEÇAS: ")
            relato.AppendLine(CInt(total))
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            relato.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            relato.AppendLine(vbTab & vbTab & "</table>")
            relato.AppendLine(vbTab & "</body>")
            relato.AppendLine("</html>")

            ' Closed before the report is handed to mostrarRelatorio, so the reader is released
            ' first.
            dr.Close()
            mostrarRelatorio(relato.ToString(), temRegistro, "retrato")
        Catch ex As Exception
            ' On any failure the partially built HTML is discarded, the error goes to mostrarErro,
            ' and the reader is closed if the query had returned one.
            mostrarErro(ex)
            If Not dr Is Nothing Then
                dr.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Lists every purchase dated within the period with supplier, date, number and value, ordered
    ''' by supplier, then date and number. It ends with the total pieces and total value; the
    ''' per-purchase piece count is used only for the footer and is not shown per row.
    ''' </summary>
    Public Sub relatorioComprasResumidoPeriodo(dataInicial As String, dataFinal As String)
        Dim dr As Common.DbDataReader = Nothing
        ' Running sums of nvalor and of the per-purchase piece counts, printed in the PEÇAS and
        ' TOTAL footer rows.
        Dim totalValor As Double = 0
        Dim totalPecas As Double = 0
        Try
            Dim temRegistro As Boolean = False
            ' qtdepecas is computed per row by a correlated subquery summing item_da_compra.nqtde
            ' for that purchase. A purchase with no items gets a null there, which CDbl cannot
            ' convert, so the loop would fall into the Catch. Ordering starts with
            ' fornecedor.ncodigo, keeping each supplier's purchases adjacent and sorted by date
            ' within it.
            dr = ModuloDataBase.selecionarSQL("select fornecedor.ncodigo, fornecedor.cfantasia, compra.ddata, compra.cnumero, compra.nvalor, " & _
                                              "(select sum(item_da_compra.nqtde) from item_da_compra where " & _
                                              "compra.ncodigo = item_da_compra.ncompra) as qtdepecas " & _
                                              "from fornecedor, compra " & _
                                              "where compra.ddata between '" & ModuloValidacoes.CvDataFB(dataInicial) & "' " & _
                                              "and '" & ModuloValidacoes.CvDataFB(dataFinal) & "' and " & _
                                              "fornecedor.ncodigo = compra.nfornecedor " & _
                                              "order by fornecedor.ncodigo, " & _
                                              "fornecedor.cfantasia, compra.ddata, compra.cnumero, compra.nvalor")
            ' One row per purchase is produced, with no grouping, so a supplier appears once for
            ' each of its purchases.
            Dim relato As New System.Text.StringBuilder

            relato.AppendLine("<html>")
            relato.AppendLine(vbTab & "<head>")
            relato.AppendLine(vbTab & vbTab & "<title>Compras</title>")
            relato.AppendLine(vbTab & vbTab & "<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            relato.AppendLine(ModuloRelatorioUteis.getEstilo)
            relato.AppendLine(vbTab & "</head>")
            relato.AppendLine("<body>")
            relato.AppendLine(vbTab & vbTab & "<table align='center'>")
            relato.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='5' class='titulo'>")
            relato.AppendLine(nome_empresa)
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            relato.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            relato.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='5' class='primeiroSubTitulo'>Compras</td>")
            relato.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            relato.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='5' class='segundoSubTitulo'>Período de " & _
                              ModuloValidacoes.formatarData(dataInicial) & " a " & _
                              ModuloValidacoes.formatarData(dataFinal) & " </td>")
            relato.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            relato.AppendLine(vbTab & vbTab & vbTab & "<tr style='height: 10mm;'>")
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='5'></td>")
            relato.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            relato.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' The widths 52 + 16 + 16 + 16 make 100%, and the two-cell supplier column plus three
            ' single columns gives the colspan of 5.
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaEsquerda' " & _
                              vbTab & "style='width: 52%;' colspan='2'>FORNECEDOR</td>")
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' " & _
                              vbTab & "style='width: 16%;'>DATA</td>")
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' " & _
                              vbTab & "style='width: 16%;'>NOTA</td>")
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' " & _
                              vbTab & "style='width: 16%;'>VALOR</td>")
            relato.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            relato.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='5'>")
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            relato.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            While dr.Read = True
                relato.AppendLine(vbTab & vbTab & "<tr>")

                relato.AppendLine(vbTab & vbTab & vbTab & "<td align='left'>")
                relato.AppendLine(dr.Item("ncodigo").ToString)
                relato.AppendLine(vbTab & vbTab & vbTab & "</td>")

                relato.AppendLine(vbTab & vbTab & vbTab & "<td align='left'>")
                relato.AppendLine(dr.Item("cfantasia").ToString)
                relato.AppendLine(vbTab & vbTab & vbTab & "</td>")

                relato.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                relato.AppendLine(ModuloValidacoes.formatarData(dr.Item("ddata").ToString))
                relato.AppendLine(vbTab & vbTab & vbTab & "</td>")

                relato.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                relato.AppendLine(dr.Item("cnumero").ToString)
                relato.AppendLine(vbTab & vbTab & vbTab & "</td>")

                relato.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                ' FormatCurrency renders the value with the current culture's currency format.
                relato.AppendLine(FormatCurrency(dr.Item("nvalor")))
                relato.AppendLine(vbTab & vbTab & vbTab & "</td>")

                ' With purchases of 1000.00 holding 12 pieces and 500.00 holding 8 pieces, the
                ' footer shows TOTAL 1500.00 and PEÇAS 20.
                totalValor = totalValor + CDbl(dr.Item("nvalor"))
                totalPecas = totalPecas + CDbl(dr.Item("qtdepecas"))
                temRegistro = True
            End While
            relato.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='5'>")
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            relato.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            relato.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' The label cell spans four columns so the value falls under the VALOR column.
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='4' class='total'>PEÇAS:</td>")
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td align='center'><b>" & CInt(totalPecas) & "</b></td>")
            relato.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            relato.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='4' class='total'>TOTAL:</td>")
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td align='center'><b>" & _
                              FormatCurrency(totalValor) & "</b></td>")
            relato.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            relato.AppendLine(vbTab & vbTab & "</table>")
            relato.AppendLine(vbTab & "</body>")
            relato.AppendLine("</html>")

            dr.Close()
            mostrarRelatorio(relato.ToString(), temRegistro, "retrato")
        Catch ex As Exception
            mostrarErro(ex)
            If Not dr Is Nothing Then
                dr.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Lists sales of one brand in the period, grouped by customer. Each customer gets a block with
    ''' name, phone and city, followed by one line per sold piece showing subgroup, model, size,
    ''' colour and sale date. Rows come from view_cliente_marca filtered by codigo_marca and
    ''' cdevolucao = 'N'; nomeMarca is only printed in the title.
    ''' </summary>
    Public Sub relatorioVendasMarcaCliente(codigoMarca As String, _
                                           nomeMarca As String, _
                                           dataInicial As String, _
                                           dataFinal As String)
        Dim dr As Common.DbDataReader = Nothing
        Try
            Dim temRegistro As Boolean = False
            ' Starts True so the first record opens a customer block, and is set back to True each
            ' time a block is closed.
            Dim mudouCliente As Boolean = True
            ' Name of the customer whose row was just written; it is compared with the next row's
            ' name to detect the end of a block.
            Dim nomeClienteAux As String = ""
            ' Result of the look-ahead Read; it drives both the block break and the loop
            ' condition.
            Dim temProxRegistro As Boolean
            ' CLng turns codigoMarca into a number before it enters the SQL, and a non-numeric
            ' value throws and goes to the Catch. Ordering by nome_cliente keeps each customer's
            ' rows adjacent, which the block logic below depends on; within a customer the rows
            ' follow sale date.
            dr = ModuloDataBase.selecionarSQL("select nome_cliente, fone_cliente, " & _
                                              "cidade_cliente, nome_subgrupo, modelo_peca, tamanho, " & _
                                              "cor, data_venda " & _
                                              "from view_cliente_marca " & _
                                              "where data_venda " & _
                                              "between '" & ModuloValidacoes.CvDataFB(dataInicial) & "' and '" & _
                                              ModuloValidacoes.CvDataFB(dataFinal) & "' and " & _
                                              "codigo_marca = " & CLng(codigoMarca) & " and " & _
                                              "cdevolucao = 'N' " & _
                                              "order by nome_cliente, data_venda ")
            Dim relato As New System.Text.StringBuilder

            ' Unlike the other reports, no column headers are written in this header block; they
            ' are repeated inside each customer block instead.
            relato.AppendLine("<html>")
            relato.AppendLine(vbTab & "<head>")
            relato.AppendLine(vbTab & vbTab & "<title>Vendas por marca e cliente</title>")
            relato.AppendLine(vbTab & vbTab & "<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            relato.AppendLine(ModuloRelatorioUteis.getEstilo)
            relato.AppendLine(vbTab & "</head>")
            relato.AppendLine("<body>")
            relato.AppendLine(vbTab & vbTab & "<table align='center'>")
            relato.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='5' class='titulo'>")
            relato.AppendLine(nome_empresa)
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            relato.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            relato.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='5' class='primeiroSubTitulo'>" & _
                              "Vendas por marca e cliente</td>")
            relato.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            relato.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='5' class='segundoSubTitulo'>Período de : " & _
                              ModuloValidacoes.formatarData(dataInicial) & " a " & _
                              ModuloValidacoes.formatarData(dataFinal) & " </td>")
            relato.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            relato.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' The brand name is printed as the caller passed it and is not checked against
            ' codigoMarca.
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='5' class='segundoSubTitulo'>" & _
                              "Marca: " & nomeMarca & " </td>")
            relato.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            relato.AppendLine(vbTab & vbTab & vbTab & "<tr style='height: 10mm;'>")
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='5'></td>")
            relato.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            ' The first Read is done outside the loop because each pass reads the next record
            ' ahead of time; with no rows nothing is added and temRegistro stays False.
            If dr.Read Then
                Do
                    temRegistro = True

                    ' Opening a block writes the customer column headers, a rule, the customer's
                    ' name, phone and city, a 5 mm gap, and then the item column headers.
                    If mudouCliente Then
                        relato.AppendLine("<tr>")
                        relato.AppendLine(vbTab & "<td class='colunaEsquerda' style='width: 63%;' colspan='2'>CLIENTE</td>")
                        relato.AppendLine(vbTab & "<td class='colunaEsquerda' style='width: 11%;'>FONE</td>")
                        relato.AppendLine(vbTab & "<td class='colunaEsquerda' style='width: 15%;'>CIDADE</td>")
                        relato.AppendLine(vbTab & "<td class='colunaEsquerda' style='width: 11%;'></td>")
                        relato.AppendLine("</tr>")

                        relato.AppendLine("<tr>")
                        relato.AppendLine(vbTab & "<td colspan='5'>")
                        relato.AppendLine(vbTab & vbTab & "<hr>")
                        relato.AppendLine(vbTab & "</td>")
                        relato.AppendLine("</tr>")

                        relato.AppendLine("<tr>")
                        relato.AppendLine(vbTab & "<td align='left' colspan='2'>" & dr.Item("nome_cliente").ToString & "</td>")
                        relato.AppendLine(vbTab & "<td align='left'>" & dr.Item("fone_cliente").ToString & "</td>")
                        relato.AppendLine(vbTab & "<td align='left'>" & dr.Item("cidade_cliente").ToString & "</td>")
                        relato.AppendLine(vbTab & "<td align='left'></td>")
                        relato.AppendLine("</tr>")

                        relato.AppendLine("<tr style='height: 5mm;'>")
                        relato.AppendLine(vbTab & "<td colspan='5'></td>")
                        relato.AppendLine("</tr>")

                        relato.AppendLine("<tr>")
                        relato.AppendLine(vbTab & "<td align='left' style='width: 40mm'>SUBGRUPO</td>")
                        relato.AppendLine(vbTab & "<td align='left' style='width: 80mm'>MODELO</td>")
                        relato.AppendLine(vbTab & "<td align='left' style='width: 20mm'>TAMANHO</td>")
                        relato.AppendLine(vbTab & "<td align='left' style='width: 20mm'>COR</td>")
                        relato.AppendLine(vbTab & "<td align='left' style='width: 20mm'>DATA</td>")
                        relato.AppendLine("</tr>")

                        mudouCliente = False
                    End If

                    relato.AppendLine("<tr>")
                    relato.AppendLine(vbTab & "<td align='left'>" & dr.Item("nome_subgrupo").ToString & "</td>")
                    relato.AppendLine(vbTab & "<td align='left'>" & dr.Item("modelo_peca").ToString & "</td>")
                    relato.AppendLine(vbTab & "<td align='left'>" & dr.Item("tamanho").ToString & "</td>")
                    relato.AppendLine(vbTab & "<td align='left'>" & dr.Item("cor").ToString & "</td>")
                    relato.AppendLine(vbTab & "<td align='left'>" & ModuloValidacoes.formatarData(dr.Item("data_venda").ToString) & "</td>")
                    relato.AppendLine("</tr>")

                    ' Saved before the look-ahead Read, because after that Read the reader points
                    ' at the next record.
                    nomeClienteAux = dr.Item("nome_cliente").ToString

                    ' Example with names A, A, B. The first pass writes A's header and row, reads
                    ' A again and continues. The second pass writes the row and reads B, so a rule
                    ' closes A's block and mudouCliente opens B's header on the next pass. After
                    ' B's row, Read returns False, the rule is written and the loop ends.
                    temProxRegistro = dr.Read
                    If temProxRegistro = True Then
                        ' Blocks break only on equal name text, so two different customers with
                        ' the same name share one block.
                        If dr.Item("nome_cliente").ToString = nomeClienteAux Then
                            ' Continue Do jumps to the Loop While test, which is True here, so the
                            ' next pass writes only a detail line.
                            Continue Do
                        End If
                    End If

                    relato.AppendLine("<tr>")
                    relato.AppendLine(vbTab & "<td colspan='5'>")
                    relato.AppendLine(vbTab & vbTab & "<hr>")
                    relato.AppendLine(vbTab & "</td>")
                    relato.AppendLine("</tr>")

                    mudouCliente = True

                    ' Leaves right after the last record's closing rule; the Loop While test would
                    ' also end the loop.
                    If temProxRegistro = False Then
                        Exit Do
                    End If
                Loop While temProxRegistro = True
            End If

            relato.AppendLine("</table>")

            dr.Close()
            mostrarRelatorio(relato.ToString(), temRegistro, "retrato")
        Catch ex As Exception
            mostrarErro(ex)
            If Not dr Is Nothing Then
                dr.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Analyses one purchase: for each piece it compares quantity bought and cost with quantity
    ''' sold and sales total, showing profit percentage and gross profit, then a summary weighing
    ''' the purchase value against all its sales. Two queries run in sequence, and the purchase
    ''' header reader is closed before the per-piece view is opened.
    ''' </summary>
    Public Sub relatorioAnaliseVendasCompras(codigoCompra As String)
        Dim dr As Common.DbDataReader = Nothing
        ' A separate reader for the purchase header, declared outside the Try so the Catch can
        ' close it as well.
        Dim drCompra As Common.DbDataReader = Nothing
        Try
            Dim temRegistro As Boolean = False
            Dim nomeCompra As String
            Dim percLucro As Double = 0
            Dim lucroBruto As Double = 0
            Dim totalPecasCompradas As Double = 0
            Dim totalPecasVendidas As Double = 0
            Dim valorCompra As Double
            Dim totalVendas As Double = 0
            ' codigoCompra must identify an existing purchase, because the result of Read is not
            ' checked and the first row's fields are used directly.
            drCompra = ModuloDataBase.selecionarSQL("select fornecedor.cfantasia, compra.ddata, " & _
                                              "compra.cnumero,compra.nvalor " & _
                                              "from fornecedor, compra where " & _
                                              "fornecedor.ncodigo = compra.nfornecedor " & _
                                              "and compra.ncodigo = " & CLng(codigoCompra))
            drCompra.Read()
            nomeCompra = "Fornecedor: " & drCompra.Item("cfantasia").ToString & _
                        " - Data: " & ModuloValidacoes.formatarData( _
                        drCompra.Item("ddata").ToString) & _
                        " - Número Compra: " & drCompra.Item("cnumero").ToString
            ' valorCompra is the purchase's recorded value and is the base for the whole-purchase
            ' margin and gross profit, independent of the per-piece custo column.
            valorCompra = CDbl(drCompra.Item("nvalor"))
            ' Closed before the second query runs, so only one reader is open at a time on the
            ' normal path.
            drCompra.Close()
            ' Selects every column of the view; the loop relies on qtde_vendida, total_venda,
            ' custo, qtde, subgrupo, modelo, tamanho and cor.
            dr = ModuloDataBase.selecionarSQL("select * from view_analise_venda_por_compra" & _
                                              " where codigo_compra = " & CLng(codigoCompra))
            Dim relato As New System.Text.StringBuilder

            relato.AppendLine("<html>")
            relato.AppendLine(vbTab & "<head>")
            relato.AppendLine(vbTab & vbTab & "<title>Análise de vendas por compra</title>")
            relato.AppendLine(vbTab & vbTab & "<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            relato.AppendLine(ModuloRelatorioUteis.getEstilo)
            relato.AppendLine(vbTab & "</head>")
            relato.AppendLine("<body>")
            ' Fixed 270 mm width holding seven columns: one 40% piece column and six 10% columns.
            relato.AppendLine(vbTab & vbTab & "<table align='center' style='width: 270mm'>")
            relato.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='7' class='titulo'>")
            relato.AppendLine(nome_empresa)
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            relato.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            relato.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='7' class='primeiroSubTitulo'>" & _
                              "Análise de vendas por compra</td>")
            relato.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            relato.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='7' class='segundoSubTitulo'>" & _
                              nomeCompra & "</td>")
            relato.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            relato.AppendLine(vbTab & vbTab & vbTab & "<tr style='height: 10mm;'>")
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='7'></td>")
            relato.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            relato.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaEsquerda' " & _
                              " style='width: 40%;'>PEÇA</td>")
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' " & _
                              vbTab & "style='width: 10%;'>QTDE COMPRA</td>")
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' " & _
                              vbTab & "style='width: 10%;'>TOTAL COMPRA</td>")
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' " & _
                              vbTab & "style='width: 10%;'>QTDE VENDIDA</td>")
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' " & _
                              vbTab & "style='width: 10%;'>TOTAL VENDA</td>")
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' " & _
                              vbTab & "style='width: 10%;'>% LUCRO</td>")
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' " & _
                              vbTab & "style='width: 10%;'>LUCRO BRUTO</td>")
            relato.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            relato.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='7'>")
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            relato.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            While dr.Read = True
                ' The percentage is computed only for pieces with sales, and unsold pieces show
                ' 0%. For example, custo 100.00 and total_venda 150.00 give 150*100/100 - 100 =
                ' 50%.
                If CInt(dr.Item("qtde_vendida")) > 0 Then
                    percLucro = (((CDbl(dr.Item("total_venda")) * 100) / (CDbl(dr.Item("custo")))) - 100)
                Else
                    percLucro = 0
                End If
                ' Gross profit is total_venda minus custo, so the example above gives 50.00;
                ' unsold pieces show 0 rather than the negative of their cost.
                If CInt(dr.Item("qtde_vendida")) > 0 Then
                    lucroBruto = (CDbl(dr.Item("total_venda")) - (CDbl(dr.Item("custo"))))
                Else
                    lucroBruto = 0
                End If
                relato.AppendLine(vbTab & vbTab & "<tr>")

                relato.AppendLine(vbTab & vbTab & vbTab & "<td align='left'>")
                ' The piece is identified by subgroup, model, size and colour joined with
                ' backslashes.
                relato.AppendLine(dr.Item("subgrupo").ToString & " \ " & _
                                  dr.Item("modelo").ToString & " \ " & _
                                  dr.Item("tamanho").ToString & " \ " & _
                                  dr.Item("cor").ToString)
                relato.AppendLine(vbTab & vbTab & vbTab & "</td>")

                relato.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                relato.AppendLine(CStr(CInt(dr.Item("qtde"))))
                relato.AppendLine(vbTab & vbTab & vbTab & "</td>")

                relato.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                relato.AppendLine(FormatCurrency(dr.Item("custo")))
                relato.AppendLine(vbTab & vbTab & vbTab & "</td>")

                relato.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                relato.AppendLine(CInt(dr.Item("qtde_vendida")))
                relato.AppendLine(vbTab & vbTab & vbTab & "</td>")

                relato.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                relato.AppendLine(FormatCurrency(dr.Item("total_venda")))
                relato.AppendLine(vbTab & vbTab & vbTab & "</td>")

                relato.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                ' FormatNumber with no digit count uses the regional settings for decimal places.
                relato.AppendLine(FormatNumber(percLucro) & "%")
                relato.AppendLine(vbTab & vbTab & vbTab & "</td>")

                relato.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                relato.AppendLine(FormatCurrency(lucroBruto))
                relato.AppendLine(vbTab & vbTab & vbTab & "</td>")

                ' These totals feed the summary table; the per-piece percLucro and lucroBruto
                ' values are not summed.
                totalPecasCompradas = totalPecasCompradas + CDbl(dr.Item("qtde"))
                totalPecasVendidas = totalPecasVendidas + CDbl(dr.Item("qtde_vendida"))
                totalVendas = totalVendas + CDbl(dr.Item("total_venda"))
                temRegistro = True
            End While
            ' This rule closes the detail table; the summary that follows is a separate centred
            ' table.
            relato.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='7'>")
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
            relato.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            relato.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            relato.AppendLine(vbTab & vbTab & "</table>")

            ' The summary table holds label and value pairs, two pairs per row.
            relato.AppendLine(vbTab & vbTab & "<table align='center'>")

            relato.AppendLine(vbTab & vbTab & "<tr>")
            relato.AppendLine(vbTab & vbTab & vbTab & "<td align='right'>VALOR DA COMPRA:</td>")
            relato.AppendLine(vbTab & vbTab & vbTab & "<td>" & FormatCurrency(valorCompra) & "</td>")
            relato.AppendLine(vbTab & vbTab & vbTab & "<td align='right'>TOTAL DE VENDAS DA COMPRA:</td>")
            relato.AppendLine(vbTab & vbTab & vbTab & "<td>" & FormatCurrency(totalVendas) & "</td>")
            relato.AppendLine(vbTab & vbTab & "</tr>")

            relato.AppendLine(vbTab & vbTab & "<tr>")
            relato.AppendLine(vbTab & vbTab & vbTab & "<td align='right'>QTDE PEÇAS COMPRADAS:</td>")
            relato.AppendLine(vbTab & vbTab & vbTab & "<td>" & CInt(totalPecasCompradas) & "</td>")
            relato.AppendLine(vbTab & vbTab & vbTab & "<td align='right'>MARGEM DE LUCRO BRUTO DA COMPRA:</td>")
            ' The margin uses valorCompra, not the sum of custo: sales of 1200.00 on a purchase of
            ' 1000.00 give 1200*100/1000 - 100 = 20%.
            relato.AppendLine(vbTab & vbTab & vbTab & "<td>" & FormatNumber(((totalVendas * 100) / valorCompra) - 100) & _
                              "%" & "</td>")
            relato.AppendLine(vbTab & vbTab & "</tr>")

            relato.AppendLine(vbTab & vbTab & "<tr>")
            relato.AppendLine(vbTab & vbTab & vbTab & "<td align='right'>QTDE PEÇAS VENDIDAS:</td>")
            relato.AppendLine(vbTab & vbTab & vbTab & "<td>" & CInt(totalPecasVendidas) & "</td>")
            relato.AppendLine(vbTab & vbTab & vbTab & "<td align='right'>LUCRO BRUTO DA COMPRA:</td>")
            ' With the same numbers, gross profit is 1200.00 - 1000.00 = 200.00; it stays negative
            ' until sales exceed the purchase value.
            relato.AppendLine(vbTab & vbTab & vbTab & "<td>" & FormatCurrency(totalVendas - valorCompra) & "</td>")
            relato.AppendLine(vbTab & vbTab & "</tr>")

            relato.AppendLine(vbTab & vbTab & "<tr>")
            relato.AppendLine(vbTab & vbTab & vbTab & "<td></td>")
            relato.AppendLine(vbTab & vbTab & vbTab & "<td></td>")
            relato.AppendLine(vbTab & vbTab & vbTab & "<td></td>")
            relato.AppendLine(vbTab & vbTab & vbTab & "<td></td>")
            relato.AppendLine(vbTab & vbTab & "</tr>")

            relato.AppendLine(vbTab & vbTab & "</table>")

            relato.AppendLine(vbTab & "</body>")
            relato.AppendLine("</html>")

            dr.Close()
            ' This report passes paisagem as the layout string, where the other reports pass
            ' retrato.
            mostrarRelatorio(relato.ToString(), temRegistro, "paisagem")
        Catch ex As Exception
            mostrarErro(ex)
            If Not dr Is Nothing Then
                dr.Close()
            End If
            ' Also closes the header reader, which may still be open if the failure happened
            ' before its normal Close.
            If Not drCompra Is Nothing Then
                drCompra.Close()
            End If
        End Try
    End Sub

End Module
