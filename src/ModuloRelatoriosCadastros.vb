Imports System.Data.Common

''' <summary>
''' Each public Sub runs one query and builds a complete HTML page in a StringBuilder. It then
''' passes the page to mostrarRelatorio with a flag saying whether any row was read and the page
''' orientation. Errors are shown through mostrarErro and are never rethrown to the caller. Every
''' client report joins cliente to cidade on ncidade, so a client whose ncidade matches no city
''' appears in none of them and is not counted.
''' </summary>
Public Module ModuloRelatoriosCadastros

    ''' <summary>
    ''' This is a portrait list of every supplier, showing code and trade name, ordered by
    ''' cfantasia. Rows are read by column name, so the column order from select * does not matter.
    ''' </summary>
    Public Sub relatorioFornecedoresCadastrados()

        ' The reader is declared before the Try and set to Nothing, so the Catch block can see it
        ' and tell whether the query ever returned a reader that needs closing.
        Dim dados As DbDataReader = Nothing

        ' One Try wraps every step, from the query through the column reads to the display call,
        ' so a failure at any of them reaches the same handler.
        Try

            ' The flag starts False and turns True only inside the read loop. It is then passed to
            ' mostrarRelatorio, so an empty result still reaches the display call, with this flag
            ' left False.
            Dim existeDados As Boolean = False

            ' The reader returned here stays open while the loop walks it. It reads forward only
            ' and is consumed once, so the rows cannot be counted first and listed afterwards
            ' without a second query.
            dados = ModuloDataBase.selecionarSQL("select * from fornecedor order by cfantasia")

            ' The whole page is built in memory and handed over as one string at the end. Nothing
            ' is displayed until the last closing tag has been appended.
            Dim html As New System.Text.StringBuilder

            ' AppendLine adds a line break after each fragment, so the generated source has one
            ' tag per line. The tabs inside the literals only indent that source and do not change
            ' the rendered layout.
            html.AppendLine("<html>")
            html.AppendLine("	<head>")
            html.AppendLine("		<title>Relatório de fornecedores cadastrados</title>")
            ' The page declares ISO-8859-1, so it must be stored in that encoding for accented
            ' headers such as CÓDIGO to display correctly.
            html.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            ' The text returned by getEstilo goes inside the head. The class names used further
            ' down (titulo, primeiroSubTitulo, colunaEsquerda, total) only take effect if that
            ' text styles them.
            html.AppendLine(ModuloRelatorioUteis.getEstilo)
            html.AppendLine("	</head>")
            html.AppendLine("<body>")
            html.AppendLine("		<table align='center'>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='2' class='titulo'>")
            ' The company name is read from the shared module field each time a report is built,
            ' so the heading shows whatever value it holds at that moment. It is written into the
            ' cell as raw text.
            html.AppendLine(ModuloInicial.nome_empresa)
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            ' colspan 2 stretches the heading rows across both data columns, so the title sits
            ' over the whole table.
            html.AppendLine("				<td colspan='2' class='primeiroSubTitulo'>Fornecedores cadastrados</td>")
            html.AppendLine("			</tr>")
            ' This empty 10mm row is the vertical gap between the headings and the column titles,
            ' and it is repeated in every report here.
            html.AppendLine("			<tr style='height: 10mm;'>")
            html.AppendLine("				<td colspan='2'></td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            ' The header widths of 20% and 80% add up to the whole table. Each body row below puts
            ' the code first and the name second to match them.
            html.AppendLine("				<td class='colunaEsquerda' style='width: 20%;'>CÓDIGO</td>")
            html.AppendLine("				<td class='colunaEsquerda' style='width: 80%;'>NOME</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='2'>")
            ' The rule under the header is matched by an identical rule after the loop, so the
            ' body rows sit between two lines.
            html.AppendLine("					<hr>")
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            ' An Integer local starts at zero in Visual Basic, so with no rows the total prints 0
            ' without an explicit initial value.
            Dim totalFornecedores As Integer

            ' Rows are emitted in the query's ORDER BY order; nothing is sorted here.
            Do While dados.Read

                ' Each supplier gets one table row with two cells, in the same order as the
                ' header.
                html.AppendLine("		<tr>")
                html.AppendLine("			<td align='left'>")
                ' A NULL column comes back as DBNull, whose ToString is an empty string. Missing
                ' values therefore leave an empty cell instead of throwing.
                html.AppendLine(dados("ncodigo").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                ' The name shown is cfantasia, the same column the query sorts on, so the list
                ' reads alphabetically by the displayed name in the database's collation.
                html.AppendLine(dados("cfantasia").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("		</tr>")

                ' The counter goes up only after the row's cells are appended. If a column read
                ' throws partway through a row, control jumps to the Catch and the partial page is
                ' dropped.
                totalFornecedores += 1

                ' This is set on the first row and never reset, so existeDados is True exactly
                ' when totalFornecedores is above zero.
                existeDados = True

            Loop

            ' The closing rule and total row are appended whatever the row count, so an empty
            ' result still produces a complete page with a zero total.
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='2'>")
            html.AppendLine("					<hr>")
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='2' class='total'>")
            html.AppendLine("					FORNECEDORES: ")
            ' AppendLine only accepts a String, so the Integer is converted implicitly. This
            ' compiles only with Option Strict Off. With 3 suppliers the row reads "FORNECEDORES:
            ' 3"; with none it reads 0.
            html.AppendLine(totalFornecedores)
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            ' The table, body and html elements are closed in the reverse order of opening, so the
            ' string is a finished page before it leaves this method.
            html.AppendLine("		</table>")
            html.AppendLine("	</body>")
            html.AppendLine("</html>")

            ' The reader is closed before the report is displayed, so it is not held open while
            ' the report is on screen. The catch covers the failure path.
            dados.Close()

            ' mostrarRelatorio receives the finished string, the row flag and "retrato". The
            ' narrow two-column lists here pass this portrait value, while the wide client lists
            ' pass "paisagem".
            ModuloRelatorioUteis.mostrarRelatorio(html.ToString, existeDados, "retrato")

        Catch erro As Exception

            ' The exception is handed to mostrarErro before the reader is closed. After the
            ' handler the Sub ends normally, so code that calls it carries on as if the report had
            ' run.
            mostrarErro(erro)

            ' dados is still Nothing when selecionarSQL itself failed, and this guard keeps the
            ' handler from raising a second exception. Any HTML built so far is discarded and no
            ' report is shown.
            If Not dados Is Nothing Then
                ' Closing here covers failures that happen after the reader was obtained, such as
                ' a column name missing from the result. An exception raised by mostrarRelatorio
                ' also lands here, after the reader was already closed on the normal path.
                dados.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' This is a landscape list of clients with ten columns. situacao is only subtitle text; the
    ''' filtering comes entirely from clausulaSituacao.
    ''' </summary>
    Public Sub relatorioIndiceClientes(ByVal clausulaSituacao As String, ByVal situacao As String)

        ' As in every report here, the reader lives outside the Try so the handler can close it
        ' after a failure partway through.
        Dim dados As DbDataReader = Nothing

        Try

            ' The flag stays False when the caller's clause and the city join leave no rows.
            Dim existeDados As Boolean = False

            ' clausulaSituacao is pasted directly in front of the join condition. It must
            ' therefore be empty or a complete condition ending in "and " with a trailing space.
            ' An empty string lists every client that has a matching city.
            dados = ModuloDataBase.selecionarSQL("select cliente.ncodigo, " + _
                                                 "cliente.cfantasia, " + _
                                                 "cliente.cendereco, " + _
                                                 "cliente.cnumero as numerocliente, " + _
                                                 "cliente.cbairro, " + _
                                                 "cliente.ddata_cadastro, " + _
                                                 "cidade.cnome, " + _
                                                 "cliente.cfone, " + _
                                                 "cliente.ccelular, " + _
                                                 "cliente.cfone_trabalho, " + _
                                                 "cliente.cemail " + _
                                                 "from cliente, cidade " + _
                                                 "where " + clausulaSituacao + _
                                                 " cliente.ncidade = cidade.ncodigo " + _
                                                 "order by cliente.cfantasia")

            ' The page is only started after selecionarSQL has returned. If the query throws, for
            ' instance on a malformed clausulaSituacao, no HTML is built at all.
            Dim html As New System.Text.StringBuilder

            html.AppendLine("<html>")
            html.AppendLine("	<head>")
            ' The title text only labels the page. The visible headings come from the table rows
            ' below.
            html.AppendLine("		<title>Relatório de clientes cadastrados</title>")
            html.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            ' All reports insert the same style block, so each shared class name looks alike
            ' across these pages.
            html.AppendLine(ModuloRelatorioUteis.getEstilo)
            html.AppendLine("	</head>")
            html.AppendLine("<body>")
            ' The fixed 270mm width goes with the "paisagem" orientation passed to
            ' mostrarRelatorio. The portrait reports leave the width to the table content.
            html.AppendLine("		<table align='center' style='width: 270mm'>")
            html.AppendLine("			<tr>")
            ' Every full-width row spans 10 columns to match the ten header cells. Adding or
            ' removing a column means changing every colspan in this report.
            html.AppendLine("				<td colspan='10' class='titulo'>")
            ' The company name spans all ten columns of this wider table.
            html.AppendLine(ModuloInicial.nome_empresa)
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='10' class='primeiroSubTitulo'>Clientes cadastrados</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            ' situacao is concatenated into the cell as it is. Visual Basic's + between two
            ' Strings treats Nothing as empty, so a Nothing subtitle gives an empty cell instead
            ' of an error.
            html.AppendLine("				<td colspan='10' class='segundoSubTitulo'>" + situacao + "</td>")
            html.AppendLine("			</tr>")
            ' This is the same 10mm spacer as in the other reports, stretched over ten columns.
            html.AppendLine("			<tr style='height: 10mm;'>")
            html.AppendLine("				<td colspan='10'></td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            ' There are ten header cells, and their order must match the ten cells appended for
            ' each row in the loop, from code through to registration date.
            html.AppendLine("				<td class='colunaEsquerda'>CÓDIGO</td>")
            html.AppendLine("				<td class='colunaEsquerda'>NOME</td>")
            html.AppendLine("				<td class='colunaEsquerda'>ENDEREÇO</td>")
            html.AppendLine("				<td class='colunaEsquerda'>BAIRRO</td>")
            html.AppendLine("				<td class='colunaEsquerda'>CIDADE</td>")
            html.AppendLine("				<td class='colunaEsquerda'>FONE</td>")
            html.AppendLine("				<td class='colunaEsquerda'>CELULAR</td>")
            html.AppendLine("				<td class='colunaEsquerda'>COMERCIAL</td>")
            html.AppendLine("				<td class='colunaEsquerda'>E-MAIL</td>")
            ' CADASTRO uses colunaCentro and its body cell is centred to match. The other nine
            ' headers are left-aligned like their data.
            html.AppendLine("				<td class='colunaCentro'>CADASTRO</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='10'>")
            html.AppendLine("					<hr>")
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            ' The counter starts at zero, so a filter that matches nobody prints TOTAL DE CLIENTES
            ' followed by 0.
            Dim totalClientes As Integer

            ' Rows arrive already sorted by cliente.cfantasia from the query. The loop keeps that
            ' order.
            Do While dados.Read

                html.AppendLine("		<tr>")
                html.AppendLine("			<td align='left'>")
                ' Only cliente.ncodigo is selected, so ncodigo in the result is the client code
                ' even though cidade also has an ncodigo column.
                html.AppendLine(dados("ncodigo").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                html.AppendLine(dados("cfantasia").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                ' Street and number share one cell, separated by a space. When both are empty the
                ' cell holds just that space. The name numerocliente must match the alias in the
                ' query.
                html.AppendLine(dados("cendereco").ToString + " " + dados("numerocliente").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                ' The district is read from the client record, not from the joined city.
                html.AppendLine(dados("cbairro").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                ' cnome is the joined city's name and the only column here taken from cidade. It
                ' fills the CIDADE cell.
                html.AppendLine(dados("cnome").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                ' The three phone cells follow the header order: FONE is cfone, CELULAR is
                ' ccelular and COMERCIAL is cfone_trabalho.
                html.AppendLine(dados("cfone").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                html.AppendLine(dados("ccelular").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                html.AppendLine(dados("cfone_trabalho").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                ' The email comes from cemail, which the query selects last before the FROM.
                html.AppendLine(dados("cemail").ToString)
                html.AppendLine("			</td>")
                ' This cell is centred to line up with the CADASTRO header, which is the only
                ' centred column in this report.
                html.AppendLine("			<td align='center'>")
                ' A NULL ddata_cadastro reaches formatarData as an empty string.
                html.AppendLine(ModuloValidacoes.formatarData(dados("ddata_cadastro").ToString))
                html.AppendLine("			</td>")
                html.AppendLine("		</tr>")

                ' The total counts printed rows only, so it always equals the number of lines in
                ' the table body.
                totalClientes += 1

                ' The flag is set on every row, but only the first change matters.
                existeDados = True

            Loop

            ' The closing rule spans ten columns, like the opening one.
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='10'>")
            html.AppendLine("					<hr>")
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='10' class='total'>")
            html.AppendLine("					TOTAL DE CLIENTES: ")
            ' The printed number counts clients that passed both clausulaSituacao and the city
            ' join. If the clause selects 12 clients and one of them has no matching city, this
            ' prints 11.
            html.AppendLine(totalClientes)
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("		</table>")
            html.AppendLine("	</body>")
            html.AppendLine("</html>")

            ' The reader is closed as soon as the page is built, before the display call.
            dados.Close()

            ' The landscape orientation gives the ten columns the 270mm table width.
            ModuloRelatorioUteis.mostrarRelatorio(html.ToString, existeDados, "paisagem")

        Catch erro As Exception

            ' Errors in the caller's clause, in the join or in any column read all end up at this
            ' call.
            mostrarErro(erro)

            If Not dados Is Nothing Then
                dados.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The caller supplies the whole query. It must return columns named codigo, nome, nascimento,
    ''' endereco, numero, bairro, cidade, fone_residencia, fone_celular and fone_comercial, because
    ''' each row reads those names. A missing name throws on the first row, the catch closes the
    ''' reader, and no report is shown. titulo only fills the subtitle.
    ''' </summary>
    Public Sub relatorioClientesAniversariantes(ByVal instrucaoSQL As String, ByVal titulo As String)

        ' The reader is declared outside the Try, as in the other reports, so the handler can
        ' close it.
        Dim dados As DbDataReader = Nothing

        Try

            ' The flag stays False when the caller's query returns nothing, for example in a
            ' period with no birthdays.
            Dim existeDados As Boolean = False

            ' The query text is sent unchanged. Its WHERE clause decides who counts as a birthday
            ' client and its ORDER BY sets the row order, and this method adds no filter or sort
            ' of its own.
            dados = ModuloDataBase.selecionarSQL(instrucaoSQL)

            ' The page is built only after the caller's query has run, so a syntax error in it
            ' means no HTML is produced.
            Dim html As New System.Text.StringBuilder

            html.AppendLine("<html>")
            html.AppendLine("	<head>")
            html.AppendLine("		<title>Relatório de clientes aniversariantes</title>")
            html.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            ' The same style block as the other reports goes into the head.
            html.AppendLine(ModuloRelatorioUteis.getEstilo)
            html.AppendLine("	</head>")
            html.AppendLine("<body>")
            ' The landscape width of 270mm matches the "paisagem" value passed at the end.
            html.AppendLine("		<table align='center' style='width: 270mm'>")
            html.AppendLine("			<tr>")
            ' The spanning rows use colspan 9 to match the nine header cells below; keep them in
            ' step when columns change.
            html.AppendLine("				<td colspan='9' class='titulo'>")
            ' The company name spans the nine columns of this report.
            html.AppendLine(ModuloInicial.nome_empresa)
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='9' class='primeiroSubTitulo'>Clientes aniversariantes</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            ' titulo is concatenated as it is. A Nothing value gives an empty cell, since +
            ' between Strings treats Nothing as empty.
            html.AppendLine("				<td colspan='9' class='segundoSubTitulo'>" + titulo + "</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr style='height: 10mm;'>")
            html.AppendLine("				<td colspan='9'></td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            ' There are nine headers. NASCIMENTO is third, right after the name, while the index
            ' report puts its date last.
            html.AppendLine("				<td class='colunaEsquerda'>CÓDIGO</td>")
            html.AppendLine("				<td class='colunaEsquerda'>NOME</td>")
            ' The birth date header is left-aligned, as is its body cell, while CADASTRO in the
            ' index report is centred.
            html.AppendLine("				<td class='colunaEsquerda'>NASCIMENTO</td>")
            html.AppendLine("				<td class='colunaEsquerda'>ENDEREÇO</td>")
            html.AppendLine("				<td class='colunaEsquerda'>BAIRRO</td>")
            html.AppendLine("				<td class='colunaEsquerda'>CIDADE</td>")
            html.AppendLine("				<td class='colunaEsquerda'>FONE RES.</td>")
            html.AppendLine("				<td class='colunaEsquerda'>CELULAR</td>")
            html.AppendLine("				<td class='colunaEsquerda'>FONE COM.</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='9'>")
            html.AppendLine("					<hr>")
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            Dim totalClientes As Integer

            Do While dados.Read

                html.AppendLine("		<tr>")
                html.AppendLine("			<td align='left'>")
                ' The names read here are codigo, nome and so on, which the caller's query must
                ' produce, usually through aliases. The other client reports use the table's own
                ' column names.
                html.AppendLine(dados("codigo").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                ' The name comes from whatever the caller's query calls nome.
                html.AppendLine(dados("nome").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                ' Whether this can be empty depends on the caller's query; a NULL nascimento
                ' arrives as an empty string.
                html.AppendLine(ModuloValidacoes.formatarData(dados("nascimento").ToString))
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                ' endereco and numero share one cell under ENDEREÇO, joined by a single space.
                html.AppendLine(dados("endereco").ToString + " " + dados("numero").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                html.AppendLine(dados("bairro").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                ' cidade is whatever text the caller's query names cidade, shown as it is.
                html.AppendLine(dados("cidade").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                ' The three phone cells follow the header order: fone_residencia, fone_celular,
                ' fone_comercial.
                html.AppendLine(dados("fone_residencia").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                html.AppendLine(dados("fone_celular").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                html.AppendLine(dados("fone_comercial").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("		</tr>")

                ' The total counts only rows from the caller's query, so it depends entirely on
                ' that query's filter.
                totalClientes += 1

                ' The flag is set here so that mostrarRelatorio learns the caller's query returned
                ' at least one row.
                existeDados = True

            Loop

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='9'>")
            html.AppendLine("					<hr>")
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='9' class='total'>")
            ' The label adds ANIVERSARIANTES so this total reads differently from the other client
            ' reports.
            html.AppendLine("					TOTAL DE CLIENTES ANIVERSARIANTES: ")
            html.AppendLine(totalClientes)
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("		</table>")
            html.AppendLine("	</body>")
            html.AppendLine("</html>")

            ' The reader is released before display, as in the other reports.
            dados.Close()

            ' The landscape orientation fits the nine columns across the 270mm table.
            ModuloRelatorioUteis.mostrarRelatorio(html.ToString, existeDados, "paisagem")

        Catch erro As Exception

            ' A missing alias in the caller's query arrives here on the first row, raised by the
            ' reader's name lookup.
            mostrarErro(erro)

            If Not dados Is Nothing Then
                dados.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' sexo drives both the nsexo filter and the subtitle.
    ''' </summary>
    Public Sub relatorioClientesPorSexo(ByVal sexo As String)

        ' The reader is declared outside the Try so the handler can close it.
        Dim dados As DbDataReader = Nothing

        Try

            ' The flag stays False when no client has the selected nsexo code.
            Dim existeDados As Boolean = False

            ' Exactly "F" gives nsexo = 0. Any other value, including "M", an empty string,
            ' Nothing, or lowercase "f" under the default binary Option Compare, gives nsexo = 1.
            ' IIf returns Object, so ToString turns the chosen 0 or 1 into the query text. Unlike
            ' the index report, no registration date is selected.
            dados = ModuloDataBase.selecionarSQL("select cliente.ncodigo, " + _
                                                 "cliente.cfantasia, " + _
                                                 "cliente.cendereco, " + _
                                                 "cliente.cnumero as numerocliente, " + _
                                                 "cliente.cbairro, " + _
                                                 "cidade.cnome, " + _
                                                 "cliente.cfone, " + _
                                                 "cliente.ccelular, " + _
                                                 "cliente.cfone_trabalho, " + _
                                                 "cliente.cemail " + _
                                                 "from cliente, cidade " + _
                                                 "where cliente.ncidade = cidade.ncodigo " + _
                                                 "and cliente.nsexo = " + IIf(sexo = "F", 0, 1).ToString + _
                                                 " order by cliente.cfantasia")

            ' The page is started only once the filtered query has returned.
            Dim html As New System.Text.StringBuilder

            html.AppendLine("<html>")
            html.AppendLine("	<head>")
            html.AppendLine("		<title>Relatório de clientes por sexo</title>")
            html.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            ' The shared style block goes into the head.
            html.AppendLine(ModuloRelatorioUteis.getEstilo)
            html.AppendLine("	</head>")
            html.AppendLine("<body>")
            ' The 270mm width matches the "paisagem" value passed at the end.
            html.AppendLine("		<table align='center' style='width: 270mm'>")
            html.AppendLine("			<tr>")
            ' colspan is 9 here because this report drops the CADASTRO column from the index
            ' layout.
            html.AppendLine("				<td colspan='9' class='titulo'>")
            html.AppendLine(ModuloInicial.nome_empresa)
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            ' The first subtitle is fixed text. The second, below, names the sex that was chosen.
            html.AppendLine("				<td colspan='9' class='primeiroSubTitulo'>Relatório de clientes por sexo</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            ' This uses the same test as the filter, so the subtitle always agrees with the rows:
            ' "F" prints Feminino and everything else prints Masculino.
            html.AppendLine("				<td colspan='9' class='segundoSubTitulo'>" + IIf(sexo = "F", "Feminino", "Masculino").ToString + "</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr style='height: 10mm;'>")
            html.AppendLine("				<td colspan='9'></td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            ' The nine headers are the index report's first nine, in the same order.
            html.AppendLine("				<td class='colunaEsquerda'>CÓDIGO</td>")
            html.AppendLine("				<td class='colunaEsquerda'>NOME</td>")
            html.AppendLine("				<td class='colunaEsquerda'>ENDEREÇO</td>")
            html.AppendLine("				<td class='colunaEsquerda'>BAIRRO</td>")
            html.AppendLine("				<td class='colunaEsquerda'>CIDADE</td>")
            html.AppendLine("				<td class='colunaEsquerda'>FONE</td>")
            html.AppendLine("				<td class='colunaEsquerda'>CELULAR</td>")
            html.AppendLine("				<td class='colunaEsquerda'>COMERCIAL</td>")
            html.AppendLine("				<td class='colunaEsquerda'>E-MAIL</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='9'>")
            html.AppendLine("					<hr>")
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            Dim totalClientes As Integer

            ' Rows come ordered by cliente.cfantasia within the chosen sex.
            Do While dados.Read

                html.AppendLine("		<tr>")
                html.AppendLine("			<td align='left'>")
                ' ncodigo is the client code, because only cliente.ncodigo is selected.
                html.AppendLine(dados("ncodigo").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                html.AppendLine(dados("cfantasia").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                ' The name numerocliente matches the alias in this query's select list.
                html.AppendLine(dados("cendereco").ToString + " " + dados("numerocliente").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                html.AppendLine(dados("cbairro").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                ' cnome is the city name from the join.
                html.AppendLine(dados("cnome").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                ' The phone columns follow the header order: cfone, ccelular, cfone_trabalho.
                html.AppendLine(dados("cfone").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                html.AppendLine(dados("ccelular").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                html.AppendLine(dados("cfone_trabalho").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                ' The email fills the ninth and last cell, under E-MAIL.
                html.AppendLine(dados("cemail").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("		</tr>")

                ' The count covers only clients of the chosen nsexo code that also have a matching
                ' city.
                totalClientes += 1

                ' The flag records that the filtered query returned at least one row.
                existeDados = True

            Loop

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='9'>")
            html.AppendLine("					<hr>")
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='9' class='total'>")
            ' The total row spans all nine columns.
            html.AppendLine("					TOTAL DE CLIENTES: ")
            html.AppendLine(totalClientes)
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("		</table>")
            html.AppendLine("	</body>")
            html.AppendLine("</html>")

            ' The reader is closed before the page is displayed.
            dados.Close()

            ' The landscape orientation fits the nine columns across the 270mm table.
            ModuloRelatorioUteis.mostrarRelatorio(html.ToString, existeDados, "paisagem")

        Catch erro As Exception

            ' Failures from the query or from any column read are reported here.
            mostrarErro(erro)

            If Not dados Is Nothing Then
                dados.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' This is a landscape list of clients whose classification is not empty, with the
    ''' classification in the last column.
    ''' </summary>
    Public Sub relatorioClientesPorClassificacao()

        ' The reader is declared outside the Try so the handler can close it.
        Dim dados As DbDataReader = Nothing

        Try

            ' The flag stays False when no client with a city has a non-empty classification.
            Dim existeDados As Boolean = False

            ' The <> '' test drops clients with an empty classification. It also drops those whose
            ' cclassificacao is NULL, since a comparison with NULL is never true. Rows are ordered
            ' by client name, not grouped by classification.
            dados = ModuloDataBase.selecionarSQL("select cliente.ncodigo, " + _
                                                 "cliente.cfantasia, " + _
                                                 "cliente.cendereco, " + _
                                                 "cliente.cnumero as numerocliente, " + _
                                                 "cliente.cbairro, " + _
                                                 "cidade.cnome, " + _
                                                 "cliente.cfone, " + _
                                                 "cliente.ccelular, " + _
                                                 "cliente.cfone_trabalho, " + _
                                                 "cliente.cclassificacao " + _
                                                 "from cliente, cidade " + _
                                                 "where cliente.ncidade = cidade.ncodigo " + _
                                                 "and cliente.cclassificacao <> '' " + _
                                                 "order by cliente.cfantasia")

            ' The page is built only after the classification query has returned.
            Dim html As New System.Text.StringBuilder

            html.AppendLine("<html>")
            html.AppendLine("	<head>")
            ' The title text only labels the page. The visible headings come from the table rows
            ' below.
            html.AppendLine("		<title>Relatório de clientes por classificação</title>")
            html.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            html.AppendLine(ModuloRelatorioUteis.getEstilo)
            html.AppendLine("	</head>")
            html.AppendLine("<body>")
            ' The 270mm width matches the landscape orientation passed at the end.
            html.AppendLine("		<table align='center' style='width: 270mm'>")
            html.AppendLine("			<tr>")
            ' colspan 9 matches the nine header cells of this report.
            html.AppendLine("				<td colspan='9' class='titulo'>")
            html.AppendLine(ModuloInicial.nome_empresa)
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            ' There is no segundoSubTitulo row, because this report takes no parameter to describe
            ' in one.
            html.AppendLine("				<td colspan='9' class='primeiroSubTitulo'>Relatório de clientes por classificação</td>")
            html.AppendLine("			</tr>")
            ' The spacer follows the single subtitle directly.
            html.AppendLine("			<tr style='height: 10mm;'>")
            html.AppendLine("				<td colspan='9'></td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            ' The nine headers match the cells appended in the loop, in the same order.
            html.AppendLine("				<td class='colunaEsquerda'>CÓDIGO</td>")
            html.AppendLine("				<td class='colunaEsquerda'>NOME</td>")
            html.AppendLine("				<td class='colunaEsquerda'>ENDEREÇO</td>")
            html.AppendLine("				<td class='colunaEsquerda'>BAIRRO</td>")
            html.AppendLine("				<td class='colunaEsquerda'>CIDADE</td>")
            html.AppendLine("				<td class='colunaEsquerda'>FONE</td>")
            html.AppendLine("				<td class='colunaEsquerda'>CELULAR</td>")
            html.AppendLine("				<td class='colunaEsquerda'>COMERCIAL</td>")
            ' CLASSIFICAÇÃO takes the ninth place that E-MAIL has in the other nine-column lists,
            ' and cemail is not selected in this query.
            html.AppendLine("				<td class='colunaEsquerda'>CLASSIFICAÇÃO</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='9'>")
            html.AppendLine("					<hr>")
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            Dim totalClientes As Integer

            Do While dados.Read

                html.AppendLine("		<tr>")
                html.AppendLine("			<td align='left'>")
                ' ncodigo is the client code, because only cliente.ncodigo is selected.
                html.AppendLine(dados("ncodigo").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                html.AppendLine(dados("cfantasia").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                ' The name numerocliente matches the alias in this query.
                html.AppendLine(dados("cendereco").ToString + " " + dados("numerocliente").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                html.AppendLine(dados("cbairro").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                ' cnome is the joined city's name.
                html.AppendLine(dados("cnome").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                html.AppendLine(dados("cfone").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                html.AppendLine(dados("ccelular").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                ' The business phone fills the eighth cell, under COMERCIAL.
                html.AppendLine(dados("cfone_trabalho").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                ' The filter keeps NULL classifications out, so this value never comes from
                ' DBNull.
                html.AppendLine(dados("cclassificacao").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("		</tr>")

                ' The count covers only clients that passed the classification filter and the city
                ' join.
                totalClientes += 1

                existeDados = True

            Loop

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='9'>")
            html.AppendLine("					<hr>")
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='9' class='total'>")
            html.AppendLine("					TOTAL DE CLIENTES: ")
            ' The implicit conversion turns the count into text for the total row.
            html.AppendLine(totalClientes)
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("		</table>")
            html.AppendLine("	</body>")
            html.AppendLine("</html>")

            ' The reader is closed before the display call.
            dados.Close()

            ' The landscape orientation fits the nine columns across the table.
            ModuloRelatorioUteis.mostrarRelatorio(html.ToString, existeDados, "paisagem")

        Catch erro As Exception

            ' Query and column-read failures for this report are reported here.
            mostrarErro(erro)

            If Not dados Is Nothing Then
                dados.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' inicio and fim are birth years given as text. They are converted to numbers for the filter
    ''' and shown unchanged in the subtitle.
    ''' </summary>
    Public Sub relatorioClientesPorIdade(ByVal inicio As String, ByVal fim As String)

        ' The reader is declared outside the Try so the handler can close it.
        Dim dados As DbDataReader = Nothing

        Try

            ' The flag stays False when no one was born within the range.
            Dim existeDados As Boolean = False

            ' CLng runs while the query text is being built, so a non-numeric year throws into the
            ' catch before any query is sent. Both bounds are inclusive: inicio "1980" and fim
            ' "1990" keep births from 1980-01-01 through 1990-12-31. If inicio is above fim, no
            ' row matches and the total is 0. Rows with no dnascimento never pass the comparison.
            ' cliente.ncodigo is qualified because cidade also has ncodigo. The other columns are
            ' left bare, which works only while each name exists in just one of the two tables.
            ' Rows come oldest birth date first, then by name.
            dados = ModuloDataBase.selecionarSQL("select cliente.ncodigo, " + _
                                                 "cfantasia, " + _
                                                 "cendereco, " + _
                                                 "cnumero, " + _
                                                 "cbairro," + _
                                                 "cnome, " + _
                                                 "cfone, " + _
                                                 "ccelular, " + _
                                                 "cfone_trabalho, " + _
                                                 "cemail, " + _
                                                 "dnascimento, " + _
                                                 "cuf," + _
                                                 "ccep " + _
                                                 "from cliente, cidade " + _
                                                 "where extract(year from dnascimento) >= " + CLng(inicio).ToString + _
                                                 " and extract(year from dnascimento) <= " + CLng(fim).ToString + _
                                                 " and cliente.ncidade = cidade.ncodigo order by dnascimento,cfantasia")

            ' The page is started only after both year conversions and the query have succeeded.
            Dim html As New System.Text.StringBuilder

            html.AppendLine("<html>")
            html.AppendLine("	<head>")
            ' The title names the birth-year grouping, matching the heading below.
            html.AppendLine("		<title>Clientes por ano de nascimento</title>")
            html.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            html.AppendLine(ModuloRelatorioUteis.getEstilo)
            html.AppendLine("	</head>")
            html.AppendLine("<body>")
            ' The 270mm width gives room for ten columns in landscape.
            html.AppendLine("		<table align='center' style='width: 270mm'>")
            html.AppendLine("			<tr>")
            ' colspan 10 matches the ten headers, which include the birth date.
            html.AppendLine("				<td colspan='10' class='titulo'>")
            html.AppendLine(ModuloInicial.nome_empresa)
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            ' The fixed subtitle is followed by a second one that states the year range.
            html.AppendLine("				<td colspan='10' class='primeiroSubTitulo'>Clientes por ano de nascimento</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            ' The subtitle prints inicio and fim as they were typed, not the CLng values used in
            ' the filter.
            html.AppendLine("				<td colspan='10' class='segundoSubTitulo'>Clientes que nasceram entre o ano de " + inicio + " e " + fim + "</td>")
            html.AppendLine("			</tr>")
            ' This is the same 10mm spacer as elsewhere, spanning ten columns.
            html.AppendLine("			<tr style='height: 10mm;'>")
            html.AppendLine("				<td colspan='10'></td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            ' There are ten headers, and their order matches the ten cells appended in the loop.
            html.AppendLine("				<td class='colunaEsquerda'>CÓDIGO</td>")
            html.AppendLine("				<td class='colunaEsquerda'>NOME</td>")
            html.AppendLine("				<td class='colunaEsquerda'>ENDEREÇO</td>")
            html.AppendLine("				<td class='colunaEsquerda'>BAIRRO</td>")
            html.AppendLine("				<td class='colunaEsquerda'>CIDADE</td>")
            html.AppendLine("				<td class='colunaEsquerda'>FONE</td>")
            html.AppendLine("				<td class='colunaEsquerda'>CELULAR</td>")
            html.AppendLine("				<td class='colunaEsquerda'>COMERCIAL</td>")
            html.AppendLine("				<td class='colunaEsquerda'>E-MAIL</td>")
            ' NASCTO is tenth and last, matching the date cell appended at the end of each row.
            html.AppendLine("				<td class='colunaEsquerda'>NASCTO</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='10'>")
            html.AppendLine("					<hr>")
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            Dim totalClientes As Integer

            ' Rows arrive by dnascimento and then cfantasia, so clients born on the same day
            ' appear in name order.
            Do While dados.Read

                html.AppendLine("		<tr>")
                html.AppendLine("			<td align='left'>")
                ' The select list names cliente.ncodigo, so the result column is ncodigo and holds
                ' the client code.
                html.AppendLine(dados("ncodigo").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                ' cfantasia is read by its bare name, as the query selects it.
                html.AppendLine(dados("cfantasia").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                ' This query has no alias for cnumero, so the bare column name is read here.
                html.AppendLine(dados("cendereco").ToString + " " + dados("cnumero").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                ' The district is read from the client record.
                html.AppendLine(dados("cbairro").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                ' cnome is selected without a table prefix. Given the join, it is the city name,
                ' the same column the other client reports select as cidade.cnome.
                html.AppendLine(dados("cnome").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                ' The phone columns follow the header order: cfone, ccelular, cfone_trabalho.
                html.AppendLine(dados("cfone").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                html.AppendLine(dados("ccelular").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                html.AppendLine(dados("cfone_trabalho").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                ' The email fills the ninth cell, under E-MAIL.
                html.AppendLine(dados("cemail").ToString)
                html.AppendLine("			</td>")
                ' The date cell is left-aligned, as is its NASCTO header.
                html.AppendLine("			<td align='left'>")
                ' The year filter already rules out NULL dnascimento, so formatarData always
                ' receives a date here.
                html.AppendLine(formatarData(dados("dnascimento").ToString))
                html.AppendLine("			</td>")
                html.AppendLine("		</tr>")

                ' The count covers clients whose birth year lies within the inclusive range and
                ' who have a matching city.
                totalClientes += 1

                ' The flag records that at least one birth fell within the range.
                existeDados = True

            Loop

            ' The closing rule spans all ten columns.
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='10'>")
            html.AppendLine("					<hr>")
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='10' class='total'>")
            html.AppendLine("					TOTAL DE CLIENTES: ")
            ' With inicio "1980", fim "1990" and four matching clients, the total row prints 4.
            html.AppendLine(totalClientes)
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("		</table>")
            html.AppendLine("	</body>")
            html.AppendLine("</html>")

            ' The reader is closed before the display call.
            dados.Close()

            ' The landscape orientation fits the ten columns.
            ModuloRelatorioUteis.mostrarRelatorio(html.ToString, existeDados, "paisagem")

        Catch erro As Exception

            ' This handler names ModuloValidacoes.mostrarErro explicitly. A non-numeric inicio or
            ' fim reaches it from CLng, which throws InvalidCastException.
            ModuloValidacoes.mostrarErro(erro)

            If Not dados Is Nothing Then
                dados.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' codigoCidade selects the rows; nomeCidade only labels them.
    ''' </summary>
    Public Sub relatorioClientesPorCidade(ByVal codigoCidade As String, ByVal nomeCidade As String)

        ' The reader is declared outside the Try so the handler can close it.
        Dim dados As DbDataReader = Nothing

        Try

            ' The flag stays False when the city has no clients.
            Dim existeDados As Boolean = False

            ' CLng converts codigoCidade before the query is built, so a non-numeric code throws
            ' into the catch. The rows depend on the code alone and nomeCidade is display-only. A
            ' mismatched pair would print one city's name over another city's clients.
            dados = ModuloDataBase.selecionarSQL("select cliente.ncodigo, " + _
                                                 "cliente.cfantasia, " + _
                                                 "cliente.cendereco, " + _
                                                 "cliente.cnumero as numerocliente, " + _
                                                 "cliente.cbairro, " + _
                                                 "cidade.cnome, " + _
                                                 "cliente.cfone, " + _
                                                 "cliente.ccelular, " + _
                                                 "cliente.cfone_trabalho, " + _
                                                 "cliente.cemail " + _
                                                 "from cliente, cidade " + _
                                                 "where cliente.ncidade = cidade.ncodigo " + _
                                                 "and cliente.ncidade = " + CLng(codigoCidade).ToString + _
                                                 " order by cliente.cfantasia")

            ' The page is built only after the city code has been converted and the query has run.
            Dim html As New System.Text.StringBuilder

            html.AppendLine("<html>")
            html.AppendLine("	<head>")
            ' The title text only labels the page. The visible headings come from the table rows
            ' below.
            html.AppendLine("		<title>Relatório de clientes por cidade</title>")
            html.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            html.AppendLine(ModuloRelatorioUteis.getEstilo)
            html.AppendLine("	</head>")
            html.AppendLine("<body>")
            ' The 270mm width matches the landscape orientation passed at the end.
            html.AppendLine("		<table align='center' style='width: 270mm'>")
            html.AppendLine("			<tr>")
            ' colspan 9 matches the nine header cells.
            html.AppendLine("				<td colspan='9' class='titulo'>")
            html.AppendLine(ModuloInicial.nome_empresa)
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='9' class='primeiroSubTitulo'>Relatório de clientes por cidade</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            ' nomeCidade follows the "Cidade: " prefix as it is. Nothing gives just the prefix.
            html.AppendLine("				<td colspan='9' class='segundoSubTitulo'>Cidade: " + nomeCidade + "</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr style='height: 10mm;'>")
            html.AppendLine("				<td colspan='9'></td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            ' The nine headers match the cells appended in the loop.
            html.AppendLine("				<td class='colunaEsquerda'>CÓDIGO</td>")
            html.AppendLine("				<td class='colunaEsquerda'>NOME</td>")
            html.AppendLine("				<td class='colunaEsquerda'>ENDEREÇO</td>")
            html.AppendLine("				<td class='colunaEsquerda'>BAIRRO</td>")
            html.AppendLine("				<td class='colunaEsquerda'>CIDADE</td>")
            html.AppendLine("				<td class='colunaEsquerda'>FONE</td>")
            html.AppendLine("				<td class='colunaEsquerda'>CELULAR</td>")
            html.AppendLine("				<td class='colunaEsquerda'>COMERCIAL</td>")
            html.AppendLine("				<td class='colunaEsquerda'>E-MAIL</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='9'>")
            html.AppendLine("					<hr>")
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            Dim totalClientes As Integer

            ' Rows come ordered by cliente.cfantasia, all from the one city.
            Do While dados.Read

                html.AppendLine("		<tr>")
                html.AppendLine("			<td align='left'>")
                ' ncodigo is the client code, because only cliente.ncodigo is selected.
                html.AppendLine(dados("ncodigo").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                html.AppendLine(dados("cfantasia").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                ' The name numerocliente matches the alias in this query.
                html.AppendLine(dados("cendereco").ToString + " " + dados("numerocliente").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                html.AppendLine(dados("cbairro").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                ' Each row shows the name stored in cidade for codigoCidade, so this column
                ' repeats one value, and that value can differ from nomeCidade in the subtitle.
                html.AppendLine(dados("cnome").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                html.AppendLine(dados("cfone").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                html.AppendLine(dados("ccelular").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                html.AppendLine(dados("cfone_trabalho").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                ' The email fills the ninth cell, under E-MAIL.
                html.AppendLine(dados("cemail").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("		</tr>")

                ' The count covers the clients whose ncidade equals the converted code.
                totalClientes += 1

                existeDados = True

            Loop

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='9'>")
            html.AppendLine("					<hr>")
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='9' class='total'>")
            html.AppendLine("					TOTAL DE CLIENTES: ")
            ' The total row spans all nine columns.
            html.AppendLine(totalClientes)
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("		</table>")
            html.AppendLine("	</body>")
            html.AppendLine("</html>")

            ' The reader is closed before the display call.
            dados.Close()

            ' The landscape orientation fits the nine columns.
            ModuloRelatorioUteis.mostrarRelatorio(html.ToString, existeDados, "paisagem")

        Catch erro As Exception

            ' A non-numeric codigoCidade reaches this call through CLng before any query is sent.
            mostrarErro(erro)

            If Not dados Is Nothing Then
                dados.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Lists every group in portrait with its code and description, following the same query,
    ''' build, display and error flow as the suppliers report.
    ''' </summary>
    Public Sub relatorioGruposCadastrados()

        ' The reader is declared outside the Try so the handler can close it.
        Dim dados As DbDataReader = Nothing

        Try

            ' The flag stays False when the grupo table is empty.
            Dim existeDados As Boolean = False

            ' Groups are ordered by description, while the code column is centred.
            dados = ModuloDataBase.selecionarSQL("select * from grupo order by cdescricao")

            ' The page is started once the grupo query has returned.
            Dim html As New System.Text.StringBuilder

            html.AppendLine("<html>")
            html.AppendLine("	<head>")
            ' The title text only labels the page. The visible headings come from the table rows
            ' below.
            html.AppendLine("		<title>Relatório de grupos cadastrados</title>")
            html.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            html.AppendLine(ModuloRelatorioUteis.getEstilo)
            html.AppendLine("	</head>")
            html.AppendLine("<body>")
            ' No width is set, so the two-column table is sized by its content, as in the
            ' suppliers report.
            html.AppendLine("		<table align='center'>")
            html.AppendLine("			<tr>")
            ' colspan 2 stretches the headings across both columns.
            html.AppendLine("				<td colspan='2' class='titulo'>")
            html.AppendLine(ModuloInicial.nome_empresa)
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='2' class='primeiroSubTitulo'>Grupos Cadastrados</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr style='height: 10mm;'>")
            html.AppendLine("				<td colspan='2'></td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            ' The code header is centred through colunaCentro and its body cell is centred too,
            ' while the suppliers report aligns its code left.
            html.AppendLine("				<td class='colunaCentro'   style='width: 20%;'>CÓDIGO</td>")
            html.AppendLine("				<td class='colunaEsquerda' style='width: 80%;'>NOME</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='2'>")
            html.AppendLine("					<hr>")
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            ' The counter starts at zero, so an empty table prints GRUPOS: 0.
            Dim totalGrupos As Integer

            ' Rows arrive ordered by cdescricao from the query.
            Do While dados.Read

                html.AppendLine("		<tr>")
                html.AppendLine("			<td align='center'>")
                ' With select *, ncodigo is read by name, whatever its position in the table.
                html.AppendLine(dados("ncodigo").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                ' cdescricao is both the displayed name and the sort key.
                html.AppendLine(dados("cdescricao").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("		</tr>")

                ' The count equals the number of rows in grupo, since this query has no filter or
                ' join.
                totalGrupos += 1

                ' The flag records that the grupo table has at least one row.
                existeDados = True

            Loop

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='2'>")
            html.AppendLine("					<hr>")
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='2' class='total'>")
            ' The label is followed by the count on the next appended line.
            html.AppendLine("					GRUPOS: ")
            html.AppendLine(totalGrupos)
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("		</table>")
            html.AppendLine("	</body>")
            html.AppendLine("</html>")

            ' The reader is closed before the display call.
            dados.Close()

            ' Portrait, like the other two-column lists.
            ModuloRelatorioUteis.mostrarRelatorio(html.ToString, existeDados, "retrato")

        Catch erro As Exception

            ' Query and column-read failures for this report are reported here.
            mostrarErro(erro)

            If Not dados Is Nothing Then
                dados.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' This is a portrait list of subgroups, each shown next to its parent group.
    ''' </summary>
    Public Sub relatorioSubGruposCadastrados()

        ' The reader is declared outside the Try so the handler can close it.
        Dim dados As DbDataReader = Nothing

        Try

            ' The flag stays False when no subgroup points to an existing group.
            Dim existeDados As Boolean = False

            ' Both tables call their text column cdescricao, so the aliases are what let the loop
            ' read subgrupo and grupo separately. The join leaves out subgroups whose ngrupo
            ' matches no group. Ordering by group first keeps each group's subgroups together, and
            ' ncodigo breaks ties between equal names.
            dados = ModuloDataBase.selecionarSQL("select subgrupo.ncodigo, " + _
                                                 "subgrupo.cdescricao as subgrupo, " + _
                                                 "grupo.cdescricao as grupo " + _
                                                 "from grupo, subgrupo " + _
                                                 "where grupo.ncodigo = subgrupo.ngrupo " + _
                                                 "order by grupo.cdescricao, subgrupo.cdescricao, subgrupo.ncodigo")

            ' The page is started once the joined query has returned.
            Dim html As New System.Text.StringBuilder

            html.AppendLine("<html>")
            html.AppendLine("	<head>")
            html.AppendLine("		<title>Relatório de subgrupos cadastrados</title>")
            html.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            html.AppendLine(ModuloRelatorioUteis.getEstilo)
            html.AppendLine("	</head>")
            html.AppendLine("<body>")
            ' No width is set, so the three columns share whatever width the content needs, split
            ' by the header percentages.
            html.AppendLine("		<table align='center'>")
            html.AppendLine("			<tr>")
            ' The spanning rows use colspan 3, matching the three columns. The header widths of
            ' 10%, 45% and 45% add up to the full table.
            html.AppendLine("				<td colspan='3' class='titulo'>")
            html.AppendLine(ModuloInicial.nome_empresa)
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='3' class='primeiroSubTitulo'>Sub Grupos Cadastrados</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr style='height: 10mm;'>")
            html.AppendLine("				<td colspan='3'></td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            ' The three headers match the three cells appended for each row, in the same order.
            html.AppendLine("				<td class='colunaCentro'   style='width: 10%;'>CÓDIGO</td>")
            html.AppendLine("				<td class='colunaEsquerda' style='width: 45%;'>SUBGRUPO</td>")
            html.AppendLine("				<td class='colunaEsquerda' style='width: 45%;'>GRUPO</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='3'>")
            html.AppendLine("					<hr>")
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            Dim totalSubGrupos As Integer

            ' Rows follow the group, subgroup and code ordering, so consecutive rows repeat the
            ' same GRUPO value for each group's subgroups.
            Do While dados.Read

                html.AppendLine("		<tr>")
                html.AppendLine("			<td align='center'>")
                ' Only subgrupo.ncodigo is selected, so this is the subgroup code, and the group's
                ' code is not shown.
                html.AppendLine(dados("ncodigo").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                ' The alias subgrupo reads the subgroup's cdescricao.
                html.AppendLine(dados("subgrupo").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                ' The alias grupo reads the parent group's cdescricao.
                html.AppendLine(dados("grupo").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("		</tr>")

                ' Subgroups dropped by the join are not counted.
                totalSubGrupos += 1

                ' The flag records that at least one subgroup joined to a group.
                existeDados = True

            Loop

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='3'>")
            html.AppendLine("					<hr>")
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='3' class='total'>")
            html.AppendLine("					SUBGRUPOS: ")
            ' The total is the number of rows the join returned.
            html.AppendLine(totalSubGrupos)
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("		</table>")
            html.AppendLine("	</body>")
            html.AppendLine("</html>")

            ' The reader is closed before the display call.
            dados.Close()

            ' Portrait suits the three narrow columns.
            ModuloRelatorioUteis.mostrarRelatorio(html.ToString, existeDados, "retrato")

        Catch erro As Exception

            ' Query and column-read failures for this report are reported here.
            mostrarErro(erro)

            If Not dados Is Nothing Then
                dados.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Lists every brand in portrait with its code and name, following the same flow as the groups
    ''' report but reading cnome instead of cdescricao.
    ''' </summary>
    Public Sub relatorioMarcasCadastradas()

        ' The reader is declared outside the Try so the handler can close it.
        Dim dados As DbDataReader = Nothing

        Try

            ' The flag stays False when the marca table is empty.
            Dim existeDados As Boolean = False

            ' Brands are ordered by cnome, which is also the name shown in the second column.
            dados = ModuloDataBase.selecionarSQL("select * from marca order by cnome")

            ' The page is started once the marca query has returned.
            Dim html As New System.Text.StringBuilder

            html.AppendLine("<html>")
            html.AppendLine("	<head>")
            html.AppendLine("		<title>Relatório de marcas cadastradas</title>")
            html.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            html.AppendLine(ModuloRelatorioUteis.getEstilo)
            html.AppendLine("	</head>")
            html.AppendLine("<body>")
            ' No width is set, so the two-column table is sized by its content.
            html.AppendLine("		<table align='center'>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='2' class='titulo'>")
            html.AppendLine(ModuloInicial.nome_empresa)
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='2' class='primeiroSubTitulo'>Marcas Cadastradas</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr style='height: 10mm;'>")
            html.AppendLine("				<td colspan='2'></td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            ' The code header is centred and the name header is left-aligned, each matching its
            ' body cell.
            html.AppendLine("				<td class='colunaCentro'   style='width: 20%;'>CÓDIGO</td>")
            html.AppendLine("				<td class='colunaEsquerda' style='width: 80%;'>NOME</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='2'>")
            html.AppendLine("					<hr>")
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            Dim totalMarcas As Integer

            ' Rows arrive ordered by cnome from the query.
            Do While dados.Read

                html.AppendLine("		<tr>")
                html.AppendLine("			<td align='center'>")
                ' With select *, ncodigo is read by name, whatever its column position.
                html.AppendLine(dados("ncodigo").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("			<td align='left'>")
                ' cnome is the brand name shown under NOME.
                html.AppendLine(dados("cnome").ToString)
                html.AppendLine("			</td>")
                html.AppendLine("		</tr>")

                ' The count equals the number of rows in marca, since this query has no filter or
                ' join.
                totalMarcas += 1

                existeDados = True

            Loop

            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='2'>")
            html.AppendLine("					<hr>")
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("			<tr>")
            html.AppendLine("				<td colspan='2' class='total'>")
            html.AppendLine("					MARCAS: ")
            ' An empty table prints MARCAS: 0, because the counter starts at zero.
            html.AppendLine(totalMarcas)
            html.AppendLine("				</td>")
            html.AppendLine("			</tr>")
            html.AppendLine("		</table>")
            html.AppendLine("	</body>")
            html.AppendLine("</html>")

            ' The reader is closed before the display call.
            dados.Close()

            ' Portrait, like the other two-column lists.
            ModuloRelatorioUteis.mostrarRelatorio(html.ToString, existeDados, "retrato")

        Catch erro As Exception

            ' Query and column-read failures for this report are reported here.
            mostrarErro(erro)

            If Not dados Is Nothing Then
                dados.Close()
            End If
        End Try
    End Sub

End Module
