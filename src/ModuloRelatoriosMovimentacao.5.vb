' Builds HTML reports on sales activity: customers with no recent purchase and no open debts, a
' sales contract filled from a template, and products sold per subgroup in a summary form and a
' detailed form. Each routine sends SQL text to selecionarSQL and reads the returned DbDataReader
' forward only. It appends table rows to a StringBuilder, closes the reader and passes the markup
' to mostrarRelatorio with a flag and a page orientation ("paisagem" or "retrato"). Errors go to
' mostrarErro, and the Catch closes the database reader if one was opened. The contract routine
' loads contrato.html instead and replaces #-markers with values from several queries run one
' after another, closing each reader before the next query reuses the variable.
Partial Module ModuloRelatoriosMovimentacao

    ''' <summary>
    ''' Mostra os clientes que não possuem débitos e que não estão comprando há dias dias.
    ''' </summary>
    ''' <param name="dias">A quantidade de dias.</param>
    ''' <param name="situacao">A situação.</param>
    ''' <remarks></remarks>
    Public Sub relatorioClientesQueNaoCompramPorDias(dias As Integer, situacao As String)

        ' Declared outside the Try as Nothing so the Catch can tell whether the query ran and
        ' close the reader only in that case.
        Dim leitor As Common.DbDataReader = Nothing

        Try

            ' The day count is concatenated directly into the title, so dias = 30 gives "Clientes
            ' que não compram a 30 dias e não possuem débitos".
            Dim tituloRelatorio As String = "Clientes que não compram a " & dias & " dias e não possuem débitos"
            ' Starts at the Integer default of 0 and becomes the figure in the TOTAL DE CLIENTES
            ' line, so an empty result prints 0.
            Dim qtdeClientes As Integer
            Dim exibirRelatorio As Boolean
            Dim situacaoSql As String
            ' Stays False unless the loop below reads at least one row, and is passed to
            ' mostrarRelatorio as its flag.
            exibirRelatorio = False

            ' An empty situacao adds no status filter. Otherwise the description is matched
            ' against status.cdescricao through a subquery, with each single quote doubled so the
            ' value stays inside its SQL literal. The "=" comparison expects that subquery to give
            ' at most one code.
            If situacao <> "" Then
                situacaoSql = "and c.nsituacao = (select ncodigo from status where cdescricao = '" & situacao.Replace("'", "''") & "')"
            Else
                situacaoSql = ""
            End If

            ''Selecionando os clientes que não possuem débitos e que não compram há 'dias' dias
            leitor = selecionarSQL("select c.ncodigo, cfantasia, c.cendereco, c.cbairro, cd.cnome, c.cfone, c.ddata_ultima_compra from cliente c, cidade cd where c.ncidade = cd.ncodigo and c.ncodigo not in (select ncliente from venda where venda.ddata between '" & CvDataFB(DateAdd(DateInterval.Day, dias * -1, Today).ToString) & "' and '" & CvDataFB(Today.ToString) & "' and venda.ctipo = 'V' group by venda.ncliente order by venda.ncliente) and c.ncodigo not in (select conta_receber.ncliente from conta_receber where conta_receber.npago = 0 group by conta_receber.ncliente order by conta_receber.ncliente) " & situacaoSql & " order by c.cfantasia")

            ' The query above keeps customers with no sale of type 'V' dated between today minus
            ' dias and today, both ends included by BETWEEN, and with no conta_receber row where
            ' npago = 0. For example, dias = 30 looks back 30 days from Today. Both bounds go
            ' through ToString and CvDataFB before being quoted into the SQL.
            Dim relatorio As New System.Text.StringBuilder
            relatorio.AppendLine("<html>")
            relatorio.AppendLine("	<head>")
            relatorio.AppendLine("		<title>Relatório de clientes que não compram</title>")
            relatorio.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            relatorio.AppendLine(getEstilo)
            relatorio.AppendLine("	</head>")
            relatorio.AppendLine("<body>")
            relatorio.AppendLine("		<table align='center' style='width: 270mm'>")
            relatorio.AppendLine("			<tr>")
            ' Every full-width cell uses colspan='7' to match the seven data columns, so adding or
            ' removing a column means updating each colspan in this routine.
            relatorio.AppendLine("				<td colspan='7' class='titulo'>")
            relatorio.AppendLine(nome_empresa)
            relatorio.AppendLine("				</td>")
            relatorio.AppendLine("			</tr>")
            relatorio.AppendLine("			<tr>")
            relatorio.AppendLine("				<td colspan='7' class='primeiroSubTitulo'>" & tituloRelatorio & "</td>")
            relatorio.AppendLine("			</tr>")
            relatorio.AppendLine("			<tr>")
            ' The raw situacao text is the second subtitle, and this row is empty when no status
            ' filter was given.
            relatorio.AppendLine("				<td colspan='7' class='segundoSubTitulo'>" & situacao & "</td>")
            relatorio.AppendLine("			</tr>")
            relatorio.AppendLine("			<tr style='height: 10mm;'>")
            relatorio.AppendLine("				<td colspan='7'></td>")
            relatorio.AppendLine("			</tr>")

            relatorio.AppendLine("			<tr>")
            relatorio.AppendLine("				<td class='colunaEsquerda'>CÓDIGO</td>")
            relatorio.AppendLine("				<td class='colunaEsquerda'>NOME</td>")
            relatorio.AppendLine("				<td class='colunaEsquerda'>ENDEREÇO</td>")
            relatorio.AppendLine("				<td class='colunaEsquerda'>BAIRRO</td>")
            relatorio.AppendLine("				<td class='colunaEsquerda'>CIDADE</td>")
            relatorio.AppendLine("				<td class='colunaEsquerda'>FONE</td>")
            ' This column shows the stored c.ddata_ultima_compra value, not a date taken from the
            ' venda rows the query checks.
            relatorio.AppendLine("				<td class='colunaCentro'>ÚLTIMA COMPRA</td>")
            relatorio.AppendLine("			</tr>")

            relatorio.AppendLine("			<tr>")
            relatorio.AppendLine("				<td colspan='7'>")
            relatorio.AppendLine("					<hr>")
            relatorio.AppendLine("				</td>")
            relatorio.AppendLine("			</tr>")

            ' Each row read adds one table row, in the order given by c.cfantasia. A DBNull column
            ' becomes an empty string through ToString.
            While leitor.Read = True

                relatorio.AppendLine("		<tr>")

                relatorio.AppendLine("			<td align='left'>")
                relatorio.AppendLine(leitor("ncodigo").ToString)
                relatorio.AppendLine("			</td>")

                relatorio.AppendLine("			<td align='left'>")
                relatorio.AppendLine(leitor("cfantasia").ToString)
                relatorio.AppendLine("			</td>")

                relatorio.AppendLine("			<td align='left'>")
                relatorio.AppendLine(leitor("cendereco").ToString)
                relatorio.AppendLine("			</td>")

                relatorio.AppendLine("			<td align='left'>")
                relatorio.AppendLine(leitor("cbairro").ToString)
                relatorio.AppendLine("			</td>")

                relatorio.AppendLine("			<td align='left'>")
                relatorio.AppendLine(leitor("cnome").ToString)
                relatorio.AppendLine("			</td>")

                relatorio.AppendLine("			<td align='left'>")
                relatorio.AppendLine(leitor("cfone").ToString)
                relatorio.AppendLine("			</td>")

                relatorio.AppendLine("			<td align='center'>")
                ' The date is handed to formatarData as text, so a null last-purchase date arrives
                ' as an empty string.
                relatorio.AppendLine(formatarData(leitor("ddata_ultima_compra").ToString))
                relatorio.AppendLine("			</td>")
                relatorio.AppendLine("		</tr>")

                qtdeClientes += 1
                exibirRelatorio = True
            End While

            relatorio.AppendLine("			<tr>")
            relatorio.AppendLine("				<td colspan='7'>")
            relatorio.AppendLine("					<hr>")
            relatorio.AppendLine("				</td>")
            relatorio.AppendLine("			</tr>")

            relatorio.AppendLine("			<tr>")
            relatorio.AppendLine("				<td colspan='7' class='total'>")
            relatorio.AppendLine("					TOTAL DE CLIENTES: ")
            ' The Integer is converted to text implicitly by AppendLine.
            relatorio.AppendLine(qtdeClientes)
            relatorio.AppendLine("				</td>")
            relatorio.AppendLine("			</tr>")
            relatorio.AppendLine("		</table>")
            relatorio.AppendLine("	</body>")
            relatorio.AppendLine("</html>")

            ' On the success path this is the only place the reader is closed, and it happens
            ' before the report is shown.
            leitor.Close()
            ' When no customer matched, exibirRelatorio is still False and is passed along with
            ' the landscape orientation.
            ModuloRelatorioUteis.mostrarRelatorio(relatorio.ToString, exibirRelatorio, "paisagem")

        Catch erro As Exception
            ' The error is reported first. The reader is then closed only if selecionarSQL had
            ' already returned one.
            mostrarErro(erro)
            If leitor IsNot Nothing Then leitor.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Monta o relatório do contrato com o cliente - Sintético.
    ''' </summary>
    ''' <param name="codigoVenda">O código da venda que será utilizada no contrato para pegar os dados.</param>
    ''' <remarks></remarks>
    Public Sub relatorioContratoVenda(codigoVenda As String)
        ' Receives the whole template text, and every placeholder replacement below is applied to
        ' this one buffer.
        Dim relatorio As New Text.StringBuilder
        ' Collects the installment summary for #D4 and is turned into espacoHTML when no
        ' installment group is found.
        Dim msg_valores As String = ""
        ' Template and images come from a relatorio folder under the process's current directory,
        ' so the result depends on the working directory at call time. The trailing backslash lets
        ' file names be appended directly.
        Dim caminho As String = Environment.CurrentDirectory & "\relatorio\"
        Dim leitor As System.IO.StreamReader
        Dim leitorSQL As Common.DbDataReader = Nothing

        Try

            ' Converts to Long and back to text, so only a numeric value is placed into the three
            ' queries below. For example, " 0042 " becomes "42". Text that is not numeric makes
            ' CLng throw, and control goes to the Catch before the template is opened.
            codigoVenda = CLng(codigoVenda).ToString

            ''Lendo o arquivo HTML
            leitor = New System.IO.StreamReader(caminho & "contrato.html", System.Text.Encoding.Default)
            ' Copies the template line by line using the system's default ANSI encoding. Line
            ' endings are rewritten by AppendLine.
            While leitor.EndOfStream = False
                relatorio.AppendLine(leitor.ReadLine)
            End While

            leitor.Close()

            ''imagens
            relatorio.Replace("#img1", caminho & "financeiro.bmp")
            ' StringBuilder.Replace changes every occurrence, so a marker used more than once in
            ' the template is filled everywhere. These three markers receive absolute image paths
            ' in the same folder.
            relatorio.Replace("#img2", caminho & "totalplanos.bmp")
            relatorio.Replace("#img3", caminho & "fiador.bmp")


            ''dados do estabelecimento
            leitorSQL = selecionarSQL("select estabelecimento.cfantasia, estabelecimento.cendereco, estabelecimento.cnumero as numeroestabelecimento, cidade.cnome, cidade.cuf, estabelecimento.cfone, estabelecimento.ccnpj from estabelecimento, cidade where estabelecimento.ncidade = cidade.ncodigo")
            ' Only the first row of the establishment query is used, and the Read result is not
            ' checked. With no row, reading a column throws and control goes to the Catch.
            leitorSQL.Read()

            relatorio.Replace("#A1", leitorSQL("cfantasia").ToString)

            ' The address line is built as cendereco, number, " - " city name, " - " state, in
            ' that order.
            relatorio.Replace("#A2", leitorSQL("cendereco").ToString & " " & leitorSQL("numeroestabelecimento").ToString & " - " & leitorSQL("cnome").ToString & " - " & leitorSQL("cuf").ToString)
            relatorio.Replace("#A3", leitorSQL("cfone").ToString)
            relatorio.Replace("#A4", leitorSQL("ccnpj").ToString)

            ' The place-and-date line combines city and state with today's date. The format
            ' pattern it passes quotes the literal word "de" between day, month name and year.
            relatorio.Replace("#E8", leitorSQL("cnome").ToString & " / " & leitorSQL("cuf").ToString & "," & formatarData(Today.ToString, " dd 'de' MMMM 'de' yyyy"))


            ' Closed before the same variable is reassigned, because each query reuses leitorSQL.
            leitorSQL.Close()
            ''dados da venda e do cliente
            leitorSQL = selecionarSQL("select venda.ncodigo ,venda.ncliente, venda.cnumero, venda.ddata, venda.nvalor_corrigido, cliente.cfantasia, cliente.cendereco, cliente.cnumero as numerocliente, cliente.cbairro, cidade.cnome, cidade.cuf, cliente.ccep, cliente.dnascimento, cliente.ccnpj, cliente.cie, cliente.nsexo, cliente.cestado_civil, cliente.cprofissao, cliente.cobs from cidade, cliente, venda where venda.ncodigo = " & codigoVenda & " and venda.ncliente = cliente.ncodigo and cliente.ncidade = cidade.ncodigo")
            ' The query above joins the sale to its customer and the customer's city. An unknown
            ' sale code gives no row, and the unchecked Read leads to an exception when the first
            ' column is read.
            leitorSQL.Read()

            relatorio.Replace("#A5", leitorSQL("ncodigo").ToString)
            relatorio.Replace("#A6", leitorSQL("ncliente").ToString)
            relatorio.Replace("#A7", leitorSQL("cnumero").ToString)
            relatorio.Replace("#A8", formatarData(leitorSQL("ddata").ToString))
            relatorio.Replace("#A9", leitorSQL("cfantasia").ToString)

            ' The customer address is the street followed by the house number aliased as
            ' numerocliente. That alias keeps it apart from venda.cnumero, which fills #A7.
            relatorio.Replace("#B1", leitorSQL("cendereco").ToString & " " & leitorSQL("numerocliente").ToString)
            relatorio.Replace("#B2", leitorSQL("cbairro").ToString)
            relatorio.Replace("#B3", leitorSQL("cnome").ToString)
            relatorio.Replace("#B4", leitorSQL("cuf").ToString)
            relatorio.Replace("#B5", leitorSQL("ccep").ToString)
            relatorio.Replace("#B7", leitorSQL("ccnpj").ToString)

            relatorio.Replace("#C1", leitorSQL("cie").ToString)
            relatorio.Replace("#C6", leitorSQL("cestado_civil").ToString)
            relatorio.Replace("#C7", leitorSQL("cprofissao").ToString)

            relatorio.Replace("#D1", leitorSQL("cobs").ToString)
            ' FormatCurrency with 2 decimals uses the current regional currency settings, and the
            ' same applies to every currency value in this module.
            relatorio.Replace("#D7", FormatCurrency(leitorSQL("nvalor_corrigido"), 2))

            ''verificando se existe DbNull
            If IsDBNull(leitorSQL("dnascimento")) = True Then
                ' A null birth date is replaced with espacoHTML instead of being passed to
                ' formatarData.
                relatorio.Replace("#B6", espacoHTML)
            Else
                relatorio.Replace("#B6", formatarData(leitorSQL("dnascimento").ToString))
            End If


            ' nsexo 0 maps to "Feminino", 1 maps to "Masculino", and any other number leaves
            ' espacoHTML in #C5.
            If CInt(leitorSQL("nsexo")) = 0 Then
                relatorio.Replace("#C5", "Feminino")
            ElseIf CInt(leitorSQL("nsexo")) = 1 Then
                relatorio.Replace("#C5", "Masculino")
            Else
                relatorio.Replace("#C5", espacoHTML)
            End If

            leitorSQL.Close()

            ''dados conta_receber para primeira parcela
            leitorSQL = selecionarSQL("select nvalor,dvencimento from conta_receber where nvenda = " & codigoVenda & " order by ncodigo asc limit 1")
            ' The first installment is the conta_receber row of this sale with the lowest ncodigo
            ' ("limit 1"). Its value fills #D3 and its due date fills #D8. With no rows, both
            ' markers get espacoHTML.
            If leitorSQL.Read = True Then
                relatorio.Replace("#D3", FormatCurrency(leitorSQL("nvalor"), 2))
                relatorio.Replace("#D8", formatarData(leitorSQL("dvencimento").ToString))
            Else
                relatorio.Replace("#D3", espacoHTML)
                relatorio.Replace("#D8", espacoHTML)
            End If
            leitorSQL.Close()

            ''dados parcelas
            leitorSQL = selecionarSQL("select count(*),conta_receber.nvalor from venda,conta_receber where venda.ncodigo = conta_receber.nvenda and nvenda = " & codigoVenda & " and venda.ddata <> conta_receber.dvencimento group by conta_receber.nvalor")

            ' The query above counts the sale's receivables whose due date differs from the sale
            ' date, grouped by value, so an installment due on the sale day is left out. Each
            ' group appends text, e.g. groups (3, 100) and (1, 50) give "3 parcela(s) de " +
            ' currency(100) + " - 1 parcela(s) de " + currency(50) + " - ". The unnamed count(*)
            ' column is read by the name "count", and the query sets no group order.
            While leitorSQL.Read
                msg_valores += leitorSQL("count").ToString & " parcela(s) de " & FormatCurrency(leitorSQL("nvalor"), 2) & " - "
            End While

            leitorSQL.Close()

            ' Mid keeps the first Length - 3 characters, which removes the trailing " - " left by
            ' the last group.
            If msg_valores.Length > 0 Then
                msg_valores = Mid(msg_valores, 1, msg_valores.Length - 3)
            Else
                msg_valores = espacoHTML
            End If

            relatorio.Replace("#D4", msg_valores)

            ''dados conta_receber para última parcela
            leitorSQL = selecionarSQL("select nvalor,dvencimento from conta_receber where nvenda = " & codigoVenda & " order by ncodigo desc limit 1")
            ' The last installment is the row with the highest ncodigo, and only its due date is
            ' used, for #D9.
            If leitorSQL.Read = True Then
                relatorio.Replace("#D9", formatarData(leitorSQL("dvencimento").ToString))
            Else
                relatorio.Replace("#D9", espacoHTML)
            End If

            leitorSQL.Close()

            ' Always passes True, so the contract is shown whenever execution reaches this line,
            ' in portrait orientation.
            mostrarRelatorio(relatorio.ToString, True, "retrato")

        Catch erro As Exception
            ' Only the database reader is closed here.
            mostrarErro(erro)
            If leitorSQL IsNot Nothing Then leitorSQL.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Monta o relatório de produtos vendidos por subgrupo (Resumido)
    ''' </summary>
    ''' <param name="dataInicial">A data inicial.</param>
    ''' <param name="dataFinal">A data final.</param>
    ''' <remarks></remarks>
    Public Sub relatorioProdutosVendidosSubGrupoResumido(dataInicial As String, dataFinal As String)

        ' Groups items of sales of type 'V' in the date range by subgroup. somaQuantidade sums
        ' nqtde, and somaTotal sums nbase_comissao, not price times quantity. Rows are ordered by
        ' subgroup description.
        Dim comando As String = "select subgrupo.ncodigo as codigosubgrupo, subgrupo.cdescricao, sum(item_da_venda.nqtde) as somaQuantidade, sum(item_da_venda.nbase_comissao) as somaTotal from venda, item_da_venda, peca, produto, subgrupo where venda.ctipo = 'V' and venda.ddata between '" & CvDataFB(dataInicial) & "' and '" & CvDataFB(dataFinal) & "' and venda.ncodigo = item_da_venda.nvenda and item_da_venda.npeca = peca.ncodigo and peca.nproduto = produto.ncodigo and produto.nsubgrupo = subgrupo.ncodigo group by subgrupo.ncodigo order by subgrupo.cdescricao"

        Dim leitor As Common.DbDataReader = Nothing

        Try

            ' The grand totals add each subgroup's sums as the rows are read, and they print as 0
            ' when nothing matched.
            Dim somaQtdeTotal As Integer = 0
            Dim somaValorTotal As Double = 0

            leitor = selecionarSQL(comando)

            ''Montando o relatório
            Dim relatorio As New Text.StringBuilder
            relatorio.AppendLine("<html>")
            relatorio.AppendLine("	<head>")
            relatorio.AppendLine("		<title>Relação de produtos vendidos por subgrupo</title>")
            relatorio.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            relatorio.AppendLine(getEstilo)
            relatorio.AppendLine("	</head>")
            relatorio.AppendLine("<body>")
            relatorio.AppendLine("		<table align='center'>")
            relatorio.AppendLine("			<tr>")
            relatorio.AppendLine("				<td colspan='3' class='titulo'>")
            relatorio.AppendLine(nome_empresa)
            relatorio.AppendLine("				</td>")
            relatorio.AppendLine("			</tr>")
            relatorio.AppendLine("			<tr>")
            relatorio.AppendLine("				<td colspan='3' class='primeiroSubTitulo'>Relação de produtos vendidos por subgrupo (resumido)</td>")
            relatorio.AppendLine("			</tr>")
            relatorio.AppendLine("			<tr>")
            relatorio.AppendLine("				<td colspan='3' class='segundoSubTitulo'>Período de " & dataInicial & " a " & dataFinal & "</td>")
            relatorio.AppendLine("			</tr>")
            relatorio.AppendLine("			<tr style='height: 10mm;'>")
            relatorio.AppendLine("				<td colspan='3'></td>")
            relatorio.AppendLine("			</tr>")

            relatorio.AppendLine("           <tr>")
            relatorio.AppendLine("             <td class='colunaEsquerda'>")
            relatorio.AppendLine("                SUBGRUPO")
            relatorio.AppendLine("             </td>")
            relatorio.AppendLine("             <td class='colunaCentro'>")
            relatorio.AppendLine("               QUANTIDADE TOTAL")
            relatorio.AppendLine("             </td>")
            relatorio.AppendLine("             <td class='colunaCentro'>")
            relatorio.AppendLine("               VALOR TOTAL")
            relatorio.AppendLine("             </td>")
            relatorio.AppendLine("           </tr>")

            relatorio.AppendLine("			<tr>")
            relatorio.AppendLine("				<td colspan='3'>")
            relatorio.AppendLine("					<hr>")
            relatorio.AppendLine("				</td>")
            relatorio.AppendLine("			</tr>")

            ' Captured before the loop, since the reader has been fully consumed once the loop
            ' ends. This value becomes the display flag.
            Dim possuiRegistro As Boolean = leitor.HasRows

            While leitor.Read

                ' Implicit conversions from the reader's Object values: a non-integral quantity
                ' sum is rounded when assigned to Integer, and a DBNull value would throw.
                Dim qtdeSubTotal As Integer = leitor("somaQuantidade")
                Dim valorSubTotal As Double = leitor("somaTotal")

                relatorio.AppendLine("<tr>")
                relatorio.AppendLine("	<td align='left' style='width: 60%'>")
                relatorio.AppendLine("      " & leitor("cdescricao").ToString)
                relatorio.AppendLine("   </td>")

                relatorio.AppendLine("   <td align='center' style='width: 20%'>")
                relatorio.AppendLine("   " & qtdeSubTotal)
                relatorio.AppendLine("   </td>")

                relatorio.AppendLine("   <td align='center' style='width: 20%'>")
                relatorio.AppendLine("      " & FormatCurrency(valorSubTotal, 2))
                relatorio.AppendLine("   </td>")

                relatorio.AppendLine("</tr>")

                ' Running totals shown in the TOTAL GERAL row below.
                somaQtdeTotal += qtdeSubTotal
                somaValorTotal += valorSubTotal
            End While

            relatorio.AppendLine("			<tr>")
            relatorio.AppendLine("				<td colspan='3'>")
            relatorio.AppendLine("					<hr>")
            relatorio.AppendLine("				</td>")
            relatorio.AppendLine("			</tr>")

            relatorio.AppendLine("			<tr style='height: 3mm;'>")
            relatorio.AppendLine("				<td colspan='3'></td>")
            relatorio.AppendLine("			</tr>")

            relatorio.AppendLine("			<tr>")
            ' The label goes in the subgroup column so the totals line up under the quantity and
            ' value columns.
            relatorio.AppendLine("				<td align='right'><b>TOTAL GERAL</b></td>")
            relatorio.AppendLine("				<td align='center'>" & somaQtdeTotal & "</td>")
            relatorio.AppendLine("				<td align='center'>" & FormatCurrency(somaValorTotal, 2) & "</td>")
            relatorio.AppendLine("			</tr>")

            relatorio.AppendLine("		</table>")
            relatorio.AppendLine("	</body>")
            relatorio.AppendLine("</html>")

            ' Closed before the report is shown. The flag passed next is False when the query
            ' returned no rows, and the orientation is portrait.
            leitor.Close()

            ''Mostrando o relatório
            ModuloRelatorioUteis.mostrarRelatorio(relatorio.ToString, possuiRegistro, "retrato")

        Catch erro As Exception
            mostrarErro(erro)
            If leitor IsNot Nothing Then leitor.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Monta o relatório de produtos vendidos por subgrupo (Analítico)
    ''' </summary>
    ''' <param name="dataInicial">A data inicial.</param>
    ''' <param name="dataFinal">A data final.</param>
    ''' <remarks></remarks>
    Public Sub relatorioProdutosVendidosSubGrupo(dataInicial As String, dataFinal As String)

        Dim leitor As Common.DbDataReader = Nothing

        Try

            ' possuiRegistro becomes the display flag. primeiro tells the loop to write a subgroup
            ' heading. codigoSubGrupo holds the code of the row just printed, and
            ' temProximoRegistro holds the result of reading ahead. The subgroup sums are reset at
            ' each new heading, while the general sums run across the whole report.
            Dim possuiRegistro As Boolean = False
            Dim somaQuantidadeSubGrupo As Double = 0
            Dim somaTotalSubGrupo As Double = 0
            Dim somaQuantidadeGeral As Double = 0
            Dim somaTotalGeral As Double = 0
            Dim primeiro As Boolean = True
            Dim codigoSubGrupo As String = ""
            Dim temProximoRegistro As Boolean

            ' Returns one row per item sold, ordered by subgroup description and then customer
            ' name. The loop below relies on rows of one subgroup being contiguous, so two
            ' subgroups sharing a description could interleave and produce several blocks for the
            ' same name. cliente.ncodigo is read below under the column name "ncodigo".
            leitor = selecionarSQL("select subgrupo.ncodigo as codigosubgrupo, subgrupo.cdescricao, peca.cidentificacao, produto.cmodelo, peca.ctamanho, peca.ccor, item_da_venda.nqtde, peca.npreco_venda_vista, item_da_venda.nbase_comissao, cliente.ncodigo, cliente.cfantasia from cliente, venda, item_da_venda, peca, produto, subgrupo where venda.ctipo = 'V' and venda.ddata between '" & CvDataFB(dataInicial) & "' and '" & CvDataFB(dataFinal) & "' and venda.ncliente = cliente.ncodigo and venda.ncodigo = item_da_venda.nvenda and item_da_venda.npeca = peca.ncodigo and peca.nproduto = produto.ncodigo and produto.nsubgrupo = subgrupo.ncodigo order by subgrupo.cdescricao, cliente.cfantasia")

            ''Montando o relatório
            Dim relatorio As New Text.StringBuilder
            relatorio.AppendLine("<html>")
            relatorio.AppendLine("	<head>")
            relatorio.AppendLine("		<title>Relação de produtos vendidos por subgrupo</title>")
            relatorio.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            relatorio.AppendLine(getEstilo)
            relatorio.AppendLine("	</head>")
            relatorio.AppendLine("<body>")
            relatorio.AppendLine("		<table align='center' style='width: 270mm'>")
            relatorio.AppendLine("			<tr>")
            relatorio.AppendLine("				<td colspan='9' class='titulo'>")
            relatorio.AppendLine(nome_empresa)
            relatorio.AppendLine("				</td>")
            relatorio.AppendLine("			</tr>")
            relatorio.AppendLine("			<tr>")
            relatorio.AppendLine("				<td colspan='9' class='primeiroSubTitulo'>Relação de produtos vendidos por subgrupo</td>")
            relatorio.AppendLine("			</tr>")
            relatorio.AppendLine("			<tr>")
            relatorio.AppendLine("				<td colspan='9' class='segundoSubTitulo'>Período de " & dataInicial & " a " & dataFinal & "</td>")
            relatorio.AppendLine("			</tr>")
            relatorio.AppendLine("			<tr style='height: 10mm;'>")
            relatorio.AppendLine("				<td colspan='9'></td>")
            relatorio.AppendLine("			</tr>")

            ' This is a control-break loop with read-ahead: the first row is read here, and each
            ' later Read happens at the end of the loop body. Trace for codes A, A, B: row 1
            ' writes the A heading. Reading ahead finds A again and continues. Row 2 reads ahead
            ' to B, so the A subtotal is written. Row 3 writes the B heading, the next read fails,
            ' and the B subtotal is written before exiting.
            If leitor.Read = True Then
                Do
                    possuiRegistro = True

                    ' When primeiro is set, this row starts a subgroup, so its sums are zeroed and
                    ' its heading and column captions are written before the item row.
                    If primeiro = True Then

                        primeiro = False
                        somaQuantidadeSubGrupo = 0
                        somaTotalSubGrupo = 0

                        relatorio.AppendLine("<tr>")
                        relatorio.AppendLine("	<td colspan='9' align='left'>")
                        relatorio.AppendLine("<b>SUBGRUPO:</b> " & leitor("cdescricao").ToString)
                        relatorio.AppendLine("	</td>")
                        relatorio.AppendLine("</tr>")
                        relatorio.AppendLine("<tr>")
                        relatorio.AppendLine("	<td colspan='9'>")
                        relatorio.AppendLine("		<hr>")
                        relatorio.AppendLine("	</td>")
                        relatorio.AppendLine("</tr>")

                        ''cabecalho dos produtos
                        relatorio.AppendLine("<tr>")
                        relatorio.AppendLine("	<td class='colunaEsquerda' 	style='width: 11%;'>COD. BARRA</td>")
                        relatorio.AppendLine("	<td class='colunaEsquerda' 	style='width: 24%;'>MODELO</td>")
                        relatorio.AppendLine("	<td class='colunaCentro' 	style='width: 6%;'>TAMANHO</td>")
                        relatorio.AppendLine("	<td class='colunaEsquerda' 	style='width: 9%;'>COR</td>")
                        relatorio.AppendLine("	<td class='colunaCentro' 	style='width: 6%;'>QTDE</td>")
                        relatorio.AppendLine("	<td class='colunaCentro' 	style='width: 7%;'>PRECO</td>")
                        relatorio.AppendLine("	<td class='colunaEsquerda' 	style='width: 7%;'>TOTAL</td>")
                        ' The customer caption spans two columns because the customer code and
                        ' name are written in separate cells.
                        relatorio.AppendLine("	<td class='colunaEsquerda' 	style='width: 30%;' colspan='2'>CLIENTE</td>")
                        relatorio.AppendLine("</tr>")

                    End If

                    relatorio.AppendLine("<tr>")
                    relatorio.AppendLine("	<td align='left'>" & leitor("cidentificacao").ToString & "</td>")
                    relatorio.AppendLine("	<td align='left'>" & leitor("cmodelo").ToString & "</td>")
                    relatorio.AppendLine("	<td align='center'>" & leitor("ctamanho").ToString & "</td>")
                    relatorio.AppendLine("	<td align='left'>" & leitor("ccor").ToString & "</td>")
                    relatorio.AppendLine("	<td align='center'>" & CInt(leitor("nqtde")) & "</td>")
                    relatorio.AppendLine("	<td align='center'>" & FormatCurrency(leitor("npreco_venda_vista"), 2) & "</td>")
                    relatorio.AppendLine("	<td align='left'>" & FormatCurrency(leitor("nbase_comissao"), 2) & "</td>")
                    relatorio.AppendLine("	<td align='left'>" & leitor("ncodigo").ToString & "</td>")
                    relatorio.AppendLine("	<td align='left'>" & leitor("cfantasia").ToString & "</td>")
                    relatorio.AppendLine("</tr>")

                    ' Each quantity and value goes into both the subgroup sum and the general sum.
                    ' CDbl on a DBNull column would throw.
                    somaQuantidadeSubGrupo += CDbl(leitor("nqtde"))
                    somaTotalSubGrupo += CDbl(leitor("nbase_comissao"))

                    somaQuantidadeGeral += CDbl(leitor("nqtde"))
                    somaTotalGeral += CDbl(leitor("nbase_comissao"))

                    ' Saved before reading ahead, because after Read the reader points at the next
                    ' row.
                    codigoSubGrupo = leitor("codigosubgrupo").ToString

                    ' When this returns True the reader already sits on the next row, so the top
                    ' of the loop must not call Read again.
                    temProximoRegistro = leitor.Read

                    If temProximoRegistro = True Then

                        ' A matching code means the same subgroup goes on, and Continue Do skips
                        ' the subtotal and goes back to the top of the Do.
                        If leitor("codigosubgrupo").ToString = codigoSubGrupo Then
                            Continue Do
                        End If

                    End If

                    ''Totalizador para o subgrupo
                    relatorio.AppendLine("<tr style='height: 3mm;'>")
                    relatorio.AppendLine("	<td colspan='9'></td>")
                    relatorio.AppendLine("</tr>")

                    relatorio.AppendLine("<tr>")
                    relatorio.AppendLine("	<td align='right' colspan='4'><b>SUBTOTAL</b></td>")
                    ' CInt rounds the Double quantity sum for display.
                    relatorio.AppendLine("	<td align='center'>" & CInt(somaQuantidadeSubGrupo) & "</td>")
                    relatorio.AppendLine("	<td align='center'>" & espacoHTML & "</td>")
                    relatorio.AppendLine("	<td align='left' colspan='3'>" & FormatCurrency(somaTotalSubGrupo, 2) & "</td>")
                    relatorio.AppendLine("</tr>")

                    ''zerando para que seja iniciado o primeiro com o proximo registro
                    primeiro = True

                    ' The loop ends only after the last subtotal is written. Otherwise primeiro is
                    ' already True, and the next pass starts a new heading with the current row.
                    If temProximoRegistro = False Then Exit Do

                Loop

            End If

            ''Totalizador geral
            relatorio.AppendLine("			<tr>")
            ' The grand total rows are written even when no row was read, and then show zeros.
            relatorio.AppendLine("				<td colspan='9'>")
            relatorio.AppendLine("					<hr>")
            relatorio.AppendLine("				</td>")
            relatorio.AppendLine("			</tr>")

            relatorio.AppendLine("			<tr style='height: 3mm;'>")
            relatorio.AppendLine("				<td colspan='9'></td>")
            relatorio.AppendLine("			</tr>")

            relatorio.AppendLine("			<tr>")
            relatorio.AppendLine("				<td align='right' colspan='4'><b>TOTAL</b></td>")
            relatorio.AppendLine("				<td align='center'>" & CInt(somaQuantidadeGeral) & "</td>")
            relatorio.AppendLine("				<td align='center'>" & espacoHTML & "</td>")
            relatorio.AppendLine("				<td align='left' colspan='3'>" & FormatCurrency(somaTotalGeral, 2) & "</td>")
            relatorio.AppendLine("			</tr>")


            relatorio.AppendLine("		</table>")
            relatorio.AppendLine("	</body>")
            relatorio.AppendLine("</html>")

            ' The reader is closed before the report is shown, with possuiRegistro False when the
            ' query returned nothing and landscape orientation.
            leitor.Close()

            ''Mostrando o relatório
            ModuloRelatorioUteis.mostrarRelatorio(relatorio.ToString, possuiRegistro, "paisagem")

        Catch erro As Exception
            ' The error is reported, and the reader is closed only if the query had returned one.
            mostrarErro(erro)
            If leitor IsNot Nothing Then leitor.Close()
        End Try

    End Sub


End Module
