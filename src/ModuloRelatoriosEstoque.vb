''' <summary>
''' Builds stock reports as HTML text and passes each finished page to
''' ModuloRelatorioUteis.mostrarRelatorio. Every public Sub follows the same path. It runs its
''' queries through ModuloDataBase.selecionarSQL and appends a head and title rows, using
''' getEstilo() and ModuloInicial.nome_empresa, to a StringBuilder. It turns each reader row into
''' table cells, in most reports while adding running totals, then closes the reader and passes the
''' page, a flag saying whether any data row was written, and the word 'paisagem' or 'retrato'. Most
''' reports read view_estoque_subgrupo_marca. The extract reports walk rows sorted by a key and read
''' one row ahead, so they can write group headers and subtotals when the key changes. Nothing is
''' shared between calls: each Sub owns its reader and totals, and any exception is shown through
''' ModuloValidacoes.mostrarErro, after which the reader, if one was assigned, is closed.
''' </summary>
Public Module ModuloRelatoriosEstoque

    ''' <summary>
    ''' Lists every piece with positive stock, ordered by identificacao, across ten columns. Each
    ''' row shows its stock valued at cost and at sale price as qtde × unit value. Three grand
    ''' totals follow the rows: pieces, cost and sale. Nothing is filtered by marca, colecao or
    ''' grupo.
    ''' </summary>
    Public Sub relatorioGeralEstoquePrecoCustoVenda()

        ' Declared before Try so the Catch block can still see the reader and close it when a
        ' later step fails.
        Dim dr As Common.DbDataReader = Nothing

        Try
            ' Becomes True only after the loop has written at least one data row, and is passed
            ' unchanged to mostrarRelatorio.
            Dim temRegistros As Boolean = False

            ' Kept as Double because the money totals are fractional; the piece total is converted
            ' with CInt only when it is printed.
            Dim totalPecas As Double = 0
            Dim totalCusto As Double = 0
            Dim totalVenda As Double = 0

            ' The qtde > 0 filter drops pieces with zero or negative stock, so those add nothing
            ' to any total; identificacao is the value printed under COD. BARRA, so the listing
            ' follows that code.
            dr = ModuloDataBase.selecionarSQL("select * from view_estoque_subgrupo_marca where qtde > 0 order by identificacao")

            ' The whole page is built in memory and handed over only once complete, so an
            ' exception in the middle of the loop never shows a partial report.
            Dim html As New System.Text.StringBuilder()
            html.AppendLine("<html>")
            html.AppendLine("	<head>")
            html.AppendLine("		<title>Estoque</title>")
            ' The page declares ISO-8859-1, a character set that includes the accented letters
            ' used in labels such as PEÇAS.
            html.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            html.AppendLine(getEstilo())
            html.AppendLine("	</head>")
            html.AppendLine("<body>")

            ' The ten header cells below fix the column count; every full-width row in this report
            ' uses colspan='10' to match it.
            html.AppendLine("		<table align='center' style='width: 270mm'>")

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='10' class='titulo'>")
            html.AppendLine(ModuloInicial.nome_empresa)
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='10' class='primeiroSubTitulo'>Estoque</td>")
            html.AppendLine("			</tr>")

            ' Empty 10 mm row separating the titles from the column headers.
            html.AppendLine("			<tr style='height: 10mm;'>")
            html.AppendLine("				<td colspan='10'></td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr>")
            html.AppendLine("				<td class='colunaEsquerda'>REF</td>")
            html.AppendLine("				<td class='colunaEsquerda'>COD. BARRA</td>")
            html.AppendLine("				<td class='colunaEsquerda'>MARCA</td>")
            html.AppendLine("				<td class='colunaEsquerda'>SUBGRUPO</td>")
            html.AppendLine("				<td class='colunaEsquerda'>MODELO</td>")
            html.AppendLine("				<td class='colunaEsquerda'>TAM</td>")
            html.AppendLine("				<td class='colunaEsquerda'>COR</td>")
            html.AppendLine("				<td class='colunaCentro'>ESTOQUE</td>")
            html.AppendLine("				<td class='colunaCentro'>CUSTO</td>")
            html.AppendLine("				<td class='colunaCentro'>VENDA</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='10'>")
            html.AppendLine("					<hr>")
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")

            ' Reads rows one at a time. With an empty result the loop body never runs: the totals
            ' stay zero, temRegistros stays False, and the headers and zero totals are still built
            ' and passed on.
            While dr.Read

                ' Cells are appended in the same order as the ten header cells, so adding or
                ' removing a cell here needs the same change in the header row and in every
                ' colspan.
                html.AppendLine("		<tr>")
                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("referencia").ToString)
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("identificacao").ToString)
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("marca").ToString)
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("subgrupo").ToString)
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("modelo").ToString)
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("tamanho").ToString)
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("cor").ToString)
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='center'>")
                ' CInt rounds qtde to a whole number, with a .5 value going to the nearest even
                ' number, and raises an exception if the column is DBNull.
                html.AppendLine(CInt(dr("qtde")))
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='center'>")
                ' Stock value at cost is qtde × custo; for example 3 pieces at 12.40 give 37.20,
                ' printed by FormatCurrency in the current culture's currency format with two
                ' decimals.
                html.AppendLine(FormatCurrency(CDbl(dr("qtde")) * CDbl(dr("custo")), 2))
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='center'>")
                html.AppendLine(FormatCurrency(CDbl(dr("qtde")) * CDbl(dr("venda")), 2))
                html.AppendLine("			</td>")

                ' The totals add the same products that were printed above, so each footer value
                ' equals the sum of the unrounded row values; rounding happens only inside
                ' FormatCurrency when printed.
                totalPecas += CDbl(dr("qtde"))
                totalCusto += CDbl(dr("qtde")) * CDbl(dr("custo"))
                totalVenda += CDbl(dr("qtde")) * CDbl(dr("venda"))

                temRegistros = True

            End While

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='10'>")
            html.AppendLine("					<hr>")
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr>")
            ' totalPecas is summed as Double and turned into an integer here; for example rows of
            ' 7 and 5 pieces print 12.
            html.AppendLine("				<td colspan='10' class='total'>TOTAL DE PEÇAS: " & CInt(totalPecas) & "</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='10' class='total'>TOTAL DE CUSTO: " & FormatCurrency(totalCusto, 2) & "</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='10' class='total'>TOTAL DE VENDA: " & FormatCurrency(totalVenda, 2) & "</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("		</table>")

            html.AppendLine("	</body>")
            html.AppendLine("</html>")

            ' Closed before mostrarRelatorio runs, so the database reader is released before the
            ' report is displayed.
            dr.Close()

            ModuloRelatorioUteis.mostrarRelatorio(html.ToString(), temRegistros, "paisagem")

        Catch ex As Exception
            ' Reached on any exception: from the query, from CInt or CDbl on a DBNull or
            ' non-numeric column, or from mostrarRelatorio. The error is shown and the reader is
            ' closed when one was assigned. mostrarRelatorio is never called when the failure
            ' happens before it.
            ModuloValidacoes.mostrarErro(ex)
            If dr IsNot Nothing Then
                dr.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Same columns and totals as relatorioGeralEstoquePrecoCustoVenda, limited to one codigo_marca
    ''' and one colecao. The codes arrive as strings and are converted to numbers for the query. The
    ''' two names only label the subtitle.
    ''' </summary>
    Public Sub relatorioGeralEstoquePrecoCustoVendaPorMarcaColecao(ByVal codigoMarca As String, ByVal nomeMarca As String, ByVal codigoColecao As String, ByVal nomeColecao As String)

        Dim dr As Common.DbDataReader = Nothing

        Try
            Dim temRegistros As Boolean = False

            Dim totalPecas As Double = 0
            Dim totalCusto As Double = 0
            Dim totalVenda As Double = 0
            ' CLng turns each code string into a Long before concatenation, so only a number is
            ' written into the SQL text. A code that is not numeric raises InvalidCastException
            ' and ends in the Catch block without a report.
            dr = ModuloDataBase.selecionarSQL("select * from view_estoque_subgrupo_marca where qtde > 0 and codigo_marca = " & CLng(codigoMarca) & " and colecao = " & CLng(codigoColecao) & " order by identificacao")

            Dim html As New System.Text.StringBuilder()
            html.AppendLine("<html>")
            html.AppendLine("	<head>")
            html.AppendLine("		<title>Estoque</title>")
            html.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            html.AppendLine(getEstilo())
            html.AppendLine("	</head>")
            html.AppendLine("<body>")

            html.AppendLine("		<table align='center' style='width: 270mm'>")

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='10' class='titulo'>")
            html.AppendLine(ModuloInicial.nome_empresa)
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='10' class='primeiroSubTitulo'>Estoque</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr>")
            ' nomeMarca and nomeColecao are printed as given; they play no part in selecting rows,
            ' so a caller passing a name that doesn't match the codes gets a mislabeled page.
            html.AppendLine("				<td colspan='10' class='segundoSubTitulo'>Marca: " & nomeMarca & " - Coleção: " & nomeColecao & "</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr style='height: 10mm;'>")
            html.AppendLine("				<td colspan='10'></td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr>")
            html.AppendLine("				<td class='colunaEsquerda'>REF</td>")
            html.AppendLine("				<td class='colunaEsquerda'>COD. BARRA</td>")
            html.AppendLine("				<td class='colunaEsquerda'>MARCA</td>")
            html.AppendLine("				<td class='colunaEsquerda'>SUBGRUPO</td>")
            html.AppendLine("				<td class='colunaEsquerda'>MODELO</td>")
            html.AppendLine("				<td class='colunaEsquerda'>TAM</td>")
            html.AppendLine("				<td class='colunaEsquerda'>COR</td>")
            html.AppendLine("				<td class='colunaCentro'>ESTOQUE</td>")
            html.AppendLine("				<td class='colunaCentro'>CUSTO</td>")
            html.AppendLine("				<td class='colunaCentro'>VENDA</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='10'>")
            html.AppendLine("					<hr>")
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")

            ' This loop repeats the general report cell for cell, so a column change made in one
            ' of the two methods has to be copied to the other.
            While dr.Read

                html.AppendLine("		<tr>")
                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("referencia").ToString)
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("identificacao").ToString)
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("marca").ToString)
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("subgrupo").ToString)
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("modelo").ToString)
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("tamanho").ToString)
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("cor").ToString)
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='center'>")
                html.AppendLine(CInt(dr("qtde")))
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='center'>")
                html.AppendLine(FormatCurrency(CDbl(dr("qtde")) * CDbl(dr("custo")), 2))
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='center'>")
                html.AppendLine(FormatCurrency(CDbl(dr("qtde")) * CDbl(dr("venda")), 2))
                html.AppendLine("			</td>")

                ' Totals accumulate exactly as in the general report, but only over the rows of
                ' the chosen marca and colecao.
                totalPecas += CDbl(dr("qtde"))
                totalCusto += CDbl(dr("qtde")) * CDbl(dr("custo"))
                totalVenda += CDbl(dr("qtde")) * CDbl(dr("venda"))

                temRegistros = True

            End While

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='10'>")
            html.AppendLine("					<hr>")
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='10' class='total'>TOTAL DE PEÇAS: " & CInt(totalPecas) & "</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='10' class='total'>TOTAL DE CUSTO: " & FormatCurrency(totalCusto, 2) & "</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='10' class='total'>TOTAL DE VENDA: " & FormatCurrency(totalVenda, 2) & "</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("		</table>")

            html.AppendLine("	</body>")
            html.AppendLine("</html>")

            dr.Close()

            ' The flag stays False when the marca/colecao pair has no piece with positive stock.
            ModuloRelatorioUteis.mostrarRelatorio(html.ToString(), temRegistros, "paisagem")

        Catch ex As Exception
            ModuloValidacoes.mostrarErro(ex)
            If dr IsNot Nothing Then
                dr.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Quantity-only version of the general listing: same query and ordering, eight columns without
    ''' money values, and a single piece total.
    ''' </summary>
    Public Sub relatorioGeralEstoque()

        Dim dr As Common.DbDataReader = Nothing

        Try
            Dim temRegistros As Boolean = False

            ' Only a piece total is kept because this report prints no cost or sale columns.
            Dim totalPecas As Double = 0

            dr = ModuloDataBase.selecionarSQL("select * from view_estoque_subgrupo_marca where qtde > 0 order by identificacao")

            Dim html As New System.Text.StringBuilder()
            html.AppendLine("<html>")
            html.AppendLine("	<head>")
            html.AppendLine("		<title>Relatório Geral do Estoque</title>")
            html.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            html.AppendLine(getEstilo())
            html.AppendLine("	</head>")
            html.AppendLine("<body>")

            html.AppendLine("		<table align='center' style='width: 270mm'>")

            html.AppendLine("			<tr>")
            ' colspan='8' matches the eight header cells of this report, two fewer than the priced
            ' version.
            html.AppendLine("				<td colspan='8' class='titulo'>")
            html.AppendLine(ModuloInicial.nome_empresa)
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='8' class='primeiroSubTitulo'>Relatório Geral do Estoque</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr style='height: 10mm;'>")
            html.AppendLine("				<td colspan='8'></td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr>")
            html.AppendLine("				<td class='colunaEsquerda'>REF</td>")
            html.AppendLine("				<td class='colunaEsquerda'>COD. BARRA</td>")
            html.AppendLine("				<td class='colunaEsquerda'>MARCA</td>")
            html.AppendLine("				<td class='colunaEsquerda'>SUBGRUPO</td>")
            html.AppendLine("				<td class='colunaEsquerda'>MODELO</td>")
            html.AppendLine("				<td class='colunaEsquerda'>TAM</td>")
            html.AppendLine("				<td class='colunaEsquerda'>COR</td>")
            html.AppendLine("				<td class='colunaCentro'>ESTOQUE</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='8'>")
            html.AppendLine("					<hr>")
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")

            While dr.Read

                html.AppendLine("		<tr>")
                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("referencia").ToString)
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("identificacao").ToString)
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("marca").ToString)
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("subgrupo").ToString)
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("modelo").ToString)
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("tamanho").ToString)
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("cor").ToString)
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='center'>")
                html.AppendLine(CInt(dr("qtde")))
                html.AppendLine("			</td>")

                ' Adds the raw qtde value, not the rounded CInt value shown in the cell; the
                ' rounding is applied once to the sum at the footer.
                totalPecas += CDbl(dr("qtde"))

                temRegistros = True

            End While

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='8'>")
            html.AppendLine("					<hr>")
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='8' class='total'>TOTAL DE PEÇAS: " & CInt(totalPecas) & "</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("		</table>")

            html.AppendLine("	</body>")
            html.AppendLine("</html>")

            ' Closed on the normal path; the Catch block covers the exception path.
            dr.Close()

            ModuloRelatorioUteis.mostrarRelatorio(html.ToString(), temRegistros, "paisagem")

        Catch ex As Exception
            ModuloValidacoes.mostrarErro(ex)
            If dr IsNot Nothing Then
                dr.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Quantity listing limited to rows whose grupo text equals nomeGrupo; the group is chosen by
    ''' name rather than by code, and the same name is shown in the subtitle.
    ''' </summary>
    Public Sub relatorioGeralEstoquePorGrupo(ByVal nomeGrupo As String)

        Dim dr As Common.DbDataReader = Nothing

        Try
            Dim temRegistros As Boolean = False

            Dim totalPecas As Double = 0

            ' Replace doubles each single quote so the name stays one SQL string literal; for
            ' example Kid's is sent as 'Kid''s'. The match is on the whole text, so the name must
            ' equal the stored grupo exactly.
            dr = ModuloDataBase.selecionarSQL("select * from view_estoque_subgrupo_marca where qtde > 0 and grupo = '" & Replace(nomeGrupo, "'", "''") & "' order by identificacao")

            Dim html As New System.Text.StringBuilder()
            html.AppendLine("<html>")
            html.AppendLine("	<head>")
            html.AppendLine("		<title>Relatório Geral do Estoque por Grupo</title>")
            html.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            html.AppendLine(getEstilo())
            html.AppendLine("	</head>")
            html.AppendLine("<body>")

            html.AppendLine("		<table align='center' style='width: 270mm'>")

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='8' class='titulo'>")
            html.AppendLine(ModuloInicial.nome_empresa)
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='8' class='primeiroSubTitulo'>Estoque por Grupo</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr>")
            ' The subtitle shows the name as passed in, not the quote-doubled form used in the
            ' SQL.
            html.AppendLine("				<td colspan='8' class='segundoSubTitulo'>Grupo: " & nomeGrupo & "</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr style='height: 10mm;'>")
            html.AppendLine("				<td colspan='8'></td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr>")
            html.AppendLine("				<td class='colunaEsquerda'>REF</td>")
            html.AppendLine("				<td class='colunaEsquerda'>COD. BARRA</td>")
            html.AppendLine("				<td class='colunaEsquerda'>MARCA</td>")
            html.AppendLine("				<td class='colunaEsquerda'>SUBGRUPO</td>")
            html.AppendLine("				<td class='colunaEsquerda'>MODELO</td>")
            html.AppendLine("				<td class='colunaEsquerda'>TAM</td>")
            html.AppendLine("				<td class='colunaEsquerda'>COR</td>")
            html.AppendLine("				<td class='colunaCentro'>ESTOQUE</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='8'>")
            html.AppendLine("					<hr>")
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")

            ' An unknown or misspelled group name produces no rows, leaving temRegistros False and
            ' the total at zero.
            While dr.Read

                html.AppendLine("		<tr>")
                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("referencia").ToString)
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("identificacao").ToString)
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("marca").ToString)
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("subgrupo").ToString)
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("modelo").ToString)
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("tamanho").ToString)
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("cor").ToString)
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='center'>")
                html.AppendLine(CInt(dr("qtde")))
                html.AppendLine("			</td>")

                ' Same accumulation as the general quantity report, restricted to the chosen
                ' grupo.
                totalPecas += CDbl(dr("qtde"))

                temRegistros = True

            End While

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='8'>")
            html.AppendLine("					<hr>")
            html.AppendLine("				</td>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='8' class='total'>TOTAL DE PEÇAS: " & CInt(totalPecas) & "</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("		</table>")

            html.AppendLine("	</body>")
            html.AppendLine("</html>")

            dr.Close()

            ModuloRelatorioUteis.mostrarRelatorio(html.ToString(), temRegistros, "paisagem")

        Catch ex As Exception
            ModuloValidacoes.mostrarErro(ex)
            If dr IsNot Nothing Then
                dr.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Lists pieces whose qtde_consignada is below zero, with no condition on qtde, and counts
    ''' listed rows instead of summing quantities.
    ''' </summary>
    Public Sub relatorioItensNegativadosCondicional()

        Dim dr As Common.DbDataReader = Nothing

        Try
            Dim temRegistros As Boolean = False

            Dim totalItens As Double = 0

            ' No qtde filter here: a piece is listed whatever its stock, as long as
            ' qtde_consignada is negative.
            dr = ModuloDataBase.selecionarSQL("select * from view_estoque_subgrupo_marca where qtde_consignada < 0 order by identificacao")

            Dim html As New System.Text.StringBuilder()
            html.AppendLine("<html>")
            html.AppendLine("	<head>")
            html.AppendLine("		<title>Relatório de itens negativados na condicional</title>")
            html.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            html.AppendLine(getEstilo())
            html.AppendLine("	</head>")
            html.AppendLine("<body>")

            html.AppendLine("		<table align='center' style='width: 270mm'>")

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='8' class='titulo'>")
            html.AppendLine(ModuloInicial.nome_empresa)
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='8' class='primeiroSubTitulo'>Relatório de itens negativados na condicional</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr style='height: 10mm;'>")
            html.AppendLine("				<td colspan='8'></td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr>")
            html.AppendLine("				<td class='colunaEsquerda'>REF</td>")
            html.AppendLine("				<td class='colunaEsquerda'>COD. BARRA</td>")
            html.AppendLine("				<td class='colunaEsquerda'>MARCA</td>")
            html.AppendLine("				<td class='colunaEsquerda'>SUBGRUPO</td>")
            html.AppendLine("				<td class='colunaEsquerda'>MODELO</td>")
            html.AppendLine("				<td class='colunaEsquerda'>TAM</td>")
            html.AppendLine("				<td class='colunaEsquerda'>COR</td>")
            html.AppendLine("				<td class='colunaCentro'>ESTOQUE</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='8'>")
            html.AppendLine("					<hr>")
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")

            While dr.Read

                html.AppendLine("		<tr>")
                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("referencia").ToString)
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("identificacao").ToString)
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("marca").ToString)
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("subgrupo").ToString)
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("modelo").ToString)
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("tamanho").ToString)
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("cor").ToString)
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='center'>")
                ' The ESTOQUE cell prints qtde; qtde_consignada, the value that selected the row,
                ' is not printed.
                html.AppendLine(CInt(dr("qtde")))
                html.AppendLine("			</td>")

                ' One per row, so the footer is the number of listed pieces; for example three
                ' rows with qtde 2, 0 and 5 give 3, not 7.
                totalItens += 1

                temRegistros = True

            End While

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='8'>")
            html.AppendLine("					<hr>")
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr>")
            ' totalItens is a Double concatenated directly; a whole count such as 3 is printed
            ' without decimals.
            html.AppendLine("				<td colspan='8' class='total'>TOTAL DE ITENS: " & totalItens & "</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("		</table>")

            html.AppendLine("	</body>")
            html.AppendLine("</html>")

            dr.Close()

            ModuloRelatorioUteis.mostrarRelatorio(html.ToString(), temRegistros, "paisagem")

        Catch ex As Exception
            ModuloValidacoes.mostrarErro(ex)
            If dr IsNot Nothing Then
                dr.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Quantity listing for one colecao, sorted by marca rather than by identificacao; nomeColecao
    ''' only labels the subtitle.
    ''' </summary>
    Public Sub relatorioEstoquePorColecao(ByVal codigoColecao As String, ByVal nomeColecao As String)

        Dim dr As Common.DbDataReader = Nothing

        Try
            Dim temRegistros As Boolean = False

            Dim totalPecas As Double = 0

            ' Only marca is sorted, so rows of the same marca keep whatever relative order the
            ' database returns. CLng converts the code string to a number before it reaches the
            ' SQL.
            dr = ModuloDataBase.selecionarSQL("select * from view_estoque_subgrupo_marca where qtde > 0 and colecao = " & CLng(codigoColecao) & " order by marca")

            Dim html As New System.Text.StringBuilder()
            html.AppendLine("<html>")
            html.AppendLine("	<head>")
            html.AppendLine("		<title>Estoque por coleção</title>")
            html.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            html.AppendLine(getEstilo())
            html.AppendLine("	</head>")
            html.AppendLine("<body>")

            html.AppendLine("		<table align='center' style='width: 270mm'>")

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='8' class='titulo'>")
            html.AppendLine(ModuloInicial.nome_empresa)
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='8' class='primeiroSubTitulo'>Estoque por coleção</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr>")
            ' The name is shown as given and is not checked against codigoColecao.
            html.AppendLine("				<td colspan='8' class='segundoSubTitulo'>Coleção: " & nomeColecao & "</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr style='height: 10mm;'>")
            html.AppendLine("				<td colspan='8'></td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr>")
            html.AppendLine("				<td class='colunaEsquerda'>REF</td>")
            html.AppendLine("				<td class='colunaEsquerda'>COD. BARRA</td>")
            html.AppendLine("				<td class='colunaEsquerda'>MARCA</td>")
            html.AppendLine("				<td class='colunaEsquerda'>SUBGRUPO</td>")
            html.AppendLine("				<td class='colunaEsquerda'>MODELO</td>")
            html.AppendLine("				<td class='colunaEsquerda'>TAM</td>")
            html.AppendLine("				<td class='colunaEsquerda'>COR</td>")
            html.AppendLine("				<td class='colunaCentro'>ESTOQUE</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='8'>")
            html.AppendLine("					<hr>")
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")

            While dr.Read

                html.AppendLine("		<tr>")
                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("referencia").ToString)
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("identificacao").ToString)
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("marca").ToString)
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("subgrupo").ToString)
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("modelo").ToString)
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("tamanho").ToString)
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("cor").ToString)
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='center'>")
                html.AppendLine(CInt(dr("qtde")))
                html.AppendLine("			</td>")

                ' Sums raw qtde values across every row of the colecao.
                totalPecas += CDbl(dr("qtde"))

                temRegistros = True

            End While

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='8'>")
            html.AppendLine("					<hr>")
            html.AppendLine("				</td>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='8' class='total'>TOTAL DE PEÇAS: " & CInt(totalPecas) & "</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("		</table>")

            html.AppendLine("	</body>")
            html.AppendLine("</html>")

            dr.Close()

            ModuloRelatorioUteis.mostrarRelatorio(html.ToString(), temRegistros, "paisagem")

        Catch ex As Exception
            ModuloValidacoes.mostrarErro(ex)
            If dr IsNot Nothing Then
                dr.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Stock of one marca with unit prices beside line totals. The MARCA and COD. BARRA columns of
    ''' the general report are not printed, and cost and sale each get a unit column and a qtde ×
    ''' unit column, giving ten columns.
    ''' </summary>
    Public Sub relatorioEstoquePorMarca(ByVal codigoMarca As String, ByVal nomeMarca As String)

        Dim dr As Common.DbDataReader = Nothing

        Try
            Dim temRegistros As Boolean = False

            ' Three totals: pieces, stock at cost, and stock at sale price.
            Dim totalPecas As Double = 0
            Dim totalCusto As Double = 0
            Dim totalVenda As Double = 0

            ' No ORDER BY here, so rows arrive in the database's own order. CLng makes the code a
            ' number before concatenation.
            dr = ModuloDataBase.selecionarSQL("select * from view_estoque_subgrupo_marca where qtde > 0 and codigo_marca = " & CLng(codigoMarca))

            Dim html As New System.Text.StringBuilder()
            html.AppendLine("<html>")
            html.AppendLine("	<head>")
            html.AppendLine("		<title>Estoque por marca</title>")
            html.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            html.AppendLine(getEstilo())
            html.AppendLine("	</head>")
            html.AppendLine("<body>")

            html.AppendLine("		<table align='center' style='width: 270mm'>")

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='10' class='titulo'>")
            html.AppendLine(ModuloInicial.nome_empresa)
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='10' class='primeiroSubTitulo'>Estoque por marca</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='10' class='segundoSubTitulo'>Marca: " & nomeMarca & "</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr style='height: 10mm;'>")
            html.AppendLine("				<td colspan='10'></td>")
            html.AppendLine("			</tr>")

            ' The two TOTAL headers sit right after their unit columns: CUSTO then its total,
            ' VENDA then its total.
            html.AppendLine("			<tr>")
            html.AppendLine("				<td class='colunaEsquerda'>REF</td>")
            html.AppendLine("				<td class='colunaEsquerda'>SUBGRUPO</td>")
            html.AppendLine("				<td class='colunaEsquerda'>MODELO</td>")
            html.AppendLine("				<td class='colunaEsquerda'>TAM</td>")
            html.AppendLine("				<td class='colunaEsquerda'>COR</td>")
            html.AppendLine("				<td class='colunaCentro'>QTDE</td>")
            html.AppendLine("				<td class='colunaCentro'>CUSTO</td>")
            html.AppendLine("				<td class='colunaCentro'>TOTAL</td>")
            html.AppendLine("				<td class='colunaCentro'>VENDA</td>")
            html.AppendLine("				<td class='colunaCentro'>TOTAL</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='10'>")
            html.AppendLine("					<hr>")
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")

            While dr.Read

                html.AppendLine("		<tr>")
                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("referencia").ToString)
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("subgrupo").ToString)
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("modelo").ToString)
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("tamanho").ToString)
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("cor").ToString)
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='center'>")
                html.AppendLine(CInt(dr("qtde")))
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='center'>")
                ' Unit custo formatted straight from the reader value. The next cell is the line
                ' total; for example 4 pieces × 25.00 give 100.00.
                html.AppendLine(FormatCurrency(dr("custo"), 2))
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='center'>")
                html.AppendLine(FormatCurrency(CDbl(dr("qtde")) * CDbl(dr("custo")), 2))
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='center'>")
                ' Unit venda, followed by the line total qtde × venda in the next cell.
                html.AppendLine(FormatCurrency(dr("venda"), 2))
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='center'>")
                html.AppendLine(FormatCurrency(CDbl(dr("qtde")) * CDbl(dr("venda")), 2))
                html.AppendLine("			</td>")

                totalPecas += CDbl(dr("qtde"))
                ' The money totals use the line products, not the unit prices; with two rows of 4
                ' × 25.00 and 2 × 10.00 the cost total is 120.00.
                totalCusto += CDbl(dr("qtde")) * CDbl(dr("custo"))
                totalVenda += CDbl(dr("qtde")) * CDbl(dr("venda"))

                temRegistros = True

            End While

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='10'>")
            html.AppendLine("					<hr>")
            html.AppendLine("				</td>")

            html.AppendLine("			<tr>")
            ' Each footer row spans the label over the first nine columns and puts the value in
            ' the tenth, beneath the last TOTAL header.
            html.AppendLine("				<td colspan='9' class='total'>TOTAL DE PEÇAS:</td>")
            html.AppendLine("				<td align='center'><b>" & CInt(totalPecas) & "</b></td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='9' class='total'>CUSTO TOTAL:</td>")
            html.AppendLine("				<td align='center'><b>" & FormatCurrency(totalCusto, 2) & "</b></td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='9' class='total'>TOTAL VENDA:</td>")
            html.AppendLine("				<td align='center'><b>" & FormatCurrency(totalVenda, 2) & "</b></td>")
            html.AppendLine("			</tr>")

            html.AppendLine("		</table>")

            html.AppendLine("	</body>")
            html.AppendLine("</html>")

            dr.Close()

            ModuloRelatorioUteis.mostrarRelatorio(html.ToString(), temRegistros, "paisagem")

        Catch ex As Exception
            ModuloValidacoes.mostrarErro(ex)
            If dr IsNot Nothing Then
                dr.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Lists every piece whose npreco_custo is exactly zero, with its product's referencia and
    ''' modelo, its marca name and subgrupo description. There is no stock filter and there are no
    ''' totals.
    ''' </summary>
    Public Sub relatorioPecasCustoZerado()

        Dim dr As Common.DbDataReader = Nothing

        Try
            Dim temRegistros As Boolean = False

            ' The comma joins with their conditions in WHERE act as inner joins: a piece without
            ' its product, or a product without its marca or subgrupo, is not listed. Pieces with
            ' no stock are included, and rows are sorted only by marca name.
            dr = ModuloDataBase.selecionarSQL("select produto.creferencia, marca.cnome, subgrupo.cdescricao, produto.cmodelo, peca.npreco_custo, peca.npreco_venda_vista, peca.ctamanho, peca.ccor " &
"from marca, subgrupo, produto, peca " &
"where " &
"peca.npreco_custo = 0 and " &
"marca.ncodigo = produto.nmarca and " &
"subgrupo.ncodigo = produto.nsubgrupo and " &
"produto.ncodigo = peca.nproduto " &
"order by marca.cnome")

            Dim html As New System.Text.StringBuilder()
            html.AppendLine("<html>")
            html.AppendLine("	<head>")
            html.AppendLine("		<title>Relatório de peças com preço de custo zerado</title>")
            html.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            html.AppendLine(getEstilo())
            html.AppendLine("	</head>")
            html.AppendLine("<body>")

            html.AppendLine("		<table align='center' style='width: 270mm'>")

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='8' class='titulo'>")
            html.AppendLine(ModuloInicial.nome_empresa)
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='8' class='primeiroSubTitulo'>Peças com preço de custo zerado</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr style='height: 10mm;'>")
            html.AppendLine("				<td colspan='8'></td>")
            html.AppendLine("			</tr>")

            ' This report reads table columns rather than the view, so the header order (REF,
            ' MARCA, SUBGRUPO, MODELO, CUSTO, VENDA, TAM, COR) differs from the other listings.
            html.AppendLine("			<tr>")
            html.AppendLine("				<td class='colunaEsquerda'>REF</td>")
            html.AppendLine("				<td class='colunaEsquerda'>MARCA</td>")
            html.AppendLine("				<td class='colunaEsquerda'>SUBGRUPO</td>")
            html.AppendLine("				<td class='colunaEsquerda'>MODELO</td>")
            html.AppendLine("				<td class='colunaCentro'>CUSTO</td>")
            html.AppendLine("				<td class='colunaCentro'>VENDA</td>")
            html.AppendLine("				<td class='colunaCentro'>TAM</td>")
            html.AppendLine("				<td class='colunaCentro'>COR</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='8'>")
            html.AppendLine("					<hr>")
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")

            While dr.Read

                html.AppendLine("		<tr>")
                html.AppendLine("			<td align='left'>")
                ' Columns are read by the names in the select list (creferencia, cnome,
                ' cdescricao…), not the view column names used by the other reports.
                html.AppendLine(dr("creferencia").ToString)
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("cnome").ToString)
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("cdescricao").ToString)
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("cmodelo").ToString)
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='center'>")
                ' Every listed row prints zero here, because the query returns only pieces with
                ' npreco_custo = 0.
                html.AppendLine(FormatCurrency(dr("npreco_custo"), 2))
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='center'>")
                ' npreco_venda_vista is the sale price shown beside the zero cost.
                html.AppendLine(FormatCurrency(dr("npreco_venda_vista"), 2))
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='center'>")
                html.AppendLine(dr("ctamanho").ToString)
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='center'>")
                html.AppendLine(dr("ccor").ToString)
                html.AppendLine("			</td>")

                ' The only state kept per row; this report prints no totals.
                temRegistros = True

            End While

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='8'>")
            html.AppendLine("					<hr>")
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("		</table>")

            html.AppendLine("	</body>")
            html.AppendLine("</html>")

            dr.Close()

            ModuloRelatorioUteis.mostrarRelatorio(html.ToString(), temRegistros, "paisagem")

        Catch ex As Exception
            ModuloValidacoes.mostrarErro(ex)
            If dr IsNot Nothing Then
                dr.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Two-part report for one subgrupo and one marca. The first table lists the stock pieces
    ''' grouped under a header per modelo. The second table gives the stock per tamanho and ends
    ''' with the piece total computed in the first part. The codes are Integers, so concatenation
    ''' writes only digits into the SQL.
    ''' </summary>
    Public Sub relatorioExtratoEstoqueSubGrupoMarca(ByVal codigoSubGrupo As Integer, ByVal codigoMarca As Integer)

        Dim dr As Common.DbDataReader = Nothing

        Try
            dr = Nothing
            Dim temRegistros As Boolean = False

            ' Looks up the subgrupo description for the subtitle. The column is read right after a
            ' single Read, so the code is expected to match a subgrupo row.
            dr = ModuloDataBase.selecionarSQL("select * from subgrupo where ncodigo = " & codigoSubGrupo)
            dr.Read()

            Dim nomeSubGrupo As String = dr("cdescricao").ToString
            ' Each lookup reader is closed before dr is reassigned, so at any time only the latest
            ' reader can be left open for the Catch block.
            dr.Close()

            dr = ModuloDataBase.selecionarSQL("select * from marca where ncodigo = " & codigoMarca)
            dr.Read()

            ' Same single-row lookup for the marca name shown beside the subgrupo; the code is
            ' expected to exist in marca.
            Dim nomeMarca As String = dr("cnome").ToString
            dr.Close()

            ' Control-break state: primeiroModelo asks for a modelo header on the next row,
            ' modeloAnterior holds the modelo of the row just written, and read keeps the
            ' look-ahead result.
            Dim primeiroModelo As Boolean = True
            Dim modeloAnterior As String = ""
            Dim read As Boolean
            Dim totalEstoque As Double = 0

            ' Sorted by modelo so that all rows of one modelo arrive consecutively, which the
            ' header and spacer logic below depends on.
            dr = ModuloDataBase.selecionarSQL("select * from view_estoque_subgrupo_marca where qtde > 0 and codigo_subgrupo = " & codigoSubGrupo & " and codigo_marca = " & codigoMarca & " order by modelo")

            Dim html As New System.Text.StringBuilder()
            html.AppendLine("<html>")
            html.AppendLine("	<head>")
            html.AppendLine("		<title>Extrato de estoque por subgrupo e marca</title>")
            html.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            html.AppendLine(getEstilo())
            html.AppendLine("	</head>")
            html.AppendLine("<body>")

            ' No fixed width, unlike the 270 mm listings; this table has six columns.
            html.AppendLine("		<table align='center'>")

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='6' class='titulo'>")
            html.AppendLine(ModuloInicial.nome_empresa)
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='6' class='primeiroSubTitulo'>Extrato de estoque por subgrupo e marca</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='6' class='segundoSubTitulo'>SubGrupo: " & nomeSubGrupo & " - Marca: " & nomeMarca & " </td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr style='height: 10mm;'>")
            html.AppendLine("				<td colspan='6'></td>")
            html.AppendLine("			</tr>")

            ' The first Read is done outside the loop so each pass begins on a current row; with
            ' no rows the loop never runs and temRegistros stays False.
            If dr.Read Then

                Do

                    temRegistros = True

                    ' True for the first row and after every modelo change; writes the modelo
                    ' title, a rule and the column headers once per modelo.
                    If primeiroModelo Then

                        primeiroModelo = False

                        html.AppendLine("<tr>")
                        html.AppendLine("	<td colspan='6' align='left'>")
                        html.AppendLine("<b>MODELO:</b> " & dr("modelo").ToString)
                        html.AppendLine("	</td>")
                        html.AppendLine("</tr>")

                        html.AppendLine("<tr>")
                        html.AppendLine("	<td colspan='6'>")
                        html.AppendLine("		<hr>")
                        html.AppendLine("	</td>")
                        html.AppendLine("</tr>")

                        html.AppendLine("<tr>")
                        ' The first column is an empty 10% indent; data rows leave it blank as
                        ' well.
                        html.AppendLine("	<td align='center' 	style='width: 10%;'></td>")
                        html.AppendLine("	<td align='left' 	style='width: 18%;'>CÓDIGO BARRAS</td>")
                        html.AppendLine("	<td align='center' 	style='width: 18%;'>TAMANHO</td>")
                        html.AppendLine("	<td align='center' 	style='width: 18%;'>COR</td>")
                        html.AppendLine("	<td align='center' 	style='width: 18%;'>ESTOQUE</td>")
                        html.AppendLine("	<td align='center' 	style='width: 18%;'>CONDICIONAL</td>")
                        html.AppendLine("</tr>")

                    End If

                    html.AppendLine("<tr>")
                    html.AppendLine("	<td align='center'></td>")
                    html.AppendLine("	<td align='left'>" & dr("identificacao").ToString & "</td>")
                    html.AppendLine("	<td align='center'>" & dr("tamanho").ToString & "</td>")
                    html.AppendLine("	<td align='center'>" & dr("cor").ToString & "</td>")
                    html.AppendLine("	<td align='center'>" & CInt(dr("qtde")) & "</td>")
                    ' Stock and condicional quantities are shown side by side, but only qtde is
                    ' added to totalEstoque.
                    html.AppendLine("	<td align='center'>" & CInt(dr("qtde_consignada")) & "</td>")
                    html.AppendLine("</tr>")

                    totalEstoque += CDbl(dr("qtde"))

                    ' Saved before advancing, because after dr.Read the reader holds the next row.
                    modeloAnterior = dr("modelo").ToString
                    ' Look-ahead: reads the next row now so this pass can tell whether the current
                    ' modelo ends here.
                    read = dr.Read

                    If read Then

                        ' Same modelo: go back to the top with the next row already current and no
                        ' spacer. For modelos A, A, B: row 1 prints A's header; the look-ahead
                        ' sees A and continues; row 2 prints plain; the look-ahead sees B, so a
                        ' spacer is written, primeiroModelo is set, and row 3 prints B's header;
                        ' the last look-ahead returns False, adding a final spacer and leaving the
                        ' loop.
                        If dr("modelo").ToString = modeloAnterior Then
                            Continue Do
                        End If

                    End If

                    html.AppendLine("<tr style='height: 5mm;'>")
                    html.AppendLine("	<td colspan='6'></td>")
                    html.AppendLine("</tr>")

                    ' Reached on a modelo change or when the rows run out; the next pass, if any,
                    ' starts with a new modelo header.
                    primeiroModelo = True
                    ' Leaves only when no row remains; otherwise the Do repeats with the new
                    ' modelo's first row already current.
                    If read = False Then Exit Do

                Loop

            End If

            html.AppendLine("	<tr>")
            html.AppendLine("		<td colspan='6'>")
            html.AppendLine("			<hr>")
            html.AppendLine("		</td>")
            html.AppendLine("	</tr>")

            html.AppendLine("</table>")

            ' Must be closed here because dr is reassigned to the summary query next.
            dr.Close()

            'SEGUNDA TABELA COM RESUMO SIMPLIFICADO DO TAMANHO x QUANTIDADE
            dr = ModuloDataBase.selecionarSQL("select tamanho, sum(qtde) from view_estoque_subgrupo_marca where qtde > 0 and codigo_subgrupo = " & codigoSubGrupo & " and codigo_marca = " & codigoMarca & " group by tamanho")

            ' The summary query uses the same qtde > 0, subgrupo and marca filter as the detail
            ' query, so its quantities add up to totalEstoque. Without ORDER BY the tamanho rows
            ' appear in whatever order the grouping returns.
            html.AppendLine("<table align='center' style='width: 50mm'>")

            html.AppendLine("	<tr>")
            html.AppendLine("		<td align='center'>TAMANHO</td>")
            html.AppendLine("		<td align='center'>QUANTIDADE</td>")
            html.AppendLine("	</tr>")

            While dr.Read
                html.AppendLine("	<tr>")
                html.AppendLine("		<td align='center'>" & dr("tamanho").ToString & "</td>")
                ' The aggregate is read by the name 'sum', the name the database gives the
                ' unaliased sum(qtde); giving it an alias in the query would require the same name
                ' here.
                html.AppendLine("		<td align='center'>" & CInt(dr("sum")) & "</td>")
                html.AppendLine("	</tr>")
            End While

            html.AppendLine("	<tr>")
            ' Reuses the total from the detail loop instead of adding up the summary rows.
            html.AppendLine("		<td align='center' colspan='2'>TOTAL DE PEÇAS: " & CInt(totalEstoque) & "</td>")
            html.AppendLine("	</tr>")

            html.AppendLine("</table>")

            dr.Close()

            ' The body and page close only after both tables, which is why the first table ended
            ' without them.
            html.AppendLine("	</body>")
            html.AppendLine("</html>")

            ModuloRelatorioUteis.mostrarRelatorio(html.ToString(), temRegistros, "retrato")

        Catch ex As Exception
            ' Only the reader currently held in dr is closed here; the lookup readers were closed
            ' right after use, so at most the latest one can still be open.
            ModuloValidacoes.mostrarErro(ex)
            If dr IsNot Nothing Then
                dr.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Summarises resumo_estoque_marca by marca and grupo at three levels: a subtotal per grupo
    ''' within a marca, a subtotal per marca, and a grand total. Each row is one grupo/subgrupo
    ''' line, and its custo and venda are added as stored rather than multiplied by qtde.
    ''' </summary>
    Public Sub relatorioExtratoEstoqueMarca()

        Dim dr As Common.DbDataReader = Nothing

        Try
            Dim temRegistros As Boolean = False

            ' Look-ahead state: primaryKeyRead holds the result of the next Read;
            ' primaryKeyAnteriorMarca and nomeGrupoAnterior hold the keys of the row just written.
            Dim primaryKeyRead As Boolean
            Dim primaryKeyAnteriorMarca As String = ""
            Dim primeiraMarca As Boolean = True

            ' Reset to zero whenever a new marca starts, while the totalGeral values below are
            ' never reset.
            Dim totalMarca_estoque As Double = 0
            Dim totalMarca_custo As Double = 0
            Dim totalMarca_venda As Double = 0

            Dim nomeGrupoAnterior As String
            Dim primeiroGrupo As Boolean = True

            Dim subTotalGrupo_estoque As Double = 0
            Dim subTotalGrupo_custo As Double = 0
            Dim subTotalGrupo_venda As Double = 0

            Dim totalGeral_estoque As Double = 0
            Dim totalGeral_custo As Double = 0
            Dim totalGeral_venda As Double = 0

            ' No ORDER BY: the breaks need the rows of one marca, and within it one grupo, to
            ' arrive together, so that order has to come from the view.
            dr = ModuloDataBase.selecionarSQL("select * from resumo_estoque_marca")

            Dim html As New System.Text.StringBuilder()
            html.AppendLine("<html>")
            html.AppendLine("	<head>")
            html.AppendLine("		<title>Extrato de estoque por marcas</title>")
            html.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            html.AppendLine(getEstilo())
            html.AppendLine("	</head>")
            html.AppendLine("<body>")

            html.AppendLine("		<table align='center'>")

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='5' class='titulo'>")
            html.AppendLine(ModuloInicial.nome_empresa)
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='5' class='primeiroSubTitulo'>Extrato de estoque por marcas</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr style='height: 10mm;'>")
            html.AppendLine("				<td colspan='3'></td>")
            html.AppendLine("			</tr>")

            ' Priming Read outside the loop; an empty result writes only the titles, the closing
            ' rule and a zero TOTAL GERAL.
            If dr.Read Then

                Do

                    temRegistros = True

                    ' Runs on the first row and after each marca subtotal; writes the marca name
                    ' as a full-width row followed by a rule.
                    If primeiraMarca Then

                        primeiraMarca = False

                        'limpa os subtotais
                        totalMarca_estoque = 0
                        totalMarca_custo = 0
                        totalMarca_venda = 0

                        'imprime a linha da marca
                        html.AppendLine("<tr>")
                        html.AppendLine("	<td colspan='5' align='left'>")
                        html.AppendLine(dr("marca").ToString)
                        html.AppendLine("	</td>")
                        html.AppendLine("</tr>")

                        html.AppendLine("<tr>")
                        html.AppendLine("	<td colspan='5'>")
                        html.AppendLine("		<hr>")
                        html.AppendLine("	</td>")
                        html.AppendLine("</tr>")

                    End If

                    ' Runs on the first row of every grupo, so the column header line repeats
                    ' above each grupo rather than once per marca.
                    If primeiroGrupo Then

                        primeiroGrupo = False

                        'limpa os subtotais
                        subTotalGrupo_estoque = 0
                        subTotalGrupo_custo = 0
                        subTotalGrupo_venda = 0

                        'imprime o título das colunas
                        html.AppendLine("<tr>")
                        html.AppendLine("	<td class='colunaEsquerda'	style='width: 26%;'>GRUPO</td>")
                        html.AppendLine("	<td class='colunaEsquerda' 	style='width: 26%;'>SUBGRUPO</td>")
                        html.AppendLine("	<td class='colunaCentro' 	style='width: 16%;'>ESTOQUE</td>")
                        html.AppendLine("	<td class='colunaCentro' 	style='width: 16%;'>CUSTO</td>")
                        html.AppendLine("	<td class='colunaCentro' 	style='width: 16%;'>VENDA</td>")
                        html.AppendLine("</tr>")

                    End If

                    html.AppendLine("<tr>")
                    html.AppendLine("	<td align='left'>" & dr("grupo").ToString & "</td>")
                    html.AppendLine("	<td align='left'>" & dr("subgrupo").ToString & "</td>")
                    html.AppendLine("	<td align='center'>" & CInt(dr("qtde")) & "</td>")
                    ' custo and venda are printed and summed as stored in the row; a row with qtde
                    ' 10 and custo 150.00 adds 150.00 to the cost totals, not 1500.00.
                    html.AppendLine("	<td align='center'>" & FormatCurrency(dr("custo"), 2) & "</td>")
                    html.AppendLine("	<td align='center'>" & FormatCurrency(dr("venda"), 2) & "</td>")
                    html.AppendLine("</tr>")

                    'soma os sub-totais do grupo
                    subTotalGrupo_estoque += CDbl(dr("qtde"))
                    subTotalGrupo_custo += CDbl(dr("custo"))
                    subTotalGrupo_venda += CDbl(dr("venda"))

                    'soma os sub-totais da marca
                    totalMarca_estoque += CDbl(dr("qtde"))
                    totalMarca_custo += CDbl(dr("custo"))
                    totalMarca_venda += CDbl(dr("venda"))

                    'soma os totais gerais
                    totalGeral_estoque += CDbl(dr("qtde"))
                    totalGeral_custo += CDbl(dr("custo"))
                    totalGeral_venda += CDbl(dr("venda"))

                    'faz o controle da primaryKey
                    primaryKeyAnteriorMarca = dr("marca").ToString
                    'faz o controle dos grupos
                    nomeGrupoAnterior = dr("grupo").ToString
                    ' From here on dr holds the next row and the saved keys describe the row just
                    ' written. The break test that follows uses OrElse, so when Read returns False
                    ' no column is read from the exhausted reader. A grupo subtotal is written at
                    ' the end of the rows, on a marca change, or on a grupo change.
                    primaryKeyRead = dr.Read

                    'imprime quebras de total
                    If Not primaryKeyRead OrElse dr("marca").ToString <> primaryKeyAnteriorMarca OrElse dr("grupo").ToString <> nomeGrupoAnterior Then

                        'total do sub grupo
                        html.AppendLine("<tr>")
                        html.AppendLine("	<td align='right'></td>")
                        html.AppendLine("	<td align='right'>SUB TOTAL DO GRUPO:</td>")
                        html.AppendLine("	<td align='center'>" & CInt(subTotalGrupo_estoque) & "</td>")
                        html.AppendLine("	<td align='center'>" & FormatCurrency(subTotalGrupo_custo, 2) & "</td>")
                        html.AppendLine("	<td align='center'>" & FormatCurrency(subTotalGrupo_venda, 2) & "</td>")
                        html.AppendLine("</tr>")

                        ' Makes the next row print a column header and start fresh grupo
                        ' subtotals.
                        primeiroGrupo = True

                    End If

                    ' Same marca still coming: skip the marca subtotal. For rows (M1,G1), (M1,G1),
                    ' (M1,G2), (M2,G1): rows 1–2 share one header; after row 2 the grupo changes,
                    ' so G1's subtotal prints and row 3 gets a new header; after row 3 the marca
                    ' changes, so G2's and M1's subtotals print; after row 4 nothing is left, so
                    ' G1's and M2's subtotals print and the loop ends.
                    If primaryKeyRead Then

                        If dr("marca").ToString = primaryKeyAnteriorMarca Then
                            Continue Do
                        End If

                    End If

                    ' Reached on a marca change or at the end; the grupo subtotal always comes
                    ' first because a marca change also passes the grupo break test.
                    html.AppendLine("<tr>")
                    html.AppendLine("	<td align='right'></td>")
                    html.AppendLine("	<td align='right'>SUB TOTAL DA MARCA:</td>")
                    html.AppendLine("	<td align='center'>" & CInt(totalMarca_estoque) & "</td>")
                    html.AppendLine("	<td align='center'>" & FormatCurrency(totalMarca_custo, 2) & "</td>")
                    html.AppendLine("	<td align='center'>" & FormatCurrency(totalMarca_venda, 2) & "</td>")
                    html.AppendLine("</tr>")

                    primeiraMarca = True
                    ' Leaves only when rows are exhausted; otherwise the next marca's first row is
                    ' already current.
                    If primaryKeyRead = False Then Exit Do

                Loop

            End If

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='5'>")
            html.AppendLine("					<hr>")
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td align='right'></td>")
            html.AppendLine("				<td align='right'>TOTAL GERAL</td>")
            ' Grand totals accumulate over every row and therefore equal the sum of all marca
            ' subtotals.
            html.AppendLine("				<td align='center'>" & CInt(totalGeral_estoque) & "</td>")
            html.AppendLine("				<td align='center'>" & FormatCurrency(totalGeral_custo, 2) & "</td>")
            html.AppendLine("				<td align='center'>" & FormatCurrency(totalGeral_venda, 2) & "</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("		</table>")

            html.AppendLine("	</body>")
            html.AppendLine("</html>")

            dr.Close()

            ModuloRelatorioUteis.mostrarRelatorio(html.ToString(), temRegistros, "retrato")

        Catch ex As Exception
            ModuloValidacoes.mostrarErro(ex)
            If dr IsNot Nothing Then
                dr.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Detail extract for one subgrupo, grouped by marca and then by modelo. It writes a marca
    ''' title, a modelo/REF header before each modelo's pieces, a SUBTOTAL per marca, and a final
    ''' TOTAL that also sums the condicional quantities.
    ''' </summary>
    Public Sub relatorioExtratoEstoqueSubGrupo(ByVal codigoSubGrupo As String, ByVal nomeSubGrupo As String)

        Dim dr As Common.DbDataReader = Nothing

        Try
            Dim temRegistros As Boolean = False

            ' primaryKeyAnteriorMarca and primaryKeyAnteriorModelo hold the keys of the last
            ' written row; primeiraLinhaModelo asks for a modelo header on the next row.
            Dim primaryKeyRead As Boolean
            Dim primaryKeyAnteriorMarca As String = ""
            Dim primaryKeyAnteriorModelo As String = ""
            Dim primeiraMarca As Boolean = True
            Dim primeiraLinhaModelo As Boolean = True

            ' Four running sums per marca, reset when a new marca starts; the totalGeral set below
            ' is never reset.
            Dim subTotalMarca_consignado As Double = 0
            Dim subTotalMarca_estoque As Double = 0
            Dim subTotalMarca_custo As Double = 0
            Dim subTotalMarca_venda As Double = 0

            Dim totalGeral_consignado As Double = 0
            Dim totalGeral_estoque As Double = 0
            Dim totalGeral_custo As Double = 0
            Dim totalGeral_venda As Double = 0

            ' order by marca, modelo keeps each marca together and each modelo together inside it,
            ' which both breaks rely on. CLng converts the code string first; a non-numeric code
            ' raises an exception handled below.
            dr = ModuloDataBase.selecionarSQL("select * from view_estoque_subgrupo_marca where qtde > 0 and codigo_subgrupo = " & CLng(codigoSubGrupo) & " order by marca,modelo")

            Dim html As New System.Text.StringBuilder()
            html.AppendLine("<html>")
            html.AppendLine("	<head>")
            html.AppendLine("		<title>Extrato de estoque por subgrupo</title>")
            html.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            html.AppendLine(getEstilo())
            html.AppendLine("	</head>")
            html.AppendLine("<body>")

            html.AppendLine("		<table align='center'>")

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='7' class='titulo'>")
            html.AppendLine(ModuloInicial.nome_empresa)
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='7' class='primeiroSubTitulo'>Extrato de estoque por subgrupo</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='7' class='segundoSubTitulo'>" & nomeSubGrupo & "</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr style='height: 10mm;'>")
            html.AppendLine("				<td colspan='7'></td>")
            html.AppendLine("			</tr>")

            ' Priming Read; with no rows only the titles, the rule and a zero TOTAL line are
            ' written.
            If dr.Read Then

                Do

                    temRegistros = True

                    ' On the first row and after every marca subtotal: clears the marca sums and
                    ' writes the marca title with a rule.
                    If primeiraMarca Then

                        primeiraMarca = False

                        'limpa os subtotais
                        subTotalMarca_consignado = 0
                        subTotalMarca_estoque = 0
                        subTotalMarca_custo = 0
                        subTotalMarca_venda = 0

                        html.AppendLine("<tr>")
                        html.AppendLine("	<td colspan='7' align='left'>")
                        html.AppendLine("<b>MARCA:</b> " & dr("marca").ToString)
                        html.AppendLine("	</td>")
                        html.AppendLine("</tr>")

                        html.AppendLine("<tr>")
                        html.AppendLine("	<td colspan='7'>")
                        html.AppendLine("		<hr>")
                        html.AppendLine("	</td>")
                        html.AppendLine("</tr>")

                    End If

                    ' Set on the first row and on any modelo or marca change. Writes spacers, the
                    ' modelo name, the REF of this first row, and the seven column headers; the
                    ' REF shown is taken only from the modelo's first row.
                    If primeiraLinhaModelo Then

                        primeiraLinhaModelo = False
                        html.AppendLine("<tr style='height: 3mm;'>")
                        html.AppendLine("	<td colspan='7'></td>")
                        html.AppendLine("</tr>")

                        html.AppendLine("<tr>")
                        html.AppendLine("	<td colspan='7' align='left'>")
                        html.AppendLine("MODELO " & dr("modelo").ToString)
                        html.AppendLine("	</td>")
                        html.AppendLine("</tr>")

                        html.AppendLine("<tr>")
                        html.AppendLine("	<td colspan='7' align='left'>")
                        html.AppendLine("REF. " & dr("referencia").ToString)
                        html.AppendLine("	</td>")
                        html.AppendLine("</tr>")

                        html.AppendLine("<tr style='height: 3mm;'>")
                        html.AppendLine("	<td colspan='7'></td>")
                        html.AppendLine("</tr>")

                        html.AppendLine("<tr>")
                        html.AppendLine("	<td class='colunaEsquerda' 	style='width: 22%;'>COD. BARRA</td>")
                        html.AppendLine("	<td class='colunaCentro' 	style='width: 13%;'>TAMANHO</td>")
                        html.AppendLine("	<td class='colunaCentro' 	style='width: 13%;'>COR</td>")
                        html.AppendLine("	<td class='colunaCentro' 	style='width: 13%;'>CONDICIONAL</td>")
                        html.AppendLine("	<td class='colunaCentro' 	style='width: 13%;'>ESTOQUE</td>")
                        html.AppendLine("	<td class='colunaCentro' 	style='width: 13%;'>CUSTO</td>")
                        html.AppendLine("	<td class='colunaCentro' 	style='width: 13%;'>VENDA</td>")
                        html.AppendLine("</tr>")

                    End If

                    html.AppendLine("<tr>")
                    html.AppendLine("	<td align='left'>" & dr("identificacao").ToString & "</td>")
                    html.AppendLine("	<td align='center'>" & dr("tamanho").ToString & "</td>")
                    html.AppendLine("	<td align='center'>" & dr("cor").ToString & "</td>")
                    ' The condicional quantity is printed before stock, matching the header order
                    ' CONDICIONAL, ESTOQUE.
                    html.AppendLine("	<td align='center'>" & CInt(dr("qtde_consignada")) & "</td>")
                    html.AppendLine("	<td align='center'>" & CInt(dr("qtde")) & "</td>")
                    html.AppendLine("	<td align='center'>" & FormatCurrency(dr("custo"), 2) & "</td>")
                    html.AppendLine("	<td align='center'>" & FormatCurrency(dr("venda"), 2) & "</td>")
                    html.AppendLine("</tr>")

                    'soma os subtotais de marca
                    subTotalMarca_consignado += CDbl(dr("qtde_consignada"))
                    subTotalMarca_estoque += CDbl(dr("qtde"))
                    ' Money subtotals are unit value × qtde; custo 20.00 with qtde 3 adds 60.00.
                    ' The cells above show unit values, so SUBTOTAL is not the sum of the printed
                    ' CUSTO column.
                    subTotalMarca_custo += (CDbl(dr("custo")) * CDbl(dr("qtde")))
                    subTotalMarca_venda += (CDbl(dr("venda")) * CDbl(dr("qtde")))

                    'soma os totais gerais
                    totalGeral_consignado += CDbl(dr("qtde_consignada"))
                    totalGeral_estoque += CDbl(dr("qtde"))
                    ' Grand totals use the same products, so TOTAL equals the sum of all marca
                    ' SUBTOTAL lines.
                    totalGeral_custo += (CDbl(dr("custo")) * CDbl(dr("qtde")))
                    totalGeral_venda += (CDbl(dr("venda")) * CDbl(dr("qtde")))

                    'faz o controle dos grupos
                    primaryKeyAnteriorMarca = dr("marca").ToString
                    primaryKeyAnteriorModelo = dr("modelo").ToString
                    ' Look-ahead read. For rows (M1,A), (M1,A), (M1,B), (M2,A): row 2 continues
                    ' under A's header; B gets a modelo header; M2 brings M1's SUBTOTAL, then a
                    ' marca title and a modelo header; after the last row M2's SUBTOTAL prints and
                    ' the loop ends.
                    primaryKeyRead = dr.Read

                    'verifica se o próximo item tem o mesmo modelo para imprimir a ref
                    If primaryKeyRead Then
                        'se foi lido o próximo registro e a mudança de modelo então imprimi o cabeçalho da próxima referência
                        If dr("marca").ToString <> primaryKeyAnteriorMarca OrElse dr("modelo").ToString <> primaryKeyAnteriorModelo Then
                            ' A marca change also counts as a modelo change, so a new marca always
                            ' starts with a modelo header even when the modelo name repeats.
                            primeiraLinhaModelo = True
                        End If
                    End If

                    'imprime quebras de total
                    If Not primaryKeyRead OrElse dr("marca").ToString <> primaryKeyAnteriorMarca Then

                        ' Reached at the end of the rows or when the next row is another marca;
                        ' OrElse keeps the marca column from being read after the last Read
                        ' returned False.
                        html.AppendLine("<tr style='height: 3mm;'>")
                        html.AppendLine("	<td colspan='7'></td>")
                        html.AppendLine("</tr>")

                        'total da marca
                        html.AppendLine("<tr>")
                        html.AppendLine("	<td align='right' colspan='3'><b>SUBTOTAL</b></td>")
                        html.AppendLine("	<td align='center'>" & CInt(subTotalMarca_consignado) & "</td>")
                        html.AppendLine("	<td align='center'>" & CInt(subTotalMarca_estoque) & "</td>")
                        html.AppendLine("	<td align='center'>" & FormatCurrency(subTotalMarca_custo, 2) & "</td>")
                        html.AppendLine("	<td align='center'>" & FormatCurrency(subTotalMarca_venda, 2) & "</td>")
                        html.AppendLine("</tr>")

                        ' The next row, being a new marca, prints the marca title and starts from
                        ' zeroed subtotals.
                        primeiraMarca = True

                    End If

                    'controla o loop
                    If Not primaryKeyRead Then Exit Do

                Loop

            End If

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='7'>")
            html.AppendLine("					<hr>")
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")

            'total geral
            html.AppendLine("			<tr>")
            html.AppendLine("				<td align='right' colspan='3'><b>TOTAL</b></td>")
            html.AppendLine("				<td align='center'>" & CInt(totalGeral_consignado) & "</td>")
            html.AppendLine("				<td align='center'>" & CInt(totalGeral_estoque) & "</td>")
            html.AppendLine("				<td align='center'>" & FormatCurrency(totalGeral_custo, 2) & "</td>")
            html.AppendLine("				<td align='center'>" & FormatCurrency(totalGeral_venda, 2) & "</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("		</table>")

            html.AppendLine("	</body>")
            html.AppendLine("</html>")

            dr.Close()

            ModuloRelatorioUteis.mostrarRelatorio(html.ToString(), temRegistros, "retrato")

        Catch ex As Exception
            ModuloValidacoes.mostrarErro(ex)
            If dr IsNot Nothing Then
                dr.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Same three-level layout as relatorioExtratoEstoqueMarca over resumo_estoque_marca, but the
    ''' outer break is colecao. The variables named after marca hold colecao values, and the outer
    ''' subtotal is labelled SUB TOTAL DA COLEÇÃO. custo and venda are summed as stored.
    ''' </summary>
    Public Sub relatorioExtratoEstoqueColecao()

        Dim dr As Common.DbDataReader = Nothing

        Try
            Dim temRegistros As Boolean = False

            Dim primaryKeyRead As Boolean
            Dim primaryKeyAnteriorMarca As String = ""
            Dim primeiraMarca As Boolean = True

            Dim totalMarca_estoque As Double = 0
            Dim totalMarca_custo As Double = 0
            Dim totalMarca_venda As Double = 0

            Dim nomeGrupoAnterior As String
            Dim primeiroGrupo As Boolean = True

            Dim subTotalGrupo_estoque As Double = 0
            Dim subTotalGrupo_custo As Double = 0
            Dim subTotalGrupo_venda As Double = 0

            Dim totalGeral_estoque As Double = 0
            Dim totalGeral_custo As Double = 0
            Dim totalGeral_venda As Double = 0

            ' Sorted by colecao and then grupo, so each colecao, and each grupo within it, arrives
            ' as consecutive rows as the breaks require.
            dr = ModuloDataBase.selecionarSQL("select * from resumo_estoque_marca order by colecao, grupo")

            Dim html As New System.Text.StringBuilder()
            html.AppendLine("<html>")
            html.AppendLine("	<head>")
            html.AppendLine("		<title>Extrato de estoque por coleção</title>")
            html.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            html.AppendLine(getEstilo())
            html.AppendLine("	</head>")
            html.AppendLine("<body>")

            html.AppendLine("		<table align='center'>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='5' class='titulo'>")
            html.AppendLine(ModuloInicial.nome_empresa)
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='5' class='primeiroSubTitulo'>Extrato de estoque por coleção</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr style='height: 10mm;'>")
            html.AppendLine("				<td colspan='3'></td>")
            html.AppendLine("			</tr>")

            ' Priming Read; with no rows only titles and a zero TOTAL GERAL are written.
            If dr.Read Then

                Do

                    temRegistros = True

                    If primeiraMarca Then

                        primeiraMarca = False

                        'limpa os subtotais
                        totalMarca_estoque = 0
                        totalMarca_custo = 0
                        totalMarca_venda = 0

                        'imprime a linha da coleção
                        html.AppendLine("<tr>")
                        html.AppendLine("	<td colspan='5' align='left'>")
                        ' The colecao value from the row becomes the section title.
                        html.AppendLine(dr("colecao").ToString)
                        html.AppendLine("	</td>")
                        html.AppendLine("</tr>")

                        html.AppendLine("<tr>")
                        html.AppendLine("	<td colspan='5'>")
                        html.AppendLine("		<hr>")
                        html.AppendLine("	</td>")
                        html.AppendLine("</tr>")

                    End If

                    If primeiroGrupo Then

                        primeiroGrupo = False

                        'limpa os subtotais
                        subTotalGrupo_estoque = 0
                        subTotalGrupo_custo = 0
                        subTotalGrupo_venda = 0

                        'imprime o título das colunas
                        html.AppendLine("<tr>")
                        html.AppendLine("	<td class='colunaEsquerda' 	style='width: 26%;'>GRUPO</td>")
                        html.AppendLine("	<td class='colunaEsquerda' 	style='width: 26%;'>SUBGRUPO</td>")
                        html.AppendLine("	<td class='colunaCentro' 	style='width: 16%;'>ESTOQUE</td>")
                        html.AppendLine("	<td class='colunaCentro' 	style='width: 16%;'>CUSTO</td>")
                        html.AppendLine("	<td class='colunaCentro' 	style='width: 16%;'>VENDA</td>")
                        html.AppendLine("</tr>")

                    End If

                    html.AppendLine("<tr>")
                    html.AppendLine("	<td align='left'>" & dr("grupo").ToString & "</td>")
                    html.AppendLine("	<td align='left'>" & dr("subgrupo").ToString & "</td>")
                    html.AppendLine("	<td align='center'>" & CInt(dr("qtde")) & "</td>")
                    html.AppendLine("	<td align='center'>" & FormatCurrency(dr("custo"), 2) & "</td>")
                    html.AppendLine("	<td align='center'>" & FormatCurrency(dr("venda"), 2) & "</td>")
                    html.AppendLine("</tr>")

                    'soma os sub-totais do grupo
                    subTotalGrupo_estoque += CDbl(dr("qtde"))
                    ' Summed as stored in the row, like the per-marca version, with no
                    ' multiplication by qtde.
                    subTotalGrupo_custo += CDbl(dr("custo"))
                    subTotalGrupo_venda += CDbl(dr("venda"))

                    'soma os sub-totais da marca
                    totalMarca_estoque += CDbl(dr("qtde"))
                    totalMarca_custo += CDbl(dr("custo"))
                    totalMarca_venda += CDbl(dr("venda"))

                    'soma os totais gerais
                    totalGeral_estoque += CDbl(dr("qtde"))
                    totalGeral_custo += CDbl(dr("custo"))
                    totalGeral_venda += CDbl(dr("venda"))

                    'faz o controle da primaryKey
                    primaryKeyAnteriorMarca = dr("colecao").ToString
                    'faz o controle dos grupos
                    nomeGrupoAnterior = dr("grupo").ToString
                    ' Look-ahead read: primaryKeyAnteriorMarca now holds the previous colecao. The
                    ' break test that follows short-circuits on OrElse, so no column is read once
                    ' Read has returned False.
                    primaryKeyRead = dr.Read

                    'imprime quebras de total
                    If Not primaryKeyRead OrElse dr("colecao").ToString <> primaryKeyAnteriorMarca OrElse dr("grupo").ToString <> nomeGrupoAnterior Then

                        'total do sub grupo
                        html.AppendLine("<tr>")
                        html.AppendLine("	<td align='right'></td>")
                        html.AppendLine("	<td align='right'>SUB TOTAL DO GRUPO:</td>")
                        html.AppendLine("	<td align='center'>" & CInt(subTotalGrupo_estoque) & "</td>")
                        html.AppendLine("	<td align='center'>" & FormatCurrency(subTotalGrupo_custo, 2) & "</td>")
                        html.AppendLine("	<td align='center'>" & FormatCurrency(subTotalGrupo_venda, 2) & "</td>")
                        html.AppendLine("</tr>")

                        primeiroGrupo = True

                    End If

                    If primaryKeyRead Then

                        ' Still the same colecao: skip its subtotal and continue with the next row
                        ' already current.
                        If dr("colecao").ToString = primaryKeyAnteriorMarca Then
                            Continue Do
                        End If

                    End If

                    html.AppendLine("<tr>")
                    html.AppendLine("	<td align='right'></td>")
                    ' Printed after the grupo subtotal on the same pass, because a colecao change
                    ' also passes the grupo break test.
                    html.AppendLine("	<td align='right'>SUB TOTAL DA COLEÇÃO:</td>")
                    html.AppendLine("	<td align='center'>" & CInt(totalMarca_estoque) & "</td>")
                    html.AppendLine("	<td align='center'>" & FormatCurrency(totalMarca_custo, 2) & "</td>")
                    html.AppendLine("	<td align='center'>" & FormatCurrency(totalMarca_venda, 2) & "</td>")
                    html.AppendLine("</tr>")

                    primeiraMarca = True
                    If primaryKeyRead = False Then Exit Do

                Loop

            End If

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='5'>")
            html.AppendLine("					<hr>")
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td align='right'></td>")
            html.AppendLine("				<td align='right'>TOTAL GERAL</td>")
            ' Sums over every row, equal to the sum of the colecao subtotals.
            html.AppendLine("				<td align='center'>" & CInt(totalGeral_estoque) & "</td>")
            html.AppendLine("				<td align='center'>" & FormatCurrency(totalGeral_custo, 2) & "</td>")
            html.AppendLine("				<td align='center'>" & FormatCurrency(totalGeral_venda, 2) & "</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("		</table>")

            html.AppendLine("	</body>")
            html.AppendLine("</html>")

            dr.Close()

            ModuloRelatorioUteis.mostrarRelatorio(html.ToString(), temRegistros, "retrato")

        Catch ex As Exception
            ModuloValidacoes.mostrarErro(ex)
            If dr IsNot Nothing Then
                dr.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Stock of one marca summed per product: one line per referencia, subgrupo description and
    ''' modelo, with the total pieces across all of that product's peca rows and a grand total.
    ''' </summary>
    Public Sub relatorioEstoquePorMarcamEmModelos(ByVal codigoMarca As String, ByVal nomeMarca As String)

        Dim dr As Common.DbDataReader = Nothing

        Try
            Dim temRegistros As Boolean = False

            Dim totalPecas As Double = 0

            ' Sums nqtde_atual over all pieces of each product and keeps only groups whose sum is
            ' above zero. A product whose pieces hold 3 and -3 nets to 0 and is omitted, while a
            ' piece with zero stock still counts inside a positive sum. The WHERE joins leave out
            ' products without a subgrupo.
            dr = ModuloDataBase.selecionarSQL("select produto.creferencia, subgrupo.cdescricao, produto.cmodelo, sum(peca.nqtde_atual) as pecas " &
                                              "from subgrupo, produto, peca " &
                                              "where produto.nmarca = " & CLng(codigoMarca) & " and subgrupo.ncodigo = produto.nsubgrupo and produto.ncodigo = peca.nproduto " &
                                              "group by produto.creferencia, subgrupo.cdescricao, produto.cmodelo " &
                                              "having sum(peca.nqtde_atual) > 0 " &
                                              " order by produto.creferencia")

            Dim html As New System.Text.StringBuilder()
            html.AppendLine("<html>")
            html.AppendLine("	<head>")
            html.AppendLine("		<title>Estoque por marca</title>")
            html.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            html.AppendLine(getEstilo())
            html.AppendLine("	</head>")
            html.AppendLine("<body>")

            html.AppendLine("		<table align='center'>")

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='4' class='titulo'>")
            html.AppendLine(ModuloInicial.nome_empresa)
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='4' class='primeiroSubTitulo'>Estoque por marca em modelos</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='4' class='segundoSubTitulo'>Marca: " & nomeMarca & "</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr style='height: 10mm;'>")
            html.AppendLine("				<td colspan='4'></td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr>")
            ' Column widths add up to 100% of the table.
            html.AppendLine("				<td class='colunaEsquerda' style='width: 15%;'>REF</td>")
            html.AppendLine("				<td class='colunaEsquerda' style='width: 30%;'>SUBGRUPO</td>")
            html.AppendLine("				<td class='colunaEsquerda' style='width: 50%;'>MODELO</td>")
            html.AppendLine("				<td class='colunaCentro'   style='width: 5%;'>TOTAL</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='4'>")
            html.AppendLine("					<hr>")
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")

            While dr.Read

                html.AppendLine("		<tr>")
                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("creferencia").ToString)
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("cdescricao").ToString)
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='left'>")
                html.AppendLine(dr("cmodelo").ToString)
                html.AppendLine("			</td>")

                html.AppendLine("			<td align='center'>")
                ' pecas is the alias the query gives to sum(peca.nqtde_atual).
                html.AppendLine(CInt(dr("pecas")))
                html.AppendLine("			</td>")

                html.AppendLine("      </td>")

                ' Adds each product's sum, giving the marca's total across the listed products
                ' only.
                totalPecas += CDbl(dr("pecas"))

                temRegistros = True

            End While

            html.AppendLine("	</tr>" & "	<td colspan='4'>")
            html.AppendLine("					<hr>")
            html.AppendLine("				</td>")

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='3' class='total'>TOTAL DE PEÇAS:</td>")
            html.AppendLine("				<td align='center'><b>" & CInt(totalPecas) & "</b></td>")
            html.AppendLine("			</tr>")

            html.AppendLine("		</table>")

            html.AppendLine("	</body>")
            html.AppendLine("</html>")

            dr.Close()

            ModuloRelatorioUteis.mostrarRelatorio(html.ToString(), temRegistros, "retrato")

        Catch ex As Exception
            ModuloValidacoes.mostrarErro(ex)
            If dr IsNot Nothing Then
                dr.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Reports the results of one stock conference. A subtitle gives the conference date and the
    ''' conferente. The conference lines follow, grouped by subgrupo and, within it, by marca. Each
    ''' line shows its registered and expected quantities, the ocorrencia text and the difference.
    ''' </summary>
    Public Sub relatorioInconsistenciaConferenciaEstoque(ByVal codigoConferencia As String)

        Dim dr As Common.DbDataReader = Nothing

        Try

            Dim temRegistros As Boolean = False
            Dim primeiroSubGrupo As Boolean = True
            Dim primeiraMarca As Boolean = True
            Dim nomeMarcaAnterior As String = ""
            Dim nomeSubGrupoAnterior As String = ""

            Dim nomeConferencia As String

            ' Fetches the conference header joined to the funcionario who made it; the columns are
            ' read after one Read, so the code must match a conferencia_estoque row with a
            ' matching funcionario.
            dr = ModuloDataBase.selecionarSQL("select conferencia_estoque.ddata, funcionario.cnome from conferencia_estoque, funcionario where conferencia_estoque.nfuncionario = funcionario.ncodigo and conferencia_estoque.ncodigo = " & CLng(codigoConferencia))
            dr.Read()
            ' ddata's text goes through formatarData before being joined with the conferente name.
            nomeConferencia = "Data da conferência: " & formatarData(dr("ddata").ToString) & " - Conferente: " & dr("cnome").ToString
            dr.Close()

            ' order by subgrupo, marca, codigo_peca_conferencia keeps each subgrupo and each marca
            ' within it consecutive, as the two breaks need, and lists a marca's lines in
            ' codigo_peca_conferencia order.
            dr = ModuloDataBase.selecionarSQL("select * from view_conferencia_estoque where codigo_conferencia = " & CLng(codigoConferencia) & " order by subgrupo, marca, codigo_peca_conferencia")

            Dim html As New System.Text.StringBuilder()
            html.AppendLine("<html>")
            html.AppendLine("	<head>")
            html.AppendLine("		<title>Inconsistências no estoque</title>")
            html.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            html.AppendLine(getEstilo())
            html.AppendLine("	</head>")
            html.AppendLine("<body>")

            html.AppendLine("		<table align='center'>")

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='7' class='titulo'>")
            html.AppendLine(ModuloInicial.nome_empresa)
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='7' class='primeiroSubTitulo'>Inconsistências no estoque</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='7' class='segundoSubTitulo'>" & nomeConferencia & "</td>")
            html.AppendLine("			</tr>")

            html.AppendLine("			<tr style='height: 10mm;'>")
            html.AppendLine("				<td colspan='7'></td>")
            html.AppendLine("			</tr>")

            ' Priming Read; a conference with no lines gives a page with only the titles and
            ' temRegistros False.
            If dr.Read Then

                Do

                    temRegistros = True

                    ' Written on the first row and after every subgrupo change: the subgrupo name
                    ' in upper case through StrConv, then a rule.
                    If primeiroSubGrupo Then

                        primeiroSubGrupo = False

                        html.AppendLine("<tr>")
                        html.AppendLine("	<td colspan='7' align='left'>")
                        html.AppendLine("<b>SUBGRUPO:</b> " & StrConv(dr("subgrupo").ToString, VbStrConv.Uppercase))
                        html.AppendLine("	</td>")
                        html.AppendLine("</tr>")

                        html.AppendLine("<tr>")
                        html.AppendLine("	<td colspan='7'>")
                        html.AppendLine("		<hr>")
                        html.AppendLine("	</td>")
                        html.AppendLine("</tr>")

                    End If

                    ' Written whenever a marca starts inside the current subgrupo, including right
                    ' after a subgrupo change, together with its own column header row.
                    If primeiraMarca Then

                        primeiraMarca = False

                        html.AppendLine("<tr style='height: 3mm;'>")
                        html.AppendLine("	<td colspan='7'></td>")
                        html.AppendLine("</tr>")

                        html.AppendLine("<tr>")
                        html.AppendLine("	<td colspan='7' align='left'>")
                        html.AppendLine("<b>MARCA:</b> " & StrConv(dr("marca").ToString, VbStrConv.Uppercase))
                        html.AppendLine("	</td>")
                        html.AppendLine("</tr>")

                        html.AppendLine("<tr style='height: 3mm;'>")
                        html.AppendLine("	<td colspan='7'></td>")
                        html.AppendLine("</tr>")

                        html.AppendLine("<tr>")
                        html.AppendLine("	<td align='left' 	style='width: 16%;'>IDENTIFICAÇÃO</td>")
                        html.AppendLine("	<td align='left' 	style='width: 25%;'>PEÇA</td>")
                        html.AppendLine("	<td align='left' 	style='width: 15%;'>SUBGRUPO</td>")
                        html.AppendLine("	<td align='center' 	style='width: 11%;'>REGISTRADA</td>")
                        html.AppendLine("	<td align='center' 	style='width: 11%;'>ESPERADA</td>")
                        html.AppendLine("	<td align='left' 	style='width: 11%;'>OCORRÊNCIA</td>")
                        html.AppendLine("	<td align='center' 	style='width: 11%;'>DIFERENÇA</td>")
                        html.AppendLine("</tr>")

                    End If

                    html.AppendLine("<tr>")
                    html.AppendLine("	<td align='left'>" & dr("codigo_barra").ToString & "</td>")
                    ' The PEÇA cell joins modelo, tamanho and cor with ' \ ' between them, giving
                    ' text such as Basic \ M \ Azul.
                    html.AppendLine("	<td align='left'>" & dr("modelo").ToString & " \ " & dr("tamanho").ToString & " \ " & dr("cor").ToString & "</td>")
                    html.AppendLine("	<td align='left'>" & dr("subgrupo").ToString & "</td>")
                    html.AppendLine("	<td align='center'>" & CInt(dr("registrada")) & "</td>")
                    html.AppendLine("	<td align='center'>" & CInt(dr("esperada")) & "</td>")
                    html.AppendLine("	<td align='left'>" & dr("ocorrencia").ToString & "</td>")
                    ' DIFERENÇA prints the view's qtde column.
                    html.AppendLine("	<td align='center'>" & CInt(dr("qtde")) & "</td>")
                    html.AppendLine("</tr>")

                    nomeSubGrupoAnterior = dr("subgrupo").ToString
                    nomeMarcaAnterior = dr("marca").ToString
                    ' Declared inside the loop, so it is recreated on each pass; it holds the
                    ' look-ahead result.
                    Dim read As Boolean = dr.Read

                    ' A change of subgrupo or of marca asks for a new marca header, so a new
                    ' subgrupo always gets a marca header as well.
                    If read Then
                        If dr("subgrupo").ToString <> nomeSubGrupoAnterior OrElse dr("marca").ToString <> nomeMarcaAnterior Then
                            primeiraMarca = True
                        End If
                    End If

                    ' Same subgrupo: continue without a spacer. For (S1,M1), (S1,M2), (S2,M1): row
                    ' 2 gets only a marca header; row 3 follows a spacer and gets both headers;
                    ' after row 3 a last spacer is written and the loop exits.
                    If read Then
                        If dr("subgrupo").ToString = nomeSubGrupoAnterior Then Continue Do
                    End If

                    html.AppendLine("<tr style='height: 3mm;'>")
                    html.AppendLine("	<td colspan='7'></td>")
                    html.AppendLine("</tr>")

                    primeiroSubGrupo = True

                    ' Leaves once no row remains; otherwise the new subgrupo's first row is
                    ' already current.
                    If read = False Then Exit Do

                Loop

            End If

            html.AppendLine("		</table>")

            html.AppendLine("	</body>")
            html.AppendLine("</html>")

            dr.Close()

            ModuloRelatorioUteis.mostrarRelatorio(html.ToString(), temRegistros, "retrato")

        Catch ex As Exception
            ModuloValidacoes.mostrarErro(ex)
            If dr IsNot Nothing Then
                dr.Close()
            End If
        End Try
    End Sub
End Module
