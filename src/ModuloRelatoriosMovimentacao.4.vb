' Builds two HTML reports from database queries and hands each finished page to
' ModuloRelatorioUteis.mostrarRelatorio: items sold by one employee over a date range, and clients
' ranked by billed value over a date range. Each report opens a reader through
' ModuloDataBase.selecionarSQL and appends table rows to a StringBuilder while it reads. It closes
' that reader before running the next query. Any exception is reported through
' ModuloValidacoes.mostrarErro, and the page is then not shown. The employee report can add a
' payment-method section whose values come from a private helper; the helper spreads each received
' amount across payment methods in proportion to the employee's commission base in that sale.
' Dates go through ModuloValidacoes.CvDataFB for the SQL text and through formatarData for
' display.
Imports System.Data.Common

Partial Public Module ModuloRelatoriosMovimentacao

    '*******************************************************************************************************************************
    '*******************************************************************************************************************************
    '*******************************************************************************************************************************
    '*******************************************************************************************************************************
    '*******************************************************************************************************************************
    Public Sub relatorioVendasPorFuncionario(ByVal dataInicial As String, ByVal dataFinal As String, ByVal codigoFuncionario As String, ByVal nomeFuncionario As String, ByVal secaoFormaPagto As Boolean)
        ' rsRelatorio is reused for every query in this method, so each reader has to be closed
        ' before the variable is reassigned. Declaring it outside the Try lets the Catch block
        ' close the reader that was open when the error happened.
        Dim rsRelatorio As DbDataReader = Nothing

        ' Starts empty and is replaced by the helper's result only when secaoFormaPagto is True;
        ' otherwise it is never read.
        Dim totalizacaoPorGrupoFormaPagto As Dictionary(Of Integer, Decimal) = New Dictionary(Of Integer, Decimal)

        Try
            ' Set only inside the item loop. The flag passed to mostrarRelatorio therefore shows
            ' whether any item row was found, whatever the subgroup or payment sections contain.
            Dim possuiRegistros As Boolean = False

            ' Variáveis auxiliares
            Dim somaComissoes As Double = 0
            ' Plain mean of the per-item commission percentages, not weighted by item value: items
            ' at 5% and 10% give 7.5% even if one base is far larger than the other.
            Dim valorComissaoMedia As Double = 0
            Dim somaBases As Double = 0
            Dim somaValorFinalComissao As Double = 0
            ' Counts the item rows read in the detail loop; it is also the divisor for the mean
            ' percentage.
            Dim quantidadeItensVenda As Integer = 0
            ' Filled from a separate count query on the sale table, so it counts sales rather than
            ' the item rows above.
            Dim quantidadeVendas As Integer = 0

            ' Fazendo a consulta para buscar os itens vendidos pelo funcionário
            Dim sql As String

            ' Variáveis para a totalização das formas de pagamento
            Dim valorTotalCreditoCliente, valorTotal As Decimal

            ' Returns one row per sold item whose item_da_venda.nfuncionario matches. The joins
            ' through piece, product, subgroup and brand give the description, and the join
            ' through the sale gives its client. Ordering by date and then client name keeps a
            ' client's items from the same day together. codigoFuncionario goes through CLng
            ' before CStr, so "0012" becomes 12, and a non-numeric value raises an exception that
            ' the Catch below handles.
            sql = "select cliente.ncodigo, " +
                  "cliente.cfantasia," +
                  "venda.ddata," +
                  "produto.cmodelo, " +
                  "subgrupo.cdescricao, " +
                  "marca.cnome, " +
                  "peca.ctamanho, " +
                  "peca.ccor," +
                  "item_da_venda.ncomissao, " +
                  "item_da_venda.nbase_comissao, " +
                  "item_da_venda.nvalor_comissao " +
                  "from subgrupo, marca, produto, peca, item_da_venda, funcionario, venda, cliente " +
                  "where venda.ddata between '" + ModuloValidacoes.CvDataFB(dataInicial) + "' " +
                  "and '" + ModuloValidacoes.CvDataFB(dataFinal) + "' " +
                  "and item_da_venda.nfuncionario = " + CStr(CLng(codigoFuncionario)) + " " +
                  "and subgrupo.ncodigo = produto.nsubgrupo " +
                  "and marca.ncodigo = produto.nmarca " +
                  "and produto.ncodigo = peca.nproduto " +
                  "and peca.ncodigo = item_da_venda.npeca " +
                  "and item_da_venda.nfuncionario = funcionario.ncodigo " +
                  "and item_da_venda.nvenda = venda.ncodigo " +
                  "and venda.ncliente = cliente.ncodigo " +
                  "order by venda.ddata, cliente.cfantasia"
            rsRelatorio = ModuloDataBase.selecionarSQL(sql)

            ' Preparando o cabeçalho do documento
            ' Criando o objeto que irá compor o relatório
            Dim relatorio As New System.Text.StringBuilder
            ' Preparando o cabeçalho do documento
            relatorio.AppendLine("<html>")
            ' The page declares the ISO-8859-1 charset in its head, ahead of the accented
            ' Portuguese text written below.
            relatorio.AppendLine("	<head>")
            relatorio.AppendLine("		<title>Relatório de vendas por funcionário</title>")
            relatorio.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            ' Inserts the style block returned by getEstilo inside the head, where the class
            ' attributes used in the cells below are resolved.
            relatorio.AppendLine(ModuloRelatorioUteis.getEstilo())
            relatorio.AppendLine("	</head>")
            relatorio.AppendLine("<body>")
            ' The table has seven columns. Title rows span all seven, and each detail row fills
            ' them with code, name, date, piece, percentage, base and commission.
            relatorio.AppendLine("		<table align='center' border='0'>")
            relatorio.AppendLine("			<tr>")
            relatorio.AppendLine("				<td colspan='7' class='titulo'>")
            relatorio.AppendLine(ModuloInicial.nome_empresa)
            relatorio.AppendLine("				</td>")
            relatorio.AppendLine("			</tr>")
            relatorio.AppendLine("			<tr>")
            relatorio.AppendLine("				<td colspan='7' class='primeiroSubTitulo'>Vendas por funcionário</td>")
            relatorio.AppendLine("			</tr>")
            relatorio.AppendLine("			<tr>")
            ' The subtitle formats the same raw date strings that were converted with CvDataFB for
            ' the query, so the displayed period matches the filtered one.
            relatorio.AppendLine("				<td colspan='7' class='segundoSubTitulo'>Período de " + ModuloValidacoes.formatarData(dataInicial) + " a " + ModuloValidacoes.formatarData(dataFinal) + " </td>")
            relatorio.AppendLine("			</tr>")
            relatorio.AppendLine("			<tr>")
            relatorio.AppendLine("				<td colspan='7' class='segundoSubTitulo'>Funcionário: " + nomeFuncionario + " </td>")
            relatorio.AppendLine("			</tr>")
            relatorio.AppendLine("			<tr style='height: 5mm;'>")
            relatorio.AppendLine("				<td colspan='7'></td>")
            relatorio.AppendLine("			</tr>")
            relatorio.AppendLine("			<tr>")
            ' CLIENTE spans two columns because each detail row writes the client code and the
            ' cfantasia value in separate cells.
            relatorio.AppendLine("				<td class='colunaEsquerda' 	style='width: 23%;' colspan='2'>CLIENTE</td>")
            relatorio.AppendLine("				<td class='colunaCentro' 	style='width: 8%;'>DATA</td>")
            relatorio.AppendLine("				<td class='colunaEsquerda' 	style='width: 29%;'>PEÇA</td>")
            relatorio.AppendLine("				<td class='colunaCentro' 	style='width: 13%;'>PERC.</td>")
            relatorio.AppendLine("				<td class='colunaCentro' 	style='width: 13%;'>VALOR</td>")
            relatorio.AppendLine("				<td class='colunaCentro' 	style='width: 14%;'>COMISSÃO</td>")
            relatorio.AppendLine("			</tr>")

            relatorio.AppendLine("			<tr>")
            relatorio.AppendLine("				<td colspan='7'>")
            relatorio.AppendLine("					<hr>")
            relatorio.AppendLine("				</td>")
            relatorio.AppendLine("			</tr>")

            ' Each pass writes one item row and adds its percentage, base and commission value to
            ' the running sums used in the summary line.
            While rsRelatorio.Read
                'Começando a preencher o detalhe do relatório
                relatorio.AppendLine("		<tr>")
                relatorio.AppendLine("			<td align='left'>")
                relatorio.AppendLine(rsRelatorio("ncodigo").ToString)
                relatorio.AppendLine("			</td>")
                relatorio.AppendLine("			<td align='left'>")
                relatorio.AppendLine(rsRelatorio("cfantasia").ToString)
                relatorio.AppendLine("			</td>")
                relatorio.AppendLine("			<td align='center'>")
                relatorio.AppendLine(ModuloValidacoes.formatarData(rsRelatorio("ddata").ToString))
                relatorio.AppendLine("			</td>")
                relatorio.AppendLine("			<td align='left'>")
                ' The piece description is assembled in the order subgroup, brand, model, size,
                ' color, separated by " \ ".
                relatorio.AppendLine(rsRelatorio("cdescricao").ToString + " \ " + rsRelatorio("cnome").ToString + " \ " + rsRelatorio("cmodelo").ToString + " \ " + rsRelatorio("ctamanho").ToString + " \ " + rsRelatorio("ccor").ToString)
                relatorio.AppendLine("			</td>")
                relatorio.AppendLine("			<td align='center'>")
                ' The percentage is shown with two decimals and no symbol. The base and commission
                ' use FormatCurrency, so their symbol and separators follow the current culture.
                relatorio.AppendLine(FormatNumber(rsRelatorio("ncomissao"), 2))
                relatorio.AppendLine("			</td>")
                relatorio.AppendLine("			<td align='center'>")
                relatorio.AppendLine(FormatCurrency(rsRelatorio("nbase_comissao"), 2))
                relatorio.AppendLine("			</td>")
                relatorio.AppendLine("			<td align='center'>")
                relatorio.AppendLine(FormatCurrency(rsRelatorio("nvalor_comissao"), 2))
                relatorio.AppendLine("			</td>")
                relatorio.AppendLine("		</tr>")

                ' The sums run in Double. CDbl is applied to the raw column value, so a database
                ' null in any of these three columns raises an exception and the report is not
                ' shown.
                somaComissoes += CDbl(rsRelatorio("ncomissao"))
                somaBases += CDbl(rsRelatorio("nbase_comissao"))
                somaValorFinalComissao += CDbl(rsRelatorio("nvalor_comissao"))
                ' Contando a quantidade de itens vendidos
                quantidadeItensVenda += 1

                ' Marcando que o relatório possui pelo menos uma venda
                possuiRegistros = True
            End While

            ' Closed before the next selecionarSQL call reassigns rsRelatorio.
            rsRelatorio.Close()

            ' Calculando a percentual médio de comissão
            If quantidadeItensVenda > 0 Then
                ' Guarded because an empty result leaves the count at zero. Example: percentages
                ' 5, 10 and 12 give 27 / 3 = 9, shown as 9.00 followed by %.
                valorComissaoMedia = somaComissoes / quantidadeItensVenda
            End If

            '
            ' --------------------------------------------------------------------------------------
            ' Adicionando as informações de rodapé para o relatório
            ' --------------------------------------------------------------------------------------
            '
            rsRelatorio = ModuloDataBase.selecionarSQL("select count(*) as nquantidade_vendas from venda where ctipo = 'V' " +
                                                       "and ddata between '" + ModuloValidacoes.CvDataFB(dataInicial) + "' " +
                                                       "and '" + ModuloValidacoes.CvDataFB(dataFinal) + "' " +
                                                       "and nfuncionario = " + CStr(CLng(codigoFuncionario)))
            ' count(*) always returns exactly one row, so a single Read positions the reader on
            ' it. This query filters by venda.nfuncionario and ctipo = 'V', while the item query
            ' filters by item_da_venda.nfuncionario, so the two figures can come from different
            ' sets of sales.
            rsRelatorio.Read()
            quantidadeVendas = CInt(rsRelatorio("nquantidade_vendas"))
            rsRelatorio.Close()

            ' Adicionando as colunas de resumo
            relatorio.AppendLine("			<tr>")
            relatorio.AppendLine("				<td colspan='7'>")
            relatorio.AppendLine("					<hr>")
            relatorio.AppendLine("				</td>")
            relatorio.AppendLine("			</tr>")
            relatorio.AppendLine("			<tr>")
            relatorio.AppendLine("				<td colspan='7' align='center'>")
            ' VENDAS shows somaBases, the sum of the commission bases of the listed items. VALOR
            ' DA COMISSÃO shows the sum of their commission values.
            relatorio.AppendLine("					QTDE VENDAS: " + CStr(quantidadeVendas) + " - QTDE ITENS: " + CStr(quantidadeItensVenda) + " " +
                                 "- COMISSÃO MÉDIA: " + FormatNumber(valorComissaoMedia, 2) + "% - VENDAS: " + FormatCurrency(somaBases) + " " +
                                 "- VALOR DA COMISSÃO: " + FormatCurrency(somaValorFinalComissao))
            relatorio.AppendLine("				</td>")
            relatorio.AppendLine("			</tr>")

            ' Groups the same employee's items by subgroup. totalvendas is count(*) of item rows,
            ' receitagerada sums commission bases and comissao sums commission values. Rows are
            ' ordered by group description and then subgroup description.
            sql = "select grupo.cdescricao as grupo, " +
                  "subgrupo.cdescricao, " +
                  "count(*) as totalvendas, " +
                  "sum(item_da_venda.nbase_comissao) as receitagerada, " +
                  "sum(item_da_venda.nvalor_comissao) as comissao " +
                  "from grupo, subgrupo, produto, peca, item_da_venda, funcionario, venda where " +
                  "venda.ddata between '" + ModuloValidacoes.CvDataFB(dataInicial) + "' " +
                  "and '" + ModuloValidacoes.CvDataFB(dataFinal) + "' " +
                  "and item_da_venda.nfuncionario = " + CStr(CLng(codigoFuncionario)) + " " +
                  "and grupo.ncodigo = subgrupo.ngrupo " +
                  "and subgrupo.ncodigo = produto.nsubgrupo " +
                  "and produto.ncodigo = peca.nproduto " +
                  "and peca.ncodigo = item_da_venda.npeca " +
                  "and item_da_venda.nfuncionario = funcionario.ncodigo " +
                  "and item_da_venda.nvenda = venda.ncodigo " +
                  "group by grupo.cdescricao, subgrupo.ncodigo " +
                  "order by grupo.cdescricao, subgrupo.cdescricao"
            rsRelatorio = ModuloDataBase.selecionarSQL(sql)

            ' The blank spacer, section heading and column titles are written only when the
            ' subgroup query returns rows.
            If rsRelatorio.HasRows Then

                relatorio.AppendLine("			<tr style='height: 25px'>")
                relatorio.AppendLine("				<td colspan='7'></td>")
                relatorio.AppendLine("			</tr>")

                relatorio.AppendLine("			<tr>")
                relatorio.AppendLine("				<td colspan='7' align='center'>TOTALIZAÇÃO DAS VENDAS POR SUBGRUPO<br><br></td>")
                relatorio.AppendLine("			</tr>")

                ' Abrindo a linha
                relatorio.AppendLine("           <tr>")
                relatorio.AppendLine("               <td colspan ='2' align='left' class='colunaEsquerda'>")
                relatorio.AppendLine("                  GRUPO")
                relatorio.AppendLine("               </td>")
                relatorio.AppendLine("               <td colspan ='2' align='left' class='colunaEsquerda'>")
                relatorio.AppendLine("                  SUBGRUPO")
                relatorio.AppendLine("               </td>")
                relatorio.AppendLine("               <td align='center' class='colunaCentro'>")
                relatorio.AppendLine("                  QTDE. VENDAS")
                relatorio.AppendLine("               </td>")
                relatorio.AppendLine("               <td align='center' class='colunaCentro'>")
                relatorio.AppendLine("                  RECEITA")
                relatorio.AppendLine("               </td>")
                relatorio.AppendLine("               <td align='center' class='colunaCentro'>")
                relatorio.AppendLine("                  COMISSÂO")
                relatorio.AppendLine("               </td>")

                ' Group and subgroup names are uppercased, and the money columns use
                ' FormatCurrency with two decimals like the detail rows.
                While rsRelatorio.Read
                    relatorio.AppendLine("	    <tr>")
                    relatorio.AppendLine("		    <td colspan='2' align='left'>")
                    relatorio.AppendLine(rsRelatorio("grupo").ToString.ToUpper)
                    relatorio.AppendLine("		    </td>")
                    relatorio.AppendLine("		    <td colspan='2' align='left'>")
                    relatorio.AppendLine(rsRelatorio("cdescricao").ToString.ToUpper)
                    relatorio.AppendLine("		    </td>")
                    relatorio.AppendLine("		    <td align='center'>")
                    relatorio.AppendLine(rsRelatorio("totalvendas").ToString)
                    relatorio.AppendLine("		    </td>")
                    relatorio.AppendLine("           <td align='center'>")
                    relatorio.AppendLine(FormatCurrency(rsRelatorio("receitagerada"), 2))
                    relatorio.AppendLine("           </td>")
                    relatorio.AppendLine("           <td align='center'>")
                    relatorio.AppendLine(FormatCurrency(rsRelatorio("comissao"), 2))
                    relatorio.AppendLine("           </td>")
                    relatorio.AppendLine("	</tr>")
                End While
            End If
            ' Closed whether or not rows were found, since checking HasRows does not consume the
            ' reader.
            rsRelatorio.Close()

            ' Seção com a totalização apenas das formas de pagamento
            If secaoFormaPagto Then

                rsRelatorio = ModuloDataBase.selecionarSQL("select count(*) from venda" +
                                                           " where venda.ddata between '" + ModuloValidacoes.CvDataFB(dataInicial) + "'" +
                                                           " and '" + ModuloValidacoes.CvDataFB(dataFinal) + "'" +
                                                           " and (select count(*) from item_da_venda" +
                                                           " where item_da_venda.nvenda = venda.ncodigo" +
                                                           " and item_da_venda.nfuncionario = " + CStr(CLng(codigoFuncionario)) + ") > 0")
                rsRelatorio.Read()
                quantidadeVendas = CInt(rsRelatorio("count"))
                rsRelatorio.Close()

                relatorio.AppendLine("			<tr style='height: 25px'>")
                relatorio.AppendLine("				<td colspan='7'></td>")
                relatorio.AppendLine("			</tr>")
                relatorio.AppendLine("			<tr>")
                relatorio.AppendLine("				<td colspan='7' align='center'>TOTALIZAÇÃO DAS VENDAS POR FORMAS DE PAGAMENTO</td>")
                relatorio.AppendLine("			</tr>")

                ' Keys are payment-method codes taken from the receipt rows. Key 0 holds receipts
                ' that had no payment method, which the helper books as customer credit.
                totalizacaoPorGrupoFormaPagto = gerarTotalizacaoFormasPagamento_RelatorioVendasPorFuncionario(dataInicial, dataFinal, codigoFuncionario)
                ' Every registered payment method is listed in code order, so a method with no
                ' share still appears with a zero value.
                rsRelatorio = ModuloDataBase.selecionarSQL("select ncodigo, cdescricao from forma_pagto order by ncodigo")

                valorTotal = 0D
                valorTotalCreditoCliente = 0D

                ' Tratando o valor do crédito do cliente
                If totalizacaoPorGrupoFormaPagto.ContainsKey(0) Then
                    valorTotalCreditoCliente = totalizacaoPorGrupoFormaPagto(0)
                End If

                While rsRelatorio.Read()

                    ' Starts at zero so a method absent from the dictionary prints as zero and
                    ' adds nothing to the total.
                    Dim valor As Decimal = 0D
                    Dim codigoFormaPagto As Integer = CInt(rsRelatorio("ncodigo"))

                    If totalizacaoPorGrupoFormaPagto.ContainsKey(codigoFormaPagto) Then
                        valor = totalizacaoPorGrupoFormaPagto(codigoFormaPagto)
                    End If

                    relatorio.AppendLine("	<tr>")
                    relatorio.AppendLine("		<td colspan='6' align='right'>")
                    relatorio.AppendLine(rsRelatorio("cdescricao").ToString.ToUpper + ": ")
                    relatorio.AppendLine("		</td>")
                    relatorio.AppendLine("		<td colspan='1' align='center'>")
                    relatorio.AppendLine(FormatCurrency(valor, 2))
                    relatorio.AppendLine("		</td>")
                    relatorio.AppendLine("	</tr>")

                    ' Inside the loop valorTotal accumulates only the listed methods; the credit
                    ' amount is added after the loop.
                    valorTotal += valor
                End While

                relatorio.AppendLine("	<tr>")
                relatorio.AppendLine("		<td colspan='6' align='right'>")
                relatorio.AppendLine("			CREDIÁRIO:")
                relatorio.AppendLine("		</td>")
                relatorio.AppendLine("		<td colspan='1' align='center'>")
                relatorio.AppendLine(FormatCurrency(valorTotalCreditoCliente, 2))
                relatorio.AppendLine("		</td>")
                relatorio.AppendLine("	</tr>")

                ' Example: cash 100.00 and card 50.00 from the loop plus 30.00 of credit give a
                ' TOTAL of 180.00.
                valorTotal += valorTotalCreditoCliente

                relatorio.AppendLine("	<tr>")
                relatorio.AppendLine("		<td colspan='6' align='right' style='font-weight: bold;'>")
                relatorio.AppendLine("			TOTAL:")
                relatorio.AppendLine("		</td>")
                relatorio.AppendLine("		<td colspan='1' align='center'>")
                relatorio.AppendLine(FormatCurrency(valorTotal, 2))
                relatorio.AppendLine("		</td>")
                relatorio.AppendLine("	</tr>")

                ' The payment-method listing reader stays open while its rows are written, and is
                ' closed only here.
                rsRelatorio.Close()
            End If

            relatorio.AppendLine("		</table>")
            relatorio.AppendLine("	</body>")
            relatorio.AppendLine("</html>")

            ' Passes the finished HTML, whether any item rows were read, and the layout string
            ' "retrato" to mostrarRelatorio. This call is reached only if every query above
            ' succeeded.
            ModuloRelatorioUteis.mostrarRelatorio(relatorio.ToString, possuiRegistros, "retrato")
        Catch ex As Exception
            ' Tratando o possível erro
            ModuloValidacoes.mostrarErro(ex)
            ' On any exception the error is shown and the report is not displayed; the reader held
            ' in rsRelatorio is closed here.
            If rsRelatorio IsNot Nothing Then rsRelatorio.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Método responsável por fornecer a totalização dos valores recebidos que possuiram comissão, 
    ''' realizar a consulta com intervalo de períodos de vendas para cada funcionário e em cada forma de pagamento
    ''' </summary>
    ''' <param name="dataInicial">Parametro com o argumento do período inicial</param>
    ''' <param name="dataFinal">Parametro com o argumento do período final</param>
    ''' <param name="codigoFuncionario">Parametro com o argumento do código do funcionário</param>
    ''' <returns>Retorna um dicionário indexado pelo código da forma de pagamento com a totalização de cada forma</returns>
    Private Function gerarTotalizacaoFormasPagamento_RelatorioVendasPorFuncionario(ByVal dataInicial As String, ByVal dataFinal As String, ByVal codigoFuncionario As String) As Dictionary(Of Integer, Decimal)
        ' Sums, per payment-method code, the part of each receipt that corresponds to the
        ' employee's commission base in its sale. Key 0 collects receipts with no payment method.
        Dim resultado As Dictionary(Of Integer, Decimal) = New Dictionary(Of Integer, Decimal)

        ' The receipt queries run on this connection through a command created per sale. The outer
        ' item reader comes from selecionarSQL, so both readers are open at the same time.
        Dim conexao As DbConnection = Nothing
        Dim comando As DbCommand

        Dim rsVendas As DbDataReader = Nothing
        Dim rsRecebimentos As DbDataReader = Nothing

        Try
            conexao = ModuloDataBase.getConexao()
            ' Returns one row per item the employee sold in the period, carrying the sale's
            ' corrected value. A sale with several such items appears once per item, and each row
            ' adds its own share of that sale's receipts.
            Dim sql As String = "select venda.ncodigo, venda.nvalor_corrigido, item_da_venda.nbase_comissao" +
                                " from item_da_venda, venda" +
                                " where item_da_venda.nvenda = venda.ncodigo" +
                                " and item_da_venda.nfuncionario = " + CStr(CLng(codigoFuncionario)) +
                                " and venda.ddata between '" + ModuloValidacoes.CvDataFB(dataInicial) + "'" +
                                " and '" + ModuloValidacoes.CvDataFB(dataFinal) + "'" +
                                " order by item_da_venda.ncodigo"
            rsVendas = ModuloDataBase.selecionarSQL(sql)

            ' Inicia o laço de repetição para cada venda efetuada
            While rsVendas.Read()

                Dim valorVenda As Decimal
                Dim valorBaseComissao As Decimal
                ' The share of the sale covered by this item's commission base, as a percentage of
                ' nvalor_corrigido.
                Dim percentualBaseComissao As Decimal = 0

                valorBaseComissao = CDec(rsVendas("nbase_comissao"))
                valorVenda = CDec(rsVendas("nvalor_corrigido"))

                ' Avoids a Decimal division by zero, so a sale with a zero corrected value
                ' contributes nothing to any method. Example for the other branch: a base of 60 in
                ' a sale of 200 gives 60 * 100 / 200 = 30.
                If valorVenda = 0 Then
                    ' Se o valor da venda for nulo, quer dizer que o resultado final do percentual da base da comissão também será nulo
                    percentualBaseComissao = 0
                Else
                    ' Se o valor da venda for diferente de nulo, calcular o valor percentual da comissão dentro da venda
                    percentualBaseComissao = (valorBaseComissao * 100) / valorVenda
                End If

                ' Reads every receipt row recorded for the sale on the current outer row, ordered
                ' by code.
                sql = "select * from situacao_conta_fechamento_venda where nvenda = " + rsVendas("ncodigo").ToString + " order by ncodigo"

                ' A new command is created for each sale on the shared connection.
                comando = conexao.CreateCommand
                comando.CommandText = sql
                rsRecebimentos = comando.ExecuteReader()

                ' Inicia o laço de repetição para cada recebimento
                While rsRecebimentos.Read()

                    ' A posição 0 indicará o crédito por parte do cliente
                    Dim codigoFormaPagto As Integer

                    ' Preparando a variável auxiliar que guardará o percentual da parcela quitada
                    ' Pegando o valor da parcela proporcionalmente ao valor da base da comissão
                    Dim percentualValorRecebido As Decimal

                    ' Verificando a forma de pagamento
                    If IsDBNull(rsRecebimentos("nforma_pagto")) Then
                        ' A forma de pagamento será o crédito por parte do cliente
                        codigoFormaPagto = 0
                    Else
                        ' A forma de pagamento é outra
                        codigoFormaPagto = CInt(rsRecebimentos("nforma_pagto"))
                    End If

                    ' Applies the item's percentage to the received amount. A receipt of 120 with
                    ' the 30% share above adds 120 * 30 / 100 = 36 to that method's total.
                    percentualValorRecebido = (CDec(rsRecebimentos("nvalor")) * percentualBaseComissao) / 100

                    ' The first receipt of a method creates its key, and later receipts of that
                    ' method add onto it, across all sales and items.
                    If resultado.ContainsKey(codigoFormaPagto) Then
                        ' Somando o percentual da forma de pagamento
                        resultado.Item(codigoFormaPagto) += percentualValorRecebido
                    Else
                        resultado.Add(codigoFormaPagto, percentualValorRecebido)
                    End If
                End While

                ' Closed before the next sale's reader is opened on the same connection.
                rsRecebimentos.Close()

            End While
            rsVendas.Close()
            ' The connection is closed only after the outer reader is finished, since inner
            ' commands ran on it throughout the loop.
            conexao.Close()

            Return resultado
        Catch ex As Exception
            ' Tratando o possível erro
            ModuloValidacoes.mostrarErro(ex)
            If rsVendas IsNot Nothing Then rsVendas.Close()
            If rsRecebimentos IsNot Nothing Then rsRecebimentos.Close()
            If conexao IsNot Nothing Then conexao.Close()
            ' After showing the error and closing whatever readers and connection were opened, the
            ' function returns Nothing instead of a dictionary.
            Return Nothing
        End Try
    End Function

    '*******************************************************************************************************************************
    '*******************************************************************************************************************************
    '*******************************************************************************************************************************
    '*******************************************************************************************************************************
    '*******************************************************************************************************************************
    Public Sub relatorioClientesQueMaisCompram(ByVal data_base As String, ByVal data_teto As String)
        ' Declared outside the Try so the Catch block can close the reader if building the page
        ' fails partway.
        Dim rsRelatorio As DbDataReader = Nothing

        Try
            ' ------------------------------------------------------------------------------------------------
            ' Variáveis auxiliares
            ' ------------------------------------------------------------------------------------------------
            Dim possuiRegistro As Boolean = False
            ' contador counts the client rows written and is printed as CLIENTES.
            Dim contador As Integer = 0
            Dim valorCalculado As Double = 0D
            ' somaValores accumulates every listed client's total and is printed as TOTAL.
            Dim somaValores As Double = 0D

            ' Fazendo a consulta para buscar os clientes que mais compraram
            Dim sql As String = "select cliente.ncodigo, cliente.cfantasia, sum(venda.nfaturamento) from cliente, venda" +
                                " where cliente.ncodigo = venda.ncliente" +
                                " and venda.ddata between '" + ModuloValidacoes.CvDataFB(data_base) + "'" +
                                " and '" + ModuloValidacoes.CvDataFB(data_teto) + "' group by cliente.ncodigo, cliente.cfantasia" +
                                " order by sum(venda.nfaturamento) desc, cliente.cfantasia"
            ' Sums venda.nfaturamento per client for sales in the period, ordered by largest sum
            ' first and by cfantasia among equal sums. Because of the join, only clients with at
            ' least one sale in the period appear. The aggregate has no alias and is read back
            ' under the column name "sum".
            rsRelatorio = ModuloDataBase.selecionarSQL(sql)

            ' ----------------------------------------------------------------------------------------------------------------------------------
            ' Preparando o cabeçalho do documento
            ' ----------------------------------------------------------------------------------------------------------------------------------
            ' Criando o objeto que irá compor o relatório
            Dim relatorio As New System.Text.StringBuilder
            ' Preparando o cabeçalho do documento
            relatorio.AppendLine("<html>")
            relatorio.AppendLine("	<head>")
            relatorio.AppendLine("		<title>Relatório de clientes que mais compram</title>")
            relatorio.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            relatorio.AppendLine(ModuloRelatorioUteis.getEstilo())
            relatorio.AppendLine("	</head>")
            relatorio.AppendLine("<body>")
            ' Three columns: code, name and value; title rows span all three.
            relatorio.AppendLine("		<table align='center'>")
            relatorio.AppendLine("			<tr>")
            relatorio.AppendLine("				<td colspan='3' class='titulo'>")
            relatorio.AppendLine(ModuloInicial.nome_empresa)
            relatorio.AppendLine("				</td>")
            relatorio.AppendLine("			</tr>")
            relatorio.AppendLine("			<tr>")
            relatorio.AppendLine("				<td colspan='3' class='primeiroSubTitulo'>Clientes que mais compram</td>")
            relatorio.AppendLine("			</tr>")
            relatorio.AppendLine("			<tr>")
            relatorio.AppendLine("				<td colspan='3' class='segundoSubTitulo'>Período de " + ModuloValidacoes.formatarData(data_base) + " a " + ModuloValidacoes.formatarData(data_teto) + " </td>")
            relatorio.AppendLine("			</tr>")
            relatorio.AppendLine("			<tr style='height: 10mm;'>")
            relatorio.AppendLine("				<td colspan='3'></td>")
            relatorio.AppendLine("			</tr>")
            relatorio.AppendLine("			<tr>")
            relatorio.AppendLine("				<td class='colunaCentro'   style='width: 20%;'>CÓDIGO</td>")
            relatorio.AppendLine("				<td class='colunaEsquerda' style='width: 60%;'>NOME</td>")
            relatorio.AppendLine("				<td class='colunaCentro' style='width: 20%;'>VALOR</td>")
            relatorio.AppendLine("			</tr>")
            relatorio.AppendLine("			<tr>")
            relatorio.AppendLine("				<td colspan='3'>")
            relatorio.AppendLine("					<hr>")
            relatorio.AppendLine("				</td>")
            relatorio.AppendLine("			</tr>")

            ' Each row is one client. Its sum is printed and also added to somaValores, so TOTAL
            ' equals the sum of the values listed.
            While rsRelatorio.Read
                'Começando a preencher o detalhe do relatório
                relatorio.AppendLine("		<tr>")
                relatorio.AppendLine("			<td align='center'>")
                relatorio.AppendLine(rsRelatorio("ncodigo").ToString)
                relatorio.AppendLine("			</td>")
                relatorio.AppendLine("			<td align='left'>")
                relatorio.AppendLine(rsRelatorio("cfantasia").ToString)
                relatorio.AppendLine("			</td>")
                relatorio.AppendLine("			<td align='center'>")
                ' The value is turned into text and then passed to FormatCurrency, which converts
                ' it back to a number before formatting it with two decimals.
                relatorio.AppendLine(FormatCurrency(rsRelatorio("sum").ToString, 2))
                relatorio.AppendLine("			</td>")
                relatorio.AppendLine("		</tr>")

                ' Aumentando o contador de clientes para relação
                contador += 1

                ' Habilitando a variável de controle de registro
                possuiRegistro = True

                ' Para a simulação economica
                ' Obtendo o valor de venda
                valorCalculado = rsRelatorio("sum")

                ' Somando os valores
                somaValores += valorCalculado
            End While

            relatorio.AppendLine("			<tr>")
            relatorio.AppendLine("				<td colspan='3'>")
            relatorio.AppendLine("					<hr>")
            relatorio.AppendLine("				</td>")
            relatorio.AppendLine("			</tr>")
            relatorio.AppendLine("			<tr>")
            relatorio.AppendLine("				<td colspan='3' class='total'>")
            relatorio.AppendLine("					TOTAL: ")
            ' Example: clients with 300, 200 and 100 give TOTAL 600.00 and CLIENTES 3.
            relatorio.AppendLine(FormatCurrency(somaValores, 2))
            relatorio.AppendLine("				</td>")
            relatorio.AppendLine("			</tr>")
            relatorio.AppendLine("			<tr>")
            relatorio.AppendLine("				<td colspan='3' class='total'>")
            relatorio.AppendLine("					CLIENTES: ")
            relatorio.AppendLine(CStr(contador))
            relatorio.AppendLine("				</td>")
            relatorio.AppendLine("			</tr>")
            relatorio.AppendLine("		</table>")
            relatorio.AppendLine("	</body>")
            relatorio.AppendLine("</html>")
            ' The reader is closed only after the whole page is built, because the rows were
            ' written while reading it.
            rsRelatorio.Close()

            ' possuiRegistro is True when at least one client row was read, and "retrato" is
            ' passed as the layout string as in the employee report.
            ModuloRelatorioUteis.mostrarRelatorio(relatorio.ToString, possuiRegistro, "retrato")
        Catch ex As Exception
            ' Tratando o possível erro
            ModuloValidacoes.mostrarErro(ex)
            ' On error the message is shown, the page is not displayed, and the reader is closed.
            If rsRelatorio IsNot Nothing Then rsRelatorio.Close()
        End Try
    End Sub

End Module
