' Builds printable HTML reports in StringBuilder buffers and passes each finished page to
' mostrarRelatorio with an orientation string. Most reports read from the database through
' selecionarSQL. The per-employee sales analysis also opens its own connection for per-day sums,
' and the cost listing reads only the rows of a form grid. Rating thresholds are module-level
' values: relatorioAnaliseVendaVendedor fills them from its text boxes before it calls
' analiseValor, which only reads them. The three procedures with a Try block send any exception to
' mostrarErro and close whatever reader or connection was already open.
Imports System.Data.Common
Imports System.Text


Partial Public Module ModuloRelatoriosMovimentacao


    'CONTANTES PARA ANALISE DE VENDA

    Public Sub gerarEnvelope(ByVal codigoCliente As String)

        ' Looks up one client together with the name of its city and lays out code, name,
        ' CNPJ/CPF, address, district, city and phone as label/value rows, positioned for printing
        ' on an envelope.
        Dim processo As New StringBuilder
        Dim reader As DbDataReader = Nothing

        Try
            ' CLng makes the code numeric before it is concatenated, so a non-numeric
            ' codigoCliente throws here and goes straight to the Catch. The join on ncidade means
            ' a client whose city code has no match in cidade returns no row.
            reader = selecionarSQL("select cliente.cfantasia,cliente.ncodigo,cliente.ccnpj,cliente.cendereco,cliente.cbairro,cfone,cidade.cnome from cliente,cidade where ncidade = cidade.ncodigo and cliente.ncodigo = " & CLng(codigoCliente))
            ' The Read result is not tested. When no row matches, the first reader.Item call
            ' throws and the Catch reports the error instead of showing a blank envelope.
            reader.Read()

            processo.AppendLine("<html>")
            processo.AppendLine("	<head>")
            processo.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            processo.AppendLine("		<title>Impresso para envelope de clientes</title>")

            processo.AppendLine("		<style type='text/css'>")
            processo.AppendLine("			td {")
            processo.AppendLine("				font-family: sans-serif;")
            processo.AppendLine("				font-size: 8pt;")
            processo.AppendLine("			}")
            processo.AppendLine("		</style>")

            processo.AppendLine("	</head>")
            processo.AppendLine("	<body>")
            processo.AppendLine("		<table>")
            ' The first row is an empty spacer whose height and first-column width come from the
            ' config values, in millimetres. Every later row leaves its first cell empty, so all
            ' the data lines up under that offset.
            processo.AppendLine("			<tr style='height: " & config.nlinha_envelope_cliente & "mm;'>")
            processo.AppendLine("				<td style='width: " & config.ncoluna_envelope_cliente & "mm;'></td>")
            processo.AppendLine("				<td></td>")
            processo.AppendLine("				<td></td>")
            processo.AppendLine("			</tr>")
            processo.AppendLine("			<tr>")
            processo.AppendLine("				<td></td>")
            processo.AppendLine("				<td>Código:</td>")
            processo.AppendLine("				<td>" & reader.Item("nCodigo").ToString() & "</td>")
            processo.AppendLine("			</tr>")
            processo.AppendLine("			<tr>")
            processo.AppendLine("				<td></td>")
            processo.AppendLine("				<td>Nome:</td>")
            processo.AppendLine("				<td>" & reader.Item("cfantasia").ToString() & "</td>")
            processo.AppendLine("			</tr>")
            processo.AppendLine("			<tr>")
            processo.AppendLine("				<td></td>")
            processo.AppendLine("				<td>CPF:</td>")
            processo.AppendLine("				<td>" & reader.Item("ccnpj").ToString() & "</td>")
            processo.AppendLine("			</tr>")
            processo.AppendLine("			<tr>")
            processo.AppendLine("				<td></td>")
            processo.AppendLine("				<td>Endereço:</td>")
            processo.AppendLine("				<td>" & reader.Item("cendereco").ToString() & "</td>")
            processo.AppendLine("			</tr>")
            processo.AppendLine("			<tr>")
            processo.AppendLine("				<td></td>")
            processo.AppendLine("				<td>Bairro:</td>")
            processo.AppendLine("				<td>" & reader.Item("cbairro").ToString() & "</td>")
            processo.AppendLine("			</tr>")
            processo.AppendLine("			<tr>")
            processo.AppendLine("				<td></td>")
            processo.AppendLine("				<td>Cidade:</td>")
            processo.AppendLine("				<td>" & reader.Item("cNome").ToString() & "</td>")
            processo.AppendLine("			</tr>")
            processo.AppendLine("			<tr>")
            processo.AppendLine("				<td></td>")
            processo.AppendLine("				<td>Fone:</td>")
            processo.AppendLine("				<td>" & reader.Item("cfone").ToString() & "</td>")
            processo.AppendLine("			</tr>")
            processo.AppendLine("		</table>")
            processo.AppendLine("	</body>")
            processo.AppendLine("</html>")

            ' The reader is closed before the report is shown, so it is not held open while
            ' mostrarRelatorio runs.
            reader.Close()
            mostrarRelatorio(processo.ToString(), True, "paisagem")

        Catch ex As Exception
            mostrarErro(ex)
            ' The reader is still Nothing if selecionarSQL itself failed, hence the check before
            ' closing.
            If (reader IsNot Nothing) Then
                reader.Close()
            End If
        End Try

    End Sub

#Region "Relatório análise vendas por vendedor"
    ''' <summary>
    ''' Builds a grid with one row for each employee with nsituacao = 0 and one column for each
    ''' calendar day from DTPicker1 to DTPicker2, followed by an average column. Each cell shows the
    ''' icon that analiseValor picks for that employee's sum of nbase_comissao on that day. When
    ''' Check1 is ticked, cells and headers are widened and the currency value is shown beside each
    ''' icon.
    ''' </summary>
    Public Sub relatorioAnaliseVendaVendedor(ByVal form As FrmAnaliseVendaVendedor)

        Dim processo As New StringBuilder
        ' Base file URI for the four rating images. analiseValor returns only the file name, which
        ' is appended to this base.
        Dim endereco_img As String = "file:///" & Environment.CurrentDirectory & "\relatorio\"
        Dim readerFunc As DbDataReader = Nothing
        Dim readerMetaDiaVendedor As DbDataReader = Nothing
        ' A separate connection from getConexao runs the per-day sums while readerFunc is still
        ' open over the employee list. It is closed at the end and again in the Catch.
        Dim conFuncionario As DbConnection = Nothing

        Dim sqlMetaDiaVendedor As String

        Try

            conFuncionario = getConexao()

            ' These module-level thresholds must be set before the first analiseValor call below,
            ' because analiseValor reads nothing else.
            tetoPessimo = form.Text1.Text
            baseRuim = form.Text3.Text
            tetoRuim = form.Text4.Text
            baseBom = form.Text5.Text
            tetoBom = form.Text6.Text
            baseOtimo = form.Text7.Text


            ' tempData is a moving day cursor. It is advanced by the header loop and again by each
            ' employee's inner loop, so it is reset to DTPicker1 before each pass.
            Dim tempData As Date = form.DTPicker1.Value
            Dim dataFinal As Date = form.DTPicker2.Value

            Dim figura As String
            Dim valorVendaDiaFuncionario As Double
            Dim somaValor As Double


            processo.AppendLine("<html>")
            processo.AppendLine("	<head>")
            processo.AppendLine("		<style type='text/css'>")
            processo.AppendLine("			td{")
            processo.AppendLine("				font-family: Arial;")
            processo.AppendLine("				font-size: 10pt;")
            processo.AppendLine("			}")
            processo.AppendLine("		</style>")
            processo.AppendLine("		<title>Análise de vendas por funcionário</title>")
            processo.AppendLine("		<h1 style='font-family: Arial;'> Análise de vendas por funcionário </h1>")
            processo.AppendLine("		<div style='font-family: Arial;'>Período de " & formatarData(tempData.ToString()) & " a " & formatarData(dataFinal.ToString()) & "</div>")
            processo.AppendLine("		<hr></hr>")

            processo.AppendLine("		<table>")
            processo.AppendLine("			<tr>")
            processo.AppendLine("				<td><img src='" & endereco_img & "pessimo.bmp' name='figura1' align='center' width='30' height='35' border='1'></TD>")
            processo.AppendLine("				<td>Péssimo - Até " & form.Text1.Text & "</td>")

            processo.AppendLine("				<td><img src='" & endereco_img & "ruim.bmp' name='figura1' align='center' width='30' height='35' border='1'></td>")
            processo.AppendLine("				<td>Ruim - De " & form.Text3.Text & " a " & form.Text4.Text & "</td>")
            processo.AppendLine("			</tr>")

            processo.AppendLine("			<tr>")
            processo.AppendLine("				<td><img src='" & endereco_img & "bom.bmp' name='figura1' align='center' width='30' height='35' border='1'></td>")
            processo.AppendLine("				<td>Bom - De " & form.Text5.Text & " a " & form.Text6.Text & " </td>")
            processo.AppendLine("				<td><img src='" & endereco_img & "otimo.bmp' name='figura1' align='center' width='30' height='35' border='1'></td>")
            processo.AppendLine("				<td>Ótimo - Acima De " & form.Text7.Text & "</td>")
            processo.AppendLine("			</tr>")
            processo.AppendLine("		</table>")

            processo.AppendLine("		<hr></hr>")
            processo.AppendLine("		<br></br>")
            processo.AppendLine("	</head>")

            processo.AppendLine("	<body>")
            processo.AppendLine("		<table border='1'>")
            processo.AppendLine("			<tr>")
            processo.AppendLine("				<td>Funcionário</td>")

            'cabeçalho com as datas
            Do While tempData <= dataFinal
                ' One header column per day, inclusive at both ends. For example, the 1st to the
                ' 3rd gives three columns, and if DTPicker2 is before DTPicker1 no day columns are
                ' produced.
                If form.Check1.Checked Then
                    processo.AppendLine("<td>=====" & formatarData(tempData.ToString(), "d/M") & "====</td>")
                Else
                    processo.AppendLine("<td align='center'>" & formatarData(tempData.ToString(), "d/M") & "</td>")
                End If

                tempData = tempData.AddDays(1)
            Loop

            'coluna da média do dia
            If form.Check1.Checked Then
                processo.AppendLine("<td align='center'>=====Média=====</td>")
            Else
                processo.AppendLine("<td align='center'>Méd</td>")
            End If
            processo.AppendLine("</tr>")

            'LAÇO PARA CADA FUNCIONÁRIO
            tempData = form.DTPicker1.Value
            dataFinal = form.DTPicker2.Value

            sqlMetaDiaVendedor = "select count(*) from funcionario where nsituacao = 0"
            ' The count of active employees becomes the progress bar maximum, and one PerformStep
            ' per employee row below walks the bar to full.
            readerFunc = selecionarSQL(sqlMetaDiaVendedor)
            readerFunc.Read()
            ni = readerFunc.Item("count")
            readerFunc.Close()
            form.progressBar1.Maximum = ni


            sqlMetaDiaVendedor = "select ncodigo, cnome from funcionario where nsituacao = 0 order by cnome"
            readerFunc = selecionarSQL(sqlMetaDiaVendedor)
            While readerFunc.Read
                somaValor = 0
                processo.AppendLine("<tr>")
                processo.AppendLine("<td>" & readerFunc.Item("cNome").ToString() & "</td>")


                ' Emits exactly one cell per day, in the same order as the header loop, so each
                ' row's cells line up with the date columns.
                While tempData <= dataFinal

                    ' Lets the form repaint the progress bar and handle input between the per-day
                    ' queries.
                    Application.DoEvents()
                    figura = ""
                    ' Sums nbase_comissao over the sale items credited to this employee on sales
                    ' whose ddata equals the current day. The date is formatted by CvDataFB for
                    ' the SQL literal.
                    sqlMetaDiaVendedor = "select sum(nbase_comissao) from item_da_venda,venda where nvenda = venda.ncodigo and item_da_venda.nfuncionario = " & readerFunc.Item("nCodigo").ToString() & " and ddata = '" & CvDataFB(tempData.ToString()) & "'"
                    Dim comando As DbCommand = conFuncionario.CreateCommand
                    comando.CommandText = sqlMetaDiaVendedor
                    readerMetaDiaVendedor = comando.ExecuteReader()
                    readerMetaDiaVendedor.Read()
                    ' The sum comes back as NULL when the employee has no items that day. That day
                    ' counts as zero, so it still gets a cell with the icon for analiseValor(0).
                    If (IsDBNull(readerMetaDiaVendedor("sum"))) Then
                        valorVendaDiaFuncionario = 0

                    Else
                        valorVendaDiaFuncionario = readerMetaDiaVendedor.Item("sum")
                    End If

                    somaValor = somaValor + valorVendaDiaFuncionario
                    figura = analiseValor(valorVendaDiaFuncionario)

                    If form.Check1.Checked Then
                        processo.AppendLine("<td size='80' align='left'><img src='" & endereco_img & figura & "' name='figura1' align='center' width='25' height='30' border='0'> " & FormatCurrency(valorVendaDiaFuncionario) & "</td>")

                    Else
                        processo.AppendLine("<td align='center'><img src='" & endereco_img & figura & "' name='figura1' align='center' width='25' height='30' border='0'></td>")

                    End If

                    ' The day reader is closed before the next command runs on the same
                    ' connection.
                    tempData = tempData.AddDays(1)
                    readerMetaDiaVendedor.Close()
                End While


                'VER SE É O MESMO DIA, SE FOR É SO FAZER A MÉDIA MAIS NORMALMENTE
                If (DateDiff(DateInterval.Day, form.DTPicker1.Value, form.DTPicker2.Value)) > 0 Then
                    ' DateDiff counts day boundaries, so the number of days is DateDiff + 1. For
                    ' the 1st to the 3rd, DateDiff is 2 and the total is divided by 3. For a
                    ' single day, DateDiff is 0 and the sum is rated as is, which equals sum / 1.
                    figura = analiseValor(somaValor / (DateDiff(DateInterval.Day, form.DTPicker1.Value, form.DTPicker2.Value) + 1))
                Else
                    figura = analiseValor(somaValor)
                End If

                If form.Check1.Checked Then
                    ' The value shown always divides by DateDiff + 1. For a single day this is the
                    ' same sum that was rated just above.
                    processo.AppendLine("<td size='80' align='left'><img src='" & endereco_img & figura & "' name='figura1' align='center' width='25' height='30' border='0'> " & FormatCurrency(somaValor / (DateDiff(DateInterval.Day, form.DTPicker1.Value, form.DTPicker2.Value) + 1)) & "</td>")
                Else
                    processo.AppendLine("<td align='center'><img src='" & endereco_img & figura & "' name='figura1' align='center' width='25' height='30' border='0'></td>")
                End If
                processo.AppendLine("</tr>")
                ' Rewinds the cursor for the next employee's row.
                tempData = form.DTPicker1.Value
                form.progressBar1.PerformStep()
            End While

            processo.AppendLine("</table>")
            processo.AppendLine("</body>")
            processo.AppendLine("</html>")
            ' Clears the bar once every row is built, so it starts from zero the next time the
            ' report runs.
            form.progressBar1.Value = 0
            readerFunc.Close()
            conFuncionario.Close()
            mostrarRelatorio(processo.ToString(), True, "paisagem")


        Catch ex As Exception
            ' Each object is closed only if it was created before the failure, since any step from
            ' the connection onward may have thrown.
            mostrarErro(ex)

            If (readerFunc IsNot Nothing) Then
                readerFunc.Close()
            End If

            If (readerMetaDiaVendedor IsNot Nothing) Then
                readerMetaDiaVendedor.Close()
            End If

            If (conFuncionario IsNot Nothing) Then
                conFuncionario.Close()
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Returns the image file for a value, using the thresholds set in
    ''' relatorioAnaliseVendaVendedor. The checks run in order and the first match wins, so a value
    ''' at or below tetoPessimo is always pessimo.bmp, even if the ruim range also covers it. A
    ''' value that falls between one range's ceiling and the next range's base gets the lower
    ''' rating, so only a value above tetoBom and at or above baseOtimo gets otimo.bmp.
    ''' </summary>
    Private Function analiseValor(ByVal val As Double) As String
        Dim imagem As String

        ' Example with tetoPessimo 100, baseRuim 101, tetoRuim 200, baseBom 201, tetoBom 300 and
        ' baseOtimo 301: 100.5 is not ≤ 100 but is < 101, so it gives pessimo.bmp; 250 gives
        ' bom.bmp; 300.5 gives bom.bmp; and 301 gives otimo.bmp.
        If val <= tetoPessimo Or val < baseRuim Then
            imagem = "pessimo.bmp"
        ElseIf val <= tetoRuim Or val < baseBom Then
            imagem = "ruim.bmp"
        ElseIf val <= tetoBom Or val < baseOtimo Then
            imagem = "bom.bmp"
        Else
            imagem = "otimo.bmp"
        End If

        Return imagem
    End Function
#End Region


    ''' <summary>
    ''' Lists, for sales dated between the two dates inclusive, one row per employee and brand with
    ''' the quantity sold, the sales base, the average commission rate and the commission value. A
    ''' subtotal row follows each employee, and a grand total row closes the table.
    ''' </summary>
    Public Sub relatorioResumoVendasFuncionarioTodasMarcas(ByVal dataInicial As String, ByVal dataFinal As String)

        Dim script As New StringBuilder
        Dim reader As DbDataReader = Nothing

        Try

            ' Stays False when the query returns no rows. It is passed to mostrarRelatorio as the
            ' flag for that case.
            Dim encontrouValor As Boolean = False

            Dim quantidadeSubTotal As Double = 0
            Dim valorSubTotal As Double = 0
            Dim comisaoSubTotal As Double = 0
            Dim valorComisaoSubTotal As Double = 0
            Dim quantidadeLinhas As Integer = 0
            Dim vendaTotal As Double = 0
            Dim comissaoTotal As Double = 0
            ' Holds the employee code of the row just printed, so it can be compared with the next
            ' row to detect where a group ends.
            Dim cod_Func_Ref As String = ""
            ' True means the current row starts a new employee group and the subtotal accumulators
            ' must be cleared. It starts True for the first group.
            Dim proximoLaco As Boolean = True
            Dim possuiProximaLinha As Boolean

            ' Grouping by employee code, name and brand gives one row per employee and brand pair.
            ' The ordering by employee name and then brand gives the sequence that the loop below
            ' walks.
            reader = selecionarSQL("select funcionario.ncodigo, " & _
                                   "funcionario.cnome as funcionario, " & _
                                   "marca.cnome as marca, " & _
                                   "sum(item_da_venda.nqtde) as nqtde, " & _
                                   "sum(item_da_venda.nbase_comissao) nbase_comissao, " & _
                                   "avg(item_da_venda.ncomissao) as ncomissao, " & _
                                   "sum(item_da_venda.nvalor_comissao) as nvalor_comissao " & _
                                   "from funcionario, " & _
                                   "venda, " & _
                                   "item_da_venda, " & _
                                   "peca, " & _
                                   "produto, " & _
                                   "marca " & _
                                   "where venda.ddata between '" & CvDataFB(dataInicial) & "' and '" & CvDataFB(dataFinal) & "' " & _
                                   "and venda.ncodigo = item_da_venda.nvenda " & _
                                   "and item_da_venda.nfuncionario = funcionario.ncodigo " & _
                                   "and item_da_venda.npeca = peca.ncodigo " & _
                                   "and peca.nproduto = produto.ncodigo " & _
                                   "and produto.nmarca = marca.ncodigo " & _
                                   "group by funcionario.ncodigo, funcionario.cnome, marca.cnome " & _
                                   "order by funcionario.cnome, " & _
                                   "marca.cnome")

            script.AppendLine("<html>")
            script.AppendLine("	<head>")
            script.AppendLine("		<title>Resumo de vendas por funcionário</title>")
            script.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
            script.AppendLine(getEstilo())
            script.AppendLine("	</head>")
            script.AppendLine("<body>")
            script.AppendLine("		<table align='center'>")
            script.AppendLine("			<tr>")
            script.AppendLine("				<td colspan='6' class='titulo'>")
            script.AppendLine(ModuloInicial.nome_empresa)
            script.AppendLine("				</td>")
            script.AppendLine("			</tr>")
            script.AppendLine("			<tr>")
            script.AppendLine("				<td colspan='6' class='primeiroSubTitulo'>Resumo de vendas por funcionário</td>")
            script.AppendLine("			</tr>")
            script.AppendLine("			<tr>")
            script.AppendLine("				<td colspan='6' class='segundoSubTitulo'>Período de " & formatarData(dataInicial) & " a " & formatarData(dataFinal) & "</td>")
            script.AppendLine("			</tr>")

            script.AppendLine("			<tr style='height: 10mm;'>")
            script.AppendLine("				<td colspan='6'></td>")
            script.AppendLine("			</tr>")

            script.AppendLine("		<tr>")
            script.AppendLine("			<td class='colunaEsquerda' 	style='width: 26%;'>FUNCIONÁRIO</td>")
            script.AppendLine("			<td class='colunaEsquerda' 	style='width: 26%;'>MARCA</td>")

            script.AppendLine("			<td class='colunaCentro' 	style='width: 11%;'>QTDE</td>")
            script.AppendLine("			<td class='colunaCentro' 	style='width: 11%;'>VENDAS</td>")
            script.AppendLine("			<td class='colunaCentro' 	style='width: 11%;'>COMISSÃO</td>")
            script.AppendLine("			<td class='colunaCentro' 	style='width: 11%;'>VALOR</td>")

            script.AppendLine("		</tr>")

            script.AppendLine("		<tr>")
            script.AppendLine("			<td colspan='6'>")
            script.AppendLine("				<hr>")
            script.AppendLine("			</td>")
            script.AppendLine("		</tr>")

            ' The first Read primes the reader. Each pass of the loop then processes the row the
            ' reader is already on and reads ahead at the end. With no rows, only the headers and
            ' a zero total are produced.
            If reader.Read() Then
                While True

                    'Imprimir linhas que possui produtos vendidos
                    encontrouValor = True

                    ' The reset happens at the start of a new group rather than right after a
                    ' subtotal, so the first group is cleared the same way as the others.
                    If proximoLaco Then
                        proximoLaco = False
                        quantidadeSubTotal = 0
                        valorSubTotal = 0
                        comisaoSubTotal = 0
                        valorComisaoSubTotal = 0
                        quantidadeLinhas = 0
                    End If

                    script.AppendLine("<tr>")

                    script.AppendLine("	<td align='left'>" & reader.Item("funcionario").ToString() & "</td>")
                    script.AppendLine("	<td align='left'>" & reader.Item("marca").ToString() & "</td>")
                    script.AppendLine("	<td align='center'>" & CInt(reader.Item("nqtde")) & "</td>")
                    script.AppendLine("	<td align='center'>" & FormatCurrency(reader.Item("nbase_comissao"), 2) & "</td>")
                    script.AppendLine("	<td align='center'>" & FormatCurrency(reader.Item("ncomissao"), 2) & "</td>")
                    script.AppendLine("	<td align='center'>" & FormatCurrency(reader.Item("nvalor_comissao"), 2) & "</td>")

                    script.AppendLine("</tr>")

                    ' The subtotal accumulators belong to the current employee. vendaTotal and
                    ' comissaoTotal below are never reset, so they cover every row.
                    quantidadeSubTotal = quantidadeSubTotal + CDbl(reader.Item("nqtde"))
                    valorSubTotal = valorSubTotal + CDbl(reader.Item("nbase_comissao"))
                    ' This adds up the per-row average rates, which are divided by the number of
                    ' rows when the subtotal is printed.
                    comisaoSubTotal = comisaoSubTotal + CDbl(reader.Item("ncomissao"))
                    valorComisaoSubTotal = valorComisaoSubTotal + CDbl(reader.Item("nvalor_comissao"))
                    quantidadeLinhas = quantidadeLinhas + 1

                    vendaTotal = vendaTotal + CDbl(reader.Item("nbase_comissao"))
                    comissaoTotal = comissaoTotal + CDbl(reader.Item("nvalor_comissao"))

                    cod_Func_Ref = reader.Item("ncodigo").ToString()

                    ' Reads ahead to decide whether this row ends the employee's group. The next
                    ' row, if any, is then already loaded for the following pass.
                    possuiProximaLinha = reader.Read()

                    If possuiProximaLinha Then
                        ' If the next row has the same employee code, the subtotal is skipped. For
                        ' example, with employee 7 having brands A and B followed by employee 9,
                        ' row 7/A continues, row 7/B prints the subtotal, and the loop goes on
                        ' with row 9 already loaded.
                        If reader.Item("ncodigo").ToString() = cod_Func_Ref Then
                            Continue While
                        End If
                    End If

                    'IMPRIME O SUBTOTAL
                    script.AppendLine("<tr>")
                    script.AppendLine("	<td></td>")
                    script.AppendLine("	<td align='right'>SUBTOTAL:</td>")
                    script.AppendLine("	<td align='center'>" & CInt(quantidadeSubTotal) & "</td>")
                    script.AppendLine("	<td align='center'>" & FormatCurrency(valorSubTotal, 2) & "</td>")
                    ' This is an unweighted mean of the per-brand average rates. Two rows with
                    ' rates 5 and 3 show 4.00, whatever their quantities. quantidadeLinhas is at
                    ' least 1 here because a row was just counted.
                    script.AppendLine("	<td align='center'>" & FormatNumber((comisaoSubTotal / quantidadeLinhas), 2) & "</td>")
                    script.AppendLine("	<td align='center'>" & FormatCurrency(valorComisaoSubTotal, 2) & "</td>")
                    script.AppendLine("</tr>")
                    script.AppendLine("<tr style='height: 5mm;'>")
                    script.AppendLine("	<td colspan='6'></td>")
                    script.AppendLine("</tr>")

                    ' Marks that the next pass begins a new group, so its accumulators are cleared
                    ' first.
                    proximoLaco = True

                    ' Leaves the loop only after the last group's subtotal has been printed.
                    If possuiProximaLinha = False Then
                        Exit While
                    End If

                End While
            End If

            script.AppendLine("		<tr>")
            script.AppendLine("			<td colspan='6'>")
            script.AppendLine("				<hr>")
            script.AppendLine("			</td>")
            script.AppendLine("		</tr>")

            script.AppendLine("		<tr>")
            script.AppendLine("			<td></td>")
            script.AppendLine("			<td></td>")
            script.AppendLine("			<td class='total'>TOTAL:</td>")
            ' The total row fills only the sales and commission-value columns. The quantity and
            ' rate columns are left blank.
            script.AppendLine("			<td align='center'><b>" & FormatCurrency(vendaTotal, 2) & "</b></td>")
            script.AppendLine("			<td></td>")
            script.AppendLine("			<td align='center'><b>" & FormatCurrency(comissaoTotal, 2) & "</b></td>")
            script.AppendLine("		</tr>")

            script.AppendLine("		</table>")
            script.AppendLine("	</body>")
            script.AppendLine("</html>")

            reader.Close()
            mostrarRelatorio(script.ToString(), encontrouValor, "retrato")

        Catch ex As Exception
            mostrarErro(ex)
            If reader IsNot Nothing Then
                reader.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Builds a cost listing from the rows of form.Grid1, reading code, piece and cost from cells
    ''' 0, 1 and 2, without querying the database. The method has no Try block, so any exception
    ''' goes to the caller instead of mostrarErro.
    ''' </summary>
    Public Sub relatorioLevantamentoCusto(ByVal form As FrmLevantamentoDeCusto)

        Dim quantidade As Integer
        Dim valorTotal As Double
        Dim encontrouLinha As Boolean = False

        Dim processo As New StringBuilder

        processo.AppendLine("<html>")
        processo.AppendLine("	<head>")
        processo.AppendLine("		<title>Levantamento de custo</title>")
        processo.AppendLine("		<meta http-equiv='Content-Type' content='text/html; charset=ISO-8859-1'>")
        processo.AppendLine(getEstilo())
        processo.AppendLine("	</head>")
        processo.AppendLine("<body>")

        processo.AppendLine("		<table align='center'>")
        processo.AppendLine("			<tr>")
        processo.AppendLine("				<td colspan='3' class='titulo'>")
        processo.AppendLine(ModuloInicial.nome_empresa)
        processo.AppendLine("				</td>")
        processo.AppendLine("			</tr>")

        processo.AppendLine("			<tr>")
        processo.AppendLine("				<td colspan='3' class='primeiroSubTitulo'>Levantamento de custo</td>")
        processo.AppendLine("			</tr>")

        processo.AppendLine("			<tr style='height: 10mm;'>")
        processo.AppendLine("				<td colspan='3'></td>")
        processo.AppendLine("			</tr>")

        processo.AppendLine("			<tr>")
        processo.AppendLine("				<td class='colunaEsquerda' 	style='width: 11%;'>CÓDIGO</td>")
        processo.AppendLine("				<td class='colunaEsquerda' 	style='width: 73%;'>PEÇA</td>")
        processo.AppendLine("				<td class='colunaCentro' 	style='width: 16%;'>CUSTO</td>")
        processo.AppendLine("			</tr>")

        processo.AppendLine("			<tr>")
        processo.AppendLine("				<td colspan='3'>")
        processo.AppendLine("					<hr>")
        processo.AppendLine("				</td>")
        processo.AppendLine("			</tr>")

        ' Index of the last grid row. An empty grid gives -1, and the loop body never runs.
        Dim topoGrade As Integer = form.Grid1.Rows.Count - 1
        Dim row As DataGridViewRow

        ' ni is not declared in this method. The same name receives the employee count in
        ' relatorioAnaliseVendaVendedor.
        For ni = 0 To topoGrade
            row = form.Grid1.Rows(ni)

            ' The first row whose code cell text is empty ends the listing. Any rows after it are
            ' ignored even if they are filled.
            If row.Cells(0).Value.ToString() = "" Then
                Exit For
            End If

            processo.AppendLine("		<tr>")
            processo.AppendLine("			<td align='left'>")
            processo.AppendLine(row.Cells(0).Value.ToString())
            processo.AppendLine("			</td>")
            processo.AppendLine("			<td align='left'>")
            processo.AppendLine(row.Cells(1).Value.ToString())
            processo.AppendLine("			</td>")
            processo.AppendLine("			<td align='center'>")
            ' The cost is printed as the cell's own text, while the total below converts the same
            ' cell with CDbl. A cell that CDbl cannot convert throws at that point.
            processo.AppendLine(row.Cells(2).Value.ToString())
            processo.AppendLine("			</td>")
            processo.AppendLine("		</tr>")

            ' Counts the printed rows, shown as the number of pieces in the footer.
            quantidade += 1
            ' The total is accumulated from the same cell that is printed. Two rows costing 10 and
            ' 15.5 give a total of 25.50.
            valorTotal = valorTotal + CDbl(row.Cells(2).Value)
            encontrouLinha = True
        Next

        processo.AppendLine("			<tr>")
        processo.AppendLine("				<td colspan='3'>")
        processo.AppendLine("					<hr>")
        processo.AppendLine("				</td>")
        processo.AppendLine("			</tr>")

        processo.AppendLine("			<tr>")
        processo.AppendLine("				<td colspan='3' class='total'>")
        processo.AppendLine("					PEÇAS: ")
        processo.AppendLine(quantidade)
        processo.AppendLine("				</td>")
        processo.AppendLine("			</tr>")
        processo.AppendLine("			<tr>")
        processo.AppendLine("				<td colspan='3' class='total'>")
        processo.AppendLine("					TOTAL: ")
        processo.AppendLine(FormatCurrency(valorTotal, 2))
        processo.AppendLine("				</td>")
        processo.AppendLine("			</tr>")
        processo.AppendLine("		</table>")

        processo.AppendLine("	</body>")
        processo.AppendLine("</html>")

        ' encontrouLinha stays False when the grid is empty or its first row has an empty code.
        mostrarRelatorio(processo.ToString(), encontrouLinha, "retrato")

    End Sub

End Module
