' Produces HTML reports from database queries and screen data, plus a helper that totals sales by
' payment form. The helper reads sale items in a date range and weights each sale's closing
' payment rows by the item's share of the sale value. It then returns a dictionary keyed by
' payment-form id. Each report Sub builds a complete HTML page in a StringBuilder: header rows,
' column titles, one table row per record, then totals. The page and a found-any-rows flag are
' passed to mostrarRelatorio. Errors go to mostrarErro, and any open reader is closed in the
' Catch.
Imports System.Text

Partial Public Module ModuloRelatoriosMovimentacao
#Region "Auxiliares Módulo"
#Region "auxiliares métodos novos"
    ''' <summary>
    ''' Returns, per payment-form id, the sum of each sale's closing payment values scaled by the
    ''' commission-base share of every item row. On any exception it returns Nothing rather than a
    ''' partial dictionary, so callers must check for Nothing. clausulaCondicao is spliced in after
    ''' the ctipo filter and before ORDER BY, so it must be empty or start with a conjunction such
    ''' as " and ...".
    ''' </summary>
    Private Function gerarTotalizacaoFormasPagamento_relatorioVendasResumido(dataInicial As Date, dataFinal As Date, clausulaCondicao As String, todosSAT As Boolean, simSAT As Boolean, naoSAT As Boolean) As Dictionary(Of Integer, Decimal)

        ' Keys are nforma_pagto values, with 0 standing for rows whose payment form is NULL.
        Dim totalFormasPagamento As New Dictionary(Of Integer, Decimal)
        Dim reader1 As Common.DbDataReader = Nothing
        Dim reader2 As Common.DbDataReader = Nothing
        Dim con As Common.DbConnection = Nothing

        Try

            Dim st As String = ""
            con = getConexao()
            If todosSAT Then

                st = "select venda.ncodigo, venda.nvalor_corrigido, item_da_venda.nbase_comissao" _
                     & " from item_da_venda, venda where item_da_venda.nvenda = venda.ncodigo" _
                     & " and venda.ddata between '" & CvDataFB(dataInicial.ToString) & "' and '" & CvDataFB(dataFinal.ToString) _
                     & "' and venda.ctipo = 'V' " & clausulaCondicao & " order by item_da_venda.ncodigo"

            ElseIf simSAT Then

                st = "select venda.ncodigo, venda.nvalor_corrigido, item_da_venda.nbase_comissao" _
                     & " from item_da_venda, venda where item_da_venda.nvenda = venda.ncodigo" _
                     & " and venda.cretorno_venda_sat is not null and venda.cretorno_cancelamento_sat is null" _
                     & " and venda.ddata between '" & CvDataFB(dataInicial.ToString) & "' and '" & CvDataFB(dataFinal.ToString) _
                     & "' and venda.ctipo = 'V' " & clausulaCondicao & " order by item_da_venda.ncodigo"

            ElseIf naoSAT Then

                st = "select venda.ncodigo, venda.nvalor_corrigido, item_da_venda.nbase_comissao" _
                    & " from item_da_venda, venda where item_da_venda.nvenda = venda.ncodigo" _
                    & " and venda.cretorno_venda_sat is null" _
                    & " and venda.ddata between '" & CvDataFB(dataInicial.ToString) & "' and '" & CvDataFB(dataFinal.ToString) _
                    & "' and venda.ctipo = 'V' " & clausulaCondicao & " order by item_da_venda.ncodigo"
            End If

            ' One row per item, not per sale, so a sale with several items has its payment rows
            ' visited once for each item.
            reader1 = selecionarSQL(st)

            While reader1.Read

                ' Example: nvalor_corrigido 200 and nbase_comissao 50 give percentualComissao 25.
                ' A 120 cash payment row for that sale then adds 30 to the cash key.
                Dim percentualComissao As Decimal = 0
                Dim comissao As Decimal = CDec(reader1("nbase_comissao"))
                Dim total As Decimal = CDec(reader1("nvalor_corrigido"))

                ' Sales with a zero or negative corrected total are skipped entirely, which also
                ' avoids dividing by zero.
                If total > 0 Then

                    percentualComissao = (comissao * 100) / total

                    ' Payment rows for the current sale are read through a command created on con,
                    ' while reader1 is still open.
                    st = "select * from situacao_conta_fechamento_venda where nvenda = " & reader1("ncodigo").ToString _
                        & " order by ncodigo"

                    Dim comando As Common.DbCommand
                    comando = con.CreateCommand
                    comando.CommandText = st
                    reader2 = comando.ExecuteReader

                    While reader2.Read
                        Dim idFormaPagto As Integer
                        ' NULL payment forms are folded into key 0 instead of raising on CInt.
                        If IsDBNull(reader2("nforma_pagto")) Then
                            idFormaPagto = 0
                        Else
                            idFormaPagto = CInt(reader2("nforma_pagto"))
                        End If
                        ' The percentage is a 0–100 scale, so dividing by 100 turns it back into a
                        ' fraction of the payment value. Decimal arithmetic keeps the rounding of
                        ' currency amounts exact.
                        Dim valorForma As Decimal = ((CDec(reader2("nvalor")) * percentualComissao) / 100)

                        ' Accumulates into an existing key or creates it, so repeated forms across
                        ' sales and items are summed.
                        If totalFormasPagamento.ContainsKey(idFormaPagto) Then
                            totalFormasPagamento(idFormaPagto) = totalFormasPagamento(idFormaPagto) + valorForma
                        Else
                            totalFormasPagamento.Add(idFormaPagto, valorForma)
                        End If

                    End While
                    ' reader2 is closed before the next item row creates a new command and reader.
                    reader2.Close()

                End If

            End While
            reader1.Close()
            con.Close()
            Return totalFormasPagamento

        Catch ex As Exception
            ' The error is reported before the readers and connection are closed. The Nothing
            ' return tells the caller no total was produced.
            mostrarErro(ex)
            If reader1 IsNot Nothing Then reader1.Close()
            If reader2 IsNot Nothing Then reader2.Close()
            If con IsNot Nothing Then con.Close()
            Return Nothing
        End Try

    End Function
#End Region

#End Region

#Region "RELATÓRIOS DE MOVIMENTAÇÕES"
    ''' <summary>
    ''' Lists the "prova" records (condicionais) dated within the range, each with its client,
    ''' dates, value and finished state, followed by the total value and the record count. The dates
    ''' arrive as strings and are converted with CvDataFB for the query and formatarData for
    ''' display.
    ''' </summary>
    Public Sub relatorioCondicionais(ByVal dataInicial As String, ByVal dataFinal As String)
        Dim reader As Common.DbDataReader = Nothing
        Try
            Dim achei As Boolean = False
            Dim total As Double = 0
            Dim contador As Integer = 0
            ' Rows are ordered by date, then client name, then record code, and the HTML rows
            ' follow that order.
            reader = selecionarSQL("select prova.ncodigo, cliente.cfantasia, prova.ddata, prova.dvencimento, prova.nvalor, prova.nfinalizada" _
                                   & " from cliente, prova" _
                                   & " where prova.ddata between '" & CvDataFB(dataInicial) & "' and '" & CvDataFB(dataFinal) _
                                   & "' and cliente.ncodigo = prova.ncliente" _
                                   & " order by prova.ddata, cliente.cfantasia,prova.ncodigo")

            Dim sb As New StringBuilder()

            sb.AppendLine("<html>")
            sb.AppendLine("	<head>")
            sb.AppendLine("		<title>Relatório de condicionais</title>")
            sb.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")

            ' getEstilo supplies the style block whose class names (titulo, colunaCentro, total,
            ' etc.) the table cells refer to.
            sb.AppendLine(getEstilo())

            sb.AppendLine("	</head>")
            sb.AppendLine("<body>")

            sb.AppendLine("		<table align='center'>")
            sb.AppendLine("			<tr>")
            ' Every full-width row uses colspan 6 to match the six data columns below.
            sb.AppendLine("				<td colspan='6' class='titulo'>")
            sb.AppendLine(nome_empresa)
            sb.AppendLine("				</td>")
            sb.AppendLine("			</tr>")
            sb.AppendLine("			<tr>")
            sb.AppendLine("				<td colspan='6' class='primeiroSubTitulo'>Relação de condicionais</td>")
            sb.AppendLine("			</tr>")
            sb.AppendLine("			<tr>")
            sb.AppendLine("				<td colspan='6' class='segundoSubTitulo'>Período de " & formatarData(dataInicial.ToString) & " a " & formatarData(dataFinal.ToString) & " </td>")
            sb.AppendLine("			</tr>")

            sb.AppendLine("			<tr style='height: 10mm;'>")
            sb.AppendLine("				<td colspan='6'></td>")
            sb.AppendLine("			</tr>")

            sb.AppendLine("			<tr>")
            sb.AppendLine("				<td class='colunaCentro'   style='width: 10%;'>N.º</td>")
            sb.AppendLine("				<td class='colunaEsquerda' style='width: 26%;'>CLIENTE</td>")
            sb.AppendLine("				<td class='colunaCentro'   style='width: 16%;'>RETIRADA</td>")
            sb.AppendLine("				<td class='colunaCentro'   style='width: 16%;'>DEVOLUÇÃO</td>")
            sb.AppendLine("				<td class='colunaCentro'   style='width: 16%;'>VALOR</td>")
            sb.AppendLine("				<td class='colunaCentro'   style='width: 16%;'>CONCLUÍDA</td>")
            sb.AppendLine("			</tr>")

            sb.AppendLine("			<tr>")
            sb.AppendLine("				<td colspan='6'>")
            sb.AppendLine("					<hr>")
            sb.AppendLine("				</td>")
            sb.AppendLine("			</tr>")

            ' Each row writes its values in the same order as the column titles above. Counter,
            ' total and achei are updated only inside this loop.
            While reader.Read
                sb.AppendLine("		<tr>")
                sb.AppendLine("			<td align='center'>")
                sb.AppendLine(reader("ncodigo").ToString)
                sb.AppendLine("			</td>")
                sb.AppendLine("			<td align='left'>")
                sb.AppendLine(reader("cfantasia").ToString)
                sb.AppendLine("			</td>")
                sb.AppendLine("			<td align='center'>")
                sb.AppendLine(formatarData(reader("ddata").ToString))
                sb.AppendLine("			</td>")
                sb.AppendLine("			<td align='center'>")
                sb.AppendLine(formatarData(reader("dvencimento").ToString))
                sb.AppendLine("			</td>")
                sb.AppendLine("			<td align='center'>")
                sb.AppendLine(FormatCurrency(reader("nvalor")))
                sb.AppendLine("			</td>")
                sb.AppendLine("			<td align='center'>")

                ' Any nonzero nfinalizada counts as finished. Only 0 prints "Não".
                If CInt(reader("nfinalizada")) = 0 Then
                    sb.AppendLine("Não")
                Else
                    sb.AppendLine("Sim")
                End If
                sb.AppendLine("			</td>")
                sb.AppendLine("		</tr>")
                contador = contador + 1
                ' The total is accumulated as Double from the same nvalor shown in the row. For
                ' example, rows of 50 and 75.5 give VALOR TOTAL 125.50 after FormatCurrency with
                ' two decimals.
                total = total + CDbl(reader("nvalor"))
                achei = True
            End While

            sb.AppendLine("			<tr>")
            sb.AppendLine("				<td colspan='6'>")
            sb.AppendLine("					<hr>")
            sb.AppendLine("				</td>")
            sb.AppendLine("			</tr>")
            sb.AppendLine("			<tr>")
            sb.AppendLine("				<td colspan='6' class='total'>")
            sb.AppendLine("					VALOR TOTAL: ")
            sb.AppendLine(FormatCurrency(total, 2))
            sb.AppendLine("				</td>")
            sb.AppendLine("			</tr>")

            sb.AppendLine("			<tr>")
            sb.AppendLine("				<td colspan='6' class='total'>")
            sb.AppendLine("					CONDICIONAIS: ")
            sb.AppendLine(CStr(contador))
            sb.AppendLine("				</td>")
            sb.AppendLine("			</tr>")
            sb.AppendLine("		</table>")
            sb.AppendLine("	</body>")
            sb.AppendLine("</html>")

            ' The reader is closed before the report is shown.
            reader.Close()


            ' achei is False when the query returned no rows, which lets mostrarRelatorio tell an
            ' empty report apart.
            mostrarRelatorio(sb.ToString, achei, "retrato")

        Catch ex As Exception
            mostrarErro(ex)
            If reader IsNot Nothing Then reader.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Prints the client's header data from the database and the pending-account lines taken
    ''' directly from the form's grid. Only the period label depends on the form's filter combo; the
    ''' lines themselves are whatever the grid currently holds. With apenasContasSelecionadas set,
    ''' only rows whose second cell has a value are printed.
    ''' </summary>
    Public Sub relatorioFichaCliente(ficha As FrmFichaDoCliente, apenasContasSelecionadas As Boolean)


        Dim grid As DataGridView = ficha.Grid1
        Dim achei As Boolean
        Dim reader As Common.DbDataReader = Nothing
        Dim soma As Double
        Dim periodo As String

        Try
            ' Index 2 of Combo2 is treated as the date-range filter, and its two pickers label the
            ' period. Any other index prints "Período geral".
            If ficha.Combo2.SelectedIndex = 2 Then
                periodo = "Período de " & formatarData(ficha.DTPicker1.Value.ToString) & " a " & formatarData(ficha.DTPicker2.Value.ToString)
            Else
                periodo = "Período geral"
            End If

            achei = False
            soma = 0

            ' The client is looked up by ficha.codigo_cliente and joined to its city for the city
            ' name.
            reader = selecionarSQL("select cliente.ncodigo, cliente.cfantasia, cliente.cendereco, cliente.cfone," _
                                   & " cliente.ccelular, cliente.cie, cliente.ccnpj, cliente.cbairro, cidade.cnome" _
                                   & " from cliente, cidade" _
                                   & " where cliente.ncodigo = " & ficha.codigo_cliente _
                                   & " and cliente.ncidade = cidade.ncodigo")
            ' Read is called once and its result is not checked. All header cells below assume the
            ' query returned the client row.
            reader.Read()

            Dim sb As New StringBuilder()

            sb.AppendLine("<html>")
            sb.AppendLine("	<head>")
            sb.AppendLine("		<title>Ficha do Cliente</title>")
            sb.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")

            sb.AppendLine(getEstilo())

            sb.AppendLine("	</head>")
            sb.AppendLine("<body>")

            sb.AppendLine("		<table align='center'>")
            sb.AppendLine("			<tr>")
            ' The ficha layout uses four columns, so full-width rows span 4.
            sb.AppendLine("				<td colspan='4' class='titulo'>")
            sb.AppendLine(nome_empresa)
            sb.AppendLine("				</td>")
            sb.AppendLine("			</tr>")
            sb.AppendLine("			<tr>")
            sb.AppendLine("				<td colspan='4' class='primeiroSubTitulo'>Ficha do cliente - contas pendentes</td>")
            sb.AppendLine("			</tr>")
            sb.AppendLine("			<tr>")
            sb.AppendLine("				<td colspan='4' class='segundoSubTitulo'>" & periodo & "</td>")
            sb.AppendLine("			</tr>")

            sb.AppendLine("			<tr style='height: 10mm;'>")
            sb.AppendLine("				<td colspan='4'></td>")
            sb.AppendLine("			</tr>")

            sb.AppendLine("			<tr>")
            sb.AppendLine("				<td class='colunaEsquerda' style='width: 12%;'>CLIENTE:</td>")
            sb.AppendLine("				<td align='left' style='width: 59%;'>" & reader("ncodigo").ToString & " - " & reader("cfantasia").ToString & " </td>")
            sb.AppendLine("				<td class='colunaEsquerda' style='width: 12%;'>FONE:</td>")
            sb.AppendLine("				<td align='left' style='width: 17%;'>" & reader("cfone").ToString & " </td>")
            sb.AppendLine("			</tr>")

            sb.AppendLine("			<tr>")
            sb.AppendLine("				<td class='colunaEsquerda'>ENDEREÇO:</td>")
            sb.AppendLine("				<td align='left'>" & reader("cendereco").ToString & " </td>")
            sb.AppendLine("				<td class='colunaEsquerda'>CELULAR:</td>")
            sb.AppendLine("				<td align='left'>" & reader("ccelular").ToString & " </td>")
            sb.AppendLine("			</tr>")

            sb.AppendLine("			<tr>")
            sb.AppendLine("				<td class='colunaEsquerda'>BAIRRO:</td>")
            sb.AppendLine("				<td align='left'>" & reader("cbairro").ToString & " </td>")
            sb.AppendLine("				<td class='colunaEsquerda'>RG:</td>")
            sb.AppendLine("				<td align='left'>" & reader("cie").ToString & " </td>")
            sb.AppendLine("			</tr>")

            sb.AppendLine("			<tr>")
            sb.AppendLine("				<td class='colunaEsquerda'>CIDADE</td>")
            sb.AppendLine("				<td align='left'>" & reader("cnome").ToString & " </td>")
            sb.AppendLine("				<td class='colunaEsquerda'>CPF</td>")
            sb.AppendLine("				<td align='left'>" & reader("ccnpj").ToString & " </td>")
            sb.AppendLine("			</tr>")

            sb.AppendLine("			<tr style='height: 10mm;'>")
            sb.AppendLine("				<td colspan='4'></td>")
            sb.AppendLine("			</tr>")

            sb.AppendLine("			<tr>")
            sb.AppendLine("				<td class='colunaEsquerda'>VENCIMENTO</td>")
            sb.AppendLine("				<td class='colunaCentro'>DOCUMENTO</td>")
            sb.AppendLine("				<td class='colunaCentro'>PARCELA</td>")
            sb.AppendLine("				<td class='colunaCentro'>VALOR</td>")
            sb.AppendLine("			</tr>")
            sb.AppendLine("			<tr>")
            sb.AppendLine("				<td colspan='4'>")
            sb.AppendLine("					<hr>")
            sb.AppendLine("				</td>")
            sb.AppendLine("			</tr>")

            ' The loop walks every grid row from index 0 through Count - 1 using ni, which is not
            ' declared here and is reset to 0 first.
            Dim i As Integer = grid.Rows.Count - 1
            ni = 0
            While ni <= i
                ' Rows with an empty first cell are not printed, whatever the selection flag.
                If grid.Rows(ni).Cells(0).Value.ToString <> "" Then
                    ' When apenasContasSelecionadas is True, a row whose cell 1 is empty is left
                    ' out. When it is False, this test always passes.
                    If Not (apenasContasSelecionadas And grid.Rows(ni).Cells(1).Value.ToString = "") Then
                        sb.AppendLine("		<tr>")
                        sb.AppendLine("			<td align='left'>")
                        ' Grid columns map to report columns as 3 for due date, 9 for document, 10
                        ' for installment and 8 for value.
                        sb.AppendLine(grid.Rows(ni).Cells(3).Value.ToString)
                        sb.AppendLine("			</td>")
                        sb.AppendLine("			<td align='center'>")
                        sb.AppendLine(grid.Rows(ni).Cells(9).Value.ToString)
                        sb.AppendLine("			</td>")
                        sb.AppendLine("			<td align='center'>")
                        sb.AppendLine(grid.Rows(ni).Cells(10).Value.ToString)
                        sb.AppendLine("			</td>")
                        sb.AppendLine("			<td align='center'>")
                        sb.AppendLine(grid.Rows(ni).Cells(8).Value.ToString)
                        sb.AppendLine("			</td>")
                        sb.AppendLine("		</tr>")
                        ' The sum parses cell 8 with CDbl, the same cell printed in the VALOR
                        ' column. Two printed lines of 100 and 45.90 give TOTAL 145.90.
                        soma = soma + CDbl(grid.Rows(ni).Cells(8).Value)
                        achei = True
                    End If
                End If
                ni = ni + 1
            End While

            sb.AppendLine("			<tr>")
            sb.AppendLine("				<td colspan='4'>")
            sb.AppendLine("					<hr>")
            sb.AppendLine("				</td>")
            sb.AppendLine("			</tr>")
            sb.AppendLine("			<tr>")
            sb.AppendLine("				<td colspan='4' class='total'>")
            sb.AppendLine("					TOTAL: " & FormatCurrency(soma))
            sb.AppendLine("				</td>")
            sb.AppendLine("			</tr>")

            sb.AppendLine("			<tr style='height: 30mm;'>")
            ' The configured footer message is inserted as-is into a 30mm-tall row below the
            ' total.
            sb.AppendLine("				<td colspan='4' align = 'center'>" & config.mensagemFichaCliente & "</td>")
            sb.AppendLine("			</tr>")


            sb.AppendLine("		</table>")
            sb.AppendLine("	</body>")
            sb.AppendLine("</html>")

            reader.Close()

            ' achei is True only if at least one grid line passed both filters. A client with no
            ' matching lines still gets the header, but the flag is False.
            mostrarRelatorio(sb.ToString, achei, "retrato")

            Exit Sub

        Catch ex As Exception
            mostrarErro(ex)
            If reader IsNot Nothing Then reader.Close()
        End Try
    End Sub

#End Region

End Module
