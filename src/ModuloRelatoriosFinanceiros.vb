Imports System.Data.Common
Imports System.Text

Module ModuloRelatoriosFinanceiros
    ''' <summary>
    ''' Open payables from view_contas_a_pagar with a due date in the period, both ends included by
    ''' BETWEEN, sorted by due date. The dates arrive as text: CvDataFB prepares them for the SQL,
    ''' and formatarData for display.
    ''' </summary>
    Public Sub relatorioContasPagar(ByVal dataInicial As String, ByVal dataFinal As String)
        ' DbDataReader starts as Nothing so the catch block can tell whether selecionarSQL
        ' returned a reader before the failure. When the query call itself throws, the variable
        ' stays Nothing and there is nothing to close.
        Dim DbDataReader As DbDataReader = Nothing
        ' algumRegistro stays False when the query returns no rows. The page is still built in
        ' full, with headers, both rules and a TOTAL of zero, and this flag is what lets
        ' mostrarRelatorio treat the period as empty.
        Dim algumRegistro As Boolean = False
        ' total is a Double summed row by row, so it can carry binary rounding residue; for
        ' example, 0.1 + 0.2 is not exactly 0.3 as a Double. It only reaches the page through
        ' FormatCurrency, which rounds it for display.
        Dim total As Double = 0

        Try
            ' The two converted dates are concatenated into the query text between single quotes.
            ' Sorting is by vencimento alone, so installments due on the same day come out in
            ' whatever order the view returns them.
            DbDataReader = selecionarSQL("select * from view_contas_a_pagar where vencimento between '" & CvDataFB(dataInicial) & "' and '" & _
            CvDataFB(dataFinal) & "' order by vencimento")

            ' sql collects the HTML page, not a query; the query text has already gone to
            ' selecionarSQL. Every AppendLine ends with a line break, and the vbTab prefixes only
            ' indent the generated markup.
            Dim sql As New StringBuilder
            sql.AppendLine("<html>")
            sql.AppendLine(vbTab & "<head>")
            sql.AppendLine(vbTab & vbTab & "<title>Relatório de contas a pagar</title>")
            ' The page declares ISO-8859-1, so the accented labels display correctly only if the
            ' text is written in that encoding.
            sql.AppendLine(vbTab & vbTab & "<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            ' getEstilo supplies the style block placed inside head. The class names used further
            ' down (titulo, primeiroSubTitulo, segundoSubTitulo, colunaEsquerda, colunaCentro and
            ' total) rely on what it defines.
            sql.AppendLine(getEstilo())
            sql.AppendLine(vbTab & "</head>")

            sql.AppendLine("<body>")
            sql.AppendLine(vbTab & vbTab & "<table align='center'>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6' class='titulo'>")

            ' nome_empresa is written into the title cell as it stands, on a line of its own
            ' between the opening and closing td tags.
            sql.AppendLine(nome_empresa)

            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6' class='primeiroSubTitulo'>Contas a pagar</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' The subtitle shows the caller's dates after formatarData, while the query received
            ' the same two strings through CvDataFB. Both conversions start from the same text, so
            ' the printed period and the filtered period come from one input.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6' class='segundoSubTitulo'>Período de " & formatarData(dataInicial) & " a " & formatarData(dataFinal) & " </td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            ' An empty row with a fixed height of 10 mm separates the title block from the column
            ' headers on the printed page.
            sql.AppendLine(vbTab & vbTab & vbTab & "<tr style='height: 10mm;'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6'></td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' FORNECEDOR spans the code and name cells (colspan='2'), so every row has six cells.
            ' The colspan='6' of the title, rule and total rows must change with the column count.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaEsquerda'  style='width: 48%;' colspan='2'>FORNECEDOR</td>")
            ' The five header widths add up to the whole table: 48 + 13 + 13 + 13 + 13 = 100
            ' percent.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' 	style='width: 13%;'>VENCIMENTO</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro'	style='width: 13%;'>DOCTO</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' 	style='width: 13%;'>PARCELA</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' 	style='width: 13%;'>VALOR</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            ' A horizontal rule spanning all six columns separates the headers from the data rows.
            ' The same rule is repeated after the loop, above the total.
            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            ' Each call to Read moves to the next row and returns False after the last one. With
            ' an empty result the body never runs, total stays 0 and algumRegistro stays False.
            While DbDataReader.Read()
                sql.AppendLine(vbTab & vbTab & "<tr>")
                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='left'>")
                ' Item with a column name returns an Object. ToString turns a database null into
                ' an empty string, so a missing code or name prints an empty cell instead of
                ' failing. Item throws for a name the result does not contain, so renaming a
                ' column of the view means changing these names as well.
                sql.AppendLine(DbDataReader.Item("codigo_fornecedor").ToString)
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='left'>")
                sql.AppendLine(DbDataReader.Item("nome_fornecedor").ToString)
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                ' vencimento is turned into text before formatarData reformats it for display, so
                ' the printed date format is decided there and not by the database.
                sql.AppendLine(formatarData(DbDataReader.Item("vencimento").ToString))
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                ' numero_docto and parcela are printed exactly as stored, with no formatting.
                sql.AppendLine(DbDataReader.Item("numero_docto").ToString)
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                sql.AppendLine(DbDataReader.Item("parcela").ToString)
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                ' FormatCurrency without a digit count follows the regional currency settings.
                sql.AppendLine(FormatCurrency(DbDataReader.Item("valor_parcela")))
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")
                sql.AppendLine(vbTab & vbTab & "</tr>")
                ' CDbl on a null valor_parcela throws, and the report then goes to the catch block
                ' without being shown.
                total += CDbl(DbDataReader.Item("valor_parcela"))
                ' algumRegistro becomes True on the first row. It is the only sign passed to
                ' mostrarRelatorio that the period had data.
                algumRegistro = True
            End While

            ' This closing rule marks the end of the data rows and is written even when no row was
            ' read.
            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")


            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6' class='total'>")
            ' The TOTAL row spans all six columns and formats the sum the same way as each row
            ' value. Example: installments of 150.00 and 49.90 print TOTAL: 199.90 in the regional
            ' currency format.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "TOTAL: " & FormatCurrency(total))
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & "</table>")
            sql.AppendLine(vbTab & "</body>")
            sql.AppendLine("</html>")

            ' The reader is closed before the page is shown. The catch block closes it too, so an
            ' exception during the loop does not leave it open.
            DbDataReader.Close()

            ' 'retrato' selects portrait; the receivable reports with eight columns use
            ' 'paisagem'.
            mostrarRelatorio(sql.ToString, algumRegistro, "retrato")
        Catch ex As Exception
            ' The error is reported before the reader is closed. The page built so far is
            ' discarded and mostrarRelatorio is never reached, so nothing is shown for a failed
            ' run.
            mostrarErro(ex)
            If DbDataReader IsNot Nothing Then
                DbDataReader.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Bills paid in the period, from function_contas_pagas, sorted by payment date.
    ''' </summary>
    Public Sub relatorioContasPagas(ByVal dataInicial As String, ByVal dataFinal As String)
        ' The locals follow the same pattern as relatorioContasPagar: a reader the catch block can
        ' close, a flag that turns True on the first row, and a running sum of the VALOR column.
        Dim DbDataReader As DbDataReader = Nothing
        Dim algumRegistro As Boolean = False
        Dim total As Double = 0

        Try
            ' The bounds get 00:00:00 and 23:59:59 appended, so function_contas_pagas receives
            ' timestamps covering the first and last days in full.
            DbDataReader = selecionarSQL("select * from function_contas_pagas('" & CvDataFB(dataInicial) & " 00:00:00', " & _
            "'" & CvDataFB(dataFinal) & " 23:59:59') order by data_baixa")

            ' The page is assembled only after the query has returned, so a query error skips the
            ' whole HTML build.
            Dim sql As New StringBuilder
            sql.AppendLine("<html>")
            sql.AppendLine(vbTab & "<head>")
            sql.AppendLine(vbTab & vbTab & "<title>Relatório de contas pagas</title>")
            sql.AppendLine(vbTab & vbTab & "<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            ' Every report here calls getEstilo at this point, so a change to the shared styles
            ' changes the look of all these pages at once.
            sql.AppendLine(getEstilo())
            sql.AppendLine(vbTab & "</head>")

            sql.AppendLine("<body>")
            sql.AppendLine(vbTab & vbTab & "<table align='center'>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6' class='titulo'>")
            sql.AppendLine(nome_empresa)
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' Only the page title and this first subtitle differ from the payables layout; the
            ' company and period rows are built the same way.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6' class='primeiroSubTitulo'>Contas pagas</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6' class='segundoSubTitulo'>Período de " & formatarData(dataInicial) & _
            " a " & formatarData(dataFinal) & " </td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr style='height: 10mm;'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6'></td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' Six single cells fill the six columns, with widths 50 + 10 × 5 = 100 percent.
            ' FORNECEDOR needs no colspan because this layout has no separate supplier code
            ' column.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaEsquerda' style='width: 50%;'>FORNECEDOR</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' style='width: 10%;'>VENCTO</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' style='width: 10%;'>PAGTO</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' style='width: 10%;'>DOCTO</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' style='width: 10%;'>PARCELA</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' style='width: 10%;'>VALOR</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            ' Rows arrive ordered by data_baixa because of the ORDER BY in the query, so the
            ' report runs in payment order.
            While DbDataReader.Read()
                sql.AppendLine(vbTab & vbTab & "<tr>")
                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='left'>")
                ' Only the supplier name is printed here. The supplier code that the payables
                ' report shows in its own cell is not part of this layout.
                sql.AppendLine(DbDataReader.Item("nome_fornecedor").ToString)
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                ' VENCTO and PAGTO come from two columns of the same row. An installment paid late
                ' shows a PAGTO date later than its VENCTO date.
                sql.AppendLine(formatarData(DbDataReader.Item("vencimento").ToString))
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                sql.AppendLine(formatarData(DbDataReader.Item("data_baixa").ToString))
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                ' In the function result the document column is named docto and the value column
                ' total, unlike numero_docto and valor_parcela in view_contas_a_pagar. The names
                ' read here must match the function, not the view.
                sql.AppendLine(DbDataReader.Item("docto").ToString)
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")


                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                sql.AppendLine(DbDataReader.Item("parcela").ToString)
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                ' The value shown and totalled is the function's total column.
                sql.AppendLine(FormatCurrency(DbDataReader.Item("total")))
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")
                sql.AppendLine(vbTab & vbTab & "</tr>")
                ' The sum adds the same column the VALOR cell shows, so the footer equals the sum
                ' of the printed values. A null total makes CDbl throw and sends the run to the
                ' catch block.
                total += CDbl(DbDataReader.Item("total"))
                algumRegistro = True
            End While

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")


            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6' class='total'>")
            ' With no rows the footer still prints TOTAL with a zero amount, because total starts
            ' at 0 and the loop never ran.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "TOTAL: " & FormatCurrency(total))
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & "</table>")

            sql.AppendLine(vbTab & "</body>")
            sql.AppendLine("</html>")



            ' The reader is closed once all rows have been consumed and before the page goes to
            ' mostrarRelatorio.
            DbDataReader.Close()

            mostrarRelatorio(sql.ToString, algumRegistro, "retrato")
        Catch ex As Exception
            ' The error goes to mostrarErro, and the reader is closed only if selecionarSQL had
            ' already returned one.
            mostrarErro(ex)
            If DbDataReader IsNot Nothing Then
                DbDataReader.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Bills paid with cheques not yet compensated. Unlike the paid-bills report, there is no ORDER
    ''' BY, so rows come in the function's order.
    ''' </summary>
    Public Sub relatorioContasPagasPreDatados(ByVal dataInicial As String, ByVal dataFinal As String)
        ' These are the same three locals as in the other period reports. Here total sums the
        ' total column of the filtered function rows.
        Dim DbDataReader As DbDataReader = Nothing
        Dim algumRegistro As Boolean = False
        Dim total As Double = 0

        Try
            ' Same function and range as the paid-bills report. The ncheque = 1 and compensado = 0
            ' filter is what the title 'pré-datados (não compensados)' refers to.
            DbDataReader = selecionarSQL("select * from function_contas_pagas('" & CvDataFB(dataInicial) & " 00:00:00','" & CvDataFB(dataFinal) & " 23:59:59') where ncheque = 1 and compensado = 0")

            ' As in the other reports, page building starts only after the query has returned.
            Dim sql As New StringBuilder
            sql.AppendLine("<html>")
            sql.AppendLine(vbTab & "<head>")
            sql.AppendLine(vbTab & vbTab & "<title>Contas pagas com pré - datados (não compensados)</title>")
            sql.AppendLine(vbTab & vbTab & "<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            sql.AppendLine(getEstilo())
            sql.AppendLine(vbTab & "</head>")

            sql.AppendLine("<body>")
            sql.AppendLine(vbTab & vbTab & "<table align='center'>")
            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6' class='titulo'>")
            sql.AppendLine(nome_empresa)
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' The page title and this subtitle carry the description of the filter. The filter
            ' itself is the WHERE clause of the query above.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6' class='primeiroSubTitulo'>Contas pagas com pré - datados (não compensados)</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6' class='segundoSubTitulo'>Vencimento no período de " & _
            formatarData(dataInicial) & " a " & formatarData(dataFinal) & " </td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr style='height: 10mm;'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6'></td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' The six headers use widths of 35 + 11 + 11 + 11 + 21 + 11 = 100 percent and fill the
            ' six columns without any colspan.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaEsquerda' 	style='width: 35%;'>FORNECEDOR</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' 	style='width: 11%;'>EMISSÃO</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' 	style='width: 11%;'>VENCTO</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' 	style='width: 11%;'>DOCTO</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaEsquerda' 	style='width: 21%;'>CONTA</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' 	style='width: 11%;'>VALOR</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            ' Each row consumed here already satisfies ncheque = 1 and compensado = 0, so no
            ' further test is needed inside the loop.
            While DbDataReader.Read()
                sql.AppendLine(vbTab & vbTab & "<tr>")
                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='left'>")
                ' nome_fornecedor is the same supplier name column that relatorioContasPagas reads
                ' from this function.
                sql.AppendLine(DbDataReader.Item("nome_fornecedor").ToString)
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                ' The EMISSÃO column is filled from data_baixa, and VENCTO from ddata_prevista.
                sql.AppendLine(formatarData(DbDataReader.Item("data_baixa").ToString))
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                sql.AppendLine(formatarData(DbDataReader.Item("ddata_prevista").ToString))
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                ' DOCTO is filled from cnumero and CONTA from cconta. These function columns are
                ' not read by the other payable reports.
                sql.AppendLine(DbDataReader.Item("cnumero").ToString)
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='left'>")
                sql.AppendLine(DbDataReader.Item("cconta").ToString)
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                ' This report forces two decimals with FormatCurrency(..., 2), where others use
                ' the regional default.
                sql.AppendLine(FormatCurrency(DbDataReader.Item("total"), 2))
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")
                ' The running sum uses the raw total column, while each cell and the footer show
                ' it with two decimals. Example: rows of 100.00 and 250.50 give a footer of
                ' 350.50.
                total += CDbl(DbDataReader.Item("total"))
                algumRegistro = True
            End While

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")


            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6' class='total'>")
            ' The label and the amount are written on separate markup lines. HTML collapses that
            ' line break into a space, so the page shows "TOTAL:" followed by the amount.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "TOTAL:")
            ' The footer also forces two decimals, matching the VALOR cells of this report.
            sql.AppendLine(FormatCurrency(total, 2))
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & "</table>")
            sql.AppendLine(vbTab & "</body>")
            sql.AppendLine("</html>")

            ' On the normal path the reader is closed here, before the page is shown; on the
            ' failure path the catch block closes it.
            DbDataReader.Close()

            mostrarRelatorio(sql.ToString, algumRegistro, "retrato")
        Catch ex As Exception
            ' A failure inside the loop, such as CDbl on a null total, lands here, and no page is
            ' shown.
            mostrarErro(ex)
            If DbDataReader IsNot Nothing Then
                DbDataReader.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Spending per classification in the period, from three sources: purchase payable payments,
    ''' miscellaneous payable payments and direct account debits. Totals are staged in temp and then
    ''' printed with a grand total.
    ''' </summary>
    Public Sub relatorioClassificacaoGastos(ByVal dataInicial As String, ByVal dataFinal As String)
        ' The StringBuilder is created before Try, but nothing is appended to it until temp has
        ' been filled and read back.
        Dim sql As New StringBuilder
        Dim DbDataReader As DbDataReader = Nothing
        ' DbDataReader2 serves the three per-classification sum queries in turn. It is closed
        ' after each one, and the catch block closes whichever reader it last held.
        Dim DbDataReader2 As DbDataReader = Nothing
        ' algumRegistro turns True on the first temp row read back. One temp row is inserted per
        ' classification, so the flag is True whenever classificacao has at least one row, even if
        ' every total is 0.
        Dim algumRegistro As Boolean = False
        Try
            ' total is declared without a value and starts at 0, the default for a Double local.
            ' It is reset for each classification, and again before the grand total.
            Dim total As Double
            ' ncodigo holds the classification code as text. It is concatenated unquoted into the
            ' three queries and the insert, so it has to be numeric for the SQL to be valid.
            Dim ncodigo As String
            Dim cnome As String
            ' temp is a scratch table. It is emptied here, filled with one row per classification,
            ' then read back for printing. Another process filling temp between these steps would
            ' have its rows mixed into this report.
            LimparTabelaTemp()

            'obtendo as classificaçãos.
            DbDataReader = selecionarSQL("select * from classificacao order by cnome")
            ' For every classification, three sum queries and one insert run while this outer
            ' reader is still open. The outer reader is closed only after the last classification.
            While DbDataReader.Read()
                ' total restarts for each classification and collects the three sources below.
                total = 0
                ' The code and name are copied out of the outer reader before the inner queries
                ' run, because the inner variable is reused three times in each pass.
                ncodigo = DbDataReader.Item("ncodigo").ToString
                cnome = DbDataReader.Item("cnome").ToString

                'contas a pagar por compra
                DbDataReader2 = selecionarSQL("select sum(nvalor_baixa) from fornecedor f,compra c,conta_pagar_compra cpc,baixa_conta_pagar_compra bcpc where f.nclassificacao = " & _
                ncodigo & " and f.ncodigo = c.nfornecedor and c.ncodigo = cpc.ncompra and cpc.ncodigo = bcpc.nconta_pagar_compra " & _
                "and cast(bcpc.ddata_baixa as date) between '" & CvDataFB(dataInicial) & "' and '" & CvDataFB(dataFinal) & "'")
                ' The aggregate without GROUP BY always returns one row, so Read is not checked. A
                ' classification with no payments gives NULL, hence the IsDBNull test. The column
                ' is named sum by PostgreSQL.
                DbDataReader2.Read()

                If Not IsDBNull(DbDataReader2.Item("sum")) Then
                    ' CDbl converts the summed nvalor_baixa to Double before it is added to this
                    ' classification's total.
                    total += CDbl(DbDataReader2.Item("sum"))
                End If

                ' Each inner reader is closed before the variable receives the next query, so at
                ' most one inner reader is open at a time.
                DbDataReader2.Close()

                'contas a pagar por entrada dipocibilizada
                DbDataReader2 = selecionarSQL("select sum(nvalor_baixa) from fornecedor f,entradacp e,conta_pagar_diverso cpd,baixa_conta_pagar_diverso bcpd where f.nclassificacao = " & _
                ncodigo & " and f.ncodigo = e.nfornecedor and e.ncodigo = cpd.nentradacp and cpd.ncodigo = bcpd.nconta_pagar " & _
                "and cast(ddata_baixa as date) between '" & CvDataFB(dataInicial) & "' and '" & CvDataFB(dataFinal) & "'")

                ' Payments of miscellaneous payables (entradacp) are added the same way, also
                ' selected by payment date.
                DbDataReader2.Read()

                ' This second sum, over baixa_conta_pagar_diverso, is added on top of the purchase
                ' payments. Example: 120.50 from purchases and 40.00 here leave total at 160.50
                ' before the debits are added.
                If Not IsDBNull(DbDataReader2.Item("sum")) Then
                    total += CDbl(DbDataReader2.Item("sum"))
                End If

                ' The miscellaneous-payments reader is closed before the variable is reused for
                ' the account movement sum.
                DbDataReader2.Close()

                'contas pagas diretamente da conta
                DbDataReader2 = selecionarSQL("select sum(nvalor) from movimento_conta m,tipo_lancamento t where nclassificacao = " _
                & ncodigo & " and m.ntipo_lancamento = t.ncodigo and ctipo = 'D' and cast(ddata_compensacao as date) between '" & CvDataFB(dataInicial) & "' and '" & CvDataFB(dataFinal) & "'")
                ' Direct account movements count only when their entry type is ctipo = 'D'. They
                ' are selected by compensation date, not entry date.
                DbDataReader2.Read()

                ' The third sum covers account movements. A NULL sum again leaves total unchanged,
                ' so a classification with no debits keeps the value of the first two sources.
                If Not IsDBNull(DbDataReader2.Item("sum")) Then
                    total += CDbl(DbDataReader2.Item("sum"))
                End If
                ' After this close, total holds all three sources combined, and the insert below
                ' stores it in temp.
                DbDataReader2.Close()


                ' One row is inserted per classification even when the total is 0, so every
                ' classification appears in the summary. ccampo2 holds the code, ccampo3 the name
                ' with single quotes doubled for the literal, and ncampo4 the total through
                ' CvMoedaFB. Example: 120.50 from purchases, 0 from miscellaneous payables and
                ' 30.00 from debits store 150.50.
                executarSQL("insert into temp(ncodigo,ccampo2,ccampo3,ncampo4) values (" & nextId("temp") & "," & ncodigo & ",'" & Replace(cnome, "'", "''") & "'," & CvMoedaFB(total) & ")")

            End While

            ' The outer reader is closed before the variable is reused to read temp back.
            DbDataReader.Close()

            ' total is reused from here on as the grand total of the printed rows.
            total = 0
            ' Rows come out in classification name order, matching the order they were inserted
            ' from classificacao.
            DbDataReader = selecionarSQL("select * from temp order by ccampo3")

            ' The page is started only after every classification total is in temp, so an error
            ' during the collection phase shows no partial report.
            sql.AppendLine("<html>")
            sql.AppendLine(vbTab & "<head>")
            sql.AppendLine(vbTab & vbTab & "<title>Resumo de gastos por classificação</title>")
            sql.AppendLine(vbTab & vbTab & "<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            sql.AppendLine(getEstilo())
            sql.AppendLine(vbTab & "</head>")

            sql.AppendLine("<body>")
            sql.AppendLine(vbTab & vbTab & "<table align='center'>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' This layout has three columns, so every spanning cell uses colspan='3'.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='3' class='titulo'>")
            sql.AppendLine(nome_empresa)
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='3' class='primeiroSubTitulo'>Resumo de gastos por classificação</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='3' class='segundoSubTitulo'>Período de " & formatarData(dataInicial) & " a " & _
            formatarData(dataFinal) & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr style='height: 10mm;'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='3'></td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' The header widths give 11 + 78 + 11 = 100 percent for code, description and value.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaEsquerda' style='width: 11%;'>CÓDIGO</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaEsquerda' style='width: 78%;'>DESCRIÇÃO</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro'   style='width: 11%;'>VALOR</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='3'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            ' Read is called here without parentheses, which VB allows for a method that takes no
            ' arguments; it behaves the same as Read().
            While DbDataReader.Read
                sql.AppendLine("<tr>")
                ' Each cell is written together with its tags on a single line, unlike the other
                ' reports, where the value sits on a line of its own.
                sql.AppendLine(vbTab & "<td align='left'>" & DbDataReader.Item("ccampo2").ToString & "</td>")
                sql.AppendLine(vbTab & "<td align='left'>" & DbDataReader.Item("ccampo3").ToString & "</td>")
                ' ncampo4 holds the total stored through CvMoedaFB and is formatted with the
                ' regional currency rules.
                sql.AppendLine(vbTab & "<td align='center'>" & FormatCurrency(DbDataReader.Item("ncampo4")) & "</td>")
                sql.AppendLine("</tr>")
                ' The grand total adds the values read back from temp, zeros included, so it
                ' equals the sum of the printed VALOR column.
                total += CDbl(DbDataReader.Item("ncampo4"))
                algumRegistro = True
            End While

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='3'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")


            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' The last row leaves the code column empty and places the label right-aligned under
            ' DESCRIÇÃO.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td></td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td align='right'><b>TOTAL GERAL:</b></td>")
            ' Example: classifications totalling 150.50, 0 and 80.00 print TOTAL GERAL: 230.50,
            ' with two decimals forced.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td align='center'><b>" & FormatCurrency(total, 2) & "</b></td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & "</table>")
            sql.AppendLine(vbTab & "</body>")
            sql.AppendLine("</html>")

            ' The temp reader is closed before the page is shown. Nothing in this method deletes
            ' the rows, so they remain in temp afterwards.
            DbDataReader.Close()
            mostrarRelatorio(sql.ToString, algumRegistro, "retrato")
        Catch ex As Exception
            ' On failure the error is shown first, and then any reader that was assigned is
            ' closed. temp may be left partly filled, with rows only for the classifications
            ' processed before the error.
            mostrarErro(ex)
            If DbDataReader IsNot Nothing Then DbDataReader.Close()
            If DbDataReader2 IsNot Nothing Then DbDataReader2.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Same three sources as the summary, broken down inside each classification by supplier trade
    ''' name, or by entry type description for account debits. Each classification gets its own
    ''' block and subtotal.
    ''' </summary>
    Public Sub relatorioClassificacaoGastosDetalhado(ByVal dataInicial As String, ByVal dataFinal As String)
        ' The two-reader setup matches relatorioClassificacaoGastos. DbDataReader walks the
        ' classifications and later the regrouped temp rows, and DbDataReader2 walks the grouped
        ' source queries.
        Dim sql As New StringBuilder
        Dim DbDataReader As DbDataReader = Nothing
        Dim DbDataReader2 As DbDataReader = Nothing
        Dim algumRegistro As Boolean = False
        Try
            ' classificacao holds the code as text. It goes unquoted into the three source queries
            ' and into ccampo2 of every insert.
            Dim classificacao As String
            ' nomeClassificacao has its single quotes doubled in each insert, so a name containing
            ' an apostrophe is stored as written and ends its literal in the right place.
            Dim nomeClassificacao As String

            ' temp is emptied first, so the regrouping query below sees only rows from this run.
            LimparTabelaTemp()

            'obtendo as classificaçãos.
            DbDataReader = selecionarSQL("select * from classificacao order by cnome")
            ' Classifications are walked by name here, but the printed order is decided later by
            ' the ORDER BY on temp.
            While DbDataReader.Read()
                classificacao = DbDataReader.Item("ncodigo").ToString
                nomeClassificacao = DbDataReader.Item("cnome").ToString

                'contas a pagar por compra
                DbDataReader2 = selecionarSQL("select sum(nvalor_baixa),cfantasia from fornecedor f,compra c,conta_pagar_compra cpc,baixa_conta_pagar_compra bcpc where f.nclassificacao = " & _
                classificacao & " and f.ncodigo = c.nfornecedor and c.ncodigo = cpc.ncompra and cpc.ncodigo = bcpc.nconta_pagar_compra " & _
                "and cast(bcpc.ddata_baixa as date) between '" & CvDataFB(dataInicial) & "' and '" & CvDataFB(dataFinal) & "' group by cfantasia")

                ' With GROUP BY, a classification that has no payments in the period returns no
                ' rows, so nothing is inserted for it. Unlike the summary report, empty
                ' classifications are left out of this one. Each group gives one row per supplier
                ' trade name (cfantasia).
                While DbDataReader2.Read
                    ' Each grouped row becomes one temp row: the classification code in ccampo2,
                    ' its name in ccampo3, the group sum through CvMoedaFB in ncampo4 and the
                    ' trade name in ccampo5. Two suppliers sharing a cfantasia fall into one group
                    ' and produce a single line. nextId("temp") is called once per insert, so
                    ' every row gets its own ncodigo.
                    executarSQL("insert into temp(ncodigo,ccampo2,ccampo3,ncampo4,ccampo5) values (" & nextId("temp") & "," & classificacao & ",'" & Replace(nomeClassificacao, "'", "''") & "'," & CvMoedaFB(DbDataReader2.Item("Sum").ToString) & _
                    ",'" & Replace(DbDataReader2.Item("cfantasia").ToString, "'", "''") & "')")
                End While
                ' The purchase reader is closed before the next source query reuses the variable.
                DbDataReader2.Close()

                'contas a pagar por entrada dipocibilizada
                DbDataReader2 = selecionarSQL("select sum(nvalor_baixa),cfantasia from fornecedor f,entradacp e,conta_pagar_diverso cpd,baixa_conta_pagar_diverso bcpd where f.nclassificacao = " & _
                classificacao & " and f.ncodigo = e.nfornecedor and e.ncodigo = cpd.nentradacp and cpd.ncodigo = bcpd.nconta_pagar " & _
                "and cast(ddata_baixa as date) between '" & CvDataFB(dataInicial) & "' and '" & CvDataFB(dataFinal) & "' group by cfantasia")

                ' Miscellaneous payable payments are inserted the same way. A trade name present
                ' in both sources produces two temp rows, which the regrouping query merges into
                ' one line.
                While DbDataReader2.Read
                    executarSQL("insert into temp(ncodigo,ccampo2,ccampo3,ncampo4,ccampo5) values (" & nextId("temp") & "," & classificacao & ",'" & Replace(nomeClassificacao, "'", "''") & "'," & CvMoedaFB(DbDataReader2.Item("Sum").ToString) & _
                    ",'" & Replace(DbDataReader2.Item("cfantasia").ToString, "'", "''") & "')")
                End While

                ' This close leaves the variable free for the account movement query below.
                DbDataReader2.Close()

                'contas pagas diretamente da conta
                DbDataReader2 = selecionarSQL("select sum(nvalor), t.cdescricao from movimento_conta m,tipo_lancamento t where nclassificacao = " _
                & classificacao & " and m.ntipo_lancamento = t.ncodigo and ctipo = 'D' and cast(ddata_compensacao as date) between '" & CvDataFB(dataInicial) & "' and '" & CvDataFB(dataFinal) & "' group by cdescricao")

                ' Direct account debits are grouped by the entry type description. That
                ' description goes into ccampo5 in the place a supplier name takes for the other
                ' two sources.
                While DbDataReader2.Read
                    ' Here the entry type description fills ccampo5. A description equal to a
                    ' supplier trade name in the same classification would be merged with that
                    ' supplier's line by the regrouping.
                    executarSQL("insert into temp(ncodigo,ccampo2,ccampo3,ncampo4,ccampo5) values (" & nextId("temp") & "," & classificacao & ",'" & Replace(nomeClassificacao, "'", "''") & "'," & CvMoedaFB(DbDataReader2.Item("Sum").ToString) & _
                    ",'" & Replace(DbDataReader2.Item("cdescricao").ToString, "'", "''") & "')")
                End While

                ' Closing here, inside the outer loop, leaves only the outer reader open when the
                ' next classification is read.
                DbDataReader2.Close()
            End While

            ' The outer reader is closed before the variable is reused for the regrouping query
            ' over temp.
            DbDataReader.Close()

            ' virada starts True so the very first row opens a block with its header.
            Dim virada As Boolean = True
            ' nomeClassi starts empty. It is overwritten on every pass before the next row is
            ' read, so its initial value is never compared.
            Dim nomeClassi As String = ""
            ' totalGeral adds every printed line and is never reset, unlike total, which restarts
            ' with each block.
            Dim totalGeral As Double = 0
            ' total is the block subtotal. It is reset inside the virada branch, so it covers
            ' exactly the lines printed since the last block header.
            Dim total As Double = 0
            ' Regrouping by code, name and ccampo5 merges a supplier that appears in both the
            ' purchase and the miscellaneous payables. Example: 100.00 from purchases plus 50.00
            ' from miscellaneous payments for the same trade name prints one line of 150.00. The
            ' ORDER BY sets the order of blocks (by name) and of the lines inside each block.
            DbDataReader = selecionarSQL("select ccampo2, ccampo3,ccampo5, sum(ncampo4) as ncampo4 from temp group by ccampo2, ccampo3,ccampo5 order by ccampo3,ccampo5")

            ' The page is written while the regrouped rows are read, so headers and subtotals come
            ' out in the order the ORDER BY produces.
            sql.AppendLine("<html>")
            sql.AppendLine(vbTab & "<head>")
            sql.AppendLine(vbTab & vbTab & "<title>Resumo de gastos por classificação</title>")
            sql.AppendLine(vbTab & vbTab & "<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            sql.AppendLine(getEstilo())
            sql.AppendLine(vbTab & "</head>")

            sql.AppendLine("<body>")
            sql.AppendLine(vbTab & vbTab & "<table align='center'>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' This layout has two columns, description and value, so every spanning cell uses
            ' colspan='2'.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='2' class='titulo'>")
            sql.AppendLine(nome_empresa)
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='2' class='primeiroSubTitulo'>Resumo de gastos por classificação</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='2' class='segundoSubTitulo'>Período de " & formatarData(dataInicial) & " a " & _
            formatarData(dataFinal) & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr style='height: 10mm;'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='2'></td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            ' Continua receives the result of the Read done at the end of each pass. Together with
            ' the code comparison, it decides whether the current block goes on.
            Dim Continua As Boolean

            ' The first Read is done outside the loop, so each pass starts on a valid row and
            ' reads the next one at its end. With no rows, only the empty grand total is printed.
            If DbDataReader.Read Then
                Do
                    ' algumRegistro is set on every pass, but only the first assignment changes
                    ' anything. With no rows the If is skipped and the flag stays False.
                    algumRegistro = True
                    ' virada is True for the first row and after every footer. It opens a block:
                    ' classification name, column headers and a rule. It also sets the block
                    ' subtotal back to 0.
                    If virada Then
                        sql.AppendLine("<tr>")
                        sql.AppendLine(vbTab & "<td colspan='2' align='left'><b>CLASSIFICAÇÃO: </b>")
                        ' The block header shows the classification name from ccampo3, while the
                        ' break test below compares codes from ccampo2.
                        sql.AppendLine(DbDataReader.Item("ccampo3").ToString)
                        sql.AppendLine(vbTab & "</td>")
                        sql.AppendLine("</tr>")

                        sql.AppendLine("<tr style='height: 5mm;'>")
                        sql.AppendLine(vbTab & "<td colspan='2'></td>")
                        sql.AppendLine("</tr>")

                        sql.AppendLine("<tr>")
                        ' The line columns use widths of 75 + 25 = 100 percent.
                        sql.AppendLine(vbTab & "<td align='left' 	style='width: 75%;'>DESCRIÇÃO</td>")
                        sql.AppendLine(vbTab & "<td align='center' 	style='width: 25%;'>VALOR</td>")
                        sql.AppendLine("</tr>")

                        sql.AppendLine("<tr>")
                        sql.AppendLine(vbTab & "<td colspan='2'>")
                        sql.AppendLine(vbTab & vbTab & "<hr>")
                        sql.AppendLine(vbTab & "</td>")
                        sql.AppendLine("</tr>")

                        virada = False
                        total = 0
                    End If

                    sql.AppendLine("<tr>")
                    ' ccampo5 holds a supplier trade name for payable payments, or an entry type
                    ' description for account debits.
                    sql.AppendLine(vbTab & "<td align='left'>" & DbDataReader.Item("ccampo5").ToString & "</td>")
                    ' The line value uses the regional currency default, while the block subtotal
                    ' and the grand total force two decimals.
                    sql.AppendLine(vbTab & "<td align='center'>" & FormatCurrency(DbDataReader.Item("ncampo4")) & "</td>")
                    sql.AppendLine("</tr>")

                    ' Both sums grow by the same line value. Example: lines of 100.00 and 50.00 in
                    ' one block leave total at 150.00 and add 150.00 to totalGeral.
                    total += CDbl(DbDataReader.Item("ncampo4"))
                    totalGeral += CDbl(DbDataReader.Item("ncampo4"))
                    ' nomeClassi holds the classification code (ccampo2), not the name. It must be
                    ' read before the reader advances, because afterwards only the next row's
                    ' values are available.
                    nomeClassi = DbDataReader.Item("ccampo2").ToString
                    ' Move the reader to the next row now, before the block decision. The current
                    ' row's code is already saved in nomeClassi, so the next row can be compared
                    ' against it.
                    Continua = DbDataReader.Read()

                    ' When the next row has the same classification code, Continue Do goes back to
                    ' the top with the reader already on that row. This skips the block footer.
                    ' The Do has no condition, so the loop ends only through Exit Do below.
                    If Continua Then
                        ' The comparison is on the text of ccampo2, which the inserts filled from
                        ' the classification code. Equal text keeps the reader's new row in the
                        ' same block.
                        If DbDataReader.Item("ccampo2").ToString = nomeClassi Then
                            Continue Do
                        End If
                    End If

                    ' This is reached when the code changes or the rows run out. It closes the
                    ' current block with a rule and the block subtotal. Blocks follow the ORDER BY
                    ' on name (ccampo3), so one code's rows stay contiguous only while each name
                    ' belongs to a single code.
                    sql.AppendLine("<tr>")
                    ' A rule under the last line of the block separates it from its subtotal.
                    sql.AppendLine(vbTab & "<td colspan='2'>")
                    sql.AppendLine(vbTab & vbTab & "<hr>")
                    sql.AppendLine(vbTab & "</td>")
                    sql.AppendLine("</tr>")

                    sql.AppendLine("<tr>")
                    sql.AppendLine(vbTab & "<td></td>")
                    ' The subtotal goes in the value column, with the description cell empty.
                    ' Example: lines of 100.00 and 50.00 print 150.00 here.
                    sql.AppendLine(vbTab & "<td align='center'>" & FormatCurrency(total, 2) & "</td>")
                    sql.AppendLine("</tr>")
                    ' virada = True makes the next pass print a new CLASSIFICAÇÃO header and reset
                    ' the block subtotal.
                    virada = True

                    ' Exit only after the footer is written, so the last block also gets its
                    ' subtotal.
                    If Not Continua Then
                        ' Exit Do is the only way out of the loop, and it runs only after the
                        ' footer of the last block has been written.
                        Exit Do
                    End If
                Loop
            End If

            ' A 10 mm spacer row separates the last block from the grand total.
            sql.AppendLine(vbTab & vbTab & vbTab & "<tr style='height: 10mm;'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='2'></td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            ' totalGeral adds every printed line across all blocks. Example: blocks of 150.00 and
            ' 80.00 give a TOTAL of 230.00.
            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' The TOTAL label sits right-aligned in the description column, next to the value it
            ' names.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td align='right'><b>TOTAL:</b></td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td align='center'><b>" & FormatCurrency(totalGeral, 2) & "</b></td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & "</table>")
            sql.AppendLine(vbTab & "</body>")
            sql.AppendLine("</html>")

            ' On the normal path the regrouping reader is closed here, after the last block's
            ' footer and the grand total have been written.
            DbDataReader.Close()
            mostrarRelatorio(sql.ToString, algumRegistro, "retrato")
        Catch ex As Exception
            ' The error is shown first, and then any reader still assigned is closed. temp may
            ' hold a partial set of rows for this run.
            mostrarErro(ex)
            If DbDataReader IsNot Nothing Then DbDataReader.Close()
            If DbDataReader2 IsNot Nothing Then DbDataReader2.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Every open installment of one supplier, with no period filter; the subtitle says 'Período
    ''' geral'.
    ''' </summary>
    Public Sub relatorioContasPagarPorFornecedor(ByVal codigoFornecedor As String, ByVal nomeFornecedor As String)
        ' These are the same locals as in relatorioContasPagar. Here total sums the pending amount
        ' of each installment, not its full value.
        Dim DbDataReader As DbDataReader = Nothing
        Dim algumRegistro As Boolean = False
        Dim total As Double = 0

        Try
            ' codigoFornecedor goes through CLng, so non-numeric text throws before the query.
            ' nomeFornecedor is used only in the subtitle.
            DbDataReader = selecionarSQL("select * from view_contas_a_pagar where codigo_fornecedor = " & CLng(codigoFornecedor) & " order by vencimento")

            ' The page is built after the query returns, so a non-numeric supplier code fails
            ' before any HTML is written.
            Dim sql As New StringBuilder
            sql.AppendLine("<html>")
            sql.AppendLine(vbTab & "<head>")
            sql.AppendLine(vbTab & vbTab & "<title>Relatório de contas a pagar por fornecedor</title>")
            sql.AppendLine(vbTab & vbTab & "<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            sql.AppendLine(getEstilo())
            sql.AppendLine(vbTab & "</head>")

            sql.AppendLine("<body>")
            sql.AppendLine(vbTab & vbTab & "<table align='center'>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6' class='titulo'>")

            sql.AppendLine(nome_empresa)

            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6' class='primeiroSubTitulo'>Contas a pagar por fornecedor</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' nomeFornecedor goes into the subtitle as passed. The name in the data rows comes
            ' from nome_fornecedor in the view.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6' class='segundoSubTitulo'>Fornecedor: " & nomeFornecedor & " - Período geral </td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr style='height: 10mm;'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6'></td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' The header keeps the payables layout, with FORNECEDOR spanning the code and name
            ' cells, but the last column is PENDENTE instead of VALOR.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaEsquerda'  style='width: 48%;' colspan='2'>FORNECEDOR</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' 	style='width: 13%;'>VENCIMENTO</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro'	style='width: 13%;'>DOCTO</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' 	style='width: 13%;'>PARCELA</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' 	style='width: 13%;'>PENDENTE</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            ' Rows come ordered by vencimento, earliest first, with no date limit. A null
            ' valor_parcela or valor_pago makes CDbl throw, and the run ends in the catch block.
            While DbDataReader.Read()
                sql.AppendLine(vbTab & vbTab & "<tr>")
                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='left'>")
                ' Every row shows the same supplier code, because the query filters on it.
                sql.AppendLine(DbDataReader.Item("codigo_fornecedor").ToString)
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='left'>")
                sql.AppendLine(DbDataReader.Item("nome_fornecedor").ToString)
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                ' The due date is converted to text and reformatted by formatarData, as in the
                ' other reports built on view_contas_a_pagar.
                sql.AppendLine(formatarData(DbDataReader.Item("vencimento").ToString))
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                sql.AppendLine(DbDataReader.Item("numero_docto").ToString)
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                ' parcela is printed as stored, which lets several installments of the same
                ' document be told apart.
                sql.AppendLine(DbDataReader.Item("parcela").ToString)
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                ' PENDENTE is the installment value minus what was already paid. Example: 500.00
                ' with 200.00 paid shows 300.00.
                sql.AppendLine(FormatCurrency(CDbl(DbDataReader.Item("valor_parcela")) - CDbl(DbDataReader.Item("valor_pago"))))
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")
                sql.AppendLine(vbTab & vbTab & "</tr>")
                ' The total repeats the same difference, so it matches the sum of the PENDENTE
                ' column.
                total += CDbl(DbDataReader.Item("valor_parcela")) - CDbl(DbDataReader.Item("valor_pago"))
                ' algumRegistro turns True for any row, whatever its pending value, so rows with
                ' nothing left to pay still count as data.
                algumRegistro = True
            End While

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")


            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6' class='total'>")
            ' Example: pending amounts of 300.00 and 120.00 print TOTAL: 420.00 in the regional
            ' currency format.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "TOTAL: " & FormatCurrency(total))
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & "</table>")
            sql.AppendLine(vbTab & "</body>")
            sql.AppendLine("</html>")

            ' The reader is closed after the footer is written and before the page is shown.
            DbDataReader.Close()

            mostrarRelatorio(sql.ToString, algumRegistro, "retrato")
        Catch ex As Exception
            ' A CLng failure on codigoFornecedor happens before selecionarSQL runs. In that case
            ' DbDataReader is still Nothing and only the error is shown.
            mostrarErro(ex)
            If DbDataReader IsNot Nothing Then
                DbDataReader.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Bills paid to one supplier, using function_contas_pagas with full-day bounds and filtered by
    ''' the supplier code.
    ''' </summary>
    Public Sub relatorioContasPagasPorFornecedor(ByVal codigoFornecedor As String, ByVal nomeFornecedor As String, ByVal dataInicial As String, ByVal dataFinal As String)
        ' These are the same three locals as in the other paid-bills reports. total sums the
        ' function's total column for this supplier only.
        Dim DbDataReader As DbDataReader = Nothing
        Dim algumRegistro As Boolean = False
        Dim total As Double = 0

        Try
            ' codigoFornecedor goes through CLng; the date bounds cover the first and last days in
            ' full.
            DbDataReader = selecionarSQL("select * from function_contas_pagas('" & CvDataFB(dataInicial) & " 00:00:00'," & _
            "'" & CvDataFB(dataFinal) & " 23:59:59') where codigo_fornecedor = " & CLng(codigoFornecedor) & "  order by data_baixa")

            ' Page building starts only after the filtered query has returned.
            Dim sql As New StringBuilder
            sql.AppendLine("<html>")
            sql.AppendLine(vbTab & "<head>")
            sql.AppendLine(vbTab & vbTab & "<title>Relatório de contas pagas por fornecedor</title>")
            sql.AppendLine(vbTab & vbTab & "<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            sql.AppendLine(getEstilo())
            sql.AppendLine(vbTab & "</head>")

            sql.AppendLine("<body>")
            sql.AppendLine(vbTab & vbTab & "<table align='center'>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6' class='titulo'>")
            sql.AppendLine(nome_empresa)
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' Only the wording of this first subtitle and the page title sets this report apart
            ' from relatorioContasPagas.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6' class='primeiroSubTitulo'>Contas pagas por fornecedor</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' The subtitle names the supplier using nomeFornecedor, while the name in each row
            ' comes from nome_fornecedor in the function result.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6' class='segundoSubTitulo'>Fornecedor: " & nomeFornecedor & " - Período geral </td>")

            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr style='height: 10mm;'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6'></td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' The widths are 48 + 13 × 4 = 100 percent, with FORNECEDOR spanning the code and name
            ' columns.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaEsquerda'  style='width: 48%;' colspan='2'>FORNECEDOR</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' 	style='width: 13%;'>DATA BAIXA</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro'	style='width: 13%;'>DOCTO</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' 	style='width: 13%;'>PARCELA</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' 	style='width: 13%;'>VALOR</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            ' Rows come in data_baixa order, earliest payment first.
            While DbDataReader.Read()
                sql.AppendLine(vbTab & vbTab & "<tr>")
                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='left'>")
                ' Every row repeats the supplier code used in the WHERE clause.
                sql.AppendLine(DbDataReader.Item("codigo_fornecedor").ToString)
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='left'>")
                sql.AppendLine(DbDataReader.Item("nome_fornecedor").ToString)
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                ' DATA BAIXA shows the payment date. The due date is not part of this layout.
                sql.AppendLine(formatarData(DbDataReader.Item("data_baixa").ToString))
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                sql.AppendLine(DbDataReader.Item("docto").ToString)
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")


                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                sql.AppendLine(DbDataReader.Item("parcela").ToString)
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                ' VALOR shows the function's total column in the regional currency format.
                sql.AppendLine(FormatCurrency(DbDataReader.Item("total")))
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")
                sql.AppendLine(vbTab & vbTab & "</tr>")
                ' The footer sum matches the VALOR cells because both use the same total column.
                total += CDbl(DbDataReader.Item("total"))
                algumRegistro = True
            End While

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")


            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6' class='total'>")
            ' With no payment for this supplier in the range, the footer prints TOTAL with a zero
            ' amount, and algumRegistro stays False.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "TOTAL: " & FormatCurrency(total))
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & "</table>")

            sql.AppendLine(vbTab & "</body>")
            sql.AppendLine("</html>")



            ' On the normal path the reader is closed here, after every row has been consumed.
            DbDataReader.Close()

            mostrarRelatorio(sql.ToString, algumRegistro, "retrato")
        Catch ex As Exception
            ' A non-numeric codigoFornecedor fails in CLng before any query runs, so only the
            ' error is shown.
            mostrarErro(ex)
            If DbDataReader IsNot Nothing Then
                DbDataReader.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Builds a landscape page of unpaid receivables due in the period. Each client gets a block
    ''' with a header line, column titles, one line per installment with its computed interest, and
    ''' a footer with the client's interest and totals. Three grand totals close the page.
    ''' </summary>
    Public Sub relatorioContasReceber(ByVal dataInicial As String, ByVal dataFinal As String)
        Dim DbDataReader As DbDataReader = Nothing
        ' mudou marks that the row being processed opens a new client block, with a header and
        ' reset subtotals.
        Dim mudou As Boolean
        Dim algumRegistro As Boolean = False
        ' proximaParcela holds the result of the Read done at the end of each pass. False means
        ' the current row was the last one.
        Dim proximaParcela As Boolean
        ' ncodigo holds the current row's client code as text, saved before the reader moves on.
        Dim ncodigo As String
        ' juros holds the interest for the current row only. Both branches of the ncobrar_juros
        ' test assign it, so no value carries over from an earlier row.
        Dim juros As Double
        ' dataReferencia is passed to calcularJurosCliente as text, taken from ToString of the
        ' chosen date column.
        Dim dataReferencia As String
        ' jurosCliente and totalClienteSemJuros are the client subtotals. They are reset each time
        ' mudou opens a block.
        Dim jurosCliente As Double
        ' jurosGeral has no initializer and starts at 0, the default for a Double local. It is
        ' never reset, so it covers every row in the report.
        Dim jurosGeral As Double
        Dim totalClienteSemJuros As Double
        Dim totalGeralSemJuros As Double = 0

        Try

            ' mudou starts True so that the first row opens a client block.
            mudou = True
            ' ncodigo starts empty. It is overwritten on the first pass before any comparison uses
            ' it.
            ncodigo = ""

            ' Only unpaid receivables (npago = 0) due in the period are listed, and only for
            ' clients with nsair_relatorio = 1. Sorting by trade name, due date and installment
            ' keeps each client's rows together, which the block logic depends on. The break
            ' itself compares ncodigo, so two clients with the same trade name can have
            ' interleaved rows and get repeated blocks.
            DbDataReader = selecionarSQL("select cr.ddata_ultimo_pagamento,c.npercentual_juros,c.ncobrar_juros,c.nsair_relatorio,c.ncodigo,c.cfantasia,c.cendereco,cd.cnome,c.cfone,c.ccelular,c.cfone_trabalho,c.cnumero as numerocliente, " & _
            "cr.dvencimento,cr.nvalor,cr.nvalor_pago,cr.nvalor_atual,cparcela,cr.cnumero " & _
            "from cidade cd,cliente c,conta_receber cr where cd.ncodigo = c.ncidade and c.ncodigo = cr.ncliente and cr.npago = 0 " & _
            "and cr.dvencimento between '" & CvDataFB(dataInicial) & "' and '" & CvDataFB(dataFinal) & "' and c.nsair_relatorio = 1 " & _
            "order by c.cfantasia, cr.dvencimento, cr.cparcela")

            ' The page is built only after the query has returned, so a query error shows no
            ' partial page.
            Dim sql As New StringBuilder
            sql.AppendLine("<html>")
            sql.AppendLine(vbTab & "<head>")
            sql.AppendLine(vbTab & vbTab & "<title>Relatório de contas a receber</title>")
            sql.AppendLine(vbTab & vbTab & "<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            sql.AppendLine(getEstilo())
            sql.AppendLine(vbTab & "</head>")

            sql.AppendLine("<body>")
            ' The fixed 270mm width is meant for the landscape page; mostrarRelatorio is called
            ' with 'paisagem' at the end.
            sql.AppendLine(vbTab & vbTab & "<table align='center' style='width: 270mm'>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' This layout has eight columns: one empty leading cell and seven data cells. Every
            ' spanning cell uses colspan='8'.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='8' class='titulo'>")
            sql.AppendLine(nome_empresa)
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='8' class='primeiroSubTitulo'>Contas a receber</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='8' class='segundoSubTitulo'>Período de " & formatarData(dataInicial) & " a " & formatarData(dataFinal) & " </td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr style='height: 10mm;'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='8'></td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            ' Each pass of the loop starts on a valid row and reads the next one at its end.
            If DbDataReader.Read Then 'para ter certeza que existe pelo menos um tutulo
                Do
                    ' algumRegistro is set on every pass. With no rows the If around the loop is
                    ' skipped, and the flag stays False.
                    algumRegistro = True
                    ' ncodigo is taken from the current row before the reader advances. The break
                    ' test below compares the next row's client with it.
                    ncodigo = DbDataReader.Item("ncodigo").ToString

                    If mudou Then
                        ' Per-client totals are reset only when a new block opens, so they cover
                        ' exactly the rows of one client.
                        totalClienteSemJuros = 0
                        jurosCliente = 0

                        sql.AppendLine("<tr>")
                        sql.AppendLine(vbTab & "<td colspan='8'>")
                        ' Append, unlike AppendLine, adds no line break, so the client fields are
                        ' joined on one markup line, separated by backslashes.
                        sql.Append(DbDataReader.Item("ncodigo").ToString)
                        sql.Append(" \ ")
                        sql.Append(DbDataReader.Item("cfantasia").ToString)
                        sql.Append(" \ ")
                        ' The query aliases the client's c.cnumero as numerocliente, so it does
                        ' not clash with cr.cnumero, the installment number printed in the NÚMERO
                        ' column.
                        sql.Append(DbDataReader.Item("cendereco").ToString & " " & DbDataReader.Item("numerocliente").ToString)
                        sql.Append(" \ Fone: ")
                        sql.Append(DbDataReader.Item("cfone").ToString)
                        sql.Append(" \ Celular: ")
                        sql.Append(DbDataReader.Item("ccelular").ToString)
                        sql.Append(" \ Trabaho: ")
                        sql.Append(DbDataReader.Item("cfone_trabalho").ToString)
                        ' Only after the last field does AppendLine end the line and close the
                        ' cell.
                        sql.AppendLine(vbTab & "</td>")
                        sql.AppendLine("</tr>")

                        sql.AppendLine("<tr>")
                        sql.AppendLine(vbTab & "<td colspan='8'>")
                        sql.AppendLine(vbTab & vbTab & "<hr>")
                        sql.AppendLine(vbTab & "</td>")
                        sql.AppendLine("</tr>")

                        sql.AppendLine("<tr>")
                        ' The header row starts with an empty cell, so the seven titles sit over
                        ' the seven data cells of each line and the row has eight cells in total.
                        sql.AppendLine(vbTab & "<td align='center'>")
                        sql.AppendLine(vbTab)
                        sql.AppendLine(vbTab & "</td>")

                        sql.AppendLine(vbTab & "<td align='center'>VENCIMENTO</td>")
                        sql.AppendLine(vbTab & "<td align='center'>PARCELA</td>")
                        sql.AppendLine(vbTab & "<td align='center'>NÚMERO</td>")
                        sql.AppendLine(vbTab & "<td align='center'>ATUAL</td>")
                        sql.AppendLine(vbTab & "<td align='center'>PAGO</td>")
                        sql.AppendLine(vbTab & "<td align='center'>JUROS</td>")
                        sql.AppendLine(vbTab & "<td align='center'>TOTAL</td>")


                        sql.AppendLine("</tr>")
                        ' mudou is cleared once the header is written, so the following rows of
                        ' the same client go straight to their lines.
                        mudou = False
                    End If

                    ' Interest is computed only for clients with ncobrar_juros = 1. For every
                    ' other client the JUROS column shows 0 and TOTAL equals ATUAL.
                    If CInt(DbDataReader.Item("ncobrar_juros")) = 1 Then 'só vai calcular se o cliente for cobrar juros
                        ' The IsDBNull test keeps CDate from being applied to a null payment date.
                        ' An installment never paid falls through to the due date.
                        If Not IsDBNull(DbDataReader.Item("ddata_ultimo_pagamento")) Then 'Se ja tiver um pagamento tem q verificar qual a data que ele ocorreu
                            ' The reference date is the later of the last payment date and the due
                            ' date. Example: paid ten days after the due date gives the payment
                            ' date; paid before the due date gives the due date. When no payment
                            ' exists, the due date is used directly.
                            If CDate(DbDataReader.Item("ddata_ultimo_pagamento")) > CDate(DbDataReader.Item("dvencimento")) Then
                                ' The chosen date is passed as its ToString text, not as a Date.
                                dataReferencia = DbDataReader.Item("ddata_ultimo_pagamento").ToString
                            Else
                                dataReferencia = DbDataReader.Item("dvencimento").ToString
                            End If
                        Else
                            dataReferencia = DbDataReader.Item("dvencimento").ToString
                        End If

                        ' calcularJurosCliente receives the current value, the due date, the
                        ' reference date, the client's percentage and today's date from
                        ' dataAtual(). A null npercentual_juros makes CDbl throw, and the whole
                        ' report falls into the catch block.
                        juros = calcularJurosCliente(DbDataReader.Item("nvalor_atual").ToString, DbDataReader.Item("dvencimento").ToString, dataReferencia, CDbl(DbDataReader.Item("npercentual_juros")), dataAtual())
                    Else
                        ' Clients without interest get 0, so TOTAL equals ATUAL and the JUROS
                        ' subtotals do not change.
                        juros = 0
                    End If

                    sql.AppendLine("<tr>")
                    ' Each installment line starts with the same empty cell as the header row, to
                    ' keep the eight columns aligned.
                    sql.AppendLine(vbTab & "<td align='center'>")
                    sql.AppendLine(vbTab)
                    sql.AppendLine(vbTab & "</td>")


                    sql.AppendLine(vbTab & "<td align='center'>")
                    ' VENCIMENTO shows the due date through formatarData. The date used for
                    ' interest is not printed.
                    sql.AppendLine(formatarData(DbDataReader.Item("dvencimento").ToString))
                    sql.AppendLine(vbTab & "</td>")

                    sql.AppendLine(vbTab & "<td align='center'>")
                    sql.AppendLine(DbDataReader.Item("cparcela").ToString)
                    sql.AppendLine(vbTab & "</td>")

                    sql.AppendLine(vbTab & "<td align='center'>")
                    ' cnumero here is the installment's cr.cnumero. The client's number goes out
                    ' under the numerocliente alias.
                    sql.AppendLine(DbDataReader.Item("cnumero").ToString)
                    sql.AppendLine(vbTab & "</td>")

                    sql.AppendLine(vbTab & "<td align='center'>")
                    ' ATUAL shows nvalor_atual. That same column feeds the interest call, the
                    ' TOTAL cell and every principal subtotal.
                    sql.AppendLine(FormatCurrency(DbDataReader.Item("nvalor_atual")))
                    sql.AppendLine(vbTab & "</td>")

                    sql.AppendLine(vbTab & "<td align='center'>")
                    ' PAGO is printed for information only. No total on the page uses it.
                    sql.AppendLine(FormatCurrency(DbDataReader.Item("nvalor_pago")))
                    sql.AppendLine(vbTab & "</td>")

                    sql.AppendLine(vbTab & "<td align='center'>")
                    ' JUROS shows the value calculated above for this row, or 0 when the client is
                    ' not charged interest.
                    sql.AppendLine(FormatCurrency(juros))
                    sql.AppendLine(vbTab & "</td>")

                    sql.AppendLine(vbTab & "<td align='center'>")
                    ' TOTAL is the current value plus interest; the PAGO column is shown but not
                    ' subtracted. Example: ATUAL 200.00 with JUROS 15.00 prints 215.00.
                    sql.AppendLine(FormatCurrency(CDbl(DbDataReader.Item("nvalor_atual")) + juros))
                    sql.AppendLine(vbTab & "</td>")

                    sql.AppendLine("</tr>")
                    ' The client subtotals grow by the current value and the interest of each row.
                    ' Example: rows of 200.00 with 15.00 interest and 100.00 with none leave
                    ' 300.00 and 15.00.
                    totalClienteSemJuros += CDbl(DbDataReader.Item("nvalor_atual"))
                    jurosCliente += juros

                    ' The grand totals keep principal and interest apart, so the footer can print
                    ' both of them and their sum.
                    totalGeralSemJuros += CDbl(DbDataReader.Item("nvalor_atual"))
                    ' jurosGeral keeps the interest of every client.
                    jurosGeral += juros

                    ' Read before deciding whether the client block ends. From here on, Item
                    ' returns the next row, so everything about the current row must already be
                    ' written and added to the totals.
                    proximaParcela = DbDataReader.Read()
                    ' Or evaluates both operands, so the right side repeats proximaParcela with
                    ' AndAlso. Without that guard, Item would be read after Read returned False,
                    ' and the reader throws in that state. The block closes on the last row or
                    ' when the next row belongs to another client.
                    If Not proximaParcela Or (proximaParcela AndAlso (DbDataReader.Item("ncodigo").ToString <> ncodigo)) Then
                        ' The footer is written only on a client change or after the last row, so
                        ' every client block gets exactly one footer.
                        sql.AppendLine("<tr>")
                        sql.AppendLine(vbTab & "<td colspan='8'>")
                        sql.AppendLine(vbTab & vbTab & "<hr>")
                        sql.AppendLine(vbTab & "</td>")
                        sql.AppendLine("</tr>")

                        sql.AppendLine("<tr>")
                        sql.AppendLine(vbTab & "<td align='center' <td colspan='8'>")
                        ' Example: a client with 300.00 of current value and 15.00 of interest
                        ' prints JUROS 15.00, TOTAL SEM JUROS 300.00 and TOTAL DO CLIENTE 315.00.
                        sql.AppendLine("JUROS: " & FormatCurrency(jurosCliente) & " - TOTAL SEM JUROS: " & FormatCurrency(totalClienteSemJuros) & " - TOTAL DO CLIENTE: " & FormatCurrency(totalClienteSemJuros + jurosCliente))
                        sql.AppendLine(vbTab & "</td>")
                        sql.AppendLine("<tr>")

                        ' A 5 mm spacer row separates this client's block from the next one.
                        sql.AppendLine("<tr style='height: 5mm;'>")
                        sql.AppendLine(vbTab & "<td colspan='8'></td>")
                        sql.AppendLine("</tr>")

                        ' mudou = True makes the next pass open the next client's block, with its
                        ' header line and reset subtotals.
                        mudou = True
                        ' Exit only after the footer, so the last client also gets its interest
                        ' and total line.
                        If Not proximaParcela Then
                            Exit Do
                        End If
                    End If
                Loop
            End If

            ' A 15 mm spacer row separates the last client block from the grand totals.
            sql.AppendLine("<tr style='height: 15mm;'>")
            sql.AppendLine(vbTab & "<td colspan='8'></td>")
            sql.AppendLine("</tr>")
            sql.AppendLine(vbTab & "<tr>")
            ' TOTAL GERAL is the principal plus the interest. Example: 1000.00 without interest
            ' and 45.00 of interest print 1045.00.
            sql.AppendLine(vbTab & vbTab & "<td colspan='8' align='right'>TOTAL GERAL: " & FormatCurrency(totalGeralSemJuros + jurosGeral) & "</td> ")
            sql.AppendLine(vbTab & "</tr>")

            sql.AppendLine(vbTab & "<tr>")
            ' TOTAL GERAL SEM JUROS is the sum of nvalor_atual over every listed installment.
            sql.AppendLine(vbTab & vbTab & "<td colspan='8' align='right'>TOTAL GERAL SEM JUROS: " & FormatCurrency(totalGeralSemJuros) & "</td> ")
            sql.AppendLine(vbTab & "</tr>")

            sql.AppendLine(vbTab & "<tr>")
            ' JUROS GERAL is the sum of the interest of every listed installment. It is 0 when no
            ' listed client has ncobrar_juros = 1.
            sql.AppendLine(vbTab & vbTab & "<td colspan='8' align='right'>JUROS GERAL: " & FormatCurrency(jurosGeral) & "</td> ")
            sql.AppendLine(vbTab & "</tr>")

            sql.AppendLine(vbTab & "</table>")
            sql.AppendLine("</body>")
            sql.AppendLine("</html>")

            ' The reader is closed after the grand totals are written and before the page goes to
            ' mostrarRelatorio.
            DbDataReader.Close()

            ' paisagem matches the 270 mm table width set at the start of the body.
            mostrarRelatorio(sql.ToString, algumRegistro, "paisagem")
        Catch ex As Exception
            ' Failures reach this point from the query, from CDate or CDbl on unexpected values,
            ' or from calcularJurosCliente. The error is shown and no page is displayed.
            mostrarErro(ex)
            If DbDataReader IsNot Nothing Then
                DbDataReader.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' This has the same layout and interest rules as relatorioContasReceber, limited to the client
    ''' codes in listaClientes. This query does not filter on nsair_relatorio, so a selected client
    ''' is listed whatever that flag holds.
    ''' </summary>
    Public Sub relatorioContasReceberSelecaoClientes(ByVal listaClientes As IList, ByVal dataInicial As String, ByVal dataFinal As String)
        ' The locals match relatorioContasReceber, except that algumRegistro is declared inside
        ' the Try, after the client list has been turned into SQL.
        Dim DbDataReader As DbDataReader = Nothing
        Dim mudou As Boolean
        Dim proximaParcela As Boolean
        Dim ncodigo As String
        Dim juros As Double
        Dim dataReferencia As String
        Dim jurosCliente As Double
        Dim jurosGeral As Double
        Dim totalClienteSemJuros As Double
        Dim totalGeralSemJuros As Double = 0

        Try
            ' cond starts the IN list, and the loop below appends one code and a comma for each
            ' item.
            Dim cond As String = "c.ncodigo in ("

            ' sql is only declared here. The StringBuilder is created after the query has
            ' returned.
            Dim sql As StringBuilder
            ' ni is not declared in this method; it is set to 0 here, and the While walks indexes
            ' 0 through Count - 1.
            ni = 0
            ' With an empty list the condition is false at once, and cond is left as the text
            ' without any code.
            While ni <= listaClientes.Count - 1
                ' Each item becomes a Long, so a non-numeric entry throws before any query runs.
                ' Example: items 3 and 17 build c.ncodigo in (3,17).
                cond += CLng(listaClientes.Item(ni).ToString) & ","
                ' ni is advanced by hand because this is a While loop, not a For.
                ni += 1
            End While

            ' The last character is dropped on the assumption that it is the trailing comma.
            ' Callers must pass at least one client: with an empty list the '(' is removed
            ' instead, and the query fails into the catch block.
            cond = cond.Substring(0, cond.Length - 1)
            ' After the trailing comma is removed, the closing parenthesis ends the IN list.
            ' Example: a list with 3, 17 and 42 gives c.ncodigo in (3,17,42).
            cond += ")"

            ' algumRegistro turns True on the first row. It is declared here, inside the Try, so a
            ' failure in building the list never reaches it.
            Dim algumRegistro As Boolean = False

            ' mudou starts True so that the first row opens a client block.
            mudou = True
            ncodigo = ""

            ' The sort order by trade name, due date and installment is what keeps each client's
            ' rows together for the block break below.
            DbDataReader = selecionarSQL("select cr.ddata_ultimo_pagamento,c.npercentual_juros,c.ncobrar_juros,c.nsair_relatorio,c.ncodigo,c.cfantasia,c.cendereco,c.cnumero as numerocliente,cd.cnome,c.cfone,c.ccelular,c.cfone_trabalho," & _
            "cr.dvencimento,cr.nvalor,cr.nvalor_pago,cr.nvalor_atual,cparcela,cr.cnumero " & _
            "from cidade cd,cliente c,conta_receber cr where cd.ncodigo = c.ncidade and c.ncodigo = cr.ncliente and cr.npago = 0 " & _
            "and cr.dvencimento between '" & CvDataFB(dataInicial) & "' and '" & CvDataFB(dataFinal) & "' and " & cond & " order by c.cfantasia, cr.dvencimento, cr.cparcela")

            ' The StringBuilder is created only after the query has returned, so a failed query
            ' never starts a page.
            sql = New StringBuilder
            sql.AppendLine("<html>")
            sql.AppendLine(vbTab & "<head>")
            sql.AppendLine(vbTab & vbTab & "<title>Relatório de contas a receber por seleção de clientes</title>")
            sql.AppendLine(vbTab & vbTab & "<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            sql.AppendLine(getEstilo())
            sql.AppendLine(vbTab & "</head>")

            sql.AppendLine("<body>")
            ' The fixed 270 mm width matches the landscape layout requested at the end.
            sql.AppendLine(vbTab & vbTab & "<table align='center' style='width: 270mm'>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='8' class='titulo'>")
            sql.AppendLine(nome_empresa)
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' Only the page title and this subtitle differ from relatorioContasReceber; the blocks
            ' below are built the same way.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='8' class='primeiroSubTitulo'>Contas a receber por seleção de clientes</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='8' class='segundoSubTitulo'>Período de " & formatarData(dataInicial) & " a " & formatarData(dataFinal) & " </td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr style='height: 10mm;'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='8'></td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            ' Each pass starts on a valid row and reads the next one at its end, as in
            ' relatorioContasReceber.
            If DbDataReader.Read Then 'para ter certeza que existe pelo menos um tutulo
                Do
                    algumRegistro = True
                    ' The current client code is saved before the reader moves on, so the break
                    ' test can compare the next row against it.
                    ncodigo = DbDataReader.Item("ncodigo").ToString

                    ' A new block resets both client subtotals, so each footer covers one client's
                    ' rows only.
                    If mudou Then
                        totalClienteSemJuros = 0
                        jurosCliente = 0

                        sql.AppendLine("<tr>")
                        sql.AppendLine(vbTab & "<td colspan='8'>")
                        ' The client header joins code, trade name, address, number and phones on
                        ' one markup line, using Append.
                        sql.Append(DbDataReader.Item("ncodigo").ToString)
                        sql.Append(" \ ")
                        sql.Append(DbDataReader.Item("cfantasia").ToString)
                        sql.Append(" \ ")
                        sql.Append(DbDataReader.Item("cendereco").ToString & " " & DbDataReader.Item("numerocliente").ToString)
                        sql.Append(" \ Fone: ")
                        sql.Append(DbDataReader.Item("cfone").ToString)
                        sql.Append(" \ Celular: ")
                        sql.Append(DbDataReader.Item("ccelular").ToString)
                        sql.Append(" \ Trabaho: ")
                        sql.Append(DbDataReader.Item("cfone_trabalho").ToString)
                        sql.AppendLine(vbTab & "</td>")
                        sql.AppendLine("</tr>")

                        sql.AppendLine("<tr>")
                        sql.AppendLine(vbTab & "<td colspan='8'>")
                        sql.AppendLine(vbTab & vbTab & "<hr>")
                        sql.AppendLine(vbTab & "</td>")
                        sql.AppendLine("</tr>")

                        sql.AppendLine("<tr>")
                        ' The empty leading cell keeps the seven titles above the seven data cells
                        ' of each line.
                        sql.AppendLine(vbTab & "<td align='center'>")
                        sql.AppendLine(vbTab)
                        sql.AppendLine(vbTab & "</td>")

                        sql.AppendLine(vbTab & "<td align='center'>VENCIMENTO</td>")
                        sql.AppendLine(vbTab & "<td align='center'>PARCELA</td>")
                        sql.AppendLine(vbTab & "<td align='center'>NÚMERO</td>")
                        sql.AppendLine(vbTab & "<td align='center'>ATUAL</td>")
                        sql.AppendLine(vbTab & "<td align='center'>PAGO</td>")
                        sql.AppendLine(vbTab & "<td align='center'>JUROS</td>")
                        sql.AppendLine(vbTab & "<td align='center'>TOTAL</td>")


                        sql.AppendLine("</tr>")
                        ' Clearing mudou makes the next rows of the same client skip the header.
                        mudou = False
                    End If

                    ' Interest applies only when ncobrar_juros = 1. The reference date is the
                    ' later of the last payment and the due date.
                    If CInt(DbDataReader.Item("ncobrar_juros")) = 1 Then 'só vai calcular se o cliente for cobrar juros
                        ' When a last payment date exists, the later of it and the due date
                        ' becomes the reference; otherwise the due date is used.
                        If Not IsDBNull(DbDataReader.Item("ddata_ultimo_pagamento")) Then 'Se ja tiver um pagamento tem q verificar qual a data que ele ocorreu
                            If CDate(DbDataReader.Item("ddata_ultimo_pagamento")) > CDate(DbDataReader.Item("dvencimento")) Then
                                dataReferencia = DbDataReader.Item("ddata_ultimo_pagamento").ToString
                            Else
                                dataReferencia = DbDataReader.Item("dvencimento").ToString
                            End If
                        Else
                            dataReferencia = DbDataReader.Item("dvencimento").ToString
                        End If

                        ' A client with ncobrar_juros = 1 and a null npercentual_juros makes CDbl
                        ' throw, and the whole report ends in the catch block.
                        juros = calcularJurosCliente(DbDataReader.Item("nvalor_atual").ToString, DbDataReader.Item("dvencimento").ToString, dataReferencia, CDbl(DbDataReader.Item("npercentual_juros")), dataAtual())
                    Else
                        juros = 0
                    End If

                    sql.AppendLine("<tr>")
                    ' Every installment line starts with an empty cell, matching the header.
                    sql.AppendLine(vbTab & "<td align='center'>")
                    sql.AppendLine(vbTab)
                    sql.AppendLine(vbTab & "</td>")


                    sql.AppendLine(vbTab & "<td align='center'>")
                    ' The due date is shown through formatarData. The reference date chosen above
                    ' is not printed.
                    sql.AppendLine(formatarData(DbDataReader.Item("dvencimento").ToString))
                    sql.AppendLine(vbTab & "</td>")

                    sql.AppendLine(vbTab & "<td align='center'>")
                    sql.AppendLine(DbDataReader.Item("cparcela").ToString)
                    sql.AppendLine(vbTab & "</td>")

                    sql.AppendLine(vbTab & "<td align='center'>")
                    sql.AppendLine(DbDataReader.Item("cnumero").ToString)
                    sql.AppendLine(vbTab & "</td>")

                    sql.AppendLine(vbTab & "<td align='center'>")
                    ' ATUAL is the value that both the interest call and the totals use.
                    sql.AppendLine(FormatCurrency(DbDataReader.Item("nvalor_atual")))
                    sql.AppendLine(vbTab & "</td>")

                    sql.AppendLine(vbTab & "<td align='center'>")
                    ' PAGO is shown but takes no part in any total.
                    sql.AppendLine(FormatCurrency(DbDataReader.Item("nvalor_pago")))
                    sql.AppendLine(vbTab & "</td>")

                    sql.AppendLine(vbTab & "<td align='center'>")
                    sql.AppendLine(FormatCurrency(juros))
                    sql.AppendLine(vbTab & "</td>")

                    sql.AppendLine(vbTab & "<td align='center'>")
                    ' Example: ATUAL 80.00 with JUROS 4.00 prints TOTAL 84.00.
                    sql.AppendLine(FormatCurrency(CDbl(DbDataReader.Item("nvalor_atual")) + juros))
                    sql.AppendLine(vbTab & "</td>")

                    sql.AppendLine("</tr>")
                    ' The client subtotals grow here, and the footer prints them before they are
                    ' reset at the next client.
                    totalClienteSemJuros += CDbl(DbDataReader.Item("nvalor_atual"))
                    jurosCliente += juros

                    totalGeralSemJuros += CDbl(DbDataReader.Item("nvalor_atual"))
                    ' The grand totals are never reset, so they cover every selected client.
                    jurosGeral += juros

                    ' Advance before the break test; after this line, Item returns the next
                    ' client's data.
                    proximaParcela = DbDataReader.Read()
                    ' The AndAlso guard keeps Item from being read once Read has returned False.
                    ' Or alone would evaluate both sides.
                    If Not proximaParcela Or (proximaParcela AndAlso (DbDataReader.Item("ncodigo").ToString <> ncodigo)) Then
                        ' A rule separates the client's last installment from the footer line.
                        sql.AppendLine("<tr>")
                        sql.AppendLine(vbTab & "<td colspan='8'>")
                        sql.AppendLine(vbTab & vbTab & "<hr>")
                        sql.AppendLine(vbTab & "</td>")
                        sql.AppendLine("</tr>")

                        sql.AppendLine("<tr>")
                        sql.AppendLine(vbTab & "<td align='center' <td colspan='8'>")
                        ' Example: a client with installments of 150.00 and 50.00 and 10.00 of
                        ' interest in total prints TOTAL DO CLIENTE 210.00.
                        sql.AppendLine("JUROS: " & FormatCurrency(jurosCliente) & " - TOTAL SEM JUROS: " & FormatCurrency(totalClienteSemJuros) & " - TOTAL DO CLIENTE: " & FormatCurrency(totalClienteSemJuros + jurosCliente))
                        sql.AppendLine(vbTab & "</td>")
                        sql.AppendLine("<tr>")

                        sql.AppendLine("<tr style='height: 5mm;'>")
                        sql.AppendLine(vbTab & "<td colspan='8'></td>")
                        sql.AppendLine("</tr>")

                        ' Setting mudou here makes the next pass write a header for the next
                        ' client, whose code differs from ncodigo.
                        mudou = True
                        If Not proximaParcela Then
                            Exit Do
                        End If
                    End If
                Loop
            End If

            ' A 15 mm spacer row separates the client blocks from the grand totals.
            sql.AppendLine("<tr style='height: 15mm;'>")
            sql.AppendLine(vbTab & "<td colspan='8'></td>")
            sql.AppendLine("</tr>")
            sql.AppendLine(vbTab & "<tr>")
            ' TOTAL GERAL adds the two grand sums. Example: 500.00 of principal and 20.00 of
            ' interest print 520.00.
            sql.AppendLine(vbTab & vbTab & "<td colspan='8' align='right'>TOTAL GERAL: " & FormatCurrency(totalGeralSemJuros + jurosGeral) & "</td> ")
            sql.AppendLine(vbTab & "</tr>")

            sql.AppendLine(vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & "<td colspan='8' align='right'>TOTAL GERAL SEM JUROS: " & FormatCurrency(totalGeralSemJuros) & "</td> ")
            sql.AppendLine(vbTab & "</tr>")

            sql.AppendLine(vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & "<td colspan='8' align='right'>JUROS GERAL: " & FormatCurrency(jurosGeral) & "</td> ")
            sql.AppendLine(vbTab & "</tr>")

            sql.AppendLine(vbTab & "</table>")
            sql.AppendLine("</body>")
            sql.AppendLine("</html>")

            ' The reader is closed after the grand totals and before the page is shown.
            DbDataReader.Close()

            mostrarRelatorio(sql.ToString, algumRegistro, "paisagem")
        Catch ex As Exception
            ' A non-numeric list item fails in CLng before any query runs, and only the error is
            ' shown.
            mostrarErro(ex)
            If DbDataReader IsNot Nothing Then
                DbDataReader.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Same blocks and interest rules as relatorioContasReceber, filtered by the client's
    ''' nsituacao. It also keeps the nsair_relatorio = 1 filter.
    ''' </summary>
    Public Sub relatorioContasReceberPorStatus(ByVal codigoStatus As String, ByVal nomeStatus As String, ByVal dataInicial As String, ByVal dataFinal As String)
        ' The same set of locals as in relatorioContasReceber is used for the blocks, the interest
        ' and the totals.
        Dim DbDataReader As DbDataReader = Nothing
        Dim mudou As Boolean
        Dim algumRegistro As Boolean = False
        Dim proximaParcela As Boolean
        Dim ncodigo As String
        Dim juros As Double
        Dim dataReferencia As String
        Dim jurosCliente As Double
        Dim jurosGeral As Double
        Dim totalClienteSemJuros As Double
        Dim totalGeralSemJuros As Double = 0

        Try

            ' mudou starts True, so the first row opens a client block.
            mudou = True
            ncodigo = ""

            ' codigoStatus goes through CLng, so non-numeric text throws before the query runs.
            ' nomeStatus is used only in the subtitle.
            DbDataReader = selecionarSQL("select cr.ddata_ultimo_pagamento,c.npercentual_juros,c.ncobrar_juros,c.nsair_relatorio,c.ncodigo,c.cfantasia,c.cendereco,c.cnumero as numerocliente,cd.cnome,c.cfone,c.ccelular,c.cfone_trabalho," & _
            "cr.dvencimento,cr.nvalor,cr.nvalor_pago,cr.nvalor_atual,cparcela,cr.cnumero " & _
            "from cidade cd,cliente c,conta_receber cr where cd.ncodigo = c.ncidade and c.ncodigo = cr.ncliente and cr.npago = 0 " & _
            "and cr.dvencimento between '" & CvDataFB(dataInicial) & "' and '" & CvDataFB(dataFinal) & "' and c.nsair_relatorio = 1 " & _
            "and c.nsituacao = " & CLng(codigoStatus) & " order by c.cfantasia, cr.dvencimento, cr.cparcela")

            ' Page building starts after the status-filtered query returns.
            Dim sql As New StringBuilder
            sql.AppendLine("<html>")
            sql.AppendLine(vbTab & "<head>")
            sql.AppendLine(vbTab & vbTab & "<title>Relatório de contas a receber por status</title>")
            sql.AppendLine(vbTab & vbTab & "<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            sql.AppendLine(getEstilo())
            sql.AppendLine(vbTab & "</head>")

            sql.AppendLine("<body>")
            sql.AppendLine(vbTab & vbTab & "<table align='center' style='width: 270mm'>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='8' class='titulo'>")
            ' The company name heads the page, as in every report in this module.
            sql.AppendLine(nome_empresa)
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' This subtitle and the one below, which adds nomeStatus, are the only visible
            ' differences from relatorioContasReceber.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='8' class='primeiroSubTitulo'>Contas a receber por status</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' nomeStatus is printed as passed. The filter uses only codigoStatus.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='8' class='segundoSubTitulo'>Status: " & nomeStatus & " - Período de " & formatarData(dataInicial) & " a " & formatarData(dataFinal) & " </td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr style='height: 10mm;'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='8'></td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            If DbDataReader.Read Then 'para ter certeza que existe pelo menos um tutulo
                Do
                    ' The flag is set on every pass, but it matters only on the first, since an
                    ' empty result skips the loop altogether.
                    algumRegistro = True
                    ' The client code is taken from the current row before the reader advances, so
                    ' the end-of-pass test can compare it.
                    ncodigo = DbDataReader.Item("ncodigo").ToString

                    ' A new block resets the client subtotals and writes the client header, rule
                    ' and column titles.
                    If mudou Then
                        totalClienteSemJuros = 0
                        jurosCliente = 0

                        sql.AppendLine("<tr>")
                        sql.AppendLine(vbTab & "<td colspan='8'>")
                        ' The header fields are joined on one line with Append, separated by
                        ' backslashes.
                        sql.Append(DbDataReader.Item("ncodigo").ToString)
                        sql.Append(" \ ")
                        sql.Append(DbDataReader.Item("cfantasia").ToString)
                        sql.Append(" \ ")
                        sql.Append(DbDataReader.Item("cendereco").ToString & " " & DbDataReader.Item("numerocliente").ToString)
                        sql.Append(" \ Fone: ")
                        sql.Append(DbDataReader.Item("cfone").ToString)
                        sql.Append(" \ Celular: ")
                        sql.Append(DbDataReader.Item("ccelular").ToString)
                        sql.Append(" \ Trabaho: ")
                        sql.Append(DbDataReader.Item("cfone_trabalho").ToString)
                        sql.AppendLine(vbTab & "</td>")
                        sql.AppendLine("</tr>")

                        sql.AppendLine("<tr>")
                        sql.AppendLine(vbTab & "<td colspan='8'>")
                        sql.AppendLine(vbTab & vbTab & "<hr>")
                        sql.AppendLine(vbTab & "</td>")
                        sql.AppendLine("</tr>")

                        sql.AppendLine("<tr>")
                        ' The empty first cell keeps the eight-cell layout of the header equal to
                        ' that of each installment line.
                        sql.AppendLine(vbTab & "<td align='center'>")
                        sql.AppendLine(vbTab)
                        sql.AppendLine(vbTab & "</td>")

                        sql.AppendLine(vbTab & "<td align='center'>VENCIMENTO</td>")
                        sql.AppendLine(vbTab & "<td align='center'>PARCELA</td>")
                        sql.AppendLine(vbTab & "<td align='center'>NÚMERO</td>")
                        sql.AppendLine(vbTab & "<td align='center'>ATUAL</td>")
                        sql.AppendLine(vbTab & "<td align='center'>PAGO</td>")
                        sql.AppendLine(vbTab & "<td align='center'>JUROS</td>")
                        sql.AppendLine(vbTab & "<td align='center'>TOTAL</td>")

                        sql.AppendLine("</tr>")
                        mudou = False
                    End If

                    ' Interest is calculated only when ncobrar_juros is 1. CInt on a null value
                    ' throws and ends the run in the catch block.
                    If CInt(DbDataReader.Item("ncobrar_juros")) = 1 Then 'só vai calcular se o cliente for cobrar juros
                        If Not IsDBNull(DbDataReader.Item("ddata_ultimo_pagamento")) Then 'Se ja tiver um pagamento tem q verificar qual a data que ele ocorreu
                            ' The later of the last payment date and the due date becomes the
                            ' reference date. Example: a payment after the due date moves the
                            ' reference forward to that payment.
                            If CDate(DbDataReader.Item("ddata_ultimo_pagamento")) > CDate(DbDataReader.Item("dvencimento")) Then
                                dataReferencia = DbDataReader.Item("ddata_ultimo_pagamento").ToString
                            Else
                                dataReferencia = DbDataReader.Item("dvencimento").ToString
                            End If
                        Else
                            dataReferencia = DbDataReader.Item("dvencimento").ToString
                        End If

                        ' The arguments go in this order: current value as text, due date as text,
                        ' reference date, percentage as Double, and the date returned by
                        ' dataAtual().
                        juros = calcularJurosCliente(DbDataReader.Item("nvalor_atual").ToString, DbDataReader.Item("dvencimento").ToString, dataReferencia, CDbl(DbDataReader.Item("npercentual_juros")), dataAtual())
                    Else
                        ' With no interest the JUROS cell prints 0 and TOTAL equals ATUAL.
                        juros = 0
                    End If

                    sql.AppendLine("<tr>")
                    sql.AppendLine(vbTab & "<td align='center'>")
                    sql.AppendLine(vbTab)
                    sql.AppendLine(vbTab & "</td>")

                    sql.AppendLine(vbTab & "<td align='center'>")
                    ' Only the due date is printed, even when a later payment date was used for
                    ' the interest.
                    sql.AppendLine(formatarData(DbDataReader.Item("dvencimento").ToString))
                    sql.AppendLine(vbTab & "</td>")

                    sql.AppendLine(vbTab & "<td align='center'>")
                    sql.AppendLine(DbDataReader.Item("cparcela").ToString)
                    sql.AppendLine(vbTab & "</td>")

                    sql.AppendLine(vbTab & "<td align='center'>")
                    sql.AppendLine(DbDataReader.Item("cnumero").ToString)
                    sql.AppendLine(vbTab & "</td>")

                    sql.AppendLine(vbTab & "<td align='center'>")
                    ' ATUAL is nvalor_atual, the base for interest and for every total.
                    sql.AppendLine(FormatCurrency(DbDataReader.Item("nvalor_atual")))
                    sql.AppendLine(vbTab & "</td>")

                    sql.AppendLine(vbTab & "<td align='center'>")
                    sql.AppendLine(FormatCurrency(DbDataReader.Item("nvalor_pago")))
                    sql.AppendLine(vbTab & "</td>")

                    sql.AppendLine(vbTab & "<td align='center'>")
                    sql.AppendLine(FormatCurrency(juros))
                    sql.AppendLine(vbTab & "</td>")

                    sql.AppendLine(vbTab & "<td align='center'>")
                    ' TOTAL adds the interest to the current value. The PAGO amount is not
                    ' subtracted.
                    sql.AppendLine(FormatCurrency(CDbl(DbDataReader.Item("nvalor_atual")) + juros))
                    sql.AppendLine(vbTab & "</td>")

                    sql.AppendLine("</tr>")
                    ' These subtotals belong to the open block. They are printed and then reset
                    ' when the client changes.
                    totalClienteSemJuros += CDbl(DbDataReader.Item("nvalor_atual"))
                    jurosCliente += juros

                    totalGeralSemJuros += CDbl(DbDataReader.Item("nvalor_atual"))
                    ' The grand sums keep principal and interest apart until the final lines.
                    jurosGeral += juros

                    ' Advance before the break test; the current row's values are no longer
                    ' available after this.
                    proximaParcela = DbDataReader.Read()
                    ' True on the last row or when the next row is another client. The AndAlso
                    ' keeps Item from being read past the end.
                    If Not proximaParcela Or (proximaParcela AndAlso (DbDataReader.Item("ncodigo").ToString <> ncodigo)) Then
                        ' The footer opens with a rule spanning all eight columns.
                        sql.AppendLine("<tr>")
                        sql.AppendLine(vbTab & "<td colspan='8'>")
                        sql.AppendLine(vbTab & vbTab & "<hr>")
                        sql.AppendLine(vbTab & "</td>")
                        sql.AppendLine("</tr>")

                        sql.AppendLine("<tr>")
                        sql.AppendLine(vbTab & "<td align='center' <td colspan='8'>")
                        ' The footer line prints the client's interest, the principal and their
                        ' sum. Example: 40.00 and 400.00 give TOTAL DO CLIENTE 440.00.
                        sql.AppendLine("JUROS: " & FormatCurrency(jurosCliente) & " - TOTAL SEM JUROS: " & FormatCurrency(totalClienteSemJuros) & " - TOTAL DO CLIENTE: " & FormatCurrency(totalClienteSemJuros + jurosCliente))
                        sql.AppendLine(vbTab & "</td>")
                        sql.AppendLine("<tr>")

                        sql.AppendLine("<tr style='height: 5mm;'>")
                        sql.AppendLine(vbTab & "<td colspan='8'></td>")
                        sql.AppendLine("</tr>")

                        ' Setting mudou makes the next pass open the next client's block.
                        mudou = True
                        If Not proximaParcela Then
                            Exit Do
                        End If
                    End If
                Loop
            End If

            ' A 15 mm spacer row comes before the three grand totals.
            sql.AppendLine("<tr style='height: 15mm;'>")
            sql.AppendLine(vbTab & "<td colspan='8'></td>")
            sql.AppendLine("</tr>")
            sql.AppendLine(vbTab & "<tr>")
            ' The grand total is principal plus interest over every client with this status.
            sql.AppendLine(vbTab & vbTab & "<td colspan='8' align='right'>TOTAL GERAL: " & FormatCurrency(totalGeralSemJuros + jurosGeral) & "</td> ")
            sql.AppendLine(vbTab & "</tr>")

            sql.AppendLine(vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & "<td colspan='8' align='right'>TOTAL GERAL SEM JUROS: " & FormatCurrency(totalGeralSemJuros) & "</td> ")
            sql.AppendLine(vbTab & "</tr>")

            sql.AppendLine(vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & "<td colspan='8' align='right'>JUROS GERAL: " & FormatCurrency(jurosGeral) & "</td> ")
            sql.AppendLine(vbTab & "</tr>")

            sql.AppendLine(vbTab & "</table>")
            sql.AppendLine("</body>")
            sql.AppendLine("</html>")

            ' The reader is closed on the normal path before the page is shown.
            DbDataReader.Close()

            mostrarRelatorio(sql.ToString, algumRegistro, "paisagem")
        Catch ex As Exception
            ' A non-numeric codigoStatus fails in CLng before the query runs, so only the error is
            ' shown.
            mostrarErro(ex)
            If DbDataReader IsNot Nothing Then
                DbDataReader.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Payments received in the period, one line per payment record, sorted by payment date and
    ''' then client trade name.
    ''' </summary>
    Public Sub relatorioContasRecebidas(ByVal dataInicial As String, ByVal dataFinal As String)
        ' This method keeps only the reader outside the Try; the flag and the total are declared
        ' inside it.
        Dim DbDataReader As DbDataReader = Nothing

        Try
            ' algumRegistro and total are locals of the Try block. The catch block does not need
            ' them, since it only closes the reader.
            Dim algumRegistro As Boolean = False
            Dim total As Double = 0
            ' Payments are selected by payment date; the cast to date includes the whole last day.
            ' Payments whose form of payment has the description in config.formaDePagamentoCredito
            ' are left out.
            DbDataReader = selecionarSQL("select cliente.ncodigo, cliente.cfantasia, forma_pagto.cdescricao, baixa_conta_receber.ncompensado, conta_receber.cparcela, baixa_conta_receber.ddata_baixa, baixa_conta_receber.nvalor_baixa " & _
            "from cliente, conta_receber, baixa_conta_receber, forma_pagto where cast(baixa_conta_receber.ddata_baixa as date) between '" & _
            CvDataFB(dataInicial) & "' and '" & CvDataFB(dataFinal) & "' and forma_pagto.cdescricao <> '" & config.formaDePagamentoCredito & "' " & _
            "and cliente.ncodigo = conta_receber.ncliente and conta_receber.ncodigo = baixa_conta_receber.nconta_receber and baixa_conta_receber.nforma_pagto = forma_pagto.ncodigo " & _
            "order by baixa_conta_receber.ddata_baixa, cliente.cfantasia")

            ' The page is built only after the payment query has returned.
            Dim sql As New StringBuilder
            sql.AppendLine("<html>")
            sql.AppendLine(vbTab & "<head>")
            sql.AppendLine(vbTab & vbTab & "<title>Relatório de contas recebidas</title>")
            sql.AppendLine(vbTab & vbTab & "<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            sql.AppendLine(getEstilo())
            sql.AppendLine(vbTab & "</head>")

            sql.AppendLine("<body>")
            sql.AppendLine(vbTab & vbTab & "<table align='center'>")
            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' This layout has seven columns, so every spanning cell uses colspan='7'.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='7' class='titulo'>")
            sql.AppendLine(nome_empresa)
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='7' class='primeiroSubTitulo'>Contas recebidas</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='7' class='segundoSubTitulo'>Período de " & formatarData(dataInicial) & " a " & formatarData(dataFinal) & " </td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr style='height: 10mm;'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='7'></td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' The widths are 36 + 24 + 10 × 4 = 100 percent. CLIENTE spans the code and name
            ' cells, so the header covers all seven columns.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaEsquerda' 	style='width: 36%;' colspan='2'>CLIENTE</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaEsquerda' 	style='width: 24%;'>FORMA</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' 	style='width: 10%;'>COMP</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' 	style='width: 10%;'>PARCELA</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' 	style='width: 10%;'>DATA</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' 	style='width: 10%;'>VALOR</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='7'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")


            ' Each payment record is one row. A receivable paid in several parts shows up once per
            ' part.
            While DbDataReader.Read()
                sql.AppendLine(vbTab & vbTab & "<tr>")
                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='left'>")
                ' The client code fills the first of the two cells under CLIENTE, and the trade
                ' name fills the second.
                sql.AppendLine(DbDataReader.Item("ncodigo").ToString)
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='left'>")
                sql.AppendLine(DbDataReader.Item("cfantasia").ToString)
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='left'>")
                ' FORMA shows the form of payment description, the same column the WHERE clause
                ' compares against config.formaDePagamentoCredito.
                sql.AppendLine(DbDataReader.Item("cdescricao").ToString)
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                ' Only ncompensado = 1 prints Sim; any other value prints Não.
                If CInt(DbDataReader.Item("ncompensado")) = 1 Then
                    ' CInt on a null ncompensado throws and ends the run in the catch block.
                    sql.AppendLine("Sim")
                Else
                    sql.AppendLine("Não")
                End If
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                ' cparcela comes from conta_receber, so every payment of the same installment
                ' shows the same parcela.
                sql.AppendLine(DbDataReader.Item("cparcela").ToString)
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                ' DATA is the payment date, the same column used for the period filter and the
                ' first sort key.
                sql.AppendLine(formatarData(DbDataReader.Item("ddata_baixa").ToString))
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                ' VALOR is the payment value nvalor_baixa in the regional currency format.
                sql.AppendLine(FormatCurrency(DbDataReader.Item("nvalor_baixa")))
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")
                sql.AppendLine(vbTab & vbTab & "</tr>")
                ' The total adds the raw payment values, not the formatted text in the cells.
                total += CDbl(DbDataReader.Item("nvalor_baixa"))
                algumRegistro = True
            End While

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='7'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='7' class='total'>")
            ' Example: payments of 50.00, 75.25 and 100.00 print TOTAL: 225.25.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "TOTAL: " & FormatCurrency(total))
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & "</table>")
            sql.AppendLine(vbTab & "</body>")
            sql.AppendLine("</html>")


            ' The reader is closed before the page is shown.
            DbDataReader.Close()
            mostrarRelatorio(sql.ToString, algumRegistro, "retrato")
        Catch ex As Exception
            ' The error is shown, and the reader is closed only if the query had returned one.
            mostrarErro(ex)
            If DbDataReader IsNot Nothing Then
                DbDataReader.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Payments of one form of payment in the period, with the document number the payment
    ''' recorded.
    ''' </summary>
    Public Sub relatorioContasRecebidasFormaPagto(ByVal dataInicial As String, ByVal dataFinal As String, ByVal codigoForma As String)
        ' These locals follow the same pattern as relatorioContasRecebidas.
        Dim DbDataReader As DbDataReader = Nothing

        Try
            ' The flag turns True on the first payment, and the page is still shown without rows
            ' when none match.
            Dim algumRegistro As Boolean = False
            Dim total As Double = 0
            ' Filtered by form of payment code (through CLng) instead of excluding the credit
            ' form. Payments in the credit form are listed when that code is chosen.
            DbDataReader = selecionarSQL("select cliente.ncodigo, cliente.cfantasia, forma_pagto.cdescricao, baixa_conta_receber.cnumero_docto, baixa_conta_receber.ddata_baixa, baixa_conta_receber.nvalor_baixa " & _
            "from cliente, conta_receber, baixa_conta_receber, forma_pagto where forma_pagto.ncodigo = " & CLng(codigoForma) & " and cast(baixa_conta_receber.ddata_baixa as date) between '" & _
            CvDataFB(dataInicial) & "' and '" & CvDataFB(dataFinal) & "' " & _
            "and cliente.ncodigo = conta_receber.ncliente and conta_receber.ncodigo = baixa_conta_receber.nconta_receber and baixa_conta_receber.nforma_pagto = forma_pagto.ncodigo " & _
            "order by baixa_conta_receber.ddata_baixa, cliente.cfantasia")

            ' The page is built once the filtered payments are available.
            Dim sql As New StringBuilder
            sql.AppendLine("<html>")
            sql.AppendLine(vbTab & "<head>")
            sql.AppendLine(vbTab & vbTab & "<title>Contas recebidas por forma de pagamento</title>")
            sql.AppendLine(vbTab & vbTab & "<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            sql.AppendLine(getEstilo())
            sql.AppendLine(vbTab & "</head>")

            sql.AppendLine("<body>")
            sql.AppendLine(vbTab & vbTab & "<table align='center'>")
            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' This layout has six columns, so every spanning cell uses colspan='6'.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6' class='titulo'>")
            sql.AppendLine(nome_empresa)
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6' class='primeiroSubTitulo'>Contas recebidas por forma de pagamento</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6' class='segundoSubTitulo'>Período de " & formatarData(dataInicial) & " a " & formatarData(dataFinal) & " </td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr style='height: 10mm;'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6'></td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' The widths are 32 + 30 + 16 + 11 + 11 = 100 percent, with CLIENTE spanning the code
            ' and name cells.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaEsquerda' 	style='width: 32%;' colspan='2'>CLIENTE</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaEsquerda' 	style='width: 30%;'>FORMA DE PAGAMENTO</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' 	style='width: 16%;'>DOCTO</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' 	style='width: 11%;'>DATA</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' 	style='width: 11%;'>VALOR</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")


            ' Rows come ordered by payment date and then client trade name, as in
            ' relatorioContasRecebidas.
            While DbDataReader.Read()
                sql.AppendLine(vbTab & vbTab & "<tr>")
                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='left'>")
                sql.AppendLine(DbDataReader.Item("ncodigo").ToString)
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='left'>")
                sql.AppendLine(DbDataReader.Item("cfantasia").ToString)
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='left'>")
                ' Every row shows the same description, since the query keeps a single form of
                ' payment.
                sql.AppendLine(DbDataReader.Item("cdescricao").ToString)
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                ' DOCTO is the document number stored with the payment, cnumero_docto. The other
                ' received-payment reports do not read this column.
                sql.AppendLine(DbDataReader.Item("cnumero_docto").ToString)
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                sql.AppendLine(formatarData(DbDataReader.Item("ddata_baixa").ToString))
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                ' Two decimals are forced in each cell, and the footer uses the same setting.
                sql.AppendLine(FormatCurrency(DbDataReader.Item("nvalor_baixa"), 2))
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")
                ' The sum uses the raw payment value, not the formatted text.
                total += CDbl(DbDataReader.Item("nvalor_baixa"))
                algumRegistro = True
            End While

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6' class='total'>")
            ' Example: payments of 30.00 and 45.50 print TOTAL: 75.50.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "TOTAL: " & FormatCurrency(total, 2))
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & "</table>")
            sql.AppendLine(vbTab & "</body>")
            sql.AppendLine("</html>")


            ' The reader is closed before the page is shown.
            DbDataReader.Close()
            mostrarRelatorio(sql.ToString, algumRegistro, "retrato")
        Catch ex As Exception
            ' A non-numeric codigoForma fails in CLng before the query runs, so only the error is
            ' shown.
            mostrarErro(ex)
            If DbDataReader IsNot Nothing Then
                DbDataReader.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Payments of receivables due in the period, leaving out the form of payment named in
    ''' config.formaDePagamentoCredito.
    ''' </summary>
    Public Sub relatorioContasRecebidasPorVencimento(ByVal dataInicial As String, ByVal dataFinal As String)
        ' These locals follow the same pattern as the other received-payment reports.
        Dim DbDataReader As DbDataReader = Nothing

        Try
            Dim algumRegistro As Boolean = False
            Dim total As Double = 0
            ' Selected by the receivable's due date, not the payment date. A receivable settled in
            ' several payments appears once per payment, and each payment adds to the total.
            DbDataReader = selecionarSQL("select cliente.ncodigo, cliente.cfantasia, forma_pagto.cdescricao, baixa_conta_receber.ctipo_baixa, conta_receber.cparcela, conta_receber.dvencimento, baixa_conta_receber.ddata_baixa, baixa_conta_receber.nvalor_baixa " & _
            "from cliente, conta_receber, baixa_conta_receber, forma_pagto where conta_receber.dvencimento between '" & _
            CvDataFB(dataInicial) & "' and '" & CvDataFB(dataFinal) & "' and forma_pagto.cdescricao <> '" & config.formaDePagamentoCredito & "' " & _
            "and cliente.ncodigo = conta_receber.ncliente and conta_receber.ncodigo = baixa_conta_receber.nconta_receber and baixa_conta_receber.nforma_pagto = forma_pagto.ncodigo " & _
            "order by conta_receber.dvencimento, cliente.cfantasia")

            ' Page building starts after the query returns.
            Dim sql As New StringBuilder
            sql.AppendLine("<html>")
            sql.AppendLine(vbTab & "<head>")
            sql.AppendLine(vbTab & vbTab & "<title>Relatório de contas recebidas por vencimento</title>")
            sql.AppendLine(vbTab & vbTab & "<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            sql.AppendLine(getEstilo())
            sql.AppendLine(vbTab & "</head>")

            sql.AppendLine("<body>")
            sql.AppendLine(vbTab & vbTab & "<table align='center'>")
            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' This layout has eight columns: CLIENTE spans two cells, followed by six single
            ' cells.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='8' class='titulo'>")
            sql.AppendLine(nome_empresa)
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='8' class='primeiroSubTitulo'>Contas recebidas por vencimento</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='8' class='segundoSubTitulo'>Período de " & formatarData(dataInicial) & " a " & formatarData(dataFinal) & " </td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr style='height: 10mm;'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='8'></td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' The widths are 32 + 19 + 5 + 11 × 4 = 100 percent.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaEsquerda' 	style='width: 32%;' colspan='2'>CLIENTE</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaEsquerda' 	style='width: 19%;'>FORMA</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' 	style='width: 5%;'>TIPO</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' 	style='width: 11%;'>PARCELA</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' 	style='width: 11%;'>VENCTO</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' 	style='width: 11%;'>PAGTO</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' 	style='width: 11%;'>VALOR</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='8'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")


            ' Rows come ordered by due date and then trade name, so every payment of one
            ' installment appears together.
            While DbDataReader.Read()
                sql.AppendLine(vbTab & vbTab & "<tr>")
                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='left'>")
                sql.AppendLine(DbDataReader.Item("ncodigo").ToString)
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='left'>")
                ' The trade name fills the second of the two cells under CLIENTE.
                sql.AppendLine(DbDataReader.Item("cfantasia").ToString)
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='left'>")
                ' FORMA shows the form of payment description. The query has already left out the
                ' credit form named in config.
                sql.AppendLine(DbDataReader.Item("cdescricao").ToString)
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                ' ctipo_baixa is printed as stored, in a narrow column.
                sql.AppendLine(DbDataReader.Item("ctipo_baixa").ToString)
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                ' PARCELA repeats on every payment of the same installment.
                sql.AppendLine(DbDataReader.Item("cparcela").ToString)
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                ' VENCTO and PAGTO show the due date and the payment date side by side. A payment
                ' made late shows a PAGTO after its VENCTO.
                sql.AppendLine(formatarData(DbDataReader.Item("dvencimento").ToString))
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                sql.AppendLine(formatarData(DbDataReader.Item("ddata_baixa").ToString))
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                ' VALOR is the amount of this payment record, not the full value of the
                ' installment.
                sql.AppendLine(FormatCurrency(DbDataReader.Item("nvalor_baixa")))
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")
                sql.AppendLine(vbTab & vbTab & "</tr>")
                ' The total adds every payment record. Example: an installment settled as 60.00
                ' and then 40.00 adds 100.00.
                total += CDbl(DbDataReader.Item("nvalor_baixa"))
                algumRegistro = True
            End While

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='8'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='8' class='total'>")
            ' The footer uses the regional currency default, like each VALOR cell.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "TOTAL: " & FormatCurrency(total))
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & "</table>")
            sql.AppendLine(vbTab & "</body>")
            sql.AppendLine("</html>")


            ' The reader is closed before the page is shown.
            DbDataReader.Close()
            mostrarRelatorio(sql.ToString, algumRegistro, "retrato")
        Catch ex As Exception
            ' The error is shown, and the reader is closed if it exists.
            mostrarErro(ex)
            If DbDataReader IsNot Nothing Then
                DbDataReader.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Cheques received from clients that were compensated in the period, sorted by compensation
    ''' date and then number.
    ''' </summary>
    Public Sub relatorioChequePreDatadosCompensados(ByVal dataInicial As String, ByVal dataFinal As String)
        ' The reader is declared outside the Try so that the catch block can close it.
        Dim DbDataReader As DbDataReader = Nothing

        Try
            ' The flag and the sum live inside the Try, because only the normal path uses them.
            Dim algumRegistro As Boolean = False
            Dim total As Double = 0
            ' Compensado values 1 and 2 both count as compensated. The cast to date includes the
            ' whole last day of the period.
            DbDataReader = selecionarSQL("select * from view_cheque_pre_cliente where cast(data_compensacao as date) between '" & CvDataFB(dataInicial) & "' and '" & CvDataFB(dataFinal) & "' and (compensado = 1 or compensado = 2) order by data_compensacao, numero_cheque")

            ' The page is built only after the cheque query has returned.
            Dim sql As New StringBuilder
            sql.AppendLine("<html>")
            sql.AppendLine(vbTab & "<head>")
            sql.AppendLine(vbTab & vbTab & "<title>Relatório de cheques pré datados - compensados</title>")
            sql.AppendLine(vbTab & vbTab & "<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            sql.AppendLine(getEstilo())
            sql.AppendLine(vbTab & "</head>")

            sql.AppendLine("<body>")
            sql.AppendLine(vbTab & vbTab & "<table align='center'>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' This layout has five columns, so every spanning cell uses colspan='5'.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='5' class='titulo'>")
            sql.AppendLine(nome_empresa)
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='5' class='primeiroSubTitulo'>Cheques pré datados - Compensados</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='5' class='segundoSubTitulo'>Período de " & formatarData(dataInicial) & " a " & formatarData(dataFinal) & " </td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr style='height: 10mm;'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='5'></td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' The widths are 37 + 16 + 16 + 16 + 15 = 100 percent.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaEsquerda' 	style='width: 37%;'>CLIENTE</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' 	style='width: 16%;'>COMPENSAÇÃO</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' 	style='width: 16%;'>VALOR</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' 	style='width: 16%;'>NÚMERO</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaEsquerda' 	style='width: 15%;'>DESTINO</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='5'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            While DbDataReader.Read()
                sql.AppendLine(vbTab & vbTab & "<tr>")
                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='left'>")
                ' nome_cliente comes from view_cheque_pre_cliente, not from the cliente table.
                sql.AppendLine(DbDataReader.Item("nome_cliente").ToString)
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                ' COMPENSAÇÃO shows the compensation date, the same column used for the filter and
                ' the first sort key.
                sql.AppendLine(formatarData(DbDataReader.Item("data_compensacao").ToString))
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                ' The cheque value is shown with two decimals.
                sql.AppendLine(FormatCurrency(DbDataReader.Item("valor_cheque"), 2))
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                ' numero_cheque is the second sort key, so cheques compensated on the same date
                ' appear in number order.
                sql.AppendLine(DbDataReader.Item("numero_cheque").ToString)
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='left'>")
                ' DESTINO is filled from the observacao column.
                sql.AppendLine(DbDataReader.Item("observacao").ToString)
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")
                sql.AppendLine(vbTab & vbTab & "</tr>")
                ' A null valor_cheque makes CDbl throw, and the run ends in the catch block.
                total += CDbl(DbDataReader.Item("valor_cheque"))
                algumRegistro = True
            End While

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='5'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")


            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='5' class='total'>")
            ' The label and the amount sit on separate markup lines, which HTML renders with a
            ' space between them.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "TOTAL: ")
            ' The total is formatted with two decimals, like the cells. Example: cheques of 200.00
            ' and 350.00 print 550.00.
            sql.AppendLine(FormatCurrency(total, 2))
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & "</table>")
            sql.AppendLine(vbTab & "</body>")
            sql.AppendLine("</html>")


            ' The reader is closed before the page is shown.
            DbDataReader.Close()
            mostrarRelatorio(sql.ToString, algumRegistro, "retrato")
        Catch ex As Exception
            ' The error is shown, and the reader is closed if it exists.
            mostrarErro(ex)
            If DbDataReader IsNot Nothing Then
                DbDataReader.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Cheques received from clients whose expected date falls in the period and that are not yet
    ''' compensated.
    ''' </summary>
    Public Sub relatorioChequePreDatadosNaoCompensados(ByVal dataInicial As String, ByVal dataFinal As String)
        ' The reader is declared outside the Try so that the catch block can close it.
        Dim DbDataReader As DbDataReader = Nothing

        Try
            ' algumRegistro stays False when no open cheque is expected in the range.
            Dim algumRegistro As Boolean = False
            Dim total As Double = 0
            ' Selected by data_prevista with compensado = 0, and sorted by cheque number only, not
            ' by date.
            DbDataReader = selecionarSQL("select * from view_cheque_pre_cliente where data_prevista between '" & CvDataFB(dataInicial) & "' and '" & CvDataFB(dataFinal) & "' and compensado = 0 order by numero_cheque")

            ' Page building starts after the query returns.
            Dim sql As New StringBuilder
            sql.AppendLine("<html>")
            sql.AppendLine(vbTab & "<head>")
            sql.AppendLine(vbTab & vbTab & "<title>Relatório de cheques pré datados - não compensados</title>")
            sql.AppendLine(vbTab & vbTab & "<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            sql.AppendLine(getEstilo())
            sql.AppendLine(vbTab & "</head>")

            sql.AppendLine("<body>")
            sql.AppendLine(vbTab & vbTab & "<table align='center'>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' This layout has five columns, so every spanning cell uses colspan='5'.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='5' class='titulo'>")
            sql.AppendLine(nome_empresa)
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='5' class='primeiroSubTitulo'>Cheques pré datados - não compensados</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='5' class='segundoSubTitulo'>Período de " & formatarData(dataInicial) & " a " & formatarData(dataFinal) & " </td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr style='height: 10mm;'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='5'></td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaEsquerda' 	style='width: 37%;'>CLIENTE</td>")
            ' The widths are 37 + 16 + 16 + 16 + 15 = 100 percent. The VENCIMENTO title sits over
            ' the data_prevista column.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' 	style='width: 16%;'>VENCIMENTO</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' 	style='width: 16%;'>VALOR</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' 	style='width: 16%;'>NÚMERO</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaEsquerda' 	style='width: 15%;'>BANCO</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='5'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            ' Rows come in cheque number order, so dates can appear out of sequence.
            While DbDataReader.Read()
                sql.AppendLine(vbTab & vbTab & "<tr>")
                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='left'>")
                sql.AppendLine(DbDataReader.Item("nome_cliente").ToString)
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                ' The expected date is both the filter column and the date printed here.
                sql.AppendLine(formatarData(DbDataReader.Item("data_prevista").ToString))
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                ' Each cheque value is shown with two decimals.
                sql.AppendLine(FormatCurrency(DbDataReader.Item("valor_cheque"), 2))
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                sql.AppendLine(DbDataReader.Item("numero_cheque").ToString)
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='left'>")
                ' BANCO is printed as the view stores it.
                sql.AppendLine(DbDataReader.Item("banco").ToString)
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")
                sql.AppendLine(vbTab & vbTab & "</tr>")
                ' The total adds the raw values. Example: cheques of 120.00 and 80.00 give 200.00.
                total += CDbl(DbDataReader.Item("valor_cheque"))
                algumRegistro = True
            End While

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='5'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")


            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='5' class='total'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "TOTAL: ")
            ' The footer uses the same two-decimal format as the cells.
            sql.AppendLine(FormatCurrency(total, 2))
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & "</table>")
            sql.AppendLine(vbTab & "</body>")
            sql.AppendLine("</html>")


            ' The reader is closed before the page is shown.
            DbDataReader.Close()
            mostrarRelatorio(sql.ToString, algumRegistro, "retrato")
        Catch ex As Exception
            ' The error is shown, and the reader is closed if it exists.
            mostrarErro(ex)
            If DbDataReader IsNot Nothing Then
                DbDataReader.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' One line per saldo row in the period, showing the opening and closing balance of each day.
    ''' </summary>
    Public Sub relatorioDemonstrativoDiarioCaixa(ByVal dataInicial As String, ByVal dataFinal As String)
        ' The reader is declared outside the Try so that the catch block can close it.
        Dim DbDataReader As DbDataReader = Nothing

        Try
            Dim algumRegistro As Boolean = False
            ' condUsuario is either empty or a complete AND clause, so the query text works in
            ' both cases.
            Dim condUsuario As String
            ' When the cash register is controlled per user, only the logged user's balances are
            ' listed; otherwise all rows in the period are.
            If config.controlarCaixaPorUsuario Then
                ' The clause starts with a space, and user.nCodigo is concatenated unquoted, so it
                ' joins the WHERE as a numeric comparison. Example: user code 7 adds " and
                ' nfuncionario = 7".
                condUsuario = " and nfuncionario = " & user.nCodigo
            Else
                condUsuario = ""
            End If

            ' Rows come in ddata order. Without the per-user clause, several rows of the same day,
            ' one per user, can follow each other.
            DbDataReader = selecionarSQL("select * from saldo where ddata between '" & CvDataFB(dataInicial) & "' and '" & CvDataFB(dataFinal) & "' " & condUsuario & " order by ddata")

            Dim sql As New StringBuilder
            sql.AppendLine("<html>")
            sql.AppendLine(vbTab & "<head>")
            sql.AppendLine(vbTab & vbTab & "<title>Demonstrativo diário do fechamento de caixa</title>")
            sql.AppendLine(vbTab & vbTab & "<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            sql.AppendLine(getEstilo())
            sql.AppendLine(vbTab & "</head>")

            sql.AppendLine("<body>")
            sql.AppendLine(vbTab & vbTab & "<table align='center'>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' This layout has three columns, so every spanning cell uses colspan='3'.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='3' class='titulo'>")
            sql.AppendLine(nome_empresa)
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='3' class='primeiroSubTitulo'>Demonstrativo diário do fechamento de caixa</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='3' class='segundoSubTitulo'>Período de " & formatarData(dataInicial) & " a " & formatarData(dataFinal) & " </td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr style='height: 10mm;'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='3'></td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' The widths are 52 + 24 + 24 = 100 percent, the widest column holding the long
            ' written date.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaEsquerda' 	style='width: 52%;'>DATA</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' 	style='width: 24%;'>SALDO INICIAL</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' 	style='width: 24%;'>SALDO FINAL</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='3'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")



            While DbDataReader.Read()
                sql.AppendLine(vbTab & vbTab & "<tr>")
                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='left'>")
                ' The pattern gives the weekday, day, month name and year in the current culture.
                ' ProperCase then capitalizes every word, the 'de' connectors included.
                sql.AppendLine(StrConv(formatarData(DbDataReader.Item("ddata").ToString, "dddd',' dd 'de' MMMM 'de' yyyy"), VbStrConv.ProperCase))
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")
                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                ' SALDO INICIAL shows ninicial in the regional currency format.
                sql.AppendLine(FormatCurrency(DbDataReader.Item("ninicial")))
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")
                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                ' SALDO FINAL shows nfinal from the same row. Nothing here compares it with the
                ' next day's opening balance.
                sql.AppendLine(FormatCurrency(DbDataReader.Item("nfinal")))
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")
                sql.AppendLine(vbTab & vbTab & "</tr>")
                ' The report has no total row. algumRegistro is the only summary value computed in
                ' the loop.
                algumRegistro = True
            End While

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='3'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & "</table>")
            sql.AppendLine(vbTab & "</body>")
            sql.AppendLine("</html>")


            ' The reader is closed before the page is shown.
            DbDataReader.Close()
            mostrarRelatorio(sql.ToString, algumRegistro, "retrato")
        Catch ex As Exception
            ' The error is shown, and the reader is closed if it exists.
            mostrarErro(ex)
            If DbDataReader IsNot Nothing Then
                DbDataReader.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' This report has no period filter: it covers all credit movements ever recorded.
    ''' </summary>
    Public Sub relatorioClientesCredores()
        ' The reader is declared outside the Try so that the catch block can close it.
        Dim DbDataReader As DbDataReader = Nothing
        ' total has no initializer and starts at 0, the default for a Double local.
        Dim total As Double

        Try
            ' algumRegistro turns True only when a client with a positive balance is printed. A
            ' result holding only zero or negative balances still counts as empty.
            Dim algumRegistro As Boolean = False
            ' The balance per client is the sum of type 'C' minus the sum of type 'D' in
            ' view_movimento_credito_cliente. Clients with no movements do not appear at all.
            DbDataReader = selecionarSQL("select cliente.ncodigo,cliente.cfantasia, sum(case when tipo = 'C' then valor else 0 end) - sum(case when tipo = 'D' then valor else 0 end) as saldo " & _
            "from view_movimento_credito_cliente,cliente where view_movimento_credito_cliente.cliente = cliente.ncodigo " & _
            "group by cliente.ncodigo, cliente.cfantasia order by cliente.cfantasia")

            ' Page building starts after the grouped query returns.
            Dim sql As New StringBuilder
            sql.AppendLine("<html>")
            sql.AppendLine(vbTab & "<head>")
            sql.AppendLine(vbTab & vbTab & "<title>Relatório de clientes credores</title>")
            sql.AppendLine(vbTab & vbTab & "<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            sql.AppendLine(getEstilo())
            sql.AppendLine(vbTab & "</head>")

            sql.AppendLine("<body>")
            sql.AppendLine(vbTab & vbTab & "<table align='center'>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' This layout has three columns, so every spanning cell uses colspan='3'.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='3' class='titulo'>")
            sql.AppendLine(nome_empresa)
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' This page has no period subtitle, only the title, because the query covers every
            ' movement.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='3' class='primeiroSubTitulo'>Relação de clientes credores</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr style='height: 10mm;'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='3'></td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            ' The widths are 11 + 73 + 16 = 100 percent for code, client and balance.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' 	style='width: 11%;'>CÓDIGO</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaEsquerda' 	style='width: 73%;'>CLIENTE</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' 	style='width: 16%;'>SALDO</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='3'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            While DbDataReader.Read()
                ' Only positive balances are printed and added to the total. A client whose
                ' credits and debits cancel out, or who owes more than the credit, is skipped.
                ' Example: 300.00 credited and 120.00 debited lists 180.00; 100.00 and 100.00 is
                ' left out.
                If CDbl(DbDataReader.Item("saldo")) > 0 Then
                    ' Each printed row holds the client code, the trade name and the balance
                    ' computed in the query.
                    sql.AppendLine(vbTab & vbTab & "<tr>")
                    sql.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                    sql.AppendLine(DbDataReader.Item("ncodigo").ToString)
                    sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                    sql.AppendLine(vbTab & vbTab & vbTab & "<td align='left'>")
                    sql.AppendLine(DbDataReader.Item("cfantasia").ToString)
                    sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                    sql.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                    ' The balance is shown with two decimals.
                    sql.AppendLine(FormatCurrency(DbDataReader.Item("saldo"), 2))
                    sql.AppendLine(vbTab & vbTab & vbTab & "</td>")
                    sql.AppendLine(vbTab & vbTab & "</tr>")
                    ' Only printed balances reach the total, so it is the sum of what clients are
                    ' owed in credit. Example: balances of 180.00 and 20.00 print TOTAL 200.00.
                    total += CDbl(DbDataReader.Item("saldo"))
                    algumRegistro = True
                End If
            End While

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='3'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='3' class='total'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "TOTAL: ")
            ' The footer uses two decimals, like the balance cells.
            sql.AppendLine(FormatCurrency(total, 2))
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & "</table>")
            sql.AppendLine(vbTab & "</body>")
            sql.AppendLine("</html>")

            ' The reader is closed before the page is shown.
            DbDataReader.Close()
            mostrarRelatorio(sql.ToString, algumRegistro, "retrato")
        Catch ex As Exception
            ' The error is shown, and the reader is closed if it exists.
            mostrarErro(ex)
            If DbDataReader IsNot Nothing Then
                DbDataReader.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Entries of one bank account in the period. numeroConta is used only in the subtitle; the
    ''' filter uses codigoConta.
    ''' </summary>
    Public Sub relatorioLancamentoConta(ByVal dataInicial As String, ByVal dataFinal As String, ByVal codigoConta As String, ByVal numeroConta As String)
        ' The reader is declared outside the Try so that the catch block can close it.
        Dim DbDataReader As DbDataReader = Nothing
        Try
            ' credito and debito are kept apart and printed as separate lines. No balance is
            ' computed from them.
            Dim credito As Double
            Dim debito As Double
            Dim algumRegistro As Boolean = False
            ' ctotal is an Integer count of entries, not a money value.
            Dim ctotal As Integer
            ' The explicit zeros repeat the default values of these locals.
            credito = 0
            debito = 0
            ctotal = 0

            ' codigoConta goes through CLng, so non-numeric text throws before the query. Entries
            ' are sorted by date and then by ncodigo, which keeps same-day entries in the order of
            ' their codes. The cast to date makes the last day count in full.
            DbDataReader = selecionarSQL("select tipo_lancamento.cdescricao, movimento_conta.cobs, movimento_conta.ddata, movimento_conta.nvalor, tipo_lancamento.ctipo from tipo_lancamento, movimento_conta where cast(movimento_conta.ddata as date) between '" & CvDataFB(dataInicial) & "' and '" & CvDataFB(dataFinal) & "' and movimento_conta.nconta = " & CLng(codigoConta) & " and movimento_conta.ntipo_lancamento = tipo_lancamento.ncodigo order by movimento_conta.ddata, movimento_conta.ncodigo")

            ' Page building starts after the entries have been queried.
            Dim sql As New StringBuilder

            sql.AppendLine("<html>")
            sql.AppendLine(vbTab & "<head>")
            sql.AppendLine(vbTab & vbTab & "<title>Lançamentos em contas bancárias</title>")
            sql.AppendLine(vbTab & vbTab & "<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            sql.AppendLine(getEstilo())
            sql.AppendLine(vbTab & "</head>")

            sql.AppendLine("<body>")
            sql.AppendLine(vbTab & vbTab & "<table align='center'>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' This layout has five columns, so every spanning cell uses colspan='5'.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='5' class='titulo'>")
            sql.AppendLine(nome_empresa)
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='5' class='primeiroSubTitulo'>Lançamentos em contas bancárias</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' The first subtitle shows the period, and the second, below, shows the account
            ' number.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='5' class='segundoSubTitulo'>Período de " & formatarData(dataInicial) & " a " & formatarData(dataFinal) & " </td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' numeroConta is printed as passed, and is not checked against codigoConta.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='5' class='segundoSubTitulo'>Conta " & numeroConta & " </td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr style='height: 10mm;'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='5'></td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' The widths are 32 + 32 + 11 + 11 + 11 = 100 percent.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaEsquerda' 	style='width: 32%;'>LANÇAMENTO</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaEsquerda' 	style='width: 32%;'>OBS</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' 	style='width: 11%;'>DATA</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' 	style='width: 11%;'>VALOR</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' 	style='width: 11%;'>TIPO</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='5'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            While DbDataReader.Read()
                sql.AppendLine(vbTab & vbTab & "<tr>")
                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='left'>")
                ' LANÇAMENTO shows the entry type description from tipo_lancamento.
                sql.AppendLine(DbDataReader.Item("cdescricao").ToString)
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='left'>")
                ' OBS shows the free-text note of the movement. A null note prints an empty cell.
                sql.AppendLine(DbDataReader.Item("cobs").ToString)
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                ' The movement date is formatted by formatarData. Its time part, if any, does not
                ' change which day the filter matched.
                sql.AppendLine(formatarData(DbDataReader.Item("ddata").ToString))
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                ' Each value is shown with two decimals, without a sign. The TIPO column tells
                ' credits from debits.
                sql.AppendLine(FormatCurrency(DbDataReader.Item("nvalor"), 2))
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                ' TIPO prints ctipo as stored, the same value that the test below uses.
                sql.AppendLine(DbDataReader.Item("ctipo").ToString)
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                ' Only ctipo = "D" counts as a debit; any other value is added to the credits. The
                ' two totals are printed separately, not netted.
                If DbDataReader.Item("ctipo").ToString = "D" Then
                    debito += CDbl(DbDataReader.Item("nvalor"))
                Else
                    credito += CDbl(DbDataReader.Item("nvalor"))
                End If
                ' ctotal counts every listed entry, credits and debits alike, for the LANÇAMENTOS
                ' line.
                ctotal += 1
                algumRegistro = True
            End While

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='5'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")


            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' The label spans the first four columns, and the amount sits in the fifth.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='4' class='total'>CRÉDITOS:</td>")
            ' Example: credits of 500.00 and 250.00 print CRÉDITOS: 750.00.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td align='center'><b>" & FormatCurrency(credito, 2) & "</b></td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='4' class='total'>DÉBITOS:</td>")
            ' Debits are printed as a positive sum. Example: debits of 100.00 and 40.00 print
            ' DÉBITOS: 140.00.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td align='center'><b>" & FormatCurrency(debito, 2) & "</b></td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='4' class='total'>LANÇAMENTOS:</td>")
            ' The count is printed as a plain integer. Example: three credits and two debits print
            ' 5.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td align='center'><b>" & ctotal & "</b></td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & "</table>")
            sql.AppendLine(vbTab & "</body>")
            sql.AppendLine("</html>")

            ' The reader is closed before the page is shown.
            DbDataReader.Close()
            mostrarRelatorio(sql.ToString, algumRegistro, "retrato")
        Catch ex As Exception
            ' A non-numeric codigoConta fails in CLng before the query runs, and only the error is
            ' shown.
            mostrarErro(ex)
            If DbDataReader IsNot Nothing Then
                DbDataReader.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' One-page summary built from separate single-value queries. Each reader is closed before the
    ''' variable is reused for the next query.
    ''' </summary>
    Public Sub relatorioResumoMovimento(ByVal dataInicial As String, ByVal dataFinal As String)
        ' One reader variable is reused for eight single-row queries. Each result is copied into
        ' its own Double before the next query.
        Dim DbDataReader As DbDataReader = Nothing
        Try
            ' Every figure starts at 0, so a query whose sum is NULL leaves 0 on the page.
            Dim vendas As Double = 0
            ' recebido holds payments not yet cleared, and it is printed on the PRÉ DATADO line.
            Dim recebido As Double = 0
            ' compensado holds cleared payments, and it is printed on the LÍQUIDO line.
            Dim compensado As Double = 0
            ' pago holds payments of bills not yet cleared; contaspagasCompensadas below holds the
            ' cleared ones.
            Dim pago As Double = 0
            Dim contaspagasCompensadas As Double = 0
            ' contasReceberGeral ignores the period, and contasReceberUltimosDias uses a window
            ' counted back from today.
            Dim contasReceberGeral As Double = 0
            Dim contasReceberUltimosDias As Double = 0
            ' numeroPecas is a Double because it takes a sum of nqtde. It is printed with no
            ' decimals.
            Dim numeroPecas As Double = 0

            'vendas no período
            DbDataReader = selecionarSQL("select sum(nfaturamento) from venda where venda.ddata between '" & CvDataFB(dataInicial) & "' and '" & CvDataFB(dataFinal) & "' and venda.ctipo = 'V'")
            ' An aggregate with no GROUP BY always returns exactly one row, so Read is not
            ' checked. The value is NULL when nothing matched, and the variable then keeps its 0.
            ' PostgreSQL names an unaliased sum column sum.
            DbDataReader.Read()
            ' The NULL check keeps the implicit conversion from failing when no sale matched.
            If Not IsDBNull(DbDataReader.Item("sum")) Then
                ' Item returns Object; the assignment converts it to Double implicitly.
                vendas = DbDataReader.Item("sum")
            End If
            ' Each reader is closed before the next query is assigned to the same variable.
            DbDataReader.Close()

            'contas recebidas no período (somente valor principal)
            DbDataReader = selecionarSQL("select sum(nvalor_baixa) from baixa_conta_receber where cast(ddata_baixa as date) between '" & _
            CvDataFB(dataInicial) & "' and '" & CvDataFB(dataFinal) & "' and nforma_pagto <> (select ncodigo from forma_pagto where cdescricao = '" & _
            config.formaDePagamentoCredito & "') and ncompensado = 0")
            ' This query adds payments not yet cleared (ncompensado = 0), selected by payment
            ' date. The subquery must return at most one form of payment: two forms with that
            ' description make PostgreSQL reject the query. With none, the subquery is NULL, the
            ' <> comparison is never true and the sum stays 0.
            DbDataReader.Read()
            If Not IsDBNull(DbDataReader.Item("sum")) Then
                ' A NULL sum leaves recebido at 0.
                recebido = DbDataReader.Item("sum")
            End If
            ' The reader for the uncleared receipts is closed here.
            DbDataReader.Close()

            'conta receber compensada(somente valor principal)

            DbDataReader = selecionarSQL("select sum(nvalor_baixa) from baixa_conta_receber where cast(ddata_compensacao as date) between '" & _
            CvDataFB(dataInicial) & "' and '" & CvDataFB(dataFinal) & "' and ncompensado <> 0 and nforma_pagto <> (select ncodigo from forma_pagto where cdescricao = '" & _
            config.formaDePagamentoCredito & "')")

            ' Cleared payments are selected by compensation date, not payment date. A payment made
            ' before the period but cleared inside it counts here, while the query above counts it
            ' only by its payment date.
            DbDataReader.Read()
            ' A NULL sum, when nothing was cleared in the range, leaves compensado at 0.
            If Not IsDBNull(DbDataReader.Item("sum")) Then
                compensado = DbDataReader.Item("sum")
            End If
            ' The compensated-receipts reader is closed before the payables queries start.
            DbDataReader.Close()


            'contas pagas não compensadas
            DbDataReader = selecionarSQL("select sum(total) from function_contas_pagas('" & CvDataFB(dataInicial) & " 00:00:00' , '" & CvDataFB(dataFinal) & _
            " 23:59:59') where compensado = 0")
            ' compensado = 0 takes payments not yet cleared from the same function and range as
            ' the paid-bills report.
            DbDataReader.Read()
            If Not IsDBNull(DbDataReader.Item("sum")) Then
                ' pago holds the function's total for rows with compensado = 0.
                pago = DbDataReader.Item("sum")
            End If
            ' The reader is closed before the next query reuses the variable.
            DbDataReader.Close()

            'contas pagas compensadas
            DbDataReader = selecionarSQL("select sum(total) from function_contas_pagas('" & CvDataFB(dataInicial) & " 00:00:00' , '" & CvDataFB(dataFinal) & _
            " 23:59:59') where compensado=1 ")
            ' Only compensado = 1 counts as cleared here. Any other nonzero value falls in neither
            ' of the two payment sums.
            DbDataReader.Read()
            If Not IsDBNull(DbDataReader.Item("sum")) Then
                ' contaspagasCompensadas holds the total for rows with compensado = 1.
                contaspagasCompensadas = DbDataReader.Item("sum")
            End If
            ' The reader is closed before the pieces query reuses the variable.
            DbDataReader.Close()

            'numero de peças vendidas no período
            DbDataReader = selecionarSQL("select sum(nqtde) from item_da_venda,venda where venda.ncodigo = nvenda and ddata between '" & _
            CvDataFB(dataInicial) & "' and '" & CvDataFB(dataFinal) & "' and cdevolucao = 'N'")
            ' cdevolucao = 'N' leaves out returned items. Unlike the sales total above, this sum
            ' does not filter venda.ctipo.
            DbDataReader.Read()
            If Not IsDBNull(DbDataReader.Item("sum")) Then
                ' A NULL sum, when no item was sold, leaves numeroPecas at 0.
                numeroPecas = DbDataReader.Item("sum")
            End If
            ' The pieces reader is closed before the receivables queries.
            DbDataReader.Close()

            'contas a receber geral (sem juros)
            DbDataReader = selecionarSQL("select sum(nvalor_atual) from conta_receber where npago =0")
            ' This total ignores the report period and covers every unpaid receivable.
            DbDataReader.Read()
            If Not IsDBNull(DbDataReader.Item("sum")) Then
                ' contasReceberGeral sums nvalor_atual over every unpaid receivable, with no
                ' interest added.
                contasReceberGeral = DbDataReader.Item("sum")
            End If
            ' The reader is closed before the window query reuses the variable.
            DbDataReader.Close()

            'a receber período (dias configurados)
            Dim numeroDias As Double = config.numeroDiasRelatorioFechamento * (-1)
            ' numeroDias is the configured count made negative, so the window runs from that many
            ' days before today up to today. It does not depend on dataInicial or dataFinal.
            ' Example: a setting of 30 covers the last 30 days including today.
            DbDataReader = selecionarSQL("select sum(nvalor_atual) from conta_receber where npago = 0 and dvencimento between '" & CvDataFB(DateAdd(DateInterval.Day, numeroDias, Today)) & "' AND '" & CvDataFB(Today) & "'")
            DbDataReader.Read()
            ' A NULL sum, when nothing unpaid falls due in the window, leaves the value at 0.
            If Not IsDBNull(DbDataReader.Item("sum")) Then
                contasReceberUltimosDias = DbDataReader.Item("sum")
            End If
            ' This is the last query. After this close no reader is open while the page is built.
            DbDataReader.Close()


            ' The page is built only after all eight figures are known, so it is written without
            ' any reader open.
            Dim sql As New StringBuilder
            sql.AppendLine("<html>")
            sql.AppendLine(vbTab & "<head>")
            sql.AppendLine(vbTab & vbTab & "<title>Resumo</title>")
            sql.AppendLine(vbTab & vbTab & "<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            sql.AppendLine(getEstilo())
            sql.AppendLine(vbTab & "</head>")

            sql.AppendLine("<body>")
            sql.AppendLine(vbTab & vbTab & "<table align='center'>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' This layout has two columns, label and value, so every spanning cell uses
            ' colspan='2'.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='2' class='titulo'>")
            sql.AppendLine(nome_empresa)
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='2' class='primeiroSubTitulo'>Resumo do movimento</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='2' class='segundoSubTitulo'>Período de " & formatarData(dataInicial) &
            " a " & formatarData(dataFinal) & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr style='height: 10mm;'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='2'></td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='2'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' Label and value each take 50 percent of the width. The width is set only on this
            ' first data row.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td align='left' style='width: 50%;'>VENDAS:</td>")
            ' Every money line forces two decimals. Example: sales of 1234.5 print as 1,234.50 in
            ' a culture that uses those separators.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td align='left' style='width: 50%;'>" & FormatCurrency(vendas, 2) & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")


            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td align='left'>RECEBIMENTOS (LIQUÍDO):</td>")
            ' The LÍQUIDO line prints compensado (cleared by compensation date), and the PRÉ
            ' DATADO line below prints recebido (not yet cleared).
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td align='left'>" & FormatCurrency(compensado, 2) & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td align='left'>RECEBIMENTOS (PRÉ DATADO):</td>")
            ' recebido counts by payment date the payments still marked ncompensado = 0.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td align='left'>" & FormatCurrency(recebido, 2) & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td align='left'>PEÇAS VENDIDAS:</td>")
            ' FormatNumber with 0 decimals prints the piece count as a whole number with regional
            ' digit grouping, and any fractional sum is rounded for display.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td align='left'>" & FormatNumber(numeroPecas, 0) & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")


            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td align='left'>PAGAMENTOS  (LIQUÍDO):</td>")
            ' The LÍQUIDO line prints contaspagasCompensadas (compensado = 1), and the PRÉ DATADO
            ' line prints pago (compensado = 0).
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td align='left'>" & FormatCurrency(contaspagasCompensadas, 2) & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td align='left'>PAGAMENTOS  (PRÉ DATADO):</td>")
            ' pago is the total of bills paid in the range that are still at compensado = 0.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td align='left'>" & FormatCurrency(pago, 2) & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td align='left'>CONTAS A RECEBER GERAL (SEM JUROS):</td>")
            ' This figure ignores the period in the subtitle, so it is the same for any dates
            ' chosen.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td align='left'>" & FormatCurrency(contasReceberGeral, 2) & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")


            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' The label repeats config.numeroDiasRelatorioFechamento so the printed text matches
            ' the window used in the query.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td align='left'>CONTAS A RECEBER POR PERIODO (ÚLTIMOS " & config.numeroDiasRelatorioFechamento & " DIAS):</td>")
            ' The window total is shown with two decimals, like the other money lines.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td align='left'>" & FormatCurrency(contasReceberUltimosDias, 2) & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='2'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & "</table>")
            sql.AppendLine(vbTab & "</body>")
            sql.AppendLine("</html>")

            ' Passed True because this summary always has its fixed lines, even when every sum is
            ' 0.
            mostrarRelatorio(sql.ToString, True, "retrato")

        Catch ex As Exception
            ' A failure in any of the eight queries or in the implicit conversions lands here, and
            ' no page is shown.
            mostrarErro(ex)
            ' Each earlier reader was closed right after its single row was read. Only the one
            ' assigned last can still be open here.
            If DbDataReader IsNot Nothing Then
                DbDataReader.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Prints the rows already shown in the commission grid, with no database access and no Try
    ''' block, so an exception reaches the caller. total is printed exactly as passed.
    ''' </summary>
    Public Sub relatorioComissaoRecebimento(ByVal grid As DataGridView, ByVal total As String)
        ' algumRegistro turns True on the first printed grid row. A grid with an empty first cell
        ' in row 0 therefore counts as empty.
        Dim algumRegistro As Boolean = False

        ' The page is built directly from the grid, with no database query.
        Dim sql As New StringBuilder
        sql.AppendLine("<html>")
        sql.AppendLine(vbTab & "<head>")
        sql.AppendLine(vbTab & vbTab & "<title>Relatório de comissão por recebimento</title>")
        sql.AppendLine(vbTab & vbTab & "<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
        sql.AppendLine(getEstilo())
        sql.AppendLine(vbTab & "</head>")

        sql.AppendLine("<body>")
        sql.AppendLine(vbTab & vbTab & "<table align='center'>")

        sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
        ' This layout has five columns, so every spanning cell uses colspan='5'.
        sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='5' class='titulo'>")
        sql.AppendLine(nome_empresa)
        sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
        sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

        sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
        sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='5' class='primeiroSubTitulo'>Relatório de comissão por recebimento</td>")
        sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

        sql.AppendLine(vbTab & vbTab & vbTab & "<tr style='height: 10mm;'>")
        sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='5'></td>")
        sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

        sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
        ' The widths are 35 + 35 + 10 + 10 + 10 = 100 percent.
        sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaEsquerda'   style='width: 35%;'>FUNCIONÁRIO</td>")
        sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaEsquerda' style='width: 35%;'>CLIENTE</td>")
        sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro'   style='width: 10%;'>BAIXA</td>")
        sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' style='width: 10%;'>CÁLCULO</td>")
        sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' style='width: 10%;'>COMISSÃO</td>")
        sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

        sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
        sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='5'>")
        sql.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
        sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
        sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

        ' The loop counter ni is not declared in this method. It runs over every grid row, and the
        ' empty-cell test below can end the loop early.
        For ni = 0 To grid.Rows.Count - 1
            ' The first row with an empty first cell ends the list, and rows after it are not
            ' printed. Cells 1 to 5 fill the five columns; cell 0 serves only as this end marker.
            If grid.Rows(ni).Cells(0).Value.ToString = "" Then
                Exit For
            End If

            sql.AppendLine(vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & "<td align='left'>")
            ' Cell 1 fills FUNCIONÁRIO. A cell whose Value is Nothing makes ToString throw, and
            ' with no Try the exception goes to the caller.
            sql.AppendLine(grid.Rows(ni).Cells(1).Value.ToString)
            sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<td align='left'>")
            ' Cell 2 fills CLIENTE.
            sql.AppendLine(grid.Rows(ni).Cells(2).Value.ToString)
            sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
            ' Cell 3 fills BAIXA, printed as the grid text with no date formatting.
            sql.AppendLine(grid.Rows(ni).Cells(3).Value.ToString)
            sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
            ' Cell 4 fills CÁLCULO, printed as the grid shows it.
            sql.AppendLine(grid.Rows(ni).Cells(4).Value.ToString)
            sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
            ' Cell 5 fills COMISSÃO. It is printed as text and not added to any sum, because the
            ' total comes in as a parameter.
            sql.AppendLine(grid.Rows(ni).Cells(5).Value.ToString)
            sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

            sql.AppendLine(vbTab & vbTab & "</tr>")
            algumRegistro = True
        Next

        sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
        sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='5'>")
        sql.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
        sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
        sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

        sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
        sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='5' class='total'>")
        ' total is appended as passed, so its format is whatever the caller produced.
        sql.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "TOTAL: " & total)
        sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
        sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

        sql.AppendLine(vbTab & vbTab & "</table>")
        sql.AppendLine(vbTab & "</body>")
        sql.AppendLine("</html>")


        ' mostrarRelatorio receives the flag from the loop. An empty grid still produces a full
        ' page with the given total.
        mostrarRelatorio(sql.ToString, algumRegistro, "retrato")
    End Sub

    ''' <summary>
    ''' Prints the reconciliation grid of the form. The period comes from DTPicker1 and DTPicker2,
    ''' the account from Text4 and the situation from Combo2. There is no Try block, so an exception
    ''' reaches the caller.
    ''' </summary>
    Public Sub relatorioConciliacaoBancaria(ByVal form As FrmConciliacaoBancaria)
        ' Both totals are Doubles built from the grid cells, not from the database.
        Dim totalCredito As Double = 0
        Dim totalDebito As Double = 0
        ' algumRegistro turns True on the first row printed from the grid.
        Dim algumRegistro As Boolean = False

        ' The page is built straight from the form's controls and grid.
        Dim sql As New StringBuilder

        sql.AppendLine("<html>")
        sql.AppendLine(vbTab & "<head>")
        sql.AppendLine(vbTab & vbTab & "<title>Conciliação bancária</title>")
        sql.AppendLine(vbTab & vbTab & "<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
        sql.AppendLine(getEstilo())
        sql.AppendLine(vbTab & "</head>")

        sql.AppendLine("<body>")
        sql.AppendLine(vbTab & vbTab & "<table align='center'>")

        sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
        ' This layout has seven columns, so every spanning cell uses colspan='7'.
        sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='7' class='titulo'>")
        sql.AppendLine(nome_empresa)
        sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
        sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

        sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
        sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='7' class='primeiroSubTitulo'>Conciliação bancária</td>")
        sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")
        sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
        ' The picker values are turned into text with ToString before formatarData reformats them.
        sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='7' class='segundoSubTitulo'>Período de " & formatarData(form.DTPicker1.Value.ToString) & " a " & formatarData(form.DTPicker2.Value.ToString) & " </td>")
        sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")
        sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
        ' Text4 and Combo2 are printed as their current text, with no lookup.
        sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='7' class='segundoSubTitulo'>Conta: " & form.Text4.Text & " - Situação: " & form.Combo2.Text & " </td>")
        sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

        sql.AppendLine(vbTab & vbTab & vbTab & "<tr style='height: 10mm;'>")
        sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='7'></td>")
        sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

        sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
        ' The widths are 34 + 11 × 6 = 100 percent.
        sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaEsquerda' 	style='width: 34%;'>DESCRIÇÃO</td>")
        sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' 	style='width: 11%;'>LANCTO</td>")
        sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' 	style='width: 11%;'>COMP</td>")
        sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' 	style='width: 11%;'>VALOR</td>")
        sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' 	style='width: 11%;'>TIPO</td>")
        sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' 	style='width: 11%;'>DOCTO</td>")
        sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' 	style='width: 11%;'>PREVISÃO</td>")
        sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

        sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
        sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='7'>")
        sql.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
        sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
        sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")


        ' ni is not declared in this method. The loop runs over every grid row until the
        ' empty-cell test ends it.
        For ni = 0 To form.Grid1.Rows.Count - 1
            ' The With block makes every .Cells reference below refer to the current row.
            With form.Grid1.Rows.Item(ni)
                ' The first row with an empty first cell ends the list.
                If .Cells(0).Value.ToString = "" Then
                    Exit For
                End If

                sql.AppendLine("<tr>")
                sql.AppendLine(vbTab & "<td align='left'>")
                ' DESCRIÇÃO comes from cell 2. Cells 0 and 1 are not printed.
                sql.AppendLine(.Cells(2).Value.ToString)
                sql.AppendLine(vbTab & "</td>")

                sql.AppendLine(vbTab & "<td align='center'>")
                ' LANCTO comes from cell 3, printed as the grid shows it.
                sql.AppendLine(.Cells(3).Value.ToString)
                sql.AppendLine(vbTab & "</td>")

                sql.AppendLine(vbTab & "<td align='center'>")
                ' COMP comes from cell 4.
                sql.AppendLine(.Cells(4).Value.ToString)
                sql.AppendLine(vbTab & "</td>")

                sql.AppendLine(vbTab & "<td align='center'>")
                ' VALOR prints cell 5 as text, while the totals convert the same cell with CDbl.
                sql.AppendLine(.Cells(5).Value.ToString)
                sql.AppendLine(vbTab & "</td>")

                sql.AppendLine(vbTab & "<td align='center'>")
                ' TIPO prints cell 6, the same text that decides credit or debit below.
                sql.AppendLine(.Cells(6).Value.ToString)
                sql.AppendLine(vbTab & "</td>")

                sql.AppendLine(vbTab & "<td align='center'>")
                ' DOCTO comes from cell 7.
                sql.AppendLine(.Cells(7).Value.ToString)
                sql.AppendLine(vbTab & "</td>")

                ' The PREVISÃO column takes cell 9; cell 8 is not printed.
                sql.AppendLine(vbTab & "<td align='center'>")
                sql.AppendLine(.Cells(9).Value.ToString)
                sql.AppendLine(vbTab & "</td>")

                sql.AppendLine("</tr>")

                ' Only the exact text "Crédito" in cell 6 counts as a credit; any other text is
                ' added to the debits.
                If .Cells(6).Value.ToString = "Crédito" Then
                    ' CDbl parses the cell value with the current culture, so the grid text must
                    ' follow the regional number format.
                    totalCredito += CDbl(.Cells(5).Value)
                Else
                    ' Any row whose type text is not exactly "Crédito" counts here. Example: rows
                    ' of 100.00 marked Crédito and 40.00 marked Débito give 100.00 and 40.00.
                    totalDebito += CDbl(.Cells(5).Value)
                End If

                ' Reaching this line means the row was printed and added to one of the two totals.
                algumRegistro = True
            End With
        Next

        sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
        sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='7'>")
        sql.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
        sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
        sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")


        sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
        sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='7' class='total'>")
        ' Only the two separate totals are printed. No balance of credits minus debits is
        ' computed.
        sql.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "TOTAL DE CRÉDITOS: " & FormatCurrency(totalCredito))
        sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
        sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

        sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
        sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='7' class='total'>")
        ' The debit total uses the regional currency default, like the credit total.
        sql.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "TOTAL DE DÉBITOS: " & FormatCurrency(totalDebito))
        sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
        sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

        sql.AppendLine(vbTab & vbTab & "</table>")
        sql.AppendLine(vbTab & "</body>")
        sql.AppendLine("</html>")


        ' There is no Try here, so an exception from a cell or from CDbl reaches the caller before
        ' mostrarRelatorio runs.
        mostrarRelatorio(sql.ToString, algumRegistro, "retrato")
    End Sub

    ''' <summary>
    ''' Cash-register statement for one day. saldo is printed exactly as passed, so the caller
    ''' formats it. The caixa line names the logged user only when config.controlarCaixaPorUsuario
    ''' is set.
    ''' </summary>
    Public Sub relatorioCaixa(ByVal data As String, ByVal saldo As String)
        Dim DbDataReader As DbDataReader = Nothing
        Try
            ' algumRegistro turns True on the first grouped temp row.
            Dim algumRegistro As Boolean = False
            ' caixa is empty when the register is not controlled per user, and the subtitle row
            ' then holds only a space.
            Dim caixa As String

            If config.controlarCaixaPorUsuario Then
                ' The user's name is taken from user.cNome as it stands.
                caixa = "Caixa: " & user.cNome
            Else
                caixa = ""
            End If

            ' Reads rows the caller left in temp. Grouping by every other column sums ncampo4, so
            ' identical lines merge. Example: two entries that match in all other fields, with
            ' 20.00 and 30.00, print once with CONSIDERADO 50.00. The grouping columns also form
            ' the sort, with the time first.
            DbDataReader = selecionarSQL("select tcampo6,ccampo2,ccampo3,ncampo9,sum(ncampo4),ccampo5,ccampo7 from temp group by tcampo6,ccampo2,ccampo3,ncampo9,ccampo5,ccampo7 order by tcampo6,ccampo2,ccampo3,ncampo9,ccampo5,ccampo7 ")
            ' Page building starts after the temp query returns.
            Dim sql As New StringBuilder
            sql.AppendLine("<html>")
            sql.AppendLine(vbTab & "<head>")
            sql.AppendLine(vbTab & vbTab & "<title>Extrato do caixa</title>")
            sql.AppendLine(vbTab & vbTab & "<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            sql.AppendLine(getEstilo())

            sql.AppendLine(vbTab & "</head>")

            sql.AppendLine("<body>")
            sql.AppendLine(vbTab & vbTab & "<table align='center'>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' This layout has six columns, so every spanning cell uses colspan='6'.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6' class='titulo'>")
            sql.AppendLine(nome_empresa)
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6' class='primeiroSubTitulo'>Extrato do caixa</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' data is only printed. Which entries appear depends entirely on what the caller put
            ' in temp.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6' class='segundoSubTitulo'>Dia " & formatarData(data) & " </td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' The second subtitle row is always written, even when caixa is empty.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6' class='segundoSubTitulo'>" & caixa & " </td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr style='height: 5mm;'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6'></td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' The widths are 5 + 45 + 13 + 10 + 3 + 24 = 100 percent.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaEsquerda' 	style='width: 5%;'>HORA</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaEsquerda' 	style='width: 45%;'>DESCRIÇÃO</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' 	style='width: 13%;'>VAL. DOCTO</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' 	style='width: 10%;'>CONSIDERADO</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' 	style='width: 3%;'>D/C</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaEsquerda' 	style='width: 24%;'>FORMA PAGTO</td>")

            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")


            ' Each row read is one group of identical temp lines. The order follows the ORDER BY,
            ' time first.
            While DbDataReader.Read
                sql.AppendLine(vbTab & vbTab & "<tr>")
                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='left'>")
                ' Only the time part of tcampo6 is shown, since the subtitle already states the
                ' day.
                sql.AppendLine(formatarData(DbDataReader.Item("tcampo6").ToString, "HH:mm:ss"))
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='left'>")
                ' DESCRIÇÃO joins ccampo2 and ccampo3 with a single space.
                sql.AppendLine(DbDataReader.Item("ccampo2").ToString & " " & DbDataReader.Item("ccampo3").ToString)
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                ' VAL. DOCTO shows the ncampo9 of the grouped line, while CONSIDERADO shows the
                ' summed ncampo4.
                sql.AppendLine(FormatCurrency(DbDataReader.Item("ncampo9")))
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                ' The unaliased aggregate is read by the name sum, which PostgreSQL gives it.
                sql.AppendLine(FormatCurrency(DbDataReader.Item("sum")))
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                ' D/C prints ccampo5 as stored.
                sql.AppendLine(DbDataReader.Item("ccampo5").ToString)
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='left'>")
                ' FORMA PAGTO prints ccampo7 as stored.
                sql.AppendLine(DbDataReader.Item("ccampo7").ToString)
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")


                sql.AppendLine(vbTab & vbTab & "</tr>")

                ' No running total is kept here. The closing figure comes from the saldo
                ' parameter.
                algumRegistro = True
            End While

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='6' class='total'>")
            ' saldo is appended as passed, so the caller decides its format.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "SALDO DO CAIXA: " & saldo)
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & "</table>")
            sql.AppendLine(vbTab & "</body>")
            sql.AppendLine("</html>")

            ' The reader is closed before the page is shown.
            DbDataReader.Close()
            mostrarRelatorio(sql.ToString, algumRegistro, "retrato")
        Catch ex As Exception
            ' The error is shown, and the reader is closed if it exists.
            mostrarErro(ex)
            If DbDataReader IsNot Nothing Then
                DbDataReader.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Daily cash entries grouped by form of payment, with the logged user named when the cash
    ''' register is controlled per user.
    ''' </summary>
    Public Sub relatorioResumoCaixaFormaPagto(ByVal data As String)
        Dim DbDataReader As DbDataReader = Nothing
        ' total has no initializer and starts at 0, the default for a Double local.
        Dim total As Double
        Try
            ' algumRegistro turns True on the first group read from temp.
            Dim algumRegistro As Boolean = False
            Dim caixa As String

            If config.controlarCaixaPorUsuario Then
                ' The caixa line names the logged user, as in relatorioCaixa.
                caixa = "Caixa: " & user.cNome
            Else
                caixa = ""
            End If

            ' Totals ncampo4 per ccampo2 from rows the caller left in temp. With no ORDER BY,
            ' PostgreSQL returns the groups in no fixed order.
            DbDataReader = selecionarSQL("select ccampo2,sum(ncampo4) from temp group by ccampo2")
            ' Page building starts after the grouped temp query returns.
            Dim sql As New StringBuilder
            sql.AppendLine("<html>")
            sql.AppendLine(vbTab & "<head>")
            sql.AppendLine(vbTab & vbTab & "<title>Entradas de caixa por forma de pagamento</title>")
            sql.AppendLine(vbTab & vbTab & "<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            sql.AppendLine(getEstilo())
            sql.AppendLine(vbTab & "</head>")

            sql.AppendLine("<body>")
            sql.AppendLine(vbTab & vbTab & "<table align='center'>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' This layout has two columns, so every spanning cell uses colspan='2'.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='2' class='titulo'>")
            sql.AppendLine(nome_empresa)
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='2' class='primeiroSubTitulo'>Entradas de caixa por forma de pagamento</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' data is only printed. The rows come from whatever the caller left in temp.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='2' class='segundoSubTitulo'>Dia " & formatarData(data) & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='2' class='segundoSubTitulo'>" & caixa & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr style='height: 10mm;'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='2'></td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            ' The widths are 80 + 20 = 100 percent for description and value.
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaEsquerda' 	style='width: 80%;'>DESCRIÇÃO</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td class='colunaCentro' 	style='width: 20%;'>VALOR</td>")

            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='2'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")


            ' Each row read is one ccampo2 group with its summed value.
            While DbDataReader.Read
                sql.AppendLine(vbTab & vbTab & "<tr>")
                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='left'>")
                ' ccampo2 is printed as stored, as the group label.
                sql.AppendLine(DbDataReader.Item("ccampo2").ToString)
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")

                sql.AppendLine(vbTab & vbTab & vbTab & "<td align='center'>")
                ' The group sum is read by the name sum and shown with two decimals.
                sql.AppendLine(FormatCurrency(DbDataReader.Item("sum"), 2))
                sql.AppendLine(vbTab & vbTab & vbTab & "</td>")
                sql.AppendLine(vbTab & vbTab & "</tr>")
                ' The TOTAL is the sum of the printed group totals.
                total += CDbl(DbDataReader.Item("sum"))
                algumRegistro = True
            End While

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='2'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "<hr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & vbTab & "<tr>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "<td colspan='2' class='total'>")
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & vbTab & "TOTAL: ")
            ' Example: groups of 300.00 and 125.50 print TOTAL 425.50.
            sql.AppendLine(FormatCurrency(total, 2))
            sql.AppendLine(vbTab & vbTab & vbTab & vbTab & "</td>")
            sql.AppendLine(vbTab & vbTab & vbTab & "</tr>")

            sql.AppendLine(vbTab & vbTab & "</table>")
            sql.AppendLine(vbTab & "</body>")
            sql.AppendLine("</html>")

            ' The reader is closed before the page is shown.
            DbDataReader.Close()
            mostrarRelatorio(sql.ToString, algumRegistro, "retrato")
        Catch ex As Exception
            ' The error is shown, and the reader is closed if it exists.
            mostrarErro(ex)
            If DbDataReader IsNot Nothing Then
                DbDataReader.Close()
            End If
        End Try
    End Sub
End Module
